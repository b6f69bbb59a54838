' Form1's InitializeComponent: builds the main window from the Chinese-named WithEvents fields
' declared in Form1*.Designer.vb and Form1.BasicInfo.vb. Layout is plain: docking and flow panels, captions
' from the names. The English-named fields in Form1.vb are not used here.
Partial Class Form1

    ' The caption a name gives: a menu item's name without "ToolStripMenuItem", else the part
    ' after the last "_", else the name without its leading type word and number.
    Private Shared Function Caption(ByVal name As String) As String
        If name.EndsWith("ToolStripMenuItem") Then Return name.Substring(0, name.Length - "ToolStripMenuItem".Length)
        If name.Contains("_") Then Return name.Substring(name.LastIndexOf("_"c) + 1)
        Return System.Text.RegularExpressions.Regex.Replace(name, "^[A-Za-z]+\d+", "")
    End Function

    ' Names a control, gives it text (buttons, check boxes, labels, group boxes and tab pages take
    ' the caption of their name unless told) and adds it to parent. size is the height of a Top or
    ' Bottom control and the width of any other. A docked control is brought to the front, so
    ' docked controls fill their parent from the outside in, in the order they are added.
    Private Function AddControl(Of T As Control)(ByVal c As T, ByVal parent As Control, ByVal name As String, Optional ByVal text As String = Nothing, Optional ByVal dock As DockStyle = DockStyle.None, Optional ByVal size As Integer = 0) As T
        c.Name = name
        If text Is Nothing AndAlso (TypeOf c Is ButtonBase OrElse TypeOf c Is Label OrElse TypeOf c Is GroupBox OrElse TypeOf c Is TabPage) Then text = Caption(name)
        If text IsNot Nothing Then c.Text = text
        If TypeOf c Is ButtonBase Then c.AutoSize = (size = 0)
        If TypeOf c Is Label Then
            c.AutoSize = (size = 0 AndAlso dock <> DockStyle.Fill)
            If TypeOf parent Is FlowLayoutPanel Then c.Margin = New Padding(3, 7, 0, 0)
        End If
        If TypeOf c Is ComboBox Then DirectCast(CObj(c), ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        If TypeOf c Is DataGridView Then
            ' Rows come from code or a DataSource; code adds and removes rows itself.
            Dim g As DataGridView = DirectCast(CObj(c), DataGridView)
            g.AllowUserToAddRows = False
            g.AllowUserToDeleteRows = False
            g.AutoGenerateColumns = False
        End If
        If size > 0 Then
            If dock = DockStyle.Top OrElse dock = DockStyle.Bottom Then c.Height = size Else c.Width = size
        End If
        parent.Controls.Add(c)
        If dock <> DockStyle.None Then
            c.Dock = dock
            c.BringToFront()
        End If
        Return c
    End Function

    ' An unnamed FlowLayoutPanel in parent, for a row of captions, boxes and buttons.
    Private Function Flow(ByVal parent As Control, Optional ByVal dock As DockStyle = DockStyle.Fill, Optional ByVal size As Integer = 0) As FlowLayoutPanel
        Return AddControl(New FlowLayoutPanel With {.AutoScroll = True}, parent, "", "", dock, size)
    End Function

    ' Names a toolbar, menu or status item and gives it the caption of its name unless told.
    Private Function NameItem(Of T As ToolStripItem)(ByVal item As T, ByVal name As String, Optional ByVal text As String = Nothing) As T
        item.Name = name
        item.Text = If(text, Caption(name))
        Return item
    End Function

    ' Adds a column to g: Name is the field name, header the name's last part, read-only unless edit.
    Private Function AddColumn(Of T As DataGridViewColumn)(ByVal g As DataGridView, ByVal c As T, ByVal name As String, Optional ByVal edit As Boolean = False) As T
        c.Name = name
        c.HeaderText = Caption(name)
        c.ReadOnly = Not edit
        Dim b As DataGridViewButtonColumn = TryCast(c, DataGridViewButtonColumn)
        If b IsNot Nothing Then
            b.Text = c.HeaderText
            b.UseColumnTextForButtonValue = True
        End If
        g.Columns.Add(c)
        Return c
    End Function

    Private Function AddTextColumn(ByVal g As DataGridView, ByVal name As String, Optional ByVal edit As Boolean = False) As DataGridViewTextBoxColumn
        Return AddColumn(g, New DataGridViewTextBoxColumn, name, edit)
    End Function

    ' A 96×96 home-page tile; the images are placeholders, so the tooltip tells what it opens.
    Private Function Tile(ByVal parent As Control, ByVal name As String, ByVal tip As String, Optional ByVal size As Integer = 96) As PictureBox
        Dim p As PictureBox = AddControl(New PictureBox With {.BorderStyle = BorderStyle.FixedSingle, .Height = size, .Cursor = Cursors.Hand}, parent, name, , , size)
        ToolTip1.SetToolTip(p, tip)
        Return p
    End Function

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim big As New Font(Me.Font.FontFamily, 14.0F, FontStyle.Bold)
        Dim f As FlowLayoutPanel
        Dim g As DataGridView

        Timer1一秒刷新 = New System.Windows.Forms.Timer(_components)
        ToolTip1 = New ToolTip(_components)
        NotifyIcon1 = New NotifyIcon(_components) With {.Text = "mirivo"}

        '--- Header: the toolbar, the version label, the badge and two hidden browsers
        Panel1主框架 = AddControl(New Panel, Me, NameOf(Panel1主框架), , DockStyle.Top, 40)
        Panel1正版标识 = AddControl(New Panel With {.Visible = False}, Panel1主框架, NameOf(Panel1正版标识), , DockStyle.Right, 80)
        Label版本 = AddControl(New Label With {.TextAlign = ContentAlignment.MiddleRight}, Panel1主框架, NameOf(Label版本), "1.8.0.0", DockStyle.Right, 70)
        WebBrowser1webtj = AddControl(New WebBrowser With {.Visible = False, .Size = New Size(1, 1), .ScriptErrorsSuppressed = True}, Panel1主框架, NameOf(WebBrowser1webtj))
        WebBrowser1TJ = AddControl(New WebBrowser With {.Visible = False, .Size = New Size(1, 1), .ScriptErrorsSuppressed = True}, Panel1主框架, NameOf(WebBrowser1TJ))
        ToolStrip1菜单 = AddControl(New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}, Panel1主框架, NameOf(ToolStrip1菜单), , DockStyle.Fill)
        ToolStripButton1前台销售 = NameItem(New ToolStripButton, NameOf(ToolStripButton1前台销售))
        ToolStripButton1采购进货 = NameItem(New ToolStripButton, NameOf(ToolStripButton1采购进货))
        ToolStripButton1商品中心 = NameItem(New ToolStripButton, NameOf(ToolStripButton1商品中心))
        ToolStripButton1VIP会员 = NameItem(New ToolStripButton, NameOf(ToolStripButton1VIP会员))
        ToolStripButton1日销售统计 = NameItem(New ToolStripButton, NameOf(ToolStripButton1日销售统计))
        ToolStripButton1员工中心 = NameItem(New ToolStripButton, NameOf(ToolStripButton1员工中心))
        ToolStripButton1程序设置 = NameItem(New ToolStripButton, NameOf(ToolStripButton1程序设置))
        ToolStripSplitButton1其它事务 = NameItem(New ToolStripDropDownButton, NameOf(ToolStripSplitButton1其它事务))
        统计分析ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(统计分析ToolStripMenuItem))
        ToolStripMenuItem5 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem5), "")
        进货统计分析ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(进货统计分析ToolStripMenuItem))
        ToolStripMenuItem6 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem6), "")
        调整库存ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(调整库存ToolStripMenuItem))
        库存调拨ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(库存调拨ToolStripMenuItem))
        库存盘点ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(库存盘点ToolStripMenuItem))
        商品来住帐查询ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(商品来住帐查询ToolStripMenuItem), "商品来往帐查询")
        ToolStripSplitButton1其它事务.DropDownItems.AddRange(New ToolStripItem() {统计分析ToolStripMenuItem, ToolStripMenuItem5, 进货统计分析ToolStripMenuItem, ToolStripMenuItem6, 调整库存ToolStripMenuItem, 库存调拨ToolStripMenuItem, 库存盘点ToolStripMenuItem, 商品来住帐查询ToolStripMenuItem})
        ToolStripSplitButton1基础信息 = NameItem(New ToolStripDropDownButton, NameOf(ToolStripSplitButton1基础信息))
        商品类别管理ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(商品类别管理ToolStripMenuItem))
        商品颜色管理ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(商品颜色管理ToolStripMenuItem))
        商品单位管理ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(商品单位管理ToolStripMenuItem))
        VIP会员分组ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(VIP会员分组ToolStripMenuItem))
        ToolStripMenuItem1 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem1), "")
        供应商管理ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(供应商管理ToolStripMenuItem))
        ToolStripMenuItem2 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem2), "")
        公司资料ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(公司资料ToolStripMenuItem))
        多仓库管理ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(多仓库管理ToolStripMenuItem))
        ToolStripSplitButton1基础信息.DropDownItems.AddRange(New ToolStripItem() {商品类别管理ToolStripMenuItem, 商品颜色管理ToolStripMenuItem, 商品单位管理ToolStripMenuItem, VIP会员分组ToolStripMenuItem, ToolStripMenuItem1, 供应商管理ToolStripMenuItem, ToolStripMenuItem2, 公司资料ToolStripMenuItem, 多仓库管理ToolStripMenuItem})
        ToolStripSplitButton1关于软件 = NameItem(New ToolStripDropDownButton, NameOf(ToolStripSplitButton1关于软件))
        关于系统ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(关于系统ToolStripMenuItem))
        输入注册码ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(输入注册码ToolStripMenuItem))
        ToolStripMenuItem7 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem7), "")
        好用快递单打印软件ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(好用快递单打印软件ToolStripMenuItem))
        恒源发货单打印软件ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(恒源发货单打印软件ToolStripMenuItem))
        简用仓库管理软件ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(简用仓库管理软件ToolStripMenuItem))
        安卓电脑条码扫描器ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(安卓电脑条码扫描器ToolStripMenuItem))
        ToolStripSplitButton1关于软件.DropDownItems.AddRange(New ToolStripItem() {关于系统ToolStripMenuItem, 输入注册码ToolStripMenuItem, ToolStripMenuItem7, 好用快递单打印软件ToolStripMenuItem, 恒源发货单打印软件ToolStripMenuItem, 简用仓库管理软件ToolStripMenuItem, 安卓电脑条码扫描器ToolStripMenuItem})
        ToolStrip1菜单.Items.AddRange(New ToolStripItem() {ToolStripButton1前台销售, ToolStripButton1采购进货, ToolStripButton1商品中心, ToolStripButton1VIP会员, ToolStripButton1日销售统计, ToolStripButton1员工中心, ToolStripButton1程序设置, ToolStripSplitButton1其它事务, ToolStripSplitButton1基础信息, ToolStripSplitButton1关于软件})

        '--- Status strip
        StatusStrip1 = AddControl(New StatusStrip, Me, NameOf(StatusStrip1), , DockStyle.Bottom)
        ToolStripStatusLabel1数据库 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1数据库))
        ToolStripStatusLabel1登录 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1登录))
        ToolStripStatusLabel1官网 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1官网))
        ToolStripStatusLabel1联系我们 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1联系我们))
        ToolStripStatusLabel1程序注册 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1程序注册))
        ToolStripStatusLabel1硬盘号 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1硬盘号), "硬盘号:")
        ToolStripStatusLabel1使用教程 = NameItem(New ToolStripStatusLabel, NameOf(ToolStripStatusLabel1使用教程))
        StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1数据库, ToolStripStatusLabel1登录, ToolStripStatusLabel1官网, ToolStripStatusLabel1联系我们, ToolStripStatusLabel1程序注册, ToolStripStatusLabel1硬盘号, ToolStripStatusLabel1使用教程})

        '--- Body: the tab pages. Their headers are hidden: the toolbar and menus switch pages.
        Panel1主框架2 = AddControl(New Panel, Me, NameOf(Panel1主框架2), , DockStyle.Fill)
        TabControl1 = AddControl(New TabControl With {.Appearance = TabAppearance.FlatButtons, .ItemSize = New Size(0, 1), .SizeMode = TabSizeMode.Fixed}, Panel1主框架2, NameOf(TabControl1), , DockStyle.Fill)
        TabPage1主页 = AddControl(New TabPage, TabControl1, NameOf(TabPage1主页))
        TabPage1前台销售 = AddControl(New TabPage, TabControl1, NameOf(TabPage1前台销售))
        TabPage1采购进货 = AddControl(New TabPage, TabControl1, NameOf(TabPage1采购进货))
        TabPage1日销售统计 = AddControl(New TabPage, TabControl1, NameOf(TabPage1日销售统计))
        TabPage1进货统计分析 = AddControl(New TabPage, TabControl1, NameOf(TabPage1进货统计分析))
        TabPage1库存调整 = AddControl(New TabPage, TabControl1, NameOf(TabPage1库存调整))
        TabPage1商品来住帐查询 = AddControl(New TabPage, TabControl1, NameOf(TabPage1商品来住帐查询), "商品来往帐查询")

        '--- 主页: date line and tiles
        Panel1主页 = AddControl(New Panel, TabPage1主页, NameOf(Panel1主页), , DockStyle.Fill)
        PictureBox1主页_右上 = AddControl(New PictureBox, Panel1主页, NameOf(PictureBox1主页_右上), , DockStyle.Right, 200)
        Label日期 = AddControl(New Label With {.Font = big}, Panel1主页, NameOf(Label日期), "", DockStyle.Top)
        Panel1主页2 = AddControl(New Panel, Panel1主页, NameOf(Panel1主页2), , DockStyle.Fill)
        f = Flow(Panel1主页2)
        PictureBox1主页_商品中心 = Tile(f, NameOf(PictureBox1主页_商品中心), "商品中心")
        PictureBox1 = Tile(f, NameOf(PictureBox1), "", 32)
        PictureBox1主页_采购进货 = Tile(f, NameOf(PictureBox1主页_采购进货), "采购进货")
        PictureBox2 = Tile(f, NameOf(PictureBox2), "", 32)
        PictureBox1主页_前台销售 = Tile(f, NameOf(PictureBox1主页_前台销售), "前台销售")
        PictureBox3 = Tile(f, NameOf(PictureBox3), "", 32)
        PictureBox1主页_销售明细 = Tile(f, NameOf(PictureBox1主页_销售明细), "销售明细")
        PictureBox1主页_库存调整 = Tile(f, NameOf(PictureBox1主页_库存调整), "库存调拨")
        PictureBox1主页_盘点 = Tile(f, NameOf(PictureBox1主页_盘点), "库存盘点")
        PictureBox1主页1 = AddControl(New PictureBox, f, NameOf(PictureBox1主页1))

        '--- 前台销售
        Panel1框架_前台销售 = AddControl(New Panel, TabPage1前台销售, NameOf(Panel1框架_前台销售), , DockStyle.Fill)
        Label_前台销售单_标题 = AddControl(New Label With {.Font = big}, Panel1框架_前台销售, NameOf(Label_前台销售单_标题), "前台销售单", DockStyle.Top)
        f = Flow(Panel1框架_前台销售, DockStyle.Top, 64)
        Label1 = AddControl(New Label, f, NameOf(Label1), "单据编号:")
        TextBox1前台销售_单据编号 = AddControl(New TextBox With {.ReadOnly = True}, f, NameOf(TextBox1前台销售_单据编号), , , 140)
        Label20 = AddControl(New Label, f, NameOf(Label20), "销售日期:")
        DateTimePicker1前台销售_销售日期 = AddControl(New DateTimePicker, f, NameOf(DateTimePicker1前台销售_销售日期), , , 130)
        Label21 = AddControl(New Label, f, NameOf(Label21), "出货仓库:")
        ComboBox1前台_出货仓库 = AddControl(New ComboBox, f, NameOf(ComboBox1前台_出货仓库), , , 120)
        Label22 = AddControl(New Label, f, NameOf(Label22), "备注:")
        TextBox1前台销售_备注 = AddControl(New TextBox, f, NameOf(TextBox1前台销售_备注), , , 200)
        Label23 = AddControl(New Label, f, NameOf(Label23), "VIP会员:")
        TextBox1前台销售_VIP会员 = AddControl(New TextBox, f, NameOf(TextBox1前台销售_VIP会员), , , 140)
        Button1前台销售_VIP会员More = AddControl(New Button, f, NameOf(Button1前台销售_VIP会员More), "...")
        Label前台销售_VIP姓名 = AddControl(New Label, f, NameOf(Label前台销售_VIP姓名), "")
        Label前台销售_VIP积分 = AddControl(New Label, f, NameOf(Label前台销售_VIP积分), "")
        Label_前台销售_历史订单ID = AddControl(New Label With {.Visible = False}, f, NameOf(Label_前台销售_历史订单ID), "")
        Panel1前台销售_结算 = AddControl(New Panel, Panel1框架_前台销售, NameOf(Panel1前台销售_结算), , DockStyle.Bottom, 90)
        Label1前台销售_日期时间 = AddControl(New Label With {.TextAlign = ContentAlignment.TopRight}, Panel1前台销售_结算, NameOf(Label1前台销售_日期时间), "", DockStyle.Top, 18)
        Panel1前台销售_金额框架 = AddControl(New Panel, Panel1前台销售_结算, NameOf(Panel1前台销售_金额框架), , DockStyle.Right, 420)
        Panel1前台销售_数量 = AddControl(New Panel, Panel1前台销售_金额框架, NameOf(Panel1前台销售_数量), , DockStyle.Left, 160)
        Label1前台销售_数量合计 = AddControl(New Label With {.Font = big}, Panel1前台销售_数量, NameOf(Label1前台销售_数量合计), "合计:0.00", DockStyle.Fill)
        Panel1前台销售_金额 = AddControl(New Panel, Panel1前台销售_金额框架, NameOf(Panel1前台销售_金额), , DockStyle.Fill)
        Label1前台销售_销售金额合计 = AddControl(New Label With {.Font = big}, Panel1前台销售_金额, NameOf(Label1前台销售_销售金额合计), "实收:0.00", DockStyle.Top)
        Label1前台销售_原价格 = AddControl(New Label, Panel1前台销售_金额, NameOf(Label1前台销售_原价格), "原价格:0.00", DockStyle.Top)
        Label1前台销售_优惠金额 = AddControl(New Label With {.Visible = False}, Panel1前台销售_金额, NameOf(Label1前台销售_优惠金额), "", DockStyle.Top)
        f = Flow(Panel1前台销售_结算)
        TextBox1前台销售_扫描条码 = AddControl(New TextBox With {.Font = New Font("Arial", 20.0F)}, f, NameOf(TextBox1前台销售_扫描条码), , , 400)
        Button1前台销售_开始结算 = AddControl(New Button With {.Height = 40}, f, NameOf(Button1前台销售_开始结算))
        Button1前台销售_预览商品 = AddControl(New Button With {.Height = 40}, f, NameOf(Button1前台销售_预览商品))
        Panel_前台销售_说明 = AddControl(New Panel, Panel1框架_前台销售, NameOf(Panel_前台销售_说明), , DockStyle.Right, 170)
        Label25 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label25), "F2  挂单", DockStyle.Top)
        Label27 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label27), "F3  解挂", DockStyle.Top)
        Label26 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label26), "F4  历史订单", DockStyle.Top)
        Label28 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label28), "F5/F12  结算", DockStyle.Top)
        Label29 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label29), "F6  修改数量折金额", DockStyle.Top)
        Label30 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label30), "F7  VIP会员", DockStyle.Top)
        Label31 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label31), "F8  整单打折", DockStyle.Top)
        Label33 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label33), "F10  预览商品", DockStyle.Top)
        Label32 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label32), "F11  VIP会员卡号", DockStyle.Top)
        Label34 = AddControl(New Label, Panel_前台销售_说明, NameOf(Label34), "Esc 清空   Del 删除选中行", DockStyle.Top)
        Panel前台销售_按钮框 = AddControl(New Panel, Panel1框架_前台销售, NameOf(Panel前台销售_按钮框), , DockStyle.Top, 36)
        f = Flow(Panel前台销售_按钮框)
        Button前台销售_挂单 = AddControl(New Button, f, NameOf(Button前台销售_挂单))
        Button前台销售_解挂 = AddControl(New Button, f, NameOf(Button前台销售_解挂))
        Button前台销售_历史订单 = AddControl(New Button, f, NameOf(Button前台销售_历史订单))
        Button前台销售_整单打折 = AddControl(New Button, f, NameOf(Button前台销售_整单打折))
        Button前台销售_退货 = AddControl(New Button, f, NameOf(Button前台销售_退货))
        Button前台销售_清空 = AddControl(New Button, f, NameOf(Button前台销售_清空), "清空并取消挂单")
        Button_前台销售_打印小票 = AddControl(New Button, f, NameOf(Button_前台销售_打印小票))
        CheckBox_前台销售_打印小票 = AddControl(New CheckBox, f, NameOf(CheckBox_前台销售_打印小票))
        Button_前台销售_隐藏菜单 = AddControl(New Button, f, NameOf(Button_前台销售_隐藏菜单))
        Panel1前台销售_DGV = AddControl(New Panel, Panel1框架_前台销售, NameOf(Panel1前台销售_DGV), , DockStyle.Fill)
        g = AddControl(New DataGridView, Panel1前台销售_DGV, NameOf(DataGridView1前台销售), , DockStyle.Fill)
        DataGridView1前台销售 = g
        Column1前台销售_商品编码 = AddTextColumn(g, NameOf(Column1前台销售_商品编码))
        Column1前台销售_商品名称 = AddTextColumn(g, NameOf(Column1前台销售_商品名称))
        Column1前台销售_规格型号 = AddTextColumn(g, NameOf(Column1前台销售_规格型号))
        Column1前台销售_颜色 = AddTextColumn(g, NameOf(Column1前台销售_颜色))
        Column1前台销售_单位 = AddTextColumn(g, NameOf(Column1前台销售_单位))
        Column1前台销售_销售价 = AddTextColumn(g, NameOf(Column1前台销售_销售价))
        Column1前台销售_折扣 = AddTextColumn(g, NameOf(Column1前台销售_折扣))
        Column1前台销售_数量 = AddTextColumn(g, NameOf(Column1前台销售_数量), True)
        Column1前台销售_折后价 = AddTextColumn(g, NameOf(Column1前台销售_折后价), True)
        Column1前台销售_合计金额 = AddTextColumn(g, NameOf(Column1前台销售_合计金额))
        Column1前台销售_备注 = AddTextColumn(g, NameOf(Column1前台销售_备注))
        Column1前台销售_积分 = AddColumn(g, New DataGridViewCheckBoxColumn, NameOf(Column1前台销售_积分))
        Column1前台销售_删除 = AddColumn(g, New DataGridViewButtonColumn, NameOf(Column1前台销售_删除))
        Column1前台销售_商品ID = AddTextColumn(g, NameOf(Column1前台销售_商品ID))
        Column1前台销售_销售单ID = AddTextColumn(g, NameOf(Column1前台销售_销售单ID))
        ContextMenuStrip1前台销售 = New ContextMenuStrip(_components) With {.Name = NameOf(ContextMenuStrip1前台销售)}
        修改数量折金额ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(修改数量折金额ToolStripMenuItem))
        ToolStripMenuItem4 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem4), "")
        设为赠品ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(设为赠品ToolStripMenuItem))
        设为特价商品ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(设为特价商品ToolStripMenuItem))
        ToolStripMenuItem3 = NameItem(New ToolStripSeparator, NameOf(ToolStripMenuItem3), "")
        删除选中行ToolStripMenuItem = NameItem(New ToolStripMenuItem, NameOf(删除选中行ToolStripMenuItem))
        ContextMenuStrip1前台销售.Items.AddRange(New ToolStripItem() {修改数量折金额ToolStripMenuItem, ToolStripMenuItem4, 设为赠品ToolStripMenuItem, 设为特价商品ToolStripMenuItem, ToolStripMenuItem3, 删除选中行ToolStripMenuItem})
        DataGridView1前台销售.ContextMenuStrip = ContextMenuStrip1前台销售
        ' The busy overlay, shown over the sales page while an order is being saved.
        Panel_前台销售_正在处理订单 = AddControl(New Panel With {.Visible = False, .BorderStyle = BorderStyle.FixedSingle, .Location = New Point(300, 150), .Size = New Size(340, 110)}, Panel1框架_前台销售, NameOf(Panel_前台销售_正在处理订单))
        Panel_前台销售_正在处理订单.BringToFront()
        PictureBox_前台销售_正在处理 = AddControl(New PictureBox, Panel_前台销售_正在处理订单, NameOf(PictureBox_前台销售_正在处理), , DockStyle.Left, 64)
        Button_前台销售_正在处理关闭 = AddControl(New Button, Panel_前台销售_正在处理订单, NameOf(Button_前台销售_正在处理关闭), "关闭", DockStyle.Bottom, 28)
        Label35 = AddControl(New Label With {.TextAlign = ContentAlignment.MiddleCenter}, Panel_前台销售_正在处理订单, NameOf(Label35), "正在处理订单，请稍候……", DockStyle.Fill)

        '--- 采购进货
        Panel1框架_采购进货 = AddControl(New Panel, TabPage1采购进货, NameOf(Panel1框架_采购进货), , DockStyle.Fill)
        Label1采购进货_采购进货单 = AddControl(New Label With {.Font = big}, Panel1框架_采购进货, NameOf(Label1采购进货_采购进货单), "采购进货单", DockStyle.Top)
        Panel1采购进货_添加产品 = AddControl(New Panel, Panel1框架_采购进货, NameOf(Panel1采购进货_添加产品), , DockStyle.Top, 66)
        f = Flow(Panel1采购进货_添加产品)
        Label3 = AddControl(New Label, f, NameOf(Label3), "供应商:")
        ComboBox1采购进货_供应商 = AddControl(New ComboBox, f, NameOf(ComboBox1采购进货_供应商), , , 150)
        Button1采购进货_管理供应商 = AddControl(New Button, f, NameOf(Button1采购进货_管理供应商))
        Label4 = AddControl(New Label, f, NameOf(Label4), "收货仓库:")
        ComboBox1采购进货_收货仓库 = AddControl(New ComboBox, f, NameOf(ComboBox1采购进货_收货仓库), , , 120)
        Label5 = AddControl(New Label, f, NameOf(Label5), "单据日期:")
        DateTimePicker1采购进货_单据日期 = AddControl(New DateTimePicker, f, NameOf(DateTimePicker1采购进货_单据日期), , , 160)
        Label6 = AddControl(New Label, f, NameOf(Label6), "单据编号:")
        TextBox1采购进货_单据编号 = AddControl(New TextBox With {.ReadOnly = True}, f, NameOf(TextBox1采购进货_单据编号), , , 140)
        Label7 = AddControl(New Label, f, NameOf(Label7), "备注:")
        TextBox1采购进货_备注 = AddControl(New TextBox, f, NameOf(TextBox1采购进货_备注), , , 200)
        Button1采购进货_保存订单 = AddControl(New Button, f, NameOf(Button1采购进货_保存订单))
        Button1采购进货_审核订单 = AddControl(New Button, f, NameOf(Button1采购进货_审核订单))
        Button1采购进货_删除订单 = AddControl(New Button, f, NameOf(Button1采购进货_删除订单))
        Button1采购进货_新建订单 = AddControl(New Button, f, NameOf(Button1采购进货_新建订单))
        Button1采购进货_历史订单 = AddControl(New Button, f, NameOf(Button1采购进货_历史订单))
        Button1采购进货_条码打印 = AddControl(New Button, f, NameOf(Button1采购进货_条码打印))
        Button1采购进货_打印进货单 = AddControl(New Button, f, NameOf(Button1采购进货_打印进货单))
        PictureBox1采购进货_隐藏输入产品 = AddControl(New PictureBox With {.Size = New Size(24, 24), .BorderStyle = BorderStyle.FixedSingle}, f, NameOf(PictureBox1采购进货_隐藏输入产品))
        Label24 = AddControl(New Label, f, NameOf(Label24), "")
        Panel1采购进货_添加产品框架2 = AddControl(New Panel, Panel1框架_采购进货, NameOf(Panel1采购进货_添加产品框架2), , DockStyle.Top, 110)
        GroupBox1_采购进货_输入商品信息 = AddControl(New GroupBox, Panel1采购进货_添加产品框架2, NameOf(GroupBox1_采购进货_输入商品信息), , DockStyle.Fill)
        f = Flow(GroupBox1_采购进货_输入商品信息)
        Label8 = AddControl(New Label, f, NameOf(Label8), "商品编码:")
        TextBox1_采购进货_商品编码 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_商品编码), , , 130)
        PictureBox1_采购进货_查找商品 = AddControl(New PictureBox With {.Size = New Size(24, 24), .BorderStyle = BorderStyle.FixedSingle}, f, NameOf(PictureBox1_采购进货_查找商品))
        Label9 = AddControl(New Label, f, NameOf(Label9), "商品名称:")
        TextBox1_采购进货_商品名称 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_商品名称), , , 180)
        Label12 = AddControl(New Label, f, NameOf(Label12), "规格型号:")
        TextBox1_采购进货_规格型号 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_规格型号), , , 120)
        Label10 = AddControl(New Label, f, NameOf(Label10), "单位:")
        ComboBox1_采购进货_单位 = AddControl(New ComboBox, f, NameOf(ComboBox1_采购进货_单位), , , 80)
        Button1_采购进货_单位管理 = AddControl(New Button, f, NameOf(Button1_采购进货_单位管理))
        Label13 = AddControl(New Label, f, NameOf(Label13), "商品类别:")
        ComboBox1_采购进货_商品类别 = AddControl(New ComboBox, f, NameOf(ComboBox1_采购进货_商品类别), , , 110)
        Button1_采购进货_商品类别管理 = AddControl(New Button, f, NameOf(Button1_采购进货_商品类别管理))
        Label14 = AddControl(New Label, f, NameOf(Label14), "颜色:")
        ComboBox1_采购进货_颜色 = AddControl(New ComboBox, f, NameOf(ComboBox1_采购进货_颜色), , , 80)
        Button1_采购进货_颜色管理 = AddControl(New Button, f, NameOf(Button1_采购进货_颜色管理))
        Label11 = AddControl(New Label, f, NameOf(Label11), "进货价:")
        TextBox1_采购进货_进货价 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_进货价), , , 70)
        Label15 = AddControl(New Label, f, NameOf(Label15), "销售价:")
        TextBox1_采购进货_销售价 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_销售价), , , 70)
        Label16 = AddControl(New Label, f, NameOf(Label16), "会员价:")
        TextBox1_采购进货_会员价 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_会员价), , , 70)
        Label17 = AddControl(New Label, f, NameOf(Label17), "进货数量:")
        TextBox1_采购进货_进货数量 = AddControl(New TextBox, f, NameOf(TextBox1_采购进货_进货数量), , , 70)
        Button1_采购进货_添加商品 = AddControl(New Button, f, NameOf(Button1_采购进货_添加商品))
        Button1_采购进货_撤消 = AddControl(New Button, f, NameOf(Button1_采购进货_撤消))
        Label1_采购进货_状态 = AddControl(New Label, f, NameOf(Label1_采购进货_状态), "")
        Label11_采购进货_操作提示 = AddControl(New Label, f, NameOf(Label11_采购进货_操作提示))
        Panel1_采购进货_合计框架 = AddControl(New Panel, Panel1框架_采购进货, NameOf(Panel1_采购进货_合计框架), , DockStyle.Bottom, 32)
        f = Flow(Panel1_采购进货_合计框架)
        Label18 = AddControl(New Label, f, NameOf(Label18), "合计:")
        Label11_采购进货_数量合计 = AddControl(New Label, f, NameOf(Label11_采购进货_数量合计), "0")
        Label11_采购进货_金额合计 = AddControl(New Label, f, NameOf(Label11_采购进货_金额合计), "0")
        Label11_采购进货_进货合计金额 = AddControl(New Label, f, NameOf(Label11_采购进货_进货合计金额), "0")
        Panel1_采购进货_dgv框架 = AddControl(New Panel, Panel1框架_采购进货, NameOf(Panel1_采购进货_dgv框架), , DockStyle.Fill)
        g = AddControl(New DataGridView, Panel1_采购进货_dgv框架, NameOf(DataGridView1采购进货), , DockStyle.Fill)
        DataGridView1采购进货 = g
        DGV采购进货_产品条码 = AddTextColumn(g, NameOf(DGV采购进货_产品条码))
        DGV采购进货_产品名称 = AddTextColumn(g, NameOf(DGV采购进货_产品名称))
        DGV采购进货_规格型号 = AddTextColumn(g, NameOf(DGV采购进货_规格型号))
        DGV采购进货_颜色 = AddTextColumn(g, NameOf(DGV采购进货_颜色))
        DGV采购进货_单位 = AddTextColumn(g, NameOf(DGV采购进货_单位))
        DGV采购进货_销售价 = AddTextColumn(g, NameOf(DGV采购进货_销售价))
        DGV采购进货_数量 = AddTextColumn(g, NameOf(DGV采购进货_数量), True)
        DGV采购进货_进货价 = AddTextColumn(g, NameOf(DGV采购进货_进货价), True)
        DGV采购进货_进货价合计 = AddTextColumn(g, NameOf(DGV采购进货_进货价合计))
        DGV采购进货_金额合计 = AddTextColumn(g, NameOf(DGV采购进货_金额合计))
        DGV采购进货_产品ID = AddTextColumn(g, NameOf(DGV采购进货_产品ID))
        DGV采购进货_删除 = AddColumn(g, New DataGridViewButtonColumn, NameOf(DGV采购进货_删除))
        ListBox仓库 = AddControl(New ListBox With {.Visible = False}, Panel1框架_采购进货, NameOf(ListBox仓库))

        '--- 日销售统计
        Panel_日销售统计_框架 = AddControl(New Panel, TabPage1日销售统计, NameOf(Panel_日销售统计_框架), , DockStyle.Fill)
        Label_销售统计标题 = AddControl(New Label With {.Font = big}, Panel_日销售统计_框架, NameOf(Label_销售统计标题), "销售明细", DockStyle.Top)
        Panel_日销售统计_框架2 = AddControl(New Panel, Panel_日销售统计_框架, NameOf(Panel_日销售统计_框架2), , DockStyle.Fill)
        SplitContainer_日销售统计 = AddControl(New SplitContainer With {.Orientation = Orientation.Horizontal}, Panel_日销售统计_框架2, NameOf(SplitContainer_日销售统计), , DockStyle.Fill)
        Panel_日销售统计_条件分类 = AddControl(New Panel, SplitContainer_日销售统计.Panel1, NameOf(Panel_日销售统计_条件分类), , DockStyle.Top, 66)
        FlowLayoutPanel_销售统计框架 = AddControl(New FlowLayoutPanel, Panel_日销售统计_条件分类, NameOf(FlowLayoutPanel_销售统计框架), , DockStyle.Fill)
        f = FlowLayoutPanel_销售统计框架
        Label38 = AddControl(New Label, f, NameOf(Label38), "仓库:")
        ComboBox_日销售统计_仓库 = AddControl(New ComboBox, f, NameOf(ComboBox_日销售统计_仓库), , , 120)
        Label39 = AddControl(New Label, f, NameOf(Label39), "日期:")
        DateTimePicker_日销售统计_日期 = AddControl(New DateTimePicker With {.ShowCheckBox = True}, f, NameOf(DateTimePicker_日销售统计_日期), , , 150)
        Label_日销售统计_分隔 = AddControl(New Label With {.Visible = False}, f, NameOf(Label_日销售统计_分隔), "至")
        DateTimePicker_日销售统计_日期2 = AddControl(New DateTimePicker With {.ShowCheckBox = True, .Visible = False, .Format = DateTimePickerFormat.Short}, f, NameOf(DateTimePicker_日销售统计_日期2), , , 150)
        Button_日销售统计_前一天 = AddControl(New Button, f, NameOf(Button_日销售统计_前一天))
        Button_日销售统计_后一天 = AddControl(New Button, f, NameOf(Button_日销售统计_后一天))
        Panel_销售统计_按钮框架 = AddControl(New Panel With {.Visible = False, .Height = 28}, f, NameOf(Panel_销售统计_按钮框架), , , 300)
        Button_销售统计_昨天 = AddControl(New Button, Panel_销售统计_按钮框架, NameOf(Button_销售统计_昨天), , DockStyle.Left, 60)
        Button_销售统计_本周 = AddControl(New Button, Panel_销售统计_按钮框架, NameOf(Button_销售统计_本周), , DockStyle.Left, 60)
        Button_销售统计_本月 = AddControl(New Button, Panel_销售统计_按钮框架, NameOf(Button_销售统计_本月), , DockStyle.Left, 60)
        Button_销售统计_本季 = AddControl(New Button, Panel_销售统计_按钮框架, NameOf(Button_销售统计_本季), , DockStyle.Left, 60)
        Button_销售统计_本年 = AddControl(New Button, Panel_销售统计_按钮框架, NameOf(Button_销售统计_本年), , DockStyle.Left, 60)
        Label40 = AddControl(New Label, f, NameOf(Label40), "搜索条件:")
        TextBox_日销售统计_搜索条件 = AddControl(New TextBox, f, NameOf(TextBox_日销售统计_搜索条件), 日销售统计_搜索提示, , 140)
        Button_日销售统计_开始搜索 = AddControl(New Button, f, NameOf(Button_日销售统计_开始搜索))
        g = AddControl(New DataGridView, SplitContainer_日销售统计.Panel1, NameOf(DataGridView_日销售统计_订单列表), , DockStyle.Fill)
        DataGridView_日销售统计_订单列表 = g
        Column1_日销售统计_订单列表_小票单号 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_小票单号))
        Column1_日销售统计_订单列表_数量 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_数量))
        Column1_日销售统计_订单列表_日期 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_日期))
        Column1_日销售统计_订单列表_操作员 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_操作员))
        Column1_日销售统计_订单列表_原价金额 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_原价金额))
        Column1_日销售统计_订单列表_实收金额 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_实收金额))
        Column1_日销售统计_订单列表_会员号 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_会员号))
        Column1_日销售统计_订单列表_会员姓名 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_会员姓名))
        Column1_日销售统计_订单列表_备注 = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_备注))
        Column1_日销售统计_订单列表_订单ID = AddTextColumn(g, NameOf(Column1_日销售统计_订单列表_订单ID))
        Panel_日销售统计_明细搜索框 = AddControl(New Panel, SplitContainer_日销售统计.Panel2, NameOf(Panel_日销售统计_明细搜索框), , DockStyle.Top, 34)
        f = Flow(Panel_日销售统计_明细搜索框)
        Button_日销售统计_日销售明细 = AddControl(New Button, f, NameOf(Button_日销售统计_日销售明细))
        Label36 = AddControl(New Label, f, NameOf(Label36), "筛选条件:")
        ComboBox_日销售统计_筛选条件 = AddControl(New ComboBox, f, NameOf(ComboBox_日销售统计_筛选条件), , , 100)
        ComboBox_日销售统计_筛选条件.Items.AddRange(New Object() {"商品名称", "商品编码", "小票单号", "颜色", "备注"})
        Label19 = AddControl(New Label, f, NameOf(Label19), "筛选内容:")
        TextBox_日销售统计_筛选内容 = AddControl(New TextBox, f, NameOf(TextBox_日销售统计_筛选内容), , , 140)
        Button_日销售统计_开始筛选 = AddControl(New Button, f, NameOf(Button_日销售统计_开始筛选))
        Panel_日销售统计_明细框 = AddControl(New Panel, SplitContainer_日销售统计.Panel2, NameOf(Panel_日销售统计_明细框), , DockStyle.Fill)
        g = AddControl(New DataGridView, Panel_日销售统计_明细框, NameOf(DataGridView_日销售统计_明细), , DockStyle.Fill)
        DataGridView_日销售统计_明细 = g
        Column1_日销售统计_商品编码 = AddTextColumn(g, NameOf(Column1_日销售统计_商品编码))
        Column1_日销售统计_商品名称 = AddTextColumn(g, NameOf(Column1_日销售统计_商品名称))
        Column1_日销售统计_规格型号 = AddTextColumn(g, NameOf(Column1_日销售统计_规格型号))
        Column1_日销售统计_颜色 = AddTextColumn(g, NameOf(Column1_日销售统计_颜色))
        Column1_日销售统计_单位 = AddTextColumn(g, NameOf(Column1_日销售统计_单位))
        Column1_日销售统计_销售价 = AddTextColumn(g, NameOf(Column1_日销售统计_销售价))
        Column1_日销售统计_折扣 = AddTextColumn(g, NameOf(Column1_日销售统计_折扣))
        Column1_日销售统计_数量 = AddTextColumn(g, NameOf(Column1_日销售统计_数量))
        Column1_日销售统计_单价 = AddTextColumn(g, NameOf(Column1_日销售统计_单价))
        Column1_日销售统计_合计 = AddTextColumn(g, NameOf(Column1_日销售统计_合计))
        Column1_日销售统计_小票单号 = AddTextColumn(g, NameOf(Column1_日销售统计_小票单号))
        Column1_日销售统计_操作时间 = AddTextColumn(g, NameOf(Column1_日销售统计_操作时间))
        Column1_日销售统计_备注 = AddTextColumn(g, NameOf(Column1_日销售统计_备注))

        '--- 进货统计分析
        Label_进货统计分析_标题 = AddControl(New Label With {.Font = big}, TabPage1进货统计分析, NameOf(Label_进货统计分析_标题), "进货统计分析", DockStyle.Top)
        SplitContainer_进货统计分析 = AddControl(New SplitContainer With {.Orientation = Orientation.Horizontal}, TabPage1进货统计分析, NameOf(SplitContainer_进货统计分析), , DockStyle.Fill)
        Panel_进货统计分析_条件 = AddControl(New Panel, SplitContainer_进货统计分析.Panel1, NameOf(Panel_进货统计分析_条件), , DockStyle.Top, 66)
        f = Flow(Panel_进货统计分析_条件)
        Label2 = AddControl(New Label, f, NameOf(Label2), "仓库:")
        ComboBox_进货统计分析_仓库 = AddControl(New ComboBox, f, NameOf(ComboBox_进货统计分析_仓库), , , 120)
        Label41 = AddControl(New Label, f, NameOf(Label41), "开始日期:")
        DateTimePicker_进货统计分析_日期1 = AddControl(New DateTimePicker With {.Format = DateTimePickerFormat.Short}, f, NameOf(DateTimePicker_进货统计分析_日期1), , , 130)
        Label42 = AddControl(New Label, f, NameOf(Label42), "结束日期:")
        DateTimePicker_进货统计分析_日期2 = AddControl(New DateTimePicker With {.Format = DateTimePickerFormat.Short}, f, NameOf(DateTimePicker_进货统计分析_日期2), , , 130)
        Button_进货统计分析_开始统计 = AddControl(New Button, f, NameOf(Button_进货统计分析_开始统计))
        ' OnDateRangePresetClick picks the range by these captions.
        Button_进货统计分析_今天 = AddControl(New Button, f, NameOf(Button_进货统计分析_今天), "今天")
        Button_进货统计分析_昨天 = AddControl(New Button, f, NameOf(Button_进货统计分析_昨天), "昨天")
        Button_进货统计分析_本周 = AddControl(New Button, f, NameOf(Button_进货统计分析_本周), "本周")
        Button_进货统计分析_本月 = AddControl(New Button, f, NameOf(Button_进货统计分析_本月), "本月")
        Button_进货统计分析_本季 = AddControl(New Button, f, NameOf(Button_进货统计分析_本季), "本季")
        Button_进货统计分析_本年 = AddControl(New Button, f, NameOf(Button_进货统计分析_本年), "本年")
        g = AddControl(New DataGridView, SplitContainer_进货统计分析.Panel1, NameOf(DataGridView_进货统计分析_订单), , DockStyle.Fill)
        DataGridView_进货统计分析_订单 = g
        Column1_进货统计分析_单据编号 = AddTextColumn(g, NameOf(Column1_进货统计分析_单据编号))
        Column1_进货统计分析_更新日期 = AddTextColumn(g, NameOf(Column1_进货统计分析_更新日期))
        Column1_进货统计分析_供应商 = AddTextColumn(g, NameOf(Column1_进货统计分析_供应商))
        Column1_进货统计分析_操作员工 = AddTextColumn(g, NameOf(Column1_进货统计分析_操作员工))
        Column1_进货统计分析_数量 = AddTextColumn(g, NameOf(Column1_进货统计分析_数量))
        Column1_进货统计分析_成本金额 = AddTextColumn(g, NameOf(Column1_进货统计分析_成本金额))
        Column1_进货统计分析_备注 = AddTextColumn(g, NameOf(Column1_进货统计分析_备注))
        Column1_进货统计分析_采购id = AddTextColumn(g, NameOf(Column1_进货统计分析_采购id))
        Panel_进货统计_明细工具 = AddControl(New Panel, SplitContainer_进货统计分析.Panel2, NameOf(Panel_进货统计_明细工具), , DockStyle.Top, 34)
        f = Flow(Panel_进货统计_明细工具)
        Button_进货统计分析_明细标题 = AddControl(New Button, f, NameOf(Button_进货统计分析_明细标题), "进货明细")
        Label37 = AddControl(New Label, f, NameOf(Label37), "筛选条件:")
        ' SearchPurchaseDetails compares the selected text with these five.
        ComboBox_进货统计明细_筛选条件 = AddControl(New ComboBox, f, NameOf(ComboBox_进货统计明细_筛选条件), , , 100)
        ComboBox_进货统计明细_筛选条件.Items.AddRange(New Object() {"供应商", "商品名称", "商品编码", "操作员", "采购ID"})
        Label43 = AddControl(New Label, f, NameOf(Label43), "筛选内容:")
        TextBox_进货统计明细_筛选内容 = AddControl(New TextBox, f, NameOf(TextBox_进货统计明细_筛选内容), , , 140)
        Button_进货统计明细_开始筛选 = AddControl(New Button, f, NameOf(Button_进货统计明细_开始筛选))
        g = AddControl(New DataGridView, SplitContainer_进货统计分析.Panel2, NameOf(DataGridView_进货统计分析_明细), , DockStyle.Fill)
        DataGridView_进货统计分析_明细 = g
        Column1_进货统计明细_商品编码 = AddTextColumn(g, NameOf(Column1_进货统计明细_商品编码))
        Column1_进货统计明细_商品名称 = AddTextColumn(g, NameOf(Column1_进货统计明细_商品名称))
        Column1_进货统计明细_规格型号 = AddTextColumn(g, NameOf(Column1_进货统计明细_规格型号))
        Column1_进货统计明细_颜色 = AddTextColumn(g, NameOf(Column1_进货统计明细_颜色))
        Column1_进货统计明细_单位 = AddTextColumn(g, NameOf(Column1_进货统计明细_单位))
        Column1_进货统计明细_数量 = AddTextColumn(g, NameOf(Column1_进货统计明细_数量))
        Column1_进货统计明细_进货价 = AddTextColumn(g, NameOf(Column1_进货统计明细_进货价))
        Column1_进货统计明细_合计 = AddTextColumn(g, NameOf(Column1_进货统计明细_合计))
        Column1_进货统计明细_单据编号 = AddTextColumn(g, NameOf(Column1_进货统计明细_单据编号))
        Column1_进货统计明细_最后更新时间 = AddTextColumn(g, NameOf(Column1_进货统计明细_最后更新时间))

        '--- 库存调整 (also 库存调拨 and 库存盘点)
        Label_库存调整_库存调整单 = AddControl(New Label With {.Font = big}, TabPage1库存调整, NameOf(Label_库存调整_库存调整单), "调整库存单", DockStyle.Top)
        Panel_库存调整_工具 = AddControl(New Panel, TabPage1库存调整, NameOf(Panel_库存调整_工具), , DockStyle.Top, 34)
        Panel1_盘点_批量框 = AddControl(New Panel With {.Visible = False}, Panel_库存调整_工具, NameOf(Panel1_盘点_批量框), , DockStyle.Right, 150)
        Button1_盘点_从分类批量导入 = AddControl(New Button, Panel1_盘点_批量框, NameOf(Button1_盘点_从分类批量导入), , DockStyle.Fill, 150)
        Panel_库存调整_工具框架 = AddControl(New Panel, Panel_库存调整_工具, NameOf(Panel_库存调整_工具框架), , DockStyle.Fill)
        f = Flow(Panel_库存调整_工具框架)
        Button1_库存调整_保存单据 = AddControl(New Button, f, NameOf(Button1_库存调整_保存单据))
        Button1_库存调整_审核单据 = AddControl(New Button, f, NameOf(Button1_库存调整_审核单据))
        Button1_库存调整_新建单据 = AddControl(New Button, f, NameOf(Button1_库存调整_新建单据))
        Button1_库存调整_打开历史单据 = AddControl(New Button, f, NameOf(Button1_库存调整_打开历史单据))
        Button1_库存调整_删除本单据 = AddControl(New Button, f, NameOf(Button1_库存调整_删除本单据))
        Panel_库存调整_单号框架 = AddControl(New Panel, TabPage1库存调整, NameOf(Panel_库存调整_单号框架), , DockStyle.Top, 66)
        f = Flow(Panel_库存调整_单号框架)
        Label44 = AddControl(New Label, f, NameOf(Label44), "操作日期:")
        DateTimePicker_库存调整_日期 = AddControl(New DateTimePicker, f, NameOf(DateTimePicker_库存调整_日期), , , 130)
        Label45 = AddControl(New Label, f, NameOf(Label45), "单据编号:")
        TextBox_库存调整_单据编号 = AddControl(New TextBox With {.ReadOnly = True}, f, NameOf(TextBox_库存调整_单据编号), , , 140)
        Label47 = AddControl(New Label, f, NameOf(Label47), "仓库:")
        ComboBox_库存调整_仓库 = AddControl(New ComboBox, f, NameOf(ComboBox_库存调整_仓库), , , 120)
        ' Label48 captions 入仓库 (transfers) or 调整原因 (the other modes); only one of them shows.
        Label48 = AddControl(New Label, f, NameOf(Label48), "调整原因:")
        ComboBox_库存调整_入仓库 = AddControl(New ComboBox With {.Visible = False}, f, NameOf(ComboBox_库存调整_入仓库), , , 120)
        TextBox_库存调整_调整原因 = AddControl(New TextBox, f, NameOf(TextBox_库存调整_调整原因), , , 140)
        Label46 = AddControl(New Label, f, NameOf(Label46), "备注:")
        TextBox_库存调整_备注 = AddControl(New TextBox, f, NameOf(TextBox_库存调整_备注), , , 200)
        Label49 = AddControl(New Label, f, NameOf(Label49), "扫描条码:")
        TextBox_库存调整_扫描条码 = AddControl(New TextBox, f, NameOf(TextBox_库存调整_扫描条码), , , 150)
        Button_库存调整_选择商品 = AddControl(New Button, f, NameOf(Button_库存调整_选择商品))
        CheckBox1库存调整_扫描枪录入 = AddControl(New CheckBox, f, NameOf(CheckBox1库存调整_扫描枪录入))
        f = Flow(TabPage1库存调整, DockStyle.Bottom, 32)
        Label50 = AddControl(New Label, f, NameOf(Label50), "合计:")
        Label_库存调整_数量合计 = AddControl(New Label, f, NameOf(Label_库存调整_数量合计), "0")
        Label_库存调整_金额合计 = AddControl(New Label, f, NameOf(Label_库存调整_金额合计), "0")
        Panel_库存调整_DGV = AddControl(New Panel, TabPage1库存调整, NameOf(Panel_库存调整_DGV), , DockStyle.Fill)
        g = AddControl(New DataGridView, Panel_库存调整_DGV, NameOf(DataGridView1库存调整), , DockStyle.Fill)
        DataGridView1库存调整 = g
        g.AllowUserToAddRows = True ' no total row here; NewBill's Rows.Count > 1 counts the new row
        Column1_库存调整_商品编码 = AddTextColumn(g, NameOf(Column1_库存调整_商品编码))
        Column1_库存调整_商品名称 = AddTextColumn(g, NameOf(Column1_库存调整_商品名称))
        Column1_库存调整_规格型号 = AddTextColumn(g, NameOf(Column1_库存调整_规格型号))
        Column1_库存调整_颜色 = AddTextColumn(g, NameOf(Column1_库存调整_颜色))
        Column1_库存调整_单位 = AddTextColumn(g, NameOf(Column1_库存调整_单位))
        Column1_库存调整_销售价 = AddTextColumn(g, NameOf(Column1_库存调整_销售价))
        Column1_库存调整_调整数量 = AddTextColumn(g, NameOf(Column1_库存调整_调整数量), True)
        Column1_库存调整_金额合计 = AddTextColumn(g, NameOf(Column1_库存调整_金额合计))
        Column1_库存调整_账面数 = AddTextColumn(g, NameOf(Column1_库存调整_账面数))
        Column1_库存调整_实盘数 = AddTextColumn(g, NameOf(Column1_库存调整_实盘数), True)
        Column1_库存调整_差异数 = AddTextColumn(g, NameOf(Column1_库存调整_差异数))
        Column1_库存调整_备注 = AddTextColumn(g, NameOf(Column1_库存调整_备注), True)
        Column1_库存调整_删除 = AddColumn(g, New DataGridViewButtonColumn, NameOf(Column1_库存调整_删除))
        Column1_库存调整_商品ID = AddTextColumn(g, NameOf(Column1_库存调整_商品ID))
        Column1_库存调整_库存调整产品ID = AddTextColumn(g, NameOf(Column1_库存调整_库存调整产品ID))

        '--- 商品来往帐查询: the product line, then warehouse stock beside purchases, sales, adjustments and transfers
        Label商品来住帐查询_标题 = AddControl(New Label With {.Font = big}, TabPage1商品来住帐查询, NameOf(Label商品来住帐查询_标题), "商品来往帐查询", DockStyle.Top)
        Panel1商品来住帐查询框架 = AddControl(New Panel, TabPage1商品来住帐查询, NameOf(Panel1商品来住帐查询框架), , DockStyle.Fill)
        Panel1来往帐kk = AddControl(New Panel, Panel1商品来住帐查询框架, NameOf(Panel1来往帐kk), , DockStyle.Top, 34)
        f = Flow(Panel1来往帐kk)
        Label51 = AddControl(New Label, f, NameOf(Label51), "商品条码:")
        TextBox1_来往帐_商品条码 = AddControl(New TextBox, f, NameOf(TextBox1_来往帐_商品条码), , , 150)
        PictureBox_来往帐_查找商品 = AddControl(New PictureBox With {.Size = New Size(24, 24), .BorderStyle = BorderStyle.FixedSingle, .Cursor = Cursors.Hand}, f, NameOf(PictureBox_来往帐_查找商品))
        ToolTip1.SetToolTip(PictureBox_来往帐_查找商品, "查找商品")
        Label_来往帐_商品标题 = AddControl(New Label, f, NameOf(Label_来往帐_商品标题), "")
        Panel1商品来住帐查询 = AddControl(New Panel, Panel1商品来住帐查询框架, NameOf(Panel1商品来住帐查询), , DockStyle.Fill)
        SplitContainer1来往帐坚 = AddControl(New SplitContainer, Panel1商品来住帐查询, NameOf(SplitContainer1来往帐坚), , DockStyle.Fill)
        GroupBox1_商品来住帐查询_仓库 = AddControl(New GroupBox, SplitContainer1来往帐坚.Panel1, NameOf(GroupBox1_商品来住帐查询_仓库), "仓库库存", DockStyle.Fill)
        g = AddControl(New DataGridView, GroupBox1_商品来住帐查询_仓库, NameOf(DataGridView1_商品来住帐查询_仓库), , DockStyle.Fill)
        DataGridView1_商品来住帐查询_仓库 = g
        Column1_来往帐_仓库_仓库名称 = AddTextColumn(g, NameOf(Column1_来往帐_仓库_仓库名称))
        Column1_来往帐_仓库_库存数 = AddTextColumn(g, NameOf(Column1_来往帐_仓库_库存数))
        SplitContainer1_来往帐 = AddControl(New SplitContainer With {.Orientation = Orientation.Horizontal}, SplitContainer1来往帐坚.Panel2, NameOf(SplitContainer1_来往帐), , DockStyle.Fill)
        SplitContainer1_来往帐1 = AddControl(New SplitContainer, SplitContainer1_来往帐.Panel1, NameOf(SplitContainer1_来往帐1), , DockStyle.Fill)
        GroupBox1_来往帐_进货明细 = AddControl(New GroupBox, SplitContainer1_来往帐1.Panel1, NameOf(GroupBox1_来往帐_进货明细), , DockStyle.Fill)
        g = AddControl(New DataGridView, GroupBox1_来往帐_进货明细, NameOf(DataGridView1_来往帐_进货明细), , DockStyle.Fill)
        DataGridView1_来往帐_进货明细 = g
        Column1_来往帐_进货明细_单号 = AddTextColumn(g, NameOf(Column1_来往帐_进货明细_单号))
        Column1_来往帐_进货明细_日期 = AddTextColumn(g, NameOf(Column1_来往帐_进货明细_日期))
        Column1_来往帐_进货明细_收货仓库 = AddTextColumn(g, NameOf(Column1_来往帐_进货明细_收货仓库))
        Column1_来往帐_进货明细_数量 = AddTextColumn(g, NameOf(Column1_来往帐_进货明细_数量))
        Column1_来往帐_进货明细_价格 = AddTextColumn(g, NameOf(Column1_来往帐_进货明细_价格))
        Column1_来往帐_进货明细_备注 = AddTextColumn(g, NameOf(Column1_来往帐_进货明细_备注))
        GroupBox1_来往帐_销售明细 = AddControl(New GroupBox, SplitContainer1_来往帐1.Panel2, NameOf(GroupBox1_来往帐_销售明细), , DockStyle.Fill)
        g = AddControl(New DataGridView, GroupBox1_来往帐_销售明细, NameOf(DataGridView1_来往帐_销售明细), , DockStyle.Fill)
        DataGridView1_来往帐_销售明细 = g
        Column1_来往帐_销售明细_单号 = AddTextColumn(g, NameOf(Column1_来往帐_销售明细_单号))
        Column1_来往帐_销售明细_日期 = AddTextColumn(g, NameOf(Column1_来往帐_销售明细_日期))
        Column1_来往帐_销售明细_出货仓库 = AddTextColumn(g, NameOf(Column1_来往帐_销售明细_出货仓库))
        Column1_来往帐_销售明细_数量 = AddTextColumn(g, NameOf(Column1_来往帐_销售明细_数量))
        Column1_来往帐_销售明细_价格 = AddTextColumn(g, NameOf(Column1_来往帐_销售明细_价格))
        Column1_来往帐_销售明细_订单备注 = AddTextColumn(g, NameOf(Column1_来往帐_销售明细_订单备注))
        GroupBox1_来往帐_调整 = AddControl(New GroupBox, SplitContainer1_来往帐.Panel2, NameOf(GroupBox1_来往帐_调整), "库存调整明细", DockStyle.Left, 420)
        g = AddControl(New DataGridView, GroupBox1_来往帐_调整, NameOf(DataGridView1_来往帐_库存调整明细), , DockStyle.Fill)
        DataGridView1_来往帐_库存调整明细 = g
        Column1_来往帐_调整明细_单号 = AddTextColumn(g, NameOf(Column1_来往帐_调整明细_单号))
        Column1_来往帐_调整明细_日期 = AddTextColumn(g, NameOf(Column1_来往帐_调整明细_日期))
        Column1_来往帐_调整明细_仓库 = AddTextColumn(g, NameOf(Column1_来往帐_调整明细_仓库))
        Column1_来往帐_调整明细_数量 = AddTextColumn(g, NameOf(Column1_来往帐_调整明细_数量))
        Column1_来往帐_调整明细_备注 = AddTextColumn(g, NameOf(Column1_来往帐_调整明细_备注))
        GroupBox1库存调拨明细 = AddControl(New GroupBox, SplitContainer1_来往帐.Panel2, NameOf(GroupBox1库存调拨明细), , DockStyle.Fill)
        g = AddControl(New DataGridView, GroupBox1库存调拨明细, NameOf(DataGridView1_来往帐_调拨明细), , DockStyle.Fill)
        DataGridView1_来往帐_调拨明细 = g
        Column1_来往帐_调拨明细_单号 = AddTextColumn(g, NameOf(Column1_来往帐_调拨明细_单号))
        Column1_来往帐_调拨明细_日期 = AddTextColumn(g, NameOf(Column1_来往帐_调拨明细_日期))
        Column1_来往帐_调拨明细_出仓库 = AddTextColumn(g, NameOf(Column1_来往帐_调拨明细_出仓库))
        Column1_来往帐_调拨明细_入仓库 = AddTextColumn(g, NameOf(Column1_来往帐_调拨明细_入仓库))
        Column1_来往帐_调拨明细_数量 = AddTextColumn(g, NameOf(Column1_来往帐_调拨明细_数量))
        Column1_来往帐_调拨明细_备注 = AddTextColumn(g, NameOf(Column1_来往帐_调拨明细_备注))

        '--- The form. KeyPreview: the sales page's F2-F12, Esc and Del go through Me.KeyDown.
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.Text = "mirivo"
        Me.ClientSize = New Size(1024, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
