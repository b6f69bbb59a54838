Imports System.Reflection
Imports AppGlobals

''' <summary>前台销售：每项收银操作从它的按钮、菜单或快捷键进入。</summary>
Public Class SalesTests
    Private Const C As String = "Column1前台销售_"

    Private Shared Function 调(ByVal 对象 As Object, ByVal 名称 As String, ByVal ParamArray 参数() As Object) As Object
        Return 对象.GetType().GetMethod(名称, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(对象, 参数)
    End Function

    Private Shared Sub 按键(ByVal f As Form1, ByVal 键 As Keys)
        调(f, "HandleSalesShortcutKey", f, New KeyEventArgs(键))
    End Sub

    Private Shared Sub 点(ByVal 窗 As Control, ByVal 名称 As String)
        CType(控件(窗, 名称), Button).PerformClick()
    End Sub

    Private Shared Function 点过(ByVal 窗 As Control, ByVal 名称 As String) As Boolean
        点(窗, 名称)
        Return True
    End Function

    Private Shared Function 表(ByVal f As Form1) As DataGridView
        Return CType(控件(f, "DataGridView1前台销售"), DataGridView)
    End Function

    Private Shared Function 格(ByVal f As Form1, ByVal 行 As Integer, ByVal 列 As String) As String
        Return CStr(表(f).Rows(行).Cells(C & 列).Value)
    End Function

    Private Shared Function 值(ByVal sql As String, ByVal ParamArray 参数() As Object) As Object
        Return DataAccess.Database.参数查询(sql, 参数).Rows(0)(0)
    End Function

    ''' <summary>装好程序，打开前台销售页（工具栏按钮），可以扫码。</summary>
    Private Shared Function 开单() As Form1
        安装到临时目录()
        ErrorLogger.权限控制 = "前台销售"
        Dim f As New Form1()
        Dim 句柄 As IntPtr = f.Handle
        ' 不显示窗口（Form1_Load 做启动检查），只把它和销售页标为可见，子控件的 Visible 才有意义。
        可见标志.SetValue(f, True)
        GetType(Form1).GetField("_barcodeScanMode", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, True)
        CType(控件(f, "ToolStrip1菜单"), ToolStrip).Items("ToolStripButton1前台销售").PerformClick()
        可见标志.SetValue(控件(f, "TabPage1前台销售"), True)
        Return f
    End Function

    ''' <summary>新商品，返回条码。折扣 ≠ 1 时为特价商品。</summary>
    Private Shared Function 新商品(ByVal 价 As Double, Optional ByVal 折扣 As Double = 1, Optional ByVal 库存 As Integer = 10) As String
        Dim 码 As String = 唯一名("69")
        DataAccess.Database.参数查询("insert into 商品表 (商品编码, 商品条码, 商品名称, 销售价, 会员价, 销售折扣, 是否特价, 积分, 库存) values (@p0, @p0, @p1, @p2, @p3, @p4, @p5, 1, @p6)",
            码, "品" & 码, 价, 价 / 2, 折扣, 折扣 <> 1, 库存)
        Return 码
    End Function

    Private Shared Function 扫(ByVal f As Form1, ByVal ParamArray 码() As String) As Form1
        For Each m As String In 码
            控件(f, "TextBox1前台销售_扫描条码").Text = m
        Next
        Return f
    End Function

    ''' <summary>一张两行的订单（矿泉水 2×2.50，本子 1×12.00 折 0.9），返回 订单id。</summary>
    Private Shared Function 新订单(ByVal 单号 As String, ByVal 已结算1未结算2 As Integer) As Integer
        DataAccess.Database.参数查询("insert into 前台销售_历史订单 (单号, 出货仓库, 金额, 已结算1未结算2, 备注) values (@p0, '1', 15.8, @p1, @p0)", 单号, 已结算1未结算2)
        Dim id As Integer = CInt(值("select 订单id from 前台销售_历史订单 where 单号=@p0", 单号))
        For Each 行 As Object() In {New Object() {新商品(2.5), 2, 2.5, 1, 2.5, 5.0}, New Object() {新商品(12, 0.9), 1, 12.0, 0.9, 10.8, 10.8}}
            DataAccess.Database.参数查询("insert into 销售明细 (订单id, 小票单号, 商品id, 条码, 商品名称, number, 单价, 折扣, 成交价, 合计) select @p0, @p1, ID, 商品条码, 商品名称, @p3, @p4, @p5, @p6, @p7 from 商品表 where 商品条码 = @p2",
                id, 单号, 行(0), 行(1), 行(2), 行(3), 行(4), 行(5))
        Next
        Return id
    End Function

    ''' <summary>订单列表窗里 单号 那一行（没有时为 Nothing）。</summary>
    Private Shared Function 单行(ByVal 窗 As Form, ByVal 单号 As String) As DataGridViewRow
        Return CType(控件(窗, "DataGridView1"), DataGridView).Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells("Column1单号").Value) = 单号)
    End Function

    ''' <summary>在订单列表窗里选中 单号 那一行，按 Enter（窗口自己的按键处理）。</summary>
    Private Shared Function 选单(ByVal 窗 As Form, ByVal 单号 As String) As Boolean
        Dim 行 As DataGridViewRow = 单行(窗, 单号)
        If 行 Is Nothing Then Return False
        行.DataGridView.CurrentCell = 行.Cells("Column1单号")
        调(窗, 窗.GetType().Name & "_KeyDown", 窗, New KeyEventArgs(Keys.Enter))
        Return True
    End Function

    <Fact>
    Public Sub 打开前台销售页有仓库日期和新单号()
        Using f As Form1 = 开单()
            Assert.True(CType(控件(f, "ComboBox1前台_出货仓库"), ComboBox).Items.Count > 0)
            Assert.Equal(Now.Date, CType(控件(f, "DateTimePicker1前台销售_销售日期"), DateTimePicker).Value.Date)
            Assert.Matches("^XS\d{6}$", 控件(f, "TextBox1前台销售_单据编号").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 扫码加入商品并合计_特价商品按折扣()
        Using f As Form1 = 扫(开单(), 新商品(2.5), 新商品(12, 0.9))
            Assert.Equal(2, 表(f).RowCount)
            Assert.Equal("10.80", 格(f, 1, "合计金额"))
            Assert.Equal("会员价金额: 13.30", 控件(f, "Label1前台销售_销售金额合计").Text)
            Assert.Equal("合计售价: 14.50", 控件(f, "Label1前台销售_原价格").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 扫描框回车按商品编码加入()
        Dim 编码 As String = 唯一名("BM")
        DataAccess.Database.参数查询("insert into 商品表 (商品编码, 商品条码, 商品名称, 销售价, 积分, 库存) values (@p0, @p1, '毛巾', 6, 1, 10)", 编码, 唯一名("69"))
        Using f As Form1 = 扫(开单(), 编码)
            Assert.Equal(0, 表(f).RowCount)
            调(控件(f, "TextBox1前台销售_扫描条码"), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
            Assert.Equal("毛巾", 格(f, 0, "商品名称"))
            Assert.Equal("", 控件(f, "TextBox1前台销售_扫描条码").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 无库存商品问过才卖()
        Dim 码 As String = 新商品(30, 1, 0)
        Using f As Form1 = 开单()
            Using 应答 As New 弹窗应答(Function(w) SetResult(w, DialogResult.No))
                扫(f, 码)
            End Using
            Assert.Equal(0, 表(f).RowCount)
            控件(f, "TextBox1前台销售_扫描条码").Text = ""
            Using 应答 As New 弹窗应答(Function(w) SetResult(w, DialogResult.Yes))
                扫(f, 码)
            End Using
            Assert.Equal(1, 表(f).RowCount)
        End Using
    End Sub

    ''' <summary>Mono 的 Control 自己的可见标志。</summary>
    Private Shared ReadOnly 可见标志 As FieldInfo = GetType(Control).GetField("is_visible", BindingFlags.Instance Or BindingFlags.NonPublic)

    Private Shared Function SetResult(ByVal w As Form, ByVal r As DialogResult) As Boolean
        w.DialogResult = r
        Return True
    End Function

    <Fact>
    Public Sub F10从商品中心选商品()
        Dim 码 As String = 新商品(8)
        Dim id As String = 值("select ID from 商品表 where 商品条码=@p0", 码).ToString
        Using f As Form1 = 开单(), 应答 As New 弹窗应答(
                Function(w)
                    If Not TypeOf w Is Form2_商品中心 Then Return False
                    CType(w, Form2_商品中心).选择商品id = id
                    Return SetResult(w, DialogResult.OK)
                End Function)
            按键(f, Keys.F10)
            Assert.Equal(码, 格(f, 0, "商品编码"))
        End Using
    End Sub

    <Fact>
    Public Sub 表中改数量和F6改折扣重算金额_删除键删行()
        Using f As Form1 = 扫(开单(), 新商品(10), 新商品(4))
            Dim g As DataGridView = 表(f)
            g.CurrentCell = g.Rows(0).Cells(C & "数量")
            g.CurrentCell.Value = "3"
            调(f, "SalesGridCellEndEdit", g, New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, 0))
            Assert.Equal("30.00", 格(f, 0, "合计金额"))
            Using 应答 As New 弹窗应答(
                    Function(w)
                        If Not TypeOf w Is Form_前台销售_修改商品信息 Then Return False
                        控件(w, "TextBox折扣").Text = "0.5"
                        点(w, "Button确定")
                        Return True
                    End Function)
                按键(f, Keys.F6)
            End Using
            Assert.Equal("5.00", 格(f, 0, "折后价"))
            Assert.Equal("15.00", 格(f, 0, "合计金额"))
            按键(f, Keys.Delete)
            Assert.Equal(1, g.RowCount)
            Assert.Equal("会员价金额: 4.00", 控件(f, "Label1前台销售_销售金额合计").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 设为赠品后不收钱不积分()
        Using f As Form1 = 扫(开单(), 新商品(10), 新商品(4))
            表(f).CurrentCell = 表(f).Rows(1).Cells(C & "商品名称")
            表(f).ContextMenuStrip.Items("设为赠品ToolStripMenuItem").PerformClick()
            Assert.Equal("0.00", 格(f, 1, "合计金额"))
            Assert.False(CBool(表(f).Rows(1).Cells(C & "积分").Value))
            Assert.Equal("会员价金额: 10.00", 控件(f, "Label1前台销售_销售金额合计").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 输入会员卡打会员折扣_F7解除后恢复()
        Dim 卡 As String = 唯一名("VIP")
        DataAccess.Database.参数查询("insert into vip (id, metedate, 积分, 会员折扣, 状态) values (@p0, '李四', 88, 0.8, '启用')", 卡)
        Using f As Form1 = 扫(开单(), 新商品(10), 新商品(20, 0.9))
            控件(f, "TextBox1前台销售_VIP会员").Text = 卡
            Assert.Equal("会员姓名:李四", 控件(f, "Label前台销售_VIP姓名").Text)
            Assert.Equal("会员价金额: 24.00", 控件(f, "Label1前台销售_销售金额合计").Text)
            按键(f, Keys.F7)
            Assert.Equal("", 控件(f, "Label前台销售_VIP姓名").Text)
            Assert.Equal("18.00", 格(f, 1, "合计金额"))
            Assert.Equal("会员价金额: 28.00", 控件(f, "Label1前台销售_销售金额合计").Text)
        End Using
    End Sub

    <Fact>
    Public Sub F8整单打折按折扣和按总金额()
        Using f As Form1 = 扫(开单(), 新商品(10), 新商品(30))
            Dim 填 As Func(Of String, String, Func(Of Form, Boolean)) =
                Function(金额, 折)
                    Return Function(w)
                               If Not TypeOf w Is Form_前台销售_整单打折 Then Return False
                               控件(w, "TextBox总金额").Text = 金额
                               控件(w, "TextBox总折扣").Text = 折
                               点(w, "Button确定")
                               Return True
                           End Function
                End Function
            ' 打开后焦点到总金额，什么都不填就确定：不打折
            Using 应答 As New 弹窗应答(Function(w) TypeOf w Is Form_前台销售_整单打折 AndAlso (Not 控件(w, "TextBox总金额").Focused OrElse 点过(w, "Button确定")))
                按键(f, Keys.F8)
            End Using
            Assert.Equal("会员价金额: 40.00", 控件(f, "Label1前台销售_销售金额合计").Text)
            Using 应答 As New 弹窗应答(填("0.00", "8"))
                按键(f, Keys.F8)
            End Using
            Assert.Equal("24.00", 格(f, 1, "合计金额"))
            Assert.Equal("会员价金额: 32.00", 控件(f, "Label1前台销售_销售金额合计").Text)
            Using 应答 As New 弹窗应答(填("20", "3"))
                按键(f, Keys.F8)
            End Using
            Assert.Equal("会员价金额: 20.00", 控件(f, "Label1前台销售_销售金额合计").Text)
        End Using
    End Sub

    <Fact>
    Public Sub F3解挂列出挂单并载入()
        Dim 挂 As String = 唯一名("G"), 结 As String = 唯一名("J")
        Dim 卡 As String = 唯一名("VIP")
        Dim 会员 As Integer = 新编号("insert into vip (id, metedate, Accounter, 状态) values (@p0, '王五', '13800000000', '启用')", 卡)
        DataAccess.Database.参数查询("update 前台销售_历史订单 set VIPID=@p0 where 订单id=@p1", 会员, 新订单(挂, 2))
        新订单(结, 1)
        Dim 列出了结算单 As Boolean = True
        Using f As Form1 = 开单(), 应答 As New 弹窗应答(
                Function(w)
                    If Not TypeOf w Is Form_前台销售_解单 Then Return False
                    列出了结算单 = 单行(w, 结) IsNot Nothing
                    Return 选单(w, 挂)
                End Function)
            按键(f, Keys.F3)
            Assert.False(列出了结算单)
            Assert.Equal(挂, 控件(f, "TextBox1前台销售_单据编号").Text)
            Assert.Equal(卡, 控件(f, "TextBox1前台销售_VIP会员").Text)
            Assert.Equal(2, 表(f).RowCount)
            Assert.Equal("会员价金额: 15.80", 控件(f, "Label1前台销售_销售金额合计").Text)
        End Using
    End Sub

    <Fact>
    Public Sub F4历史订单载入后停用结算_Esc清空()
        Dim 单号 As String = 唯一名("H")
        新订单(单号, 1)
        Dim 空时段行数 As Integer = -1
        Using f As Form1 = 开单()
            Using 应答 As New 弹窗应答(
                    Function(w)
                        If Not TypeOf w Is Form_前台销售_历史订单 Then Return False
                        ' 先查一个没有订单的时段（表格应清空），再不限时段查回来
                        Dim 起 As DateTimePicker = 控件(w, "DateTimePicker1"), 止 As DateTimePicker = 控件(w, "DateTimePicker2")
                        起.Value = #1/1/2000# : 止.Value = #1/2/2000#
                        起.Checked = True : 止.Checked = True
                        点(w, "Button查询")
                        空时段行数 = CType(控件(w, "DataGridView1"), DataGridView).RowCount
                        起.Checked = False : 止.Checked = False
                        点(w, "Button查询")
                        Return 选单(w, 单号)
                    End Function)
                按键(f, Keys.F4)
            End Using
            Assert.Equal(0, 空时段行数)
            Assert.Equal("10.80", 格(f, 1, "合计金额"))
            Assert.False(控件(f, "Button1前台销售_开始结算").Enabled)
            Using 应答 As New 弹窗应答(Function(w) w.Text = "取消订单" AndAlso SetResult(w, DialogResult.Yes))
                按键(f, Keys.Escape)
            End Using
            Assert.Equal(0, 表(f).RowCount)
            Assert.True(控件(f, "Button1前台销售_开始结算").Enabled)
            Assert.NotEqual(单号, 控件(f, "TextBox1前台销售_单据编号").Text)
        End Using
    End Sub

    <Fact>
    Public Sub F9退货载入负数量的新单()
        Dim 单号 As String = 唯一名("T")
        新订单(单号, 1)
        Using f As Form1 = 开单(), 应答 As New 弹窗应答(Function(w) TypeOf w Is Form_前台销售_历史订单 AndAlso 选单(w, 单号))
            按键(f, Keys.F9)
            Assert.Equal("-2", 格(f, 0, "数量"))
            Assert.Equal("会员价金额: -15.80", 控件(f, "Label1前台销售_销售金额合计").Text)
            Assert.True(控件(f, "Button1前台销售_开始结算").Enabled)
            Assert.Equal("退货:" & 单号, 控件(f, "TextBox1前台销售_备注").Text)
        End Using
    End Sub

    ''' <summary>结算窗算出找零；之后保存订单的 SQL 在隐藏字符串里，停在那里，单子留在屏幕上。</summary>
    <Fact>
    Public Sub F5结算显示找零_空单拒绝()
        Using f As Form1 = 开单()
            Using 应答 As New 弹窗应答()
                按键(f, Keys.F5)
                Assert.Single(应答.已关闭)
            End Using
            扫(f, 新商品(12.5))
            Dim 找零 As String = ""
            Using 应答 As New 弹窗应答(
                    Function(w)
                        If Not TypeOf w Is Form_前台销售_结算 Then Return False
                        控件(w, "TextBox收款").Text = "20"
                        找零 = 控件(w, "Label找零").Text
                        点(w, "Button确定")
                        Return True
                    End Function)
                按键(f, Keys.F12)
            End Using
            Assert.Equal("7.50", 找零)
            Assert.Equal(1, 表(f).RowCount)
            f.正在处理()
            Assert.True(控件(f, "Panel_前台销售_正在处理订单").Visible)
            调(f, "Button_前台销售_正在处理关闭_Click", f, EventArgs.Empty)
            Assert.False(控件(f, "Panel_前台销售_正在处理订单").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub 打印小票_没有打印机时打印到文件()
        Using f As Form1 = 扫(开单(), 新商品(3))
            Using 应答 As New 弹窗应答()
                调(f, "Button_前台销售_打印小票_Click", 控件(f, "Button_前台销售_打印小票"), EventArgs.Empty)
            End Using
            Dim 文件 As String = mirivo.程序硬盘号 & "小票_" & 控件(f, "TextBox1前台销售_单据编号").Text & ".png"
            Assert.True(System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 OrElse IO.File.Exists(文件))
        End Using
    End Sub

    <Fact>
    Public Sub 隐藏菜单_打印小票选择_时钟_退出确认()
        Using f As Form1 = 开单()
            点(f, "Button_前台销售_隐藏菜单")
            Assert.False(控件(f, "Panel_前台销售_说明").Visible)
            Dim 勾 As CheckBox = CType(控件(f, "CheckBox_前台销售_打印小票"), CheckBox)
            勾.Checked = False
            调(f, "CheckBox_前台销售_打印小票_Click", 勾, EventArgs.Empty)
            勾.Checked = True
            CType(控件(f, "ToolStrip1菜单"), ToolStrip).Items("ToolStripButton1前台销售").PerformClick()
            Assert.False(勾.Checked)
            调(f, "UpdateClockLabel", f, EventArgs.Empty)
            Assert.Matches("^\d{4}年\d\d月\d\d日 \d\d时\d\d分\d\d秒$", 控件(f, "Label1前台销售_日期时间").Text)
            Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
            Using 应答 As New 弹窗应答(Function(w) SetResult(w, DialogResult.No))
                调(f, "HandleFormClosing", f, e)
            End Using
            Assert.True(e.Cancel)
        End Using
    End Sub
End Class
