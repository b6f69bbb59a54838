' Opens a report template file chosen by the caller and shows it in the designer control. On load,
' it binds the template's detail grid, and optionally the report-level query, to the application's
' Access connection string, and fills any named parameters the template defines from the first row
' of the company table. The caller must set the public fields before the form loads, because Load
' reads them only once. The buttons switch the designer between page design and preview through a
' string state field, save edits back to the same path, print, or export using ExportInfo items
' listed in a combo box. When 直接打印 is set, Load prints at once and closes the form.
Imports grproLib
Imports grdesLib.GRDesignerViewStyle
Imports grdesLib.GRDesignerViewMode
Imports grproLib.GRExportType

Public Class Form2_商品条码_模板设计

    ''' <summary>
    ''' Load continues only when this names an existing file; otherwise it shows a message and
    ''' closes, so an empty value does not lead to a new template.
    ''' </summary>
    Public 模板路径 As String = "" '可不设。如设，就打开模板；如不设，就新建。传递路径时，小心是否"\"最后放。
    ''' <summary>
    ''' Assigned to the detail grid recordset's QuerySQL on load, together with the Access
    ''' connection string.
    ''' </summary>
    Public 模板SQL语句 As String = "" '模板必用到的参数。
    Public 导出Excel As Boolean = False '模板被使用的地方可部分复用，导出Excel
    ''' <summary>
    ''' Applied only when it is non-blank after trimming; otherwise the report-level connection and
    ''' query stay as stored in the template.
    ''' </summary>
    Public 报表SQL语句 As String = "" '一般要附加单号条件。预览报表时要用。
    ''' <summary>
    ''' When True, Load minimizes the form and calls the print handler, which prints without the
    ''' dialog and then closes the form.
    ''' </summary>
    Public 直接打印 As Boolean = False '主要是条码，不想使用时才弹出预览。
    ''' <summary>
    ''' The one report object shared by every handler: the designer edits it, save writes it, and
    ''' print and export run from it.
    ''' </summary>
    Dim MyReport As GridppReport = New GridppReportClass

    ''' <summary>
    ''' View-state flag: "1" lets preview switch on, and "2" lets design switch back; each toggle
    ''' sets the other value. Its starting value comes from a resource string, while Load always
    ''' opens in page design, so if the resource holds neither value, both toggles refuse.
    ''' </summary>
    Dim 属性_模板视图 As String = ProcessMemory.ProcessPatcher.LoadResourceString(119796)

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form2_商品条码_模板设计_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If My.Computer.FileSystem.FileExists(模板路径) Then
                MyReport.LoadFromFile(模板路径)
                MyReport.DetailGrid.Recordset.ConnectionString = DataAccess.Database.YSAccess数据库_ConnString
                MyReport.DetailGrid.Recordset.QuerySQL = 模板SQL语句

                ' A failure while setting the report-level query is caught here, so company
                ' parameters, the designer and the print options still load.
                Try
                    If 报表SQL语句.Trim = "" Then
                    Else
                        MyReport.ConnectionString = DataAccess.Database.YSAccess数据库_ConnString
                        MyReport.QuerySQL = 报表SQL语句
                    End If
                Catch ex As Exception
                End Try


                ' Only row 0 is read; each parameter below is set only if the template defines
                ' that name, so a template may use any subset of them.
                Dim 公司资料表 As DataTable = DataAccess.Database.GetDataTable("SELECT * from 公司资料")
                If 公司资料表.Rows.Count > 0 Then

                    If (Not (MyReport.ParameterByName("__Company__") Is Nothing)) Then
                        MyReport.ParameterByName("__Company__").AsString = 公司资料表.Rows(0)("公司名称").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Oper__") Is Nothing)) Then
                        MyReport.ParameterByName("__Oper__").AsString = 公司资料表.Rows(0)("经手人").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Tel__") Is Nothing)) Then
                        MyReport.ParameterByName("__Tel__").AsString = 公司资料表.Rows(0)("电话").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Add__") Is Nothing)) Then
                        MyReport.ParameterByName("__Add__").AsString = 公司资料表.Rows(0)("门面地址").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__HeadLine__") Is Nothing)) Then
                        MyReport.ParameterByName("__HeadLine__").AsString = 公司资料表.Rows(0)("报头横幅").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Reminding__") Is Nothing)) Then
                        MyReport.ParameterByName("__Reminding__").AsString = 公司资料表.Rows(0)("提示信息").ToString
                    End If
                    If (Not (MyReport.ParameterByName("存管单位__") Is Nothing)) Then
                        MyReport.ParameterByName("存管单位__").AsString = 公司资料表.Rows(0)("存管单位").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Bank__") Is Nothing)) Then
                        MyReport.ParameterByName("__Bank__").AsString = 公司资料表.Rows(0)("开户银行").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Account__") Is Nothing)) Then
                        MyReport.ParameterByName("__Account__").AsString = 公司资料表.Rows(0)("银行账号").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Operator__") Is Nothing)) Then
                        MyReport.ParameterByName("__Operator__").AsString = 公司资料表.Rows(0)("经办人").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Reviewer__") Is Nothing)) Then
                        MyReport.ParameterByName("__Reviewer__").AsString = 公司资料表.Rows(0)("审核人").ToString
                    End If
                    If (Not (MyReport.ParameterByName("__Manager__") Is Nothing)) Then
                        MyReport.ParameterByName("__Manager__").AsString = 公司资料表.Rows(0)("负责人").ToString
                    End If

                    ' The LOGO value is treated as a file name under AppDir\Logo; the image is set
                    ' only when that file exists and the template has a control named Pic_Logo.
                    If Not 公司资料表.Rows(0)("LOGO") Is Nothing Then
                        If My.Computer.FileSystem.FileExists(AppGlobals.ErrorLogger.AppDir & "\Logo\" & 公司资料表.Rows(0)("LOGO").ToString) Then
                            If (Not (MyReport.ControlByName("Pic_Logo") Is Nothing)) Then
                                MyReport.ControlByName("Pic_Logo").AsPictureBox.ImageFile = AppGlobals.ErrorLogger.AppDir & "\Logo\" & _
                                    公司资料表.Rows(0)("LOGO").ToString

                            End If
                        End If
                    End If

                End If

                ' Filled from the current user name even when the company table has no rows.
                If (Not (MyReport.ParameterByName("制表人__") Is Nothing)) Then
                    MyReport.ParameterByName("制表人__").AsString = AppGlobals.ErrorLogger.当前用户名
                End If

                ' The report is assigned before Reload so that the designer shows the loaded
                ' template; the view is then set to page design.
                AxGRDesigner1.Report = MyReport
                AxGRDesigner1.Reload()
                AxGRDesigner1.ViewMode = gdDesign
                AxGRDesigner1.ViewStyle = gsPage

                ' Export choices appear only when 导出Excel is set; index 0, the Excel entry, is
                ' preselected so GetExportType always has an item to read, and the panel moves to
                ' the preview button's X position.
                If 导出Excel Then
                    Panel1导出Excel.Visible = True
                    cmbExportType.Items.Add(New ExportInfo("Excel文件(*.xls)", "xls", gretXLS))
                    cmbExportType.Items.Add(New ExportInfo("网页文件(*.htm)", "htm", gretHTM))
                    cmbExportType.Items.Add(New ExportInfo("网页文件(*.mht)", "mht", gretHTM))
                    cmbExportType.Items.Add(New ExportInfo("Rtf文件(*.rtf)", "rtf", gretRTF))
                    cmbExportType.Items.Add(New ExportInfo("文本文件(*.csv)", "csv", gretCSV))
                    cmbExportType.Items.Add(New ExportInfo("文本文件(*.txt)", "txt", gretTXT))
                    cmbExportType.Items.Add(New ExportInfo("XML文件(*.xml)", "xml", GRExportType.gretCSV))
                    cmbExportType.SelectedIndex = 0

                    Panel1导出Excel.Location = New Point(Button1打印预览.Location.X, _
                            Panel1导出Excel.Location.Y)
                End If
                If 直接打印 Then
                    WindowState = FormWindowState.Minimized
                    ' Called directly with Nothing as the event args, which the handler never
                    ' reads; with 直接打印 set, it closes the form from inside Load.
                    Button1开始打印_Click(Button1开始打印, Nothing)
                End If
            Else
                MsgBox("模板不存在！")
                Me.Close()
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    Private Sub Button1保存模板_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1保存模板.Click
        Try
            ' Does nothing with an empty path; otherwise it overwrites the same file the template
            ' was loaded from.
            If 模板路径 <> "" Then
                ' Post is called first to push the designer's current edits into MyReport before
                ' MyReport is written.
                AxGRDesigner1.Post()
                MyReport.SaveToFile(模板路径)
                AppGlobals.ErrorLogger.ShowMessage("保存模板", "保存成功！", True)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    Private Sub Button1打印预览_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1打印预览.Click
        Try
            ' Preview is allowed only from state "1": it switches to carton style in preview mode
            ' and records state "2".
            If 属性_模板视图 = "1" Then
                AxGRDesigner1.ViewStyle = gsCarton
                AxGRDesigner1.ViewMode = gdPreview
                属性_模板视图 = "2"
            Else
                MsgBox("在预览状态下不允许预览操作！")
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    Private Sub Button1开始打印_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1开始打印.Click
        Try
            ' Print(False) prints without the dialog and then closes the form; Print(True) shows
            ' the dialog and keeps the form open.
            If 直接打印 Then
                MyReport.Print(False)
                Me.Close()
            Else
                MyReport.Print(True)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    Private Sub Button1编辑模板_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1编辑模板.Click
        Try
            ' The reverse of preview: allowed only from state "2", it restores page design and
            ' records state "1".
            If 属性_模板视图 = "2" Then
                AxGRDesigner1.ViewStyle = gsPage
                AxGRDesigner1.ViewMode = gdDesign
                属性_模板视图 = "1"
            Else
                MsgBox("在设计状态下不允许修改模板！")
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

#Region "导出Excel"

    ' 根据用户选择的导出类型枚举GRExportType，
    ' 对ExportInfo类进行GRExportType类型实例化。
    Public Class ExportInfo
        Private _exportType As GRExportType
        Private _displayText, _extFileName As String

        ''' <summary>
        ''' Values are fixed at construction and read back only through the read-only properties
        ''' below.
        ''' </summary>
        Public Sub New(ByVal DisplayText As String, ByVal ExtFileName As String, ByVal ExportType As GRExportType)
            _displayText = DisplayText
            _extFileName = ExtFileName
            _exportType = ExportType
        End Sub

        ' 显示用的类型
        Public ReadOnly Property DisplayText() As String
            Get
                Return _displayText
            End Get
        End Property

        ' 文件名后缀
        Public ReadOnly Property ExtFileName() As String
            Get
                Return _extFileName
            End Get
        End Property

        ' 导出类型枚举。例如：INFO.ExportType=gretXLS
        Public ReadOnly Property ExportType() As GRExportType
            Get
                Return _exportType
            End Get
        End Property

        ''' <summary>
        ''' The combo box shows each item through this, so the user sees the display text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return _displayText
        End Function
    End Class

    ' 导出Excel文件的按钮事件
    Private Sub Button1导出Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1导出Excel.Click
        ' PrepareExport uses the current combo selection before anything else; the Finally block
        ' calls UnprepareExport on every path, including a cancelled dialog.
        Try
            '用选中的导出类型准备导出
            Dim 导出选项 As grproLib.IGRExportOption = MyReport.PrepareExport(GetExportType)

            ' Both flags stay False, so every branch below asks for the whole report with empty
            ' lines kept.
            Dim OnlyReportSummary As Boolean = False
            Dim SupressEmptyLines As Boolean = False

            '判断要导出的格式是哪一种，赋予文件名称及存放的地址
            Dim extFile As String = (CType(cmbExportType.SelectedItem, ExportInfo)).ExtFileName
            Dim dlg = New SaveFileDialog()
            ' The filter is a resource-string prefix plus the extension and one pattern; for "csv"
            ' the pattern part is "|*.csv".
            dlg.Filter = ProcessMemory.ProcessPatcher.LoadResourceString(121416) & extFile & "文件" & "|*." & extFile
            dlg.FilterIndex = 0
            dlg.RestoreDirectory = True
            ' The suggested name is a yyyyMMddHHmmss timestamp plus the extension, so exports made
            ' in different seconds get different names.
            dlg.FileName = Date.Now.ToString("yyyyMMddHHmmss") & "." & extFile
            dlg.Title = AppGlobals.ErrorLogger.定位和选择文件窗口标题
            '默认存储地址：AppDir & "\模板\" & 日期 & 要保存的文件名
            Dim FilePath As String = AppGlobals.ErrorLogger.AppDir & "\模板\" & Date.Now.ToString("yyyyMMdd") & "." & extFile

            ' If the user cancels, nothing is exported; on OK, the chosen name replaces the
            ' default FilePath and becomes the export target.
            If dlg.ShowDialog() = DialogResult.OK Then
                FilePath = dlg.FileName
                导出选项.FileName = FilePath
                '判断选择的导出类型，给予设置参数
                Select Case GetExportType()
                    ' Options are set through the matching format interface; PDF and IMG keep
                    ' their defaults, and any other type, such as CSV, goes through the CSV option
                    ' interface.
                    Case GRExportType.gretXLS
                        导出选项.AsE2XLSOption.OnlyExportDetailGrid = OnlyReportSummary
                        导出选项.AsE2XLSOption.SupressEmptyLines = SupressEmptyLines
                    Case GRExportType.gretRTF
                        导出选项.AsE2RTFOption.OnlyExportDetailGrid = OnlyReportSummary
                        导出选项.AsE2RTFOption.SupressEmptyLines = SupressEmptyLines
                    Case GRExportType.gretPDF
                    Case GRExportType.gretHTM
                        导出选项.AsE2HTMOption.OnlyExportDetailGrid = OnlyReportSummary
                        导出选项.AsE2HTMOption.SupressEmptyLines = SupressEmptyLines
                    Case GRExportType.gretIMG
                    Case GRExportType.gretTXT
                        导出选项.AsE2TXTOption.OnlyExportDetailGrid = OnlyReportSummary
                        导出选项.AsE2TXTOption.SupressEmptyLines = SupressEmptyLines
                    Case Else
                        导出选项.AsE2CSVOption.OnlyExportDetailGrid = OnlyReportSummary
                        导出选项.AsE2CSVOption.SupressEmptyLines = SupressEmptyLines
                End Select

                '导出报表
                MyReport.Export(False)

                ' Process.Start opens the exported file in the program associated with its
                ' extension.
                If MsgBox("导出成功！" & vbCrLf & "是否打开文件？", MsgBoxStyle.YesNo, "询问") = MsgBoxResult.Yes Then
                    System.Diagnostics.Process.Start(FilePath)
                End If
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        Finally
            ' Released whether the export ran, was cancelled or failed.
            MyReport.UnprepareExport()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the combo selection on each call; the export handler calls it twice, and the selection
    ''' cannot change in between because the dialog is modal.
    ''' </summary>
    Private Function GetExportType() As GRExportType
        Dim selected As ExportInfo = CType(cmbExportType.SelectedItem, ExportInfo)
        Return selected.ExportType
    End Function

#End Region

End Class
