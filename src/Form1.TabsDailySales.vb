' Routes the main form's toolbar, home-page pictures and menu into the front-sales, purchasing,
' product, VIP and sales-statistics views, and fills the two sales-statistics grids. Each
' navigation handler first looks for its permission name in ErrorLogger.权限控制 and stops after the
' no-permission message when the name is missing. It then switches tab or opens a modal form and
' reloads that view's lists. 读取销售设置 copies system parameters into shared ErrorLogger fields,
' including NumberFormat, which both the column formats and the total rows read. 读取日销售统计订单 lists
' orders grouped by receipt, adds a totals row, and passes the collected order ids to 读取日销售统计,
' which fills the detail grid with its own totals row.
Imports AppGlobals
Imports DataAccess

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empty cells in these amount columns show the number format instead of a blank, and filled cells use
    ''' it too. Total rows that get a pre-formatted string keep that text as is, since Format only
    ''' applies to formattable values.
    ''' </summary>
    Sub DGV金额格式()
        ' Each column gets the same string as NullValue and as Format, so with two decimals a
        ' blank cell shows the literal text "0.00" and 3.5 shows as 3.50.
        Try
            Column1_日销售统计_订单列表_原价金额.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_日销售统计_订单列表_原价金额.DefaultCellStyle.Format = ErrorLogger.NumberFormat
            Column1_日销售统计_订单列表_实收金额.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_日销售统计_订单列表_实收金额.DefaultCellStyle.Format = ErrorLogger.NumberFormat
            Column1_日销售统计_销售价.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_日销售统计_销售价.DefaultCellStyle.Format = ErrorLogger.NumberFormat
            Column1_日销售统计_单价.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_日销售统计_单价.DefaultCellStyle.Format = ErrorLogger.NumberFormat
            Column1_日销售统计_合计.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_日销售统计_合计.DefaultCellStyle.Format = ErrorLogger.NumberFormat

            ' The purchase-statistics columns are set here as well, so one call formats both the
            ' sales grids and the purchase grids.
            Column1_进货统计分析_成本金额.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_进货统计分析_成本金额.DefaultCellStyle.Format = ErrorLogger.NumberFormat
            Column1_进货统计明细_进货价.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_进货统计明细_进货价.DefaultCellStyle.Format = ErrorLogger.NumberFormat
            Column1_进货统计明细_合计.DefaultCellStyle.NullValue = ErrorLogger.NumberFormat
            Column1_进货统计明细_合计.DefaultCellStyle.Format = ErrorLogger.NumberFormat

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>从系统参数取销售设置，并按销售小数位数设数字格式（DGV金额格式 之前调用）。</summary>
    Sub 读取销售设置()
        Try
            Dim dt As DataTable = Database.GetDataTable("select * from 系统参数")
            ' With no row in 系统参数, every shared setting, NumberFormat included, keeps its earlier
            ' value.
            If dt.Rows.Count > 0 Then
                ErrorLogger.允许负库存销货 = CBool(dt.Rows(0)("允许负库存销货"))
                ErrorLogger.VIP升级方式 = dt.Rows(0)("VIP升级方式").ToString
                ErrorLogger.金额转积分 = CDbl(dt.Rows(0)("金额转积分"))
                ErrorLogger.积分转金额 = CDbl(dt.Rows(0)("积分转金额"))
                ErrorLogger.销售小数位数 = dt.Rows(0)("销售小数位数").ToString
                ' Worked example: 销售小数位数 "2" yields "0.00", and "0" or a negative value yields
                ' "0", which rounds to whole units. Non-numeric text makes CInt throw, which is
                ' logged, and NumberFormat then stays as it was although 销售小数位数 has already been
                ' replaced.
                ErrorLogger.NumberFormat = If(CInt(ErrorLogger.销售小数位数) > 0, "0." & New String("0"c, CInt(ErrorLogger.销售小数位数)), "0")
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '前台销售 工具柜单击事件
    Private Sub OpenFrontSalesTab(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1前台销售.Click, PictureBox1主页_前台销售.Click
        Try
            ' The view opens only when the permission value contains this name. Otherwise the
            ' shared message is shown and the tab, date and lists stay as they were.
            If Not ErrorLogger.权限控制.Contains("前台销售") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If
            改变导航菜单背景(ToolStripButton1前台销售)

            TabControl1.SelectTab(TabPage1前台销售)

            '更新仓库名称下拉列表 
            前台销售_读取仓库()

            '获取时间
            DateTimePicker1前台销售_销售日期.Format = DateTimePickerFormat.Custom
            DateTimePicker1前台销售_销售日期.CustomFormat = "yyyy-MM-dd"
            ' The date string converts implicitly to a DateTime at midnight, so the sale date
            ' carries no time of day.
            DateTimePicker1前台销售_销售日期.Value = DateTime.Now.ToString("yyyy-MM-dd")

            '生成单号
            前台销售_生成单号()
            '生成商品类别
            读取商品类别()
            '光标停在扫描条码处
            TextBox1前台销售_扫描条码.Focus()
            ' An empty registry value means nothing was saved yet, so receipt printing defaults to
            ' on. Saved text must convert with CBool, or the exception is logged and the checkbox
            ' keeps its state.
            If ErrorLogger.读取注册表("基本设置", "打印小票", "", ErrorLogger.当前用户名).ToString <> "" Then
                CheckBox_前台销售_打印小票.Checked = CBool(ErrorLogger.读取注册表("基本设置", "打印小票", "", ErrorLogger.当前用户名).ToString)
            Else
                CheckBox_前台销售_打印小票.Checked = True

            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '采购进货 工具柜单击事件
    Private Sub OpenPurchaseTab(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1采购进货.Click, PictureBox1主页_采购进货.Click
        Try
            If Not ErrorLogger.权限控制.Contains("采购进货") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If
            改变导航菜单背景(ToolStripButton1采购进货)

            '切换到采购进货
            TabControl1.SelectTab(TabPage1采购进货)
            '更新供应商下拉列表           
            读取供应商()
            读取仓库()
            DateTimePicker1采购进货_单据日期.Format = DateTimePickerFormat.Custom
            DateTimePicker1采购进货_单据日期.CustomFormat = "yyyy-MM-dd H:mm:ss"
            ' Unlike the sales date, the purchase date keeps the current time to the second,
            ' matching its custom format.
            DateTimePicker1采购进货_单据日期.Value = DateTime.Now.ToString("yyyy-MM-dd H:mm:ss")
            '生成单号
            生成采购进货单号()

            读取商品类别()

            读取颜色数据()
            读取单位数据()


        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try

    End Sub

    '商品中心 工具柜单击事件
    Private Sub OpenProductCenter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1商品中心.Click, PictureBox1主页_商品中心.Click
        Try
            If Not ErrorLogger.权限控制.Contains("商品中心") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If
            改变导航菜单背景(ToolStripButton1商品中心)

            ' ShowDialog blocks this handler until the form closes, and the form opens in the same
            ' window state as the main form.
            Dim fo As New Form2_商品中心
            fo.WindowState = Me.WindowState
            fo.ShowDialog()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    'VIP会员中心 工具单击事件
    Private Sub OpenVipMembers(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1VIP会员.Click
        Try
            If Not ErrorLogger.权限控制.Contains("VIP会员管理") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If
            改变导航菜单背景(ToolStripButton1VIP会员)

            Dim fo As New Form2_VIP会员管理
            fo.WindowState = Me.WindowState
            fo.ShowDialog()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '统计分析 菜单单击事件
    Private Sub ShowMonthSalesSummary(ByVal sender As Object, ByVal e As EventArgs) Handles 统计分析ToolStripMenuItem.Click
        Try

            If Not ErrorLogger.权限控制.Contains("统计分析") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If

            ' Both statistics handlers move the same FlowLayoutPanel into the condition panel. The
            ' summary and detail views therefore share one set of filter controls and differ only
            ' in what they show or hide.
            Panel_日销售统计_条件分类.Controls.Add(FlowLayoutPanel_销售统计框架)
            FlowLayoutPanel_销售统计框架.Location = New Point(0, 0)

            TabControl1.SelectTab(TabPage1日销售统计)
            Button_日销售统计_后一天.Visible = False
            Button_日销售统计_前一天.Visible = False
            Label_日销售统计_分隔.Visible = True
            Panel_销售统计_按钮框架.Visible = True
            Button_日销售统计_开始搜索.Focus()
            日销售统计_读取仓库()
            Label_销售统计标题.Text = "统计查询"
            DateTimePicker_日销售统计_日期.Checked = False
            DateTimePicker_日销售统计_日期2.Visible = True
            DateTimePicker_日销售统计_日期2.Value = DateTime.Now.ToString("yyyy-MM-dd")
            DateTimePicker_日销售统计_日期2.Checked = True

            DateTimePicker_日销售统计_日期.Checked = True
            ' AddDays(1 - Now.Day) lands on the first of the current month: on the 17th it adds
            ' -16. The range therefore runs from month start to today.
            DateTimePicker_日销售统计_日期.Value = DateTime.Now.AddDays(1 - Now.Day).ToString("yyyy-MM-dd")

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try

    End Sub

    '日销售统计
    Private Sub ShowDailySalesStats(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1日销售统计.Click, PictureBox1主页_销售明细.Click
        Try
            If Not ErrorLogger.权限控制.Contains("销售明细统计") Then
                MsgBox(ErrorLogger.无权限提示)
                Exit Sub
            End If

            ' Single-day mode shows the previous/next-day buttons and hides and unchecks the
            ' second date, so only one date remains active.
            Panel_日销售统计_条件分类.Controls.Add(FlowLayoutPanel_销售统计框架)
            FlowLayoutPanel_销售统计框架.Location = New Point(0, 0)

            改变导航菜单背景(ToolStripButton1日销售统计)
            TabControl1.SelectTab(TabPage1日销售统计)
            Button_日销售统计_后一天.Visible = True
            Button_日销售统计_前一天.Visible = True
            Label_日销售统计_分隔.Visible = False
            DateTimePicker_日销售统计_日期2.Visible = False
            DateTimePicker_日销售统计_日期2.Checked = False

            日销售统计_读取仓库()
            DateTimePicker_日销售统计_日期.Checked = True
            DateTimePicker_日销售统计_日期.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Panel_销售统计_按钮框架.Visible = False
            Label_销售统计标题.Text = "销售明细"


        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub


#Region "日销售统计"
    '销售统计 --> 更新仓库名称下拉列表
    Sub 日销售统计_读取仓库()
        Dim dt As DataTable
        Try
            Try
                ' The old table is unbound before the member names are reset and a new table is
                ' bound. Any failure while clearing is ignored so that loading still proceeds.
                ComboBox_日销售统计_仓库.DataSource = Nothing
            Catch ex As Exception

            End Try
            dt = Database.GetDataTable("SELECT ID, 仓库名称 FROM [仓库]")
            If dt.Rows.Count > 0 Then
                ' Member names are set only when rows exist, but even an empty table is bound,
                ' which leaves the combo box without items.
                ComboBox_日销售统计_仓库.ValueMember = "仓库名称"
                ComboBox_日销售统计_仓库.DisplayMember = "仓库名称"
            End If
            ComboBox_日销售统计_仓库.DataSource = dt
            ' With no warehouses nothing is selected.
            If dt.Rows.Count > 0 Then ComboBox_日销售统计_仓库.SelectedIndex = 0

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '传入日销售统计的筛选条件语句
    Public Sub 读取日销售统计订单(ByVal sql As String, ByVal ParamArray 参数() As Object)
        Try

            Try
                DataGridView_日销售统计_订单列表.DataSource = Nothing
            Catch ex As Exception

            End Try

            Dim dt As DataTable

            ' The caller's condition and 参数 go to 参数查询, while the selected warehouse is
            ' concatenated with single quotes doubled. Rows group per receipt together with order
            ' id, operator, member and remark, so a receipt whose lines differ in remark appears
            ' more than once. Rows are sorted by each group's earliest 操作时间.
            dt = Database.参数查询("SELECT 小票单号,sum(number)as 数量,SUM(总金额)as 原价金额 ,SUM(成交价*number)as 实收金额 ,备注,订单id,操作员,会员号,会员姓名," _
                                       & "MIN(操作时间)as 日期 FROM [销售明细] where " & sql & "and 仓库名称='" & Replace(CStr(ComboBox_日销售统计_仓库.SelectedValue), "'", "''") & "' group by 小票单号,订单id,操作员,会员号,会员姓名,备注 order by min(操作时间) ", 参数)

            Dim dr As DataRow
            Me.Column1_日销售统计_订单列表_小票单号.DataPropertyName = "小票单号"
            Me.Column1_日销售统计_订单列表_数量.DataPropertyName = "数量"
            Me.Column1_日销售统计_订单列表_原价金额.DataPropertyName = "原价金额"
            Me.Column1_日销售统计_订单列表_实收金额.DataPropertyName = "实收金额"
            Me.Column1_日销售统计_订单列表_备注.DataPropertyName = "备注"
            Me.Column1_日销售统计_订单列表_订单ID.DataPropertyName = "订单id"
            Me.Column1_日销售统计_订单列表_操作员.DataPropertyName = "操作员"
            Me.Column1_日销售统计_订单列表_会员号.DataPropertyName = "会员号"
            Me.Column1_日销售统计_订单列表_会员姓名.DataPropertyName = "会员姓名"
            ' The MIN(操作时间) result is aliased 日期 in the query, so the column binds to that name.
            Me.Column1_日销售统计_订单列表_日期.DataPropertyName = "日期"

            '累计单据时间段的订单id
            Dim 订单id列表 As String = ""
            Dim 订单数 As Integer = 0
            Dim number_sum As Integer = 0
            Dim cash_origin As Double = 0
            Dim cash_real As Double = 0


            ' This loop joins the order ids with commas and sums the quantity and both amounts in
            ' code; 订单数 only decides whether a separator comes first. The list later becomes the
            ' IN clause for the detail grid: "7,9" turns into ('7','9'), and with no orders it
            ' holds just ''.
            For Each dr In dt.Rows
                If 订单数 = 0 Then
                    订单id列表 = dr("订单id")
                Else
                    订单id列表 = 订单id列表 & "," & dr("订单id")
                End If

                number_sum += dr("数量")
                cash_origin += dr("原价金额")
                cash_real += dr("实收金额")
                订单数 = 订单数 + 1
            Next

            ' The blank DataRow appended after summing becomes the grid's last row. The With block
            ' turns it into the totals row, so it never counts toward the sums.
            dr = dt.NewRow
            dt.Rows.Add(dr)

            DataGridView_日销售统计_订单列表.DataSource = dt
            ' Totals are placed by cell position (label 0, quantity 1, amounts 4 and 5), so
            ' reordering the grid's columns moves them to other columns.
            With DataGridView_日销售统计_订单列表.Rows(DataGridView_日销售统计_订单列表.Rows.Count - 1)
                .Cells(0).Value = "单量合计"
                .Cells(1).Value = number_sum

                ' The amounts are written as strings already formatted with NumberFormat, so the column
                ' Format does not format them again.
                .Cells(4).Value = cash_origin.ToString(ErrorLogger.NumberFormat)
                .Cells(5).Value = cash_real.ToString(ErrorLogger.NumberFormat)
                .DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
                .DefaultCellStyle.Font = New Font("SimSun", 9.0!, FontStyle.Bold)
                .DefaultCellStyle.ForeColor = Color.Coral

            End With

            读取日销售统计(" where 订单id in ('" & Replace(订单id列表, ",", "','") & "' ) ")


        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the line-item grid for the given condition and the selected warehouse, newest id
    ''' first, then adds a totals row. The sql text is appended directly after [销售明细], so callers
    ''' must pass it beginning with a where clause, as 读取日销售统计订单 does.
    ''' </summary>
    Public Sub 读取日销售统计(ByVal sql As String, ByVal ParamArray 参数() As Object)
        Try

            Try
                DataGridView_日销售统计_明细.DataSource = Nothing
            Catch ex As Exception

            End Try

            Dim dt As DataTable = Database.参数查询("SELECT 条码,商品名称,number,成交价,小票单号,颜色,折扣,单位,型号,合计,操作时间,销售日期,备注,单价 FROM [销售明细]" & sql & "and 仓库名称='" & Replace(CStr(ComboBox_日销售统计_仓库.SelectedValue), "'", "''") & "' order by id desc", 参数)

            Me.Column1_日销售统计_商品名称.DataPropertyName = "商品名称"
            Me.Column1_日销售统计_商品编码.DataPropertyName = "条码"
            Me.Column1_日销售统计_数量.DataPropertyName = "number"
            Me.Column1_日销售统计_销售价.DataPropertyName = "成交价"
            Me.Column1_日销售统计_小票单号.DataPropertyName = "小票单号"
            Me.Column1_日销售统计_颜色.DataPropertyName = "颜色"
            Me.Column1_日销售统计_折扣.DataPropertyName = "折扣"
            Me.Column1_日销售统计_单位.DataPropertyName = "单位"
            Me.Column1_日销售统计_规格型号.DataPropertyName = "型号"
            Me.Column1_日销售统计_合计.DataPropertyName = "合计"
            Me.Column1_日销售统计_操作时间.DataPropertyName = "操作时间"
            Me.Column1_日销售统计_备注.DataPropertyName = "备注"
            Me.Column1_日销售统计_单价.DataPropertyName = "单价"


            ' This empty row is added before binding so that the last grid row is free for the
            ' total label and amount.
            Dim dr As DataRow = dt.NewRow
            dt.Rows.Add(dr) '添加记录
            DataGridView_日销售统计_明细.DataSource = dt

            ' The total comes from a separate SUM over the same condition rather than from the
            ' displayed rows. isnull turns an empty result into 0, which shows as "0.00" with two
            ' decimals.
            Dim total As DataTable = Database.参数查询("SELECT isnull(sum(合计),0)as 销售金额 FROM [销售明细]" & sql & "and 仓库名称='" & Replace(CStr(ComboBox_日销售统计_仓库.SelectedValue), "'", "''") & "'", 参数)

            ' The label goes into cell 4 and the total into cell 9 by position, matching the
            ' grid's column order.
            With DataGridView_日销售统计_明细.Rows(DataGridView_日销售统计_明细.Rows.Count - 1)
                .Cells(4).Value = "合计："
                .Cells(9).Value = Convert.ToDouble(total.Rows(0)("销售金额")).ToString(ErrorLogger.NumberFormat)
                .DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
                .DefaultCellStyle.Font = New Font("SimSun", 9.0!, FontStyle.Bold)
                .DefaultCellStyle.ForeColor = Color.Coral

            End With

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub StepSalesDateBack(ByVal sender As Object, ByVal e As EventArgs) Handles Button_日销售统计_前一天.Click
        Try
            ' AddDays(-1) keeps the time of day and crosses month and year boundaries, so from the
            ' 1st of a month it moves to the last day of the previous month.
            DateTimePicker_日销售统计_日期.Value = DateTimePicker_日销售统计_日期.Value.AddDays(-1)
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

#End Region

End Class
