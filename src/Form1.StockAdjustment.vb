' Runs the stock adjustment tab of Form1, which serves three modes: transfer (调拨), count (盘点) and
' adjustment (调整). Each mode's handler checks its permission and starts a new bill. It then sets
' grid columns and labels, sets _actionType, reloads the warehouse combos and finally numbers the
' bill, which depends on _actionType. Products come in through the Form2_商品中心 picker or a filter
' clause passed to 库存调整读取商品数据, which adds grid rows or adds 1 to an existing row and then calls
' 库存调整合计. A separate preset handler fills the purchase statistics date range and reruns those
' statistics.
Imports AppGlobals
Imports DataAccess

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The branch is chosen by the clicked button's trimmed caption, so a caption that matches no
    ''' Case leaves both dates unchanged and only reruns the statistics.
    ''' </summary>
    Private Sub OnDateRangePresetClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_进货统计分析_昨天.Click, Button_进货统计分析_本年.Click, Button_进货统计分析_本月.Click, Button_进货统计分析_本季.Click, Button_进货统计分析_本周.Click, Button_进货统计分析_今天.Click
        Try

            Dim nowdt As Date = Date.Now
            Select Case CType(sender, Button).Text.Trim()
                Case "今天"
                    ' The yyyy-MM-dd string is turned back into a Date, so 今天 and 昨天 carry no time
                    ' of day, while the 本周, 本月 and 本季 start dates come straight from nowdt and
                    ' keep the current time.
                    DateTimePicker_进货统计分析_日期1.Value = Date.Now.ToString("yyyy-MM-dd")
                    DateTimePicker_进货统计分析_日期2.Value = Date.Now.ToString("yyyy-MM-dd")
                Case "昨天"
                    DateTimePicker_进货统计分析_日期1.Value = Date.Now.AddDays(-1).ToString("yyyy-MM-dd")
                    DateTimePicker_进货统计分析_日期2.Value = Date.Now.AddDays(-1).ToString("yyyy-MM-dd")

                Case "本周"
                    Dim 周几 As Integer = nowdt.DayOfWeek
                    ' DayOfWeek gives Sunday as 0, and mapping it to 7 makes Monday the first day
                    ' of the week. On a Wednesday (3) the start is today minus 2 days. On a Sunday
                    ' (7) it is today minus 6 days, and the end is that Monday plus 6.
                    If 周几 = 0 Then 周几 = 7
                    DateTimePicker_进货统计分析_日期1.Value = nowdt.AddDays(1 - 周几) '本周周一
                    DateTimePicker_进货统计分析_日期2.Value = nowdt.AddDays(1 - 周几).AddDays(6).ToString("yyyy-MM-dd") '本周周日
                Case "本月"
                    ' Adding 1 - Day moves to the 1st, so on the 17th this is AddDays(-16). The
                    ' end adds one month to that 1st and steps back a day, which gives the true
                    ' last day even for February.
                    DateTimePicker_进货统计分析_日期1.Value = nowdt.AddDays(1 - nowdt.Day)               '本月月初
                    DateTimePicker_进货统计分析_日期2.Value = nowdt.AddDays(1 - nowdt.Day).AddMonths(1).AddDays(-1) '本月月末
                Case "本季"
                    ' Mod binds tighter than subtraction, so this moves back (Month - 1) Mod 3
                    ' months from the 1st. In August, 7 Mod 3 = 1 gives 1 July. The end is 1
                    ' October minus a day, which is 30 September.
                    DateTimePicker_进货统计分析_日期1.Value = nowdt.AddDays(1 - nowdt.Day).AddMonths(0 - (nowdt.Month - 1) Mod 3) '本季度初
                    DateTimePicker_进货统计分析_日期2.Value = nowdt.AddDays(1 - nowdt.Day).AddMonths(0 - (nowdt.Month - 1) Mod 3).AddMonths(3).AddDays(-1) '本季度末
                Case "本年"
                    DateTimePicker_进货统计分析_日期1.Value = New Date(nowdt.Year, 1, 1) '今年的第一天
                    DateTimePicker_进货统计分析_日期2.Value = New Date(nowdt.Year, 12, 31) '本年末
            End Select

            ' Reruns the statistics by calling the start button's handler directly, with that
            ' button as sender.
            PurchaseStatsButtonClick(Button_进货统计分析_开始统计, Nothing)

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Rebinds the source warehouse combo to every row of 仓库, keyed by id and showing 仓库名称. Errors
    ''' from clearing the old DataSource are ignored. When the table is empty, SelectedIndex = 0
    ''' throws, and the outer handler logs it.
    ''' </summary>
    Sub 库存调整_读取仓库()
        Try

            Try
                ComboBox_库存调整_仓库.DataSource = Nothing
            Catch ex As Exception

            End Try

            Dim dt As DataTable = Database.GetDataTable("select * from 仓库")

            If dt.Rows.Count > 0 Then
                ComboBox_库存调整_仓库.ValueMember = "id"
                ComboBox_库存调整_仓库.DisplayMember = "仓库名称"
            End If

            ComboBox_库存调整_仓库.DataSource = dt
            ComboBox_库存调整_仓库.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same load as 库存调整_读取仓库 but for the destination warehouse combo, which only transfer mode
    ''' shows and loads.
    ''' </summary>
    Sub 库存调整_读取入仓库()
        Try

            Try
                ComboBox_库存调整_入仓库.DataSource = Nothing
            Catch ex As Exception

            End Try

            Dim dt As DataTable = Database.GetDataTable("select * from 仓库")

            If dt.Rows.Count > 0 Then
                ComboBox_库存调整_入仓库.ValueMember = "id"
                ComboBox_库存调整_入仓库.DisplayMember = "仓库名称"
            End If

            ComboBox_库存调整_入仓库.DataSource = dt
            ComboBox_库存调整_入仓库.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub


    '库存调拨
    Private Sub OnTransferAdjustClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 库存调拨ToolStripMenuItem.Click, PictureBox1主页_库存调整.Click
        Try
            ' Each mode is gated by its own permission name in 权限控制.
            If Not ErrorLogger.权限控制.Contains("库存调拨") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If


            ' The batch panel belongs to count mode only, so it is hidden here.
            Panel1_盘点_批量框.Visible = False
            _isLocked = True

            Label_库存调整_数量合计.Tag = "库存调拨"

            TabControl1.SelectTab(TabPage1库存调整)
            NewBill(Button1_库存调整_新建单据, Nothing)
            ' Transfer sets only these four columns. 账面数 and 实盘数 keep whatever visibility the
            ' previously chosen mode gave them.
            DataGridView1库存调整.Columns("Column1_库存调整_销售价").Visible = False
            DataGridView1库存调整.Columns("Column1_库存调整_金额合计").Visible = False
            DataGridView1库存调整.Columns("Column1_库存调整_差异数").Visible = False
            DataGridView1库存调整.Columns("Column1_库存调整_调整数量").Visible = True
            ' The mode (调拨, 盘点, 调整) is the bill type that 设置调整库存单号 counts bills of, so it
            ' must be set before that call at the end of this handler.
            _actionType = "调拨"
            Label_库存调整_库存调整单.Text = "库存调拨单"
            Label44.Text = "调拨日期:"
            Label48.Text = "调入仓库:"
            Label48.Visible = True
            TextBox_库存调整_调整原因.Text = ""
            ComboBox_库存调整_入仓库.Visible = True '库存调拨才显示 调入仓库
            ' Transfer has no reason box; the second combo, captioned 调入仓库, takes its place.
            TextBox_库存调整_调整原因.Visible = False
            库存调整_读取仓库()
            库存调整_读取入仓库()
            设置调整库存单号()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub OnStockCountClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 库存盘点ToolStripMenuItem.Click, PictureBox1主页_盘点.Click
        Try
            If Not ErrorLogger.权限控制.Contains("盘点") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If
            Label_库存调整_数量合计.Tag = "盘点"
            _isLocked = True
            TabControl1.SelectTab(TabPage1库存调整)
            NewBill(Button1_库存调整_新建单据, Nothing)
            ' Count mode shows book, counted and difference quantities and hides the adjust
            ' quantity. It leaves 销售价 and 金额合计 as the last mode set them.
            DataGridView1库存调整.Columns("Column1_库存调整_账面数").Visible = True
            DataGridView1库存调整.Columns("Column1_库存调整_差异数").Visible = True
            DataGridView1库存调整.Columns("Column1_库存调整_实盘数").Visible = True
            DataGridView1库存调整.Columns("Column1_库存调整_调整数量").Visible = False
            _actionType = "盘点"
            Label_库存调整_库存调整单.Text = "库存盘点单"
            Label44.Text = "盘点日期:"
            TextBox_库存调整_调整原因.Text = ""
            Panel1_盘点_批量框.Visible = True
            ' Count mode works within one warehouse, so only the source combo is reloaded below.
            ComboBox_库存调整_入仓库.Visible = False
            TextBox_库存调整_调整原因.Visible = True
            库存调整_读取仓库()
            设置调整库存单号()
        Catch ex As Exception

        End Try
    End Sub


    '调整库存
    Private Sub OnOtherAdjustClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调整库存ToolStripMenuItem.Click
        Try
            If Not ErrorLogger.权限控制.Contains("调整库存") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If
            Panel1_盘点_批量框.Visible = False
            _isLocked = True

            TabControl1.SelectTab(TabPage1库存调整)
            NewBill(Button1_库存调整_新建单据, Nothing)
            ' Adjust mode hides the book quantity and prices but shows both the adjust quantity
            ' and the difference.
            DataGridView1库存调整.Columns("Column1_库存调整_账面数").Visible = False
            DataGridView1库存调整.Columns("Column1_库存调整_销售价").Visible = False
            DataGridView1库存调整.Columns("Column1_库存调整_金额合计").Visible = False
            DataGridView1库存调整.Columns("Column1_库存调整_调整数量").Visible = True
            DataGridView1库存调整.Columns("Column1_库存调整_差异数").Visible = True
            _actionType = "调整"
            Label_库存调整_库存调整单.Text = "调整库存单"
            Label44.Text = "操作日期:"
            ' Label48 is reused: transfer captions it 调入仓库, while this mode captions it 备注.
            Label48.Text = "备注:"
            Label48.Visible = True
            TextBox_库存调整_调整原因.Text = ""
            Label_库存调整_数量合计.Tag = "调增库存"
            ComboBox_库存调整_入仓库.Visible = False '库存调拨才显示 调入仓库
            TextBox_库存调整_调整原因.Visible = True
            库存调整_读取仓库()
            设置调整库存单号()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the next bill number as the current date in yyyyMMdd, then "-", then one more than
    ''' the number of stored bills of this type. The count covers bills from all dates, so with 4
    ''' earlier 盘点 bills the suffix is -5. An empty result gives -1, the same as 0 + 1.
    ''' </summary>
    Sub 设置调整库存单号()
        Try
            Dim 单据编号 As String = DateTime.Now.ToString("yyyyMMdd")
            Dim dt As DataTable
            ' Bills of the current mode (_actionType: 调整, 调拨 or 盘点) are counted.
            dt = Database.参数查询("select 调整单据编号 from 库存调整order where 单据类型=@p0 order by 调整日期 desc", _actionType)
            If dt.Rows.Count > 0 Then
                单据编号 = 单据编号 + "-" + (dt.Rows.Count + 1).ToString
            Else
                单据编号 = 单据编号 + "-1"
            End If

            TextBox_库存调整_单据编号.Text = 单据编号 ''按日期生成单号
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product center as a picker, with stock, price and unrelated buttons hidden. It is
    ''' limited to the warehouse selected in the source combo.
    ''' </summary>
    Private Sub Button_库存调整_选择商品_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_库存调整_选择商品.Click
        Try
            Dim form2 As Form2_商品中心 = New Form2_商品中心

            form2.Text = "选择商品"
            form2.Label1头.Text = "选择商品"
            form2.Button1条形码打印.Visible = False
            form2.Button1添加新产品.Visible = False
            form2.Button1批量导入产品.Visible = False
            form2.Button1批量操作.Text = "确定，选中商品"
            form2.Button1批量操作.Width = form2.Button1批量操作.Width + 50
            form2.DataGridView1.Columns("库存").Visible = False
            form2.DataGridView1.Columns("售价").Visible = False
            form2.选择商品模式 = True
            form2.仓库选择id = ComboBox_库存调整_仓库.SelectedValue

            If form2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only an OK result with a non-empty id adds anything. Quotes in the id are
                ' doubled before it goes into the filter clause.
                If form2.选择商品id <> "" Then
                    库存调整读取商品数据(" and ID='" + Replace(form2.选择商品id, "'", "''") + "'")
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' strsql is appended as-is after "where 1=1", so callers pass a clause beginning with " and "
    ''' and with quotes already escaped. The inner join on cangku returns only products that have a
    ''' stock row in the selected warehouse, so any other product ends in the "does not exist"
    ''' message.
    ''' </summary>
    Sub 库存调整读取商品数据(ByVal strsql As String)
        Try
            Dim 仓库id As String = ComboBox_库存调整_仓库.SelectedValue
            Dim dt As DataTable


            dt = Database.GetDataTable("select *,0 as cgdjjjj from (select p.ID, p.商品编码, p.商品条码, p.商品名称, p.规格型号, p.类别, p.是否上架, p.预设进货价, u.单位, c.库存量 as 库存 from 商品表 p join cangku c on c.商品ID=p.ID left join 单位表 u on u.ID=p.单位 where c.仓库='" + Replace(仓库id, "'", "''") + "') s where 1=1" + strsql)

            If dt.Rows.Count > 0 Then

                For Each dr As DataRow In dt.Rows
                    Dim 已有该行 As Boolean = False
                    ' With scanner entry on, an existing row with the same 商品编码 gets 1 added to
                    ' its adjust quantity, and no new row is added. Val treats an empty cell as 0.
                    If CheckBox1库存调整_扫描枪录入.Checked = True Then
                        '若是支持扫描枪，则遍历datagridview如果已有该产品行，则那行的数量加1，若不存在则新建一行
                        For j = 0 To DataGridView1库存调整.RowCount - 1
                            If Not (DataGridView1库存调整.Rows(j).Cells("Column1_库存调整_商品编码").Value Is Nothing) Then
                                If DataGridView1库存调整.Rows(j).Cells("Column1_库存调整_商品编码").Value.ToString <> "" Then
                                    If DataGridView1库存调整.Rows(j).Cells("Column1_库存调整_商品编码").Value.ToString = dr("商品编码") Then '相同 即可加1"
                                        DataGridView1库存调整.Rows(j).Cells("Column1_库存调整_调整数量").Value = Val(DataGridView1库存调整.Rows(j).Cells("Column1_库存调整_调整数量").Value) + 1
                                        已有该行 = True
                                        ' Only the first matching row is incremented.
                                        Exit For
                                    End If
                                End If
                            End If

                        Next
                    End If

                    If 已有该行 Then Continue For

                    '不存在，新建一行
                    Dim 行号 As Integer = DataGridView1库存调整.Rows.Add()
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_商品ID").Value = dr("id")
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_商品编码").Value = dr("商品编码")
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_商品名称").Value = dr("商品名称")
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_规格型号").Value = dr("规格型号")
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_单位").Value = dr("单位")
                    ' The book quantity is shown in ErrorLogger.NumberFormat. A null 库存 makes CDbl
                    ' throw, which the outer handler logs, and the remaining rows are then
                    ' skipped.
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_账面数").Value = CDbl(dr("库存")).ToString(ErrorLogger.NumberFormat)

                    ' For a count, the counted quantity starts at the book quantity. The adjust
                    ' quantity starts blank when several products load at once and "0" when only
                    ' one does.
                    If _actionType = "盘点" Then
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_实盘数").Value = dr("库存")
                        If dt.Rows.Count > 1 Then
                            DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_调整数量").Value = ""
                        Else
                            DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_调整数量").Value = "0" '盘点时默认显示0 让他自己录入实际库存
                        End If
                    Else
                        ' A scanned product starts at 1; each further scan adds 1.
                        DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_调整数量").Value = If(CheckBox1库存调整_扫描枪录入.Checked, "1", "")
                    End If

                    ' The 销售价 column is filled from the product's preset purchase price, and the
                    ' amount starts blank.
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_销售价").Value = dr("预设进货价")
                    DataGridView1库存调整.Rows(行号).Cells("Column1_库存调整_金额合计").Value = ""

                Next

                ' The scan box is cleared only after a successful lookup, so a barcode with no
                ' match stays in the box.
                If TextBox_库存调整_扫描条码.Text <> "" Then
                    TextBox_库存调整_扫描条码.Text = ""
                End If

                库存调整合计()
            Else
                MsgBox("该产品不存在！")
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

End Class
