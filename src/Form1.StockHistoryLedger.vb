' Loads saved stock-adjustment or transfer bills into the editing grid, starts a category-based
' batch import for stocktaking, and fills the product ledger tab. For a history bill, the history
' dialog returns an id and an audit flag. The header row in 库存调整order then fills the form fields,
' and the detail rows in 库存调整明细 fill DataGridView1库存调整. _actionType decides which dialog titles
' and header fields apply, and _hasLoadedDocument and _billId record which bill is loaded. For the
' ledger, the product picker returns one id, and each section method queries its own table and
' binds the result to its grid. Each of those methods adds one blank DataRow before binding and
' turns it into a styled total row.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "库存调整"

#Region "库存调整历史单据"
    ''' <summary>
    ''' Opens the history picker and loads the chosen bill. An audited bill (flag 1) is shown
    ''' read-only: save, audit and delete are disabled, the batch panel is locked and the price
    ''' column is hidden. An unaudited bill (flag 0) reverses all of these. Any other flag value
    ''' leaves the buttons, _billId and _hasLoadedDocument unchanged but still loads the fields and
    ''' rows.
    ''' </summary>
    Private Sub LoadAdjustmentFromHistory(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1_库存调整_打开历史单据.Click
        Try

            Dim dg As New Form2_库存调整历史记录
            dg.单据类型 = _actionType
            ' Titles are set only for 调整 and 调拨, and any other _actionType keeps the dialog's own
            ' captions.
            If _actionType = "调整" Then
                dg.Label1头.Text = "库存调整选择历史单据 :"
                dg.Text = "库存调整选择历史单据"
            End If
            If _actionType = "调拨" Then
                dg.Label1头.Text = "调拨选择历史单据 :"
                dg.Text = "调拨选择历史单据"
            End If
            If dg.ShowDialog = DialogResult.OK Then
                Dim dt As DataTable = DataAccess.Database.GetDataTable("select *from 库存调整order where 调整历史单据_id=" & dg.调整历史单据id)

                ' If no header row is found, nothing on the form changes, and the grid keeps
                ' whatever it held before.
                If dt.Rows.Count > 0 Then
                    If dg.订单是否审核 = 1 Then
                        _hasLoadedDocument = True
                        _billId = dg.调整历史单据id
                        Button1_库存调整_保存单据.Enabled = False
                        Button1_库存调整_审核单据.Enabled = False
                        Button1_库存调整_删除本单据.Enabled = False
                        Panel1_盘点_批量框.Enabled = False

                        DataGridView1库存调整.Columns("Column1_库存调整_销售价").Visible = False
                    End If

                    If dg.订单是否审核 = 0 Then
                        _hasLoadedDocument = True
                        _billId = dg.调整历史单据id
                        Button1_库存调整_保存单据.Enabled = True
                        Button1_库存调整_审核单据.Enabled = True
                        Button1_库存调整_删除本单据.Enabled = True
                        Panel1_盘点_批量框.Enabled = True

                        DataGridView1库存调整.Columns("Column1_库存调整_销售价").Visible = True
                    End If

                    ' Every header field is taken from the first row only, even if the query
                    ' returns several.
                    ComboBox_库存调整_仓库.SelectedValue = dt.Rows(0)("仓库_id")

                    ' A transfer fills the destination-warehouse combo, while an adjustment fills
                    ' the reason box instead.
                    If _actionType = "调拨" Then
                        ComboBox_库存调整_入仓库.SelectedValue = dt.Rows(0)("调入仓库id")
                    Else
                        TextBox_库存调整_调整原因.Text = dt.Rows(0)("调整原因") '调整原因，调拨不需要
                    End If
                    DateTimePicker_库存调整_日期.Value = dt.Rows(0)("调整日期")
                    TextBox_库存调整_单据编号.Text = dt.Rows(0)("调整单据编号")
                    TextBox_库存调整_备注.Text = dt.Rows(0)("单据备注")
                    ' The quantity label gets the bare stored value, and the amount label gets it
                    ' after a caption.
                    Label_库存调整_数量合计.Text = dt.Rows(0)("单据数量")
                    Label_库存调整_金额合计.Text = "金额合计：" & dt.Rows(0)("单据金额")
                    Dim 明细表 As DataTable = DataAccess.Database.GetDataTable("select * from  库存调整明细 where 调整历史单据_id = " & dg.调整历史单据id)
                    ' A failure while clearing the grid is swallowed, so the new rows are appended
                    ' after whatever rows remain.
                    Try
                        DataGridView1库存调整.Rows.Clear()
                    Catch ex As Exception

                    End Try
                    ' Each detail row becomes one grid row, and 库存调整合计 runs once after all rows
                    ' are in place.
                    For Each dr As DataRow In 明细表.Rows
                        Dim 行号 As Integer = DataGridView1库存调整.Rows.Add
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_商品ID").Value = dr("商品id")
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_规格型号").Value = dr("品名规格")
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_销售价").Value = dr("单据原价格")
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_调整数量").Value = dr("单据数量")
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_金额合计").Value = dr("单据金额")
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_备注").Value = dr("单据备注")
                        ' 标签 (the product code the bill was saved with) goes into the 商品编码 column.
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_商品编码").Value = dr("标签")

                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_商品名称").Value = dr("商品名")
                    Next
                    库存调整合计()
                End If
            End If
        Catch EX As Exception
            ' The error is logged, and any fields or buttons already changed keep their new state.
            AppGlobals.ErrorLogger.LogError(EX)
        End Try

    End Sub
#End Region

#Region "盘点，与调整共用动态库存"
    ''' <summary>
    ''' The category dialog returns a SQL condition string, which is handed unchanged to 库存调整读取商品数据.
    ''' </summary>
    Private Sub BatchImportByCategory(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1_盘点_从分类批量导入.Click
        Try
            Dim dg As New Form2_盘点_分类批量导入
            If dg.ShowDialog = DialogResult.OK Then
                库存调整读取商品数据(dg.返回sql条件)

            End If

        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Switches to the ledger tab. Any exception is ignored without logging.
    ''' </summary>
    Private Sub ShowProductLedgerTab(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品来住帐查询ToolStripMenuItem.Click

        Try
            TabControl1.SelectTab(TabPage1商品来住帐查询)
        Catch ex As Exception

        End Try

    End Sub

#Region "商品来往帐"
#Region "查询画面"

    ''' <summary>
    ''' Reuses the product-center dialog as a single-choice picker by hiding its printing, add and
    ''' import buttons and its number and selection columns. Its batch button is relabelled as the
    ''' confirm button and widened by 50 pixels. A new dialog is built on each click, so the width
    ''' does not keep growing.
    ''' </summary>
    Private Sub PickProductForLedger(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_来往帐_查找商品.Click
        Try
            Try
                Dim Shangpinid As String = ""

                Dim dg As New Form2_商品中心
                dg.Text = "选择商品（仅单选）"
                dg.Label1头.Text = "选择商品："
                dg.Button1条形码打印.Visible = False
                dg.Button1添加新产品.Visible = False
                dg.Button1批量导入产品.Visible = False
                dg.Button1批量操作.Text = "确定选中商品"
                dg.Button1批量操作.Width = dg.Button1批量操作.Width + 50
                dg.DataGridView1.Columns("编号列").Visible = False
                dg.DataGridView1.Columns("选择列").Visible = False
                ' The chosen product comes back in 选择商品id. An empty value means nothing was
                ' picked, and no section is refreshed.
                dg.选择商品模式 = True
                dg.不按仓库 = True
                If dg.ShowDialog = DialogResult.OK Then
                    If dg.选择商品id <> "" Then
                        ' The string id is converted implicitly to the Integer parameter of each
                        ' section. Each shown section catches its own errors, so one failing
                        ' section logs the error and empties its grid, and the rest still load.
                        Shangpinid = dg.选择商品id
                        来往帐仓库(Shangpinid)
                        来往帐销售明细(Shangpinid)
                        来往帐进货明细(Shangpinid)
                        来往帐调整明细(Shangpinid)
                        来往帐调拨明细(Shangpinid)
                        来往帐商品信息(Shangpinid)

                    End If

                End If
            Catch EX As Exception
                ' Errors from the picker are logged here. The outer catch only swallows anything
                ' thrown by the logging itself.
                AppGlobals.ErrorLogger.LogError(EX)
            End Try
        Catch ex As Exception

        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Fills the warehouse-stock section. For example, two warehouse rows with 库存量 5 and 7 give a
    ''' total row showing 12. Each row's warehouse id is looked up in 仓库 with a parameterized query,
    ''' and the name is written back into that row's 仓库名称 column before binding.
    ''' </summary>
    Public Sub 来往帐仓库(ByVal id As Integer)
        Try
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from cangku where 商品ID=" & id)

            Column1_来往帐_仓库_仓库名称.DataPropertyName = "仓库名称"
            Column1_来往帐_仓库_库存数.DataPropertyName = "库存量"
            Dim 数量 As Integer = 0
            For Each dr As DataRow In dt.Rows
                数量 = 数量 + dr("库存量")
                ' cangku holds the warehouse's id; the name shown comes from 仓库.
                Dim 仓库 As DataTable = DataAccess.Database.参数查询("select 仓库名称 from 仓库 where ID = @p0", dr("仓库"))
                ' If the lookup finds no warehouse, the row keeps the 仓库名称 value it already had.
                If 仓库 IsNot Nothing AndAlso 仓库.Rows.Count > 0 Then dr("仓库名称") = 仓库.Rows(0)("仓库名称")
            Next
            ' The blank row is added to the table before binding, so it is expected to be the
            ' grid's last row, which is read back on the following lines as the total row.
            Dim dr_add As DataRow = dt.NewRow '不通过 dt.rows.add方式，而是dt的datarow添加到datatable方式 注意：add的不是datatable是datarow
            dt.Rows.Add(dr_add)

            DataGridView1_商品来住帐查询_仓库.DataSource = dt 'datasource要的是 datatable
            Dim dgr As DataGridViewRow = DataGridView1_商品来住帐查询_仓库.Rows(DataGridView1_商品来住帐查询_仓库.Rows.Count - 1)
            dgr.Cells("Column1_来往帐_仓库_仓库名称").Value = "合计数量"
            dgr.Cells("Column1_来往帐_仓库_库存数").Value = 数量

            ' The shading, bold font and coral text set the total row apart from the data rows.
            dgr.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            dgr.DefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 9, FontStyle.Bold)
            dgr.DefaultCellStyle.ForeColor = Color.Coral

        Catch ex As Exception
            ' Unbinding on failure keeps the previous product's figures from staying on screen.
            DataGridView1_商品来住帐查询_仓库.DataSource = Nothing
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the sales section by summing number and 合计 over every sale of the product. For
    ''' example, rows (2, 20.0) and (3, 45.5) give a count of 5 and an amount of 65.5. A null value
    ''' in either column throws, and the catch then empties the grid.
    ''' </summary>
    Public Sub 来往帐销售明细(ByVal id As Integer)
        Try
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from 销售明细 where 商品id =" & id)

            Column1_来往帐_销售明细_单号.DataPropertyName = "小票单号"
            Column1_来往帐_销售明细_日期.DataPropertyName = "销售日期"
            Column1_来往帐_销售明细_出货仓库.DataPropertyName = "仓库名称"
            Column1_来往帐_销售明细_数量.DataPropertyName = "number"
            Column1_来往帐_销售明细_价格.DataPropertyName = "单价"
            Column1_来往帐_销售明细_订单备注.DataPropertyName = "备注"
            Dim 数量 As Integer = 0
            ' The amount is summed as a Double, while the quantity is summed as an Integer.
            Dim 合计金额 As Double = 0
            For Each dr As DataRow In dt.Rows
                数量 = 数量 + dr("number")
                合计金额 = 合计金额 + dr("合计")
            Next
            Dim dr_add As DataRow = dt.NewRow '不通过 dt.rows.add方式，而是dt的datarow添加到datatable方式 注意：add的不是datatable是datarow
            dt.Rows.Add(dr_add)

            DataGridView1_来往帐_销售明细.DataSource = dt 'datasource要的是 datatable
            Dim dgr As DataGridViewRow = DataGridView1_来往帐_销售明细.Rows(DataGridView1_来往帐_销售明细.Rows.Count - 1)
            ' The total row puts its label in the bill-number column (the price column is numeric)
            ' and the amount, formatted with NumberFormat, in the remark column.
            dgr.Cells("Column1_来往帐_销售明细_单号").Value = "合计金额："
            dgr.Cells("Column1_来往帐_销售明细_数量").Value = 数量
            dgr.Cells("Column1_来往帐_销售明细_订单备注").Value = 合计金额.ToString(AppGlobals.ErrorLogger.NumberFormat)
            dgr.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            dgr.DefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 9, FontStyle.Bold)
            dgr.DefaultCellStyle.ForeColor = Color.Coral
        Catch ex As Exception
            DataGridView1_来往帐_销售明细.DataSource = Nothing
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the purchase section from 采购_副单, taking only rows whose 单据类型 is 进货. 数量 and 合计 are
    ''' totalled the same way as in the sales section.
    ''' </summary>
    Public Sub 来往帐进货明细(ByVal id As Integer)
        Try
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from 采购_副单 where 单据类型 ='进货' and 商品id =" & id)

            Column1_来往帐_进货明细_单号.DataPropertyName = "单据编号"
            Column1_来往帐_进货明细_日期.DataPropertyName = "采购日期"
            Column1_来往帐_进货明细_收货仓库.DataPropertyName = "仓库名"
            Column1_来往帐_进货明细_数量.DataPropertyName = "数量"
            Column1_来往帐_进货明细_价格.DataPropertyName = "限价价格"
            Column1_来往帐_进货明细_备注.DataPropertyName = "订单备注"
            Dim 数量 As Integer = 0
            Dim 合计金额 As Double = 0
            For Each dr As DataRow In dt.Rows
                数量 = 数量 + dr("数量")
                合计金额 = 合计金额 + dr("合计")
            Next
            Dim dr_add As DataRow = dt.NewRow '不通过 dt.rows.add方式，而是dt的datarow添加到datatable方式 注意：add的不是datatable是datarow
            dt.Rows.Add(dr_add)

            DataGridView1_来往帐_进货明细.DataSource = dt 'datasource要的是 datatable
            Dim dgr As DataGridViewRow = DataGridView1_来往帐_进货明细.Rows(DataGridView1_来往帐_进货明细.Rows.Count - 1)
            ' As in the sales section, the label goes in the bill-number column and the formatted
            ' amount goes in the remark column.
            dgr.Cells("Column1_来往帐_进货明细_单号").Value = "合计金额："
            dgr.Cells("Column1_来往帐_进货明细_数量").Value = 数量
            dgr.Cells("Column1_来往帐_进货明细_备注").Value = 合计金额.ToString(AppGlobals.ErrorLogger.NumberFormat)
            dgr.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            dgr.DefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 9, FontStyle.Bold)
            dgr.DefaultCellStyle.ForeColor = Color.Coral

        Catch ex As Exception
            DataGridView1_来往帐_进货明细.DataSource = Nothing
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the adjustment section from 库存调整明细, taking only 调整 rows so that transfer rows in the
    ''' same table are left out. Only the quantity is totalled, with no amount.
    ''' </summary>
    Public Sub 来往帐调整明细(ByVal id As Integer)

        Try
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from 库存调整明细 where 单据类型 ='调整' and 商品id =" & id)

            Column1_来往帐_调整明细_单号.DataPropertyName = "调整单据编号"
            Column1_来往帐_调整明细_日期.DataPropertyName = "调整日期"
            Column1_来往帐_调整明细_仓库.DataPropertyName = "仓库名"
            Column1_来往帐_调整明细_数量.DataPropertyName = "单据数量"
            Column1_来往帐_调整明细_备注.DataPropertyName = "单据备注"
            Dim 数量 As Integer = 0
            For Each dr As DataRow In dt.Rows
                数量 = 数量 + dr("单据数量")

            Next
            Dim dr_add As DataRow = dt.NewRow '不通过 dt.rows.add方式，而是dt的datarow添加到datatable方式 注意：add的不是datatable是datarow
            dt.Rows.Add(dr_add)

            DataGridView1_来往帐_库存调整明细.DataSource = dt 'datasource要的是 datatable
            Dim dgr As DataGridViewRow = DataGridView1_来往帐_库存调整明细.Rows(DataGridView1_来往帐_库存调整明细.Rows.Count - 1)
            ' With no amount to show, the total label goes in the remark column, next to the
            ' summed quantity.
            dgr.Cells("Column1_来往帐_调整明细_备注").Value = "合计数量："
            dgr.Cells("Column1_来往帐_调整明细_数量").Value = 数量
            dgr.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            dgr.DefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 9, FontStyle.Bold)
            dgr.DefaultCellStyle.ForeColor = Color.Coral

        Catch ex As Exception
            ' On failure the grid is unbound and the error is logged, the same as in the other
            ' sections.
            DataGridView1_来往帐_库存调整明细.DataSource = Nothing
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub


#End Region

End Class
