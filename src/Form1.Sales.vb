' 前台销售: the sales page's order numbers, warehouse list, order history and returns, gift and special-price lines, and receipt printing.
Partial Public Class Form1

    ''' <summary>新的销售单据编号：单据订单编码 中 前台销售 的前缀 + 已有最大序号加一（按编码长度补零）。</summary>
    Public Sub 前台销售_生成单号()
        Try
            Dim 编码 As DataTable = DataAccess.Database.参数查询("select 编码前缀, 编码长度 from 单据订单编码 where 单据类型=@p0", "前台销售")
            Dim 前缀 As String = 编码.Rows(0)("编码前缀").ToString
            Dim 最大 As DataTable = DataAccess.Database.参数查询("select max(单号) from 前台销售_历史订单 where 单号 like @p0", 前缀 & "%")
            Dim 序号 As Long = 1
            If 最大.Rows.Count > 0 AndAlso Not IsDBNull(最大.Rows(0)(0)) Then 序号 = CLng(Val(最大.Rows(0)(0).ToString.Substring(前缀.Length))) + 1
            TextBox1前台销售_单据编号.Text = 前缀 & 序号.ToString(New String("0"c, CInt(编码.Rows(0)("编码长度"))))
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>出货仓库下拉框：显示仓库名称，值为仓库 ID（商品表.仓库ID 与之比较）。</summary>
    Public Sub 前台销售_读取仓库()
        Try
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID, 仓库名称 from 仓库 order by ID")
            ComboBox1前台_出货仓库.DisplayMember = "仓库名称"
            ComboBox1前台_出货仓库.ValueMember = "ID"
            ComboBox1前台_出货仓库.DataSource = dt
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 历史订单（F4）：选中的订单显示在销售表中，开始结算 停用，直到清空。从 退货 进入时，订单各行以负数量
    ''' 载入为一张新单，结算即退款。
    ''' </summary>
    Private Sub OpenHistoryOrders(ByVal sender As Object, ByVal e As EventArgs) Handles Button前台销售_历史订单.Click
        Try
            Dim 退货 As Boolean = sender Is Button前台销售_退货
            Dim frm As New Form_前台销售_历史订单
            If 退货 Then frm.Text = "选择要退货的订单"
            If frm.ShowDialog() <> DialogResult.Yes OrElse frm.历史订单ID <= 0 Then Exit Sub
            Dim 单 As DataTable = DataAccess.Database.参数查询("select * from 前台销售_历史订单 where 订单id = @p0", frm.历史订单ID)
            If 单 Is Nothing OrElse 单.Rows.Count = 0 Then Exit Sub
            ClearSale(Button1前台销售_开始结算, Nothing)
            Dim h As DataRow = 单.Rows(0)
            If 退货 Then
                TextBox1前台销售_备注.Text = "退货:" & h("单号").ToString
            Else
                TextBox1前台销售_单据编号.Text = h("单号").ToString
                TextBox1前台销售_备注.Text = h("备注").ToString
                DateTimePicker1前台销售_销售日期.Value = h("归档日期")
                Label_前台销售_历史订单ID.Text = h("订单id").ToString
            End If
            ComboBox1前台_出货仓库.SelectedValue = CInt(Val(h("出货仓库").ToString))
            Dim vip As DataTable = DataAccess.Database.参数查询("select * from vip where carno = @p0", h("VIPID"))
            If vip IsNot Nothing AndAlso vip.Rows.Count > 0 Then
                TextBox1前台销售_VIP会员.Tag = vip.Rows(0)("carno")
                Label前台销售_VIP姓名.Text = "会员姓名:" & vip.Rows(0)("metedate").ToString
                Label前台销售_VIP积分.Text = "会员积分:" & vip.Rows(0)("积分").ToString
            End If
            Dim 明细 As DataTable = DataAccess.Database.参数查询("select 销售明细.*, 商品表.商品编码 from 销售明细 left join 商品表 on 销售明细.商品id = 商品表.ID where 销售明细.订单id = @p0 order by 销售明细.id", frm.历史订单ID)
            Dim 符号 As Integer = If(退货, -1, 1)
            For Each r As DataRow In 明细.Rows
                Dim c As DataGridViewCellCollection = DataGridView1前台销售.Rows(DataGridView1前台销售.Rows.Add()).Cells
                c("Column1前台销售_商品编码").Value = r("商品编码").ToString
                c("Column1前台销售_商品名称").Value = r("商品名称")
                c("Column1前台销售_规格型号").Value = r("型号")
                c("Column1前台销售_颜色").Value = r("颜色")
                c("Column1前台销售_单位").Value = r("单位")
                c("Column1前台销售_销售价").Value = CDbl(r("单价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
                c("Column1前台销售_折扣").Value = r("折扣")
                c("Column1前台销售_折扣").ToolTipText = r("折扣").ToString
                c("Column1前台销售_数量").Value = 符号 * CInt(r("number"))
                c("Column1前台销售_折后价").Value = CDbl(r("成交价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
                c("Column1前台销售_合计金额").Value = (符号 * CDbl(r("合计"))).ToString(AppGlobals.ErrorLogger.NumberFormat)
                c("Column1前台销售_备注").Value = r("备注")
                c("Column1前台销售_商品ID").Value = r("商品id")
                If Not 退货 Then c("Column1前台销售_销售单ID").Value = r("id")
            Next
            前台销售合计()
            If Not 退货 Then Button1前台销售_开始结算.Enabled = False
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>F9 与 退货 按钮：选一张历史订单退货。</summary>
    Private Sub ReturnOrder(ByVal sender As Object, ByVal e As EventArgs) Handles Button前台销售_退货.Click
        OpenHistoryOrders(Button前台销售_退货, e)
    End Sub

    ''' <summary>正在处理订单 的遮罩（由 正在处理 在界面线程上调用）。</summary>
    Private Sub ShowProcessingState()
        Panel_前台销售_正在处理订单.Visible = True
        Panel_前台销售_正在处理订单.BringToFront()
        Panel_前台销售_正在处理订单.Refresh()
    End Sub

    Private Sub Button_前台销售_正在处理关闭_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_前台销售_正在处理关闭.Click
        Panel_前台销售_正在处理订单.Visible = False
    End Sub

    ''' <summary>回车：条码在输入时已查过，框中仍有文字即按商品编码查找并加入一行。</summary>
    Private Sub TextBox1前台销售_扫描条码_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1前台销售_扫描条码.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        If Button1前台销售_开始结算.Enabled = False OrElse TextBox1前台销售_扫描条码.Text.Trim = "" Then Exit Sub
        Dim dt As DataTable = DataAccess.Database.参数查询("select ID from 商品表 where 商品编码=@p0", TextBox1前台销售_扫描条码.Text.Trim)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then 前台销售读取商品数据(" ( [ID] = " & CInt(dt.Rows(0)("ID")) & ")")
        TextBox1前台销售_扫描条码.Focus()
    End Sub

    ''' <summary>显示或隐藏快捷键说明。</summary>
    Private Sub Button_前台销售_隐藏菜单_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_前台销售_隐藏菜单.Click
        Panel_前台销售_说明.Visible = Not Panel_前台销售_说明.Visible
    End Sub

    ''' <summary>是否自动打印小票，存入本机设置（OpenFrontSalesTab 读取）。</summary>
    Private Sub CheckBox_前台销售_打印小票_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_前台销售_打印小票.Click
        AppGlobals.ErrorLogger.保存设置到数据库("基本设置", "打印小票", CStr(CheckBox_前台销售_打印小票.Checked), AppGlobals.ErrorLogger.ini_文件路径)
    End Sub

    ''' <summary>当前行设为赠品：折扣 0，金额 0，不积分。</summary>
    Private Sub 设为赠品ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 设为赠品ToolStripMenuItem.Click
        Try
            If DataGridView1前台销售.CurrentRow Is Nothing Then Exit Sub
            Dim c As DataGridViewCellCollection = DataGridView1前台销售.CurrentRow.Cells
            c("Column1前台销售_折扣").Value = 0
            c("Column1前台销售_折扣").ToolTipText = "0"
            c("Column1前台销售_折后价").Value = 0.0R.ToString(AppGlobals.ErrorLogger.NumberFormat)
            c("Column1前台销售_合计金额").Value = 0.0R.ToString(AppGlobals.ErrorLogger.NumberFormat)
            c("Column1前台销售_积分").Value = False
            c("Column1前台销售_备注").Value = "赠品"
            前台销售合计()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>当前行按商品的会员价（特价）出售。</summary>
    Private Sub 设为特价商品ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 设为特价商品ToolStripMenuItem.Click
        Try
            If DataGridView1前台销售.CurrentRow Is Nothing Then Exit Sub
            Dim c As DataGridViewCellCollection = DataGridView1前台销售.CurrentRow.Cells
            Dim dt As DataTable = DataAccess.Database.参数查询("select 会员价 from 商品表 where ID = @p0", c("Column1前台销售_商品ID").Value)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
            Dim 特价 As Double = CDbl(dt.Rows(0)(0))
            If CDbl(c("Column1前台销售_销售价").Value) <> 0 Then c("Column1前台销售_折扣").Value = Math.Round(特价 / CDbl(c("Column1前台销售_销售价").Value), 4)
            c("Column1前台销售_折后价").Value = 特价.ToString(AppGlobals.ErrorLogger.NumberFormat)
            c("Column1前台销售_合计金额").Value = (特价 * CDbl(c("Column1前台销售_数量").Value)).ToString(AppGlobals.ErrorLogger.NumberFormat)
            前台销售合计()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 打印小票：表中的订单（结算后自动打印时表尚未清空）。自动打印（_autoPrintReceipt）直接送打印机，
    ''' 按钮打印先预览。
    ''' </summary>
    Private Sub Button_前台销售_打印小票_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_前台销售_打印小票.Click
        Try
            Dim 自动 As Boolean = _autoPrintReceipt
            _autoPrintReceipt = False
            If DataGridView1前台销售.RowCount = 0 Then
                MsgBox("没有可打印的订单", MsgBoxStyle.OkOnly, "打印小票")
                Exit Sub
            End If
            Dim f As String = AppGlobals.ErrorLogger.NumberFormat
            Dim 行 As New List(Of String)
            Dim 公司 As DataTable = DataAccess.Database.GetDataTable("select top 1 公司名称 from 公司资料")
            If 公司.Rows.Count > 0 AndAlso 公司.Rows(0)(0).ToString <> "" Then 行.Add(公司.Rows(0)(0).ToString)
            行.Add("销售小票")
            行.Add("单号: " & TextBox1前台销售_单据编号.Text)
            行.Add("日期: " & Now.ToString("yyyy-MM-dd HH:mm"))
            If Label前台销售_VIP姓名.Text <> "" Then 行.Add(Label前台销售_VIP姓名.Text)
            行.Add(New String("-"c, 32))
            For Each r As DataGridViewRow In DataGridView1前台销售.Rows
                行.Add(CStr(r.Cells("Column1前台销售_商品名称").Value) & " " & CStr(r.Cells("Column1前台销售_规格型号").Value))
                行.Add("  " & CStr(r.Cells("Column1前台销售_数量").Value) & " x " & CStr(r.Cells("Column1前台销售_折后价").Value) & " = " & CStr(r.Cells("Column1前台销售_合计金额").Value))
            Next
            行.Add(New String("-"c, 32))
            行.Add(Label1前台销售_数量合计.Text)
            行.Add("原价: " & _originalTotal.ToString(f) & "  优惠: " & (_originalTotal - _amountDue).ToString(f))
            行.Add("应收: " & _amountDue.ToString(f))
            If TextBox1前台销售_备注.Text <> "" Then 行.Add("备注: " & TextBox1前台销售_备注.Text)
            行.Add("谢谢惠顾")
            Dim 画 As System.Drawing.Printing.PrintPageEventHandler =
                Sub(s As Object, ev As System.Drawing.Printing.PrintPageEventArgs)
                    Using ft As New Font("宋体", 9)
                        Dim y As Single = ev.MarginBounds.Top
                        For Each t As String In 行
                            ev.Graphics.DrawString(t, ft, Brushes.Black, ev.MarginBounds.Left, y)
                            y += ft.GetHeight(ev.Graphics) + 2
                        Next
                    End Using
                End Sub
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
                ' 没有打印机：小票打印到程序文件夹里的图片文件。
                Dim 文件 As String = mirivo.程序硬盘号 & "小票_" & TextBox1前台销售_单据编号.Text & ".png"
                Using bmp As New Bitmap(360, 40 + 行.Count * 16), g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    画(Me, New System.Drawing.Printing.PrintPageEventArgs(g, New Rectangle(10, 10, 340, bmp.Height - 20), New Rectangle(0, 0, 360, bmp.Height), Nothing))
                    bmp.Save(文件, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                MsgBox("没有安装打印机，小票已打印到文件：" & 文件, MsgBoxStyle.OkOnly, "打印小票")
                Exit Sub
            End If
            Dim doc As New System.Drawing.Printing.PrintDocument With {.DocumentName = TextBox1前台销售_单据编号.Text}
            AddHandler doc.PrintPage, 画
            If 自动 Then
                doc.Print()
            Else
                Using p As New PrintPreviewDialog With {.Document = doc, .Width = 500, .Height = 700}
                    p.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

End Class
