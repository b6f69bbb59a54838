Partial Class Form2_程序设置
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle18 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle17 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1常规设置 = New System.Windows.Forms.TabPage()
        Me.CheckBox不自动检测最新版本 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox销售设置_小数位数 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CheckBox销售设置_允许负库存销售 = New System.Windows.Forms.CheckBox()
        Me.Button_常规设置_确定保存 = New System.Windows.Forms.Button()
        Me.GroupBoxVIP设置 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonVIP根据消费积分自动升级 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVIP根据消费金额自动升级 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVIP不自动升级 = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox积分转金额 = New System.Windows.Forms.TextBox()
        Me.TextBox金额转积分 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage1SQL数据库连接 = New System.Windows.Forms.TabPage()
        Me.PictureBox1显示密码 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1_sql_测试连接 = New System.Windows.Forms.Button()
        Me.Button1_sql_保存连接 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1_sql_数据库 = New System.Windows.Forms.ComboBox()
        Me.TextBox1_sql_密码 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1_sql_用户名 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1_sql_端口 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1_sql_服务器IP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage1单据订单编码 = New System.Windows.Forms.TabPage()
        Me.Button1单据订单编码_确定修改 = New System.Windows.Forms.Button()
        Me.TextBox1单据订单编码_编码长度 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1单据订单编码_单据前缀 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1单据订单编码_单据类型 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGridView1单据订单编码 = New System.Windows.Forms.DataGridView()
        Me.Column1_单据订单编码_单据类型 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1_单据订单编码_编码前缀 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1_单据订单编码_编码长度 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1_单据订单编码_修改 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1_单据订单编码_编码id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1员工角色及权限 = New System.Windows.Forms.TabPage()
        Me.GroupBox添加角色 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1_权限_程序设置 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_员工中心 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_VIP会员管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_多仓库管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_VIP会员分组 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_商品单位管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_商品颜色管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_商品类别管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_供应商管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_公司资料 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_库存盘点 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_库存调拨 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_调整库存 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_进货统计分析 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_销售统计分析 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_日销售明细 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_采购进库 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_商品中心 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_权限_前台销售 = New System.Windows.Forms.CheckBox()
        Me.Button1角色权限保存 = New System.Windows.Forms.Button()
        Me.TextBox1角色名称 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox隐藏添加角色 = New System.Windows.Forms.PictureBox()
        Me.GroupBox角色列表 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1角色列表 = New System.Windows.Forms.DataGridView()
        Me.Column1角色列表_角色名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1角色列表_查看权限 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1角色列表_修改 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1角色列表_删除 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1角色列表_角色ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel头 = New System.Windows.Forms.Panel()
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button()
        Me.Label1头 = New System.Windows.Forms.Label()
        Me.CheckBox1使用自带SQL数据库 = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1常规设置.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxVIP设置.SuspendLayout()
        Me.TabPage1SQL数据库连接.SuspendLayout()
        CType(Me.PictureBox1显示密码, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1单据订单编码.SuspendLayout()
        CType(Me.DataGridView1单据订单编码, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1员工角色及权限.SuspendLayout()
        Me.GroupBox添加角色.SuspendLayout()
        CType(Me.PictureBox隐藏添加角色, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox角色列表.SuspendLayout()
        CType(Me.DataGridView1角色列表, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel头.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackgroundImage = Global.Assets.ImageResources.ImageResource112()
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(628, 370)
        Me.Panel1.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1常规设置)
        Me.TabControl1.Controls.Add(Me.TabPage1SQL数据库连接)
        Me.TabControl1.Controls.Add(Me.TabPage1单据订单编码)
        Me.TabControl1.Controls.Add(Me.TabPage1员工角色及权限)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 23)
        Me.TabControl1.Location = New System.Drawing.Point(5, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(620, 361)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1常规设置
        '
        Me.TabPage1常规设置.Controls.Add(Me.CheckBox1使用自带SQL数据库)
        Me.TabPage1常规设置.Controls.Add(Me.CheckBox不自动检测最新版本)
        Me.TabPage1常规设置.Controls.Add(Me.GroupBox1)
        Me.TabPage1常规设置.Controls.Add(Me.Button_常规设置_确定保存)
        Me.TabPage1常规设置.Controls.Add(Me.GroupBoxVIP设置)
        Me.TabPage1常规设置.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1常规设置.Name = "TabPage1常规设置"
        Me.TabPage1常规设置.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1常规设置.Size = New System.Drawing.Size(612, 330)
        Me.TabPage1常规设置.TabIndex = 0
        Me.TabPage1常规设置.Text = "常规设置"
        Me.TabPage1常规设置.UseVisualStyleBackColor = True
        '
        'CheckBox不自动检测最新版本
        '
        Me.CheckBox不自动检测最新版本.AutoSize = True
        Me.CheckBox不自动检测最新版本.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox不自动检测最新版本.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox不自动检测最新版本.ForeColor = System.Drawing.Color.Indigo
        Me.CheckBox不自动检测最新版本.Location = New System.Drawing.Point(14, 157)
        Me.CheckBox不自动检测最新版本.Name = "CheckBox不自动检测最新版本"
        Me.CheckBox不自动检测最新版本.Size = New System.Drawing.Size(331, 20)
        Me.CheckBox不自动检测最新版本.TabIndex = 22
        Me.CheckBox不自动检测最新版本.Text = "不自动检测最新版本（仅用于测试时使用）"
        Me.CheckBox不自动检测最新版本.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox销售设置_小数位数)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.CheckBox销售设置_允许负库存销售)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 91)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 51)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "销售设置"
        '
        'TextBox销售设置_小数位数
        '
        Me.TextBox销售设置_小数位数.Location = New System.Drawing.Point(191, 18)
        Me.TextBox销售设置_小数位数.Name = "TextBox销售设置_小数位数"
        Me.TextBox销售设置_小数位数.Size = New System.Drawing.Size(67, 21)
        Me.TextBox销售设置_小数位数.TabIndex = 2
        Me.TextBox销售设置_小数位数.Text = "2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(131, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "保留小数点"
        '
        'CheckBox销售设置_允许负库存销售
        '
        Me.CheckBox销售设置_允许负库存销售.AutoSize = True
        Me.CheckBox销售设置_允许负库存销售.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox销售设置_允许负库存销售.Name = "CheckBox销售设置_允许负库存销售"
        Me.CheckBox销售设置_允许负库存销售.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox销售设置_允许负库存销售.TabIndex = 0
        Me.CheckBox销售设置_允许负库存销售.Text = "允许负库存销售"
        Me.CheckBox销售设置_允许负库存销售.UseVisualStyleBackColor = True
        '
        'Button_常规设置_确定保存
        '
        Me.Button_常规设置_确定保存.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button_常规设置_确定保存.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_常规设置_确定保存.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button_常规设置_确定保存.Image = Global.Assets.ImageResources.ImageResource058()
        Me.Button_常规设置_确定保存.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_常规设置_确定保存.Location = New System.Drawing.Point(215, 281)
        Me.Button_常规设置_确定保存.Name = "Button_常规设置_确定保存"
        Me.Button_常规设置_确定保存.Size = New System.Drawing.Size(182, 43)
        Me.Button_常规设置_确定保存.TabIndex = 11
        Me.Button_常规设置_确定保存.Text = "确定保存"
        Me.Button_常规设置_确定保存.UseVisualStyleBackColor = True
        '
        'GroupBoxVIP设置
        '
        Me.GroupBoxVIP设置.Controls.Add(Me.RadioButtonVIP根据消费积分自动升级)
        Me.GroupBoxVIP设置.Controls.Add(Me.RadioButtonVIP根据消费金额自动升级)
        Me.GroupBoxVIP设置.Controls.Add(Me.RadioButtonVIP不自动升级)
        Me.GroupBoxVIP设置.Controls.Add(Me.Label12)
        Me.GroupBoxVIP设置.Controls.Add(Me.TextBox积分转金额)
        Me.GroupBoxVIP设置.Controls.Add(Me.TextBox金额转积分)
        Me.GroupBoxVIP设置.Controls.Add(Me.Label11)
        Me.GroupBoxVIP设置.Controls.Add(Me.Label10)
        Me.GroupBoxVIP设置.Location = New System.Drawing.Point(8, 6)
        Me.GroupBoxVIP设置.Name = "GroupBoxVIP设置"
        Me.GroupBoxVIP设置.Size = New System.Drawing.Size(598, 79)
        Me.GroupBoxVIP设置.TabIndex = 0
        Me.GroupBoxVIP设置.TabStop = False
        Me.GroupBoxVIP设置.Text = "VIP设置"
        '
        'RadioButtonVIP根据消费积分自动升级
        '
        Me.RadioButtonVIP根据消费积分自动升级.AutoSize = True
        Me.RadioButtonVIP根据消费积分自动升级.Location = New System.Drawing.Point(379, 20)
        Me.RadioButtonVIP根据消费积分自动升级.Name = "RadioButtonVIP根据消费积分自动升级"
        Me.RadioButtonVIP根据消费积分自动升级.Size = New System.Drawing.Size(173, 16)
        Me.RadioButtonVIP根据消费积分自动升级.TabIndex = 7
        Me.RadioButtonVIP根据消费积分自动升级.TabStop = True
        Me.RadioButtonVIP根据消费积分自动升级.Text = "根据消费积分自动升级（未完成）"
        Me.RadioButtonVIP根据消费积分自动升级.UseVisualStyleBackColor = True
        '
        'RadioButtonVIP根据消费金额自动升级
        '
        Me.RadioButtonVIP根据消费金额自动升级.AutoSize = True
        Me.RadioButtonVIP根据消费金额自动升级.Location = New System.Drawing.Point(175, 20)
        Me.RadioButtonVIP根据消费金额自动升级.Name = "RadioButtonVIP根据消费金额自动升级"
        Me.RadioButtonVIP根据消费金额自动升级.Size = New System.Drawing.Size(173, 16)
        Me.RadioButtonVIP根据消费金额自动升级.TabIndex = 6
        Me.RadioButtonVIP根据消费金额自动升级.TabStop = True
        Me.RadioButtonVIP根据消费金额自动升级.Text = "根据消费金额自动升级（未完成）"
        Me.RadioButtonVIP根据消费金额自动升级.UseVisualStyleBackColor = True
        '
        'RadioButtonVIP不自动升级
        '
        Me.RadioButtonVIP不自动升级.AutoSize = True
        Me.RadioButtonVIP不自动升级.Checked = True
        Me.RadioButtonVIP不自动升级.Location = New System.Drawing.Point(20, 20)
        Me.RadioButtonVIP不自动升级.Name = "RadioButtonVIP不自动升级"
        Me.RadioButtonVIP不自动升级.Size = New System.Drawing.Size(101, 16)
        Me.RadioButtonVIP不自动升级.TabIndex = 5
        Me.RadioButtonVIP不自动升级.TabStop = True
        Me.RadioButtonVIP不自动升级.Text = "VIP不自动升级"
        Me.RadioButtonVIP不自动升级.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(433, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 12)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "积分会员升级到下一级"
        '
        'TextBox积分转金额
        '
        Me.TextBox积分转金额.Location = New System.Drawing.Point(323, 52)
        Me.TextBox积分转金额.Name = "TextBox积分转金额"
        Me.TextBox积分转金额.Size = New System.Drawing.Size(38, 21)
        Me.TextBox积分转金额.TabIndex = 3
        Me.TextBox积分转金额.Text = "1000"
        '
        'TextBox金额转积分
        '
        Me.TextBox金额转积分.Location = New System.Drawing.Point(93, 52)
        Me.TextBox金额转积分.Name = "TextBox金额转积分"
        Me.TextBox金额转积分.Size = New System.Drawing.Size(38, 21)
        Me.TextBox金额转积分.TabIndex = 1
        Me.TextBox金额转积分.Text = "1000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(249, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(173, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "元，可购物获得积分………"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(173, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "购物满          元，可送积分"
        '
        'TabPage1SQL数据库连接
        '
        Me.TabPage1SQL数据库连接.Controls.Add(Me.PictureBox1显示密码)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Label6)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Button1_sql_测试连接)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Button1_sql_保存连接)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Label5)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.ComboBox1_sql_数据库)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.TextBox1_sql_密码)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Label4)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.TextBox1_sql_用户名)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Label3)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.TextBox1_sql_端口)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Label2)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.TextBox1_sql_服务器IP)
        Me.TabPage1SQL数据库连接.Controls.Add(Me.Label1)
        Me.TabPage1SQL数据库连接.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1SQL数据库连接.Name = "TabPage1SQL数据库连接"
        Me.TabPage1SQL数据库连接.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1SQL数据库连接.Size = New System.Drawing.Size(612, 330)
        Me.TabPage1SQL数据库连接.TabIndex = 1
        Me.TabPage1SQL数据库连接.Text = "SQL数据库连接"
        Me.TabPage1SQL数据库连接.UseVisualStyleBackColor = True
        '
        'PictureBox1显示密码
        '
        Me.PictureBox1显示密码.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1显示密码.Image = Global.Assets.ImageResources.ImageResource104()
        Me.PictureBox1显示密码.Location = New System.Drawing.Point(333, 142)
        Me.PictureBox1显示密码.Name = "PictureBox1显示密码"
        Me.PictureBox1显示密码.Size = New System.Drawing.Size(61, 22)
        Me.PictureBox1显示密码.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1显示密码.TabIndex = 13
        Me.PictureBox1显示密码.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label6.Location = New System.Drawing.Point(13, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(586, 19)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "测试SQL数据库连接时，不要打开该软件之外的其他数据库连接窗口，小心连接数加满后难于再启动数据" & _
            "库"
        '
        'Button1_sql_测试连接
        '
        Me.Button1_sql_测试连接.BackgroundImage = Global.Assets.ImageResources.ImageResource120()
        Me.Button1_sql_测试连接.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1_sql_测试连接.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1_sql_测试连接.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1_sql_测试连接.Location = New System.Drawing.Point(121, 269)
        Me.Button1_sql_测试连接.Name = "Button1_sql_测试连接"
        Me.Button1_sql_测试连接.Size = New System.Drawing.Size(182, 43)
        Me.Button1_sql_测试连接.TabIndex = 11
        Me.Button1_sql_测试连接.Text = "测试SQL连接"
        Me.Button1_sql_测试连接.UseVisualStyleBackColor = True
        '
        'Button1_sql_保存连接
        '
        Me.Button1_sql_保存连接.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1_sql_保存连接.Enabled = False
        Me.Button1_sql_保存连接.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1_sql_保存连接.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1_sql_保存连接.Location = New System.Drawing.Point(309, 269)
        Me.Button1_sql_保存连接.Name = "Button1_sql_保存连接"
        Me.Button1_sql_保存连接.Size = New System.Drawing.Size(182, 43)
        Me.Button1_sql_保存连接.TabIndex = 10
        Me.Button1_sql_保存连接.Text = "保存SQL连接"
        Me.Button1_sql_保存连接.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "数据库"
        '
        'ComboBox1_sql_数据库
        '
        Me.ComboBox1_sql_数据库.FormattingEnabled = True
        Me.ComboBox1_sql_数据库.Items.AddRange(New Object() {"SQL Server 2005"})
        Me.ComboBox1_sql_数据库.Location = New System.Drawing.Point(84, 186)
        Me.ComboBox1_sql_数据库.Name = "ComboBox1_sql_数据库"
        Me.ComboBox1_sql_数据库.Size = New System.Drawing.Size(243, 20)
        Me.ComboBox1_sql_数据库.TabIndex = 8
        '
        'TextBox1_sql_密码
        '
        Me.TextBox1_sql_密码.Location = New System.Drawing.Point(84, 142)
        Me.TextBox1_sql_密码.Name = "TextBox1_sql_密码"
        Me.TextBox1_sql_密码.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1_sql_密码.Size = New System.Drawing.Size(243, 21)
        Me.TextBox1_sql_密码.TabIndex = 7
        Me.TextBox1_sql_密码.Text = "YOUR_DB_PASSWORD"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "密码"
        '
        'TextBox1_sql_用户名
        '
        Me.TextBox1_sql_用户名.Location = New System.Drawing.Point(84, 98)
        Me.TextBox1_sql_用户名.Name = "TextBox1_sql_用户名"
        Me.TextBox1_sql_用户名.Size = New System.Drawing.Size(243, 21)
        Me.TextBox1_sql_用户名.TabIndex = 5
        Me.TextBox1_sql_用户名.Text = "sa"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "用户名"
        '
        'TextBox1_sql_端口
        '
        Me.TextBox1_sql_端口.Location = New System.Drawing.Point(389, 54)
        Me.TextBox1_sql_端口.Name = "TextBox1_sql_端口"
        Me.TextBox1_sql_端口.Size = New System.Drawing.Size(56, 21)
        Me.TextBox1_sql_端口.TabIndex = 3
        Me.TextBox1_sql_端口.Text = "1433"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(354, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "端口"
        '
        'TextBox1_sql_服务器IP
        '
        Me.TextBox1_sql_服务器IP.Location = New System.Drawing.Point(84, 54)
        Me.TextBox1_sql_服务器IP.Name = "TextBox1_sql_服务器IP"
        Me.TextBox1_sql_服务器IP.Size = New System.Drawing.Size(243, 21)
        Me.TextBox1_sql_服务器IP.TabIndex = 1
        Me.TextBox1_sql_服务器IP.Text = "127.0.0.1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(60, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IP"
        '
        'TabPage1单据订单编码
        '
        Me.TabPage1单据订单编码.Controls.Add(Me.Button1单据订单编码_确定修改)
        Me.TabPage1单据订单编码.Controls.Add(Me.TextBox1单据订单编码_编码长度)
        Me.TabPage1单据订单编码.Controls.Add(Me.Label9)
        Me.TabPage1单据订单编码.Controls.Add(Me.TextBox1单据订单编码_单据前缀)
        Me.TabPage1单据订单编码.Controls.Add(Me.Label8)
        Me.TabPage1单据订单编码.Controls.Add(Me.TextBox1单据订单编码_单据类型)
        Me.TabPage1单据订单编码.Controls.Add(Me.Label7)
        Me.TabPage1单据订单编码.Controls.Add(Me.DataGridView1单据订单编码)
        Me.TabPage1单据订单编码.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1单据订单编码.Name = "TabPage1单据订单编码"
        Me.TabPage1单据订单编码.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1单据订单编码.Size = New System.Drawing.Size(612, 330)
        Me.TabPage1单据订单编码.TabIndex = 2
        Me.TabPage1单据订单编码.Text = "单据订单编码"
        Me.TabPage1单据订单编码.UseVisualStyleBackColor = True
        '
        'Button1单据订单编码_确定修改
        '
        Me.Button1单据订单编码_确定修改.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1单据订单编码_确定修改.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1单据订单编码_确定修改.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1单据订单编码_确定修改.Location = New System.Drawing.Point(510, 13)
        Me.Button1单据订单编码_确定修改.Name = "Button1单据订单编码_确定修改"
        Me.Button1单据订单编码_确定修改.Size = New System.Drawing.Size(75, 23)
        Me.Button1单据订单编码_确定修改.TabIndex = 7
        Me.Button1单据订单编码_确定修改.Text = "确定修改"
        Me.Button1单据订单编码_确定修改.UseVisualStyleBackColor = True
        '
        'TextBox1单据订单编码_编码长度
        '
        Me.TextBox1单据订单编码_编码长度.Location = New System.Drawing.Point(455, 14)
        Me.TextBox1单据订单编码_编码长度.Name = "TextBox1单据订单编码_编码长度"
        Me.TextBox1单据订单编码_编码长度.Size = New System.Drawing.Size(49, 21)
        Me.TextBox1单据订单编码_编码长度.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(398, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "编码长度"
        '
        'TextBox1单据订单编码_单据前缀
        '
        Me.TextBox1单据订单编码_单据前缀.Location = New System.Drawing.Point(301, 14)
        Me.TextBox1单据订单编码_单据前缀.Name = "TextBox1单据订单编码_单据前缀"
        Me.TextBox1单据订单编码_单据前缀.Size = New System.Drawing.Size(87, 21)
        Me.TextBox1单据订单编码_单据前缀.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(244, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "编码前缀"
        '
        'TextBox1单据订单编码_单据类型
        '
        Me.TextBox1单据订单编码_单据类型.Location = New System.Drawing.Point(62, 14)
        Me.TextBox1单据订单编码_单据类型.Name = "TextBox1单据订单编码_单据类型"
        Me.TextBox1单据订单编码_单据类型.ReadOnly = True
        Me.TextBox1单据订单编码_单据类型.Size = New System.Drawing.Size(176, 21)
        Me.TextBox1单据订单编码_单据类型.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "单据类型"
        '
        'DataGridView1单据订单编码
        '
        Me.DataGridView1单据订单编码.AllowUserToAddRows = False
        Me.DataGridView1单据订单编码.AllowUserToDeleteRows = False
        Me.DataGridView1单据订单编码.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1单据订单编码.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1单据订单编码.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1单据订单编码.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1_单据订单编码_单据类型, Me.Column1_单据订单编码_编码前缀, Me.Column1_单据订单编码_编码长度, Me.Column1_单据订单编码_修改, Me.Column1_单据订单编码_编码id})
        Me.DataGridView1单据订单编码.Location = New System.Drawing.Point(3, 43)
        Me.DataGridView1单据订单编码.Name = "DataGridView1单据订单编码"
        Me.DataGridView1单据订单编码.ReadOnly = True
        Me.DataGridView1单据订单编码.RowTemplate.Height = 23
        Me.DataGridView1单据订单编码.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1单据订单编码.Size = New System.Drawing.Size(609, 289)
        Me.DataGridView1单据订单编码.TabIndex = 0
        '
        'Column1_单据订单编码_单据类型
        '
        Me.Column1_单据订单编码_单据类型.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1_单据订单编码_单据类型.HeaderText = "单据类型"
        Me.Column1_单据订单编码_单据类型.Name = "Column1_单据订单编码_单据类型"
        Me.Column1_单据订单编码_单据类型.ReadOnly = True
        '
        'Column1_单据订单编码_编码前缀
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1_单据订单编码_编码前缀.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1_单据订单编码_编码前缀.HeaderText = "编码前缀"
        Me.Column1_单据订单编码_编码前缀.Name = "Column1_单据订单编码_编码前缀"
        Me.Column1_单据订单编码_编码前缀.ReadOnly = True
        '
        'Column1_单据订单编码_编码长度
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1_单据订单编码_编码长度.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1_单据订单编码_编码长度.HeaderText = "编码长度"
        Me.Column1_单据订单编码_编码长度.Name = "Column1_单据订单编码_编码长度"
        Me.Column1_单据订单编码_编码长度.ReadOnly = True
        '
        'Column1_单据订单编码_修改
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = "修改"
        Me.Column1_单据订单编码_修改.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1_单据订单编码_修改.HeaderText = "操作"
        Me.Column1_单据订单编码_修改.Name = "Column1_单据订单编码_修改"
        Me.Column1_单据订单编码_修改.ReadOnly = True
        Me.Column1_单据订单编码_修改.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1_单据订单编码_修改.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1_单据订单编码_修改.Width = 60
        '
        'Column1_单据订单编码_编码id
        '
        Me.Column1_单据订单编码_编码id.HeaderText = "编码id"
        Me.Column1_单据订单编码_编码id.Name = "Column1_单据订单编码_编码id"
        Me.Column1_单据订单编码_编码id.ReadOnly = True
        Me.Column1_单据订单编码_编码id.Visible = False
        '
        'TabPage1员工角色及权限
        '
        Me.TabPage1员工角色及权限.Controls.Add(Me.GroupBox添加角色)
        Me.TabPage1员工角色及权限.Controls.Add(Me.GroupBox角色列表)
        Me.TabPage1员工角色及权限.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1员工角色及权限.Name = "TabPage1员工角色及权限"
        Me.TabPage1员工角色及权限.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1员工角色及权限.Size = New System.Drawing.Size(612, 330)
        Me.TabPage1员工角色及权限.TabIndex = 3
        Me.TabPage1员工角色及权限.Text = "员工角色及权限"
        Me.TabPage1员工角色及权限.UseVisualStyleBackColor = True
        '
        'GroupBox添加角色
        '
        Me.GroupBox添加角色.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_程序设置)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_员工中心)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_VIP会员管理)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_多仓库管理)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_VIP会员分组)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_商品单位管理)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_商品颜色管理)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_商品类别管理)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_供应商管理)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_公司资料)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_库存盘点)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_库存调拨)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_调整库存)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_进货统计分析)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_销售统计分析)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_日销售明细)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_采购进库)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_商品中心)
        Me.GroupBox添加角色.Controls.Add(Me.CheckBox1_权限_前台销售)
        Me.GroupBox添加角色.Controls.Add(Me.Button1角色权限保存)
        Me.GroupBox添加角色.Controls.Add(Me.TextBox1角色名称)
        Me.GroupBox添加角色.Controls.Add(Me.Label14)
        Me.GroupBox添加角色.Controls.Add(Me.PictureBox隐藏添加角色)
        Me.GroupBox添加角色.Location = New System.Drawing.Point(3, 161)
        Me.GroupBox添加角色.Name = "GroupBox添加角色"
        Me.GroupBox添加角色.Size = New System.Drawing.Size(606, 166)
        Me.GroupBox添加角色.TabIndex = 1
        Me.GroupBox添加角色.TabStop = False
        Me.GroupBox添加角色.Text = "添加角色"
        '
        'CheckBox1_权限_程序设置
        '
        Me.CheckBox1_权限_程序设置.AutoSize = True
        Me.CheckBox1_权限_程序设置.Location = New System.Drawing.Point(368, 144)
        Me.CheckBox1_权限_程序设置.Name = "CheckBox1_权限_程序设置"
        Me.CheckBox1_权限_程序设置.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_程序设置.TabIndex = 6
        Me.CheckBox1_权限_程序设置.Text = "程序设置"
        Me.CheckBox1_权限_程序设置.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_员工中心
        '
        Me.CheckBox1_权限_员工中心.AutoSize = True
        Me.CheckBox1_权限_员工中心.Location = New System.Drawing.Point(248, 142)
        Me.CheckBox1_权限_员工中心.Name = "CheckBox1_权限_员工中心"
        Me.CheckBox1_权限_员工中心.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_员工中心.TabIndex = 6
        Me.CheckBox1_权限_员工中心.Text = "员工中心"
        Me.CheckBox1_权限_员工中心.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_VIP会员管理
        '
        Me.CheckBox1_权限_VIP会员管理.AutoSize = True
        Me.CheckBox1_权限_VIP会员管理.Location = New System.Drawing.Point(368, 112)
        Me.CheckBox1_权限_VIP会员管理.Name = "CheckBox1_权限_VIP会员管理"
        Me.CheckBox1_权限_VIP会员管理.Size = New System.Drawing.Size(90, 16)
        Me.CheckBox1_权限_VIP会员管理.TabIndex = 6
        Me.CheckBox1_权限_VIP会员管理.Text = "VIP会员管理"
        Me.CheckBox1_权限_VIP会员管理.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_多仓库管理
        '
        Me.CheckBox1_权限_多仓库管理.AutoSize = True
        Me.CheckBox1_权限_多仓库管理.Location = New System.Drawing.Point(484, 84)
        Me.CheckBox1_权限_多仓库管理.Name = "CheckBox1_权限_多仓库管理"
        Me.CheckBox1_权限_多仓库管理.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox1_权限_多仓库管理.TabIndex = 6
        Me.CheckBox1_权限_多仓库管理.Text = "多仓库管理"
        Me.CheckBox1_权限_多仓库管理.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_VIP会员分组
        '
        Me.CheckBox1_权限_VIP会员分组.AutoSize = True
        Me.CheckBox1_权限_VIP会员分组.Location = New System.Drawing.Point(248, 112)
        Me.CheckBox1_权限_VIP会员分组.Name = "CheckBox1_权限_VIP会员分组"
        Me.CheckBox1_权限_VIP会员分组.Size = New System.Drawing.Size(90, 16)
        Me.CheckBox1_权限_VIP会员分组.TabIndex = 6
        Me.CheckBox1_权限_VIP会员分组.Text = "VIP会员分组"
        Me.CheckBox1_权限_VIP会员分组.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_商品单位管理
        '
        Me.CheckBox1_权限_商品单位管理.AutoSize = True
        Me.CheckBox1_权限_商品单位管理.Location = New System.Drawing.Point(125, 110)
        Me.CheckBox1_权限_商品单位管理.Name = "CheckBox1_权限_商品单位管理"
        Me.CheckBox1_权限_商品单位管理.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1_权限_商品单位管理.TabIndex = 6
        Me.CheckBox1_权限_商品单位管理.Text = "商品单位管理"
        Me.CheckBox1_权限_商品单位管理.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_商品颜色管理
        '
        Me.CheckBox1_权限_商品颜色管理.AutoSize = True
        Me.CheckBox1_权限_商品颜色管理.Location = New System.Drawing.Point(8, 110)
        Me.CheckBox1_权限_商品颜色管理.Name = "CheckBox1_权限_商品颜色管理"
        Me.CheckBox1_权限_商品颜色管理.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1_权限_商品颜色管理.TabIndex = 6
        Me.CheckBox1_权限_商品颜色管理.Text = "商品颜色管理"
        Me.CheckBox1_权限_商品颜色管理.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_商品类别管理
        '
        Me.CheckBox1_权限_商品类别管理.AutoSize = True
        Me.CheckBox1_权限_商品类别管理.Location = New System.Drawing.Point(368, 84)
        Me.CheckBox1_权限_商品类别管理.Name = "CheckBox1_权限_商品类别管理"
        Me.CheckBox1_权限_商品类别管理.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1_权限_商品类别管理.TabIndex = 6
        Me.CheckBox1_权限_商品类别管理.Text = "商品类别管理"
        Me.CheckBox1_权限_商品类别管理.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_供应商管理
        '
        Me.CheckBox1_权限_供应商管理.AutoSize = True
        Me.CheckBox1_权限_供应商管理.Location = New System.Drawing.Point(484, 112)
        Me.CheckBox1_权限_供应商管理.Name = "CheckBox1_权限_供应商管理"
        Me.CheckBox1_权限_供应商管理.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox1_权限_供应商管理.TabIndex = 6
        Me.CheckBox1_权限_供应商管理.Text = "供应商管理"
        Me.CheckBox1_权限_供应商管理.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_公司资料
        '
        Me.CheckBox1_权限_公司资料.AutoSize = True
        Me.CheckBox1_权限_公司资料.Location = New System.Drawing.Point(125, 142)
        Me.CheckBox1_权限_公司资料.Name = "CheckBox1_权限_公司资料"
        Me.CheckBox1_权限_公司资料.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_公司资料.TabIndex = 6
        Me.CheckBox1_权限_公司资料.Text = "公司资料"
        Me.CheckBox1_权限_公司资料.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_库存盘点
        '
        Me.CheckBox1_权限_库存盘点.AutoSize = True
        Me.CheckBox1_权限_库存盘点.Location = New System.Drawing.Point(248, 84)
        Me.CheckBox1_权限_库存盘点.Name = "CheckBox1_权限_库存盘点"
        Me.CheckBox1_权限_库存盘点.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_库存盘点.TabIndex = 6
        Me.CheckBox1_权限_库存盘点.Text = "库存盘点"
        Me.CheckBox1_权限_库存盘点.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_库存调拨
        '
        Me.CheckBox1_权限_库存调拨.AutoSize = True
        Me.CheckBox1_权限_库存调拨.Location = New System.Drawing.Point(125, 81)
        Me.CheckBox1_权限_库存调拨.Name = "CheckBox1_权限_库存调拨"
        Me.CheckBox1_权限_库存调拨.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_库存调拨.TabIndex = 6
        Me.CheckBox1_权限_库存调拨.Text = "库存调拨"
        Me.CheckBox1_权限_库存调拨.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_调整库存
        '
        Me.CheckBox1_权限_调整库存.AutoSize = True
        Me.CheckBox1_权限_调整库存.Location = New System.Drawing.Point(8, 81)
        Me.CheckBox1_权限_调整库存.Name = "CheckBox1_权限_调整库存"
        Me.CheckBox1_权限_调整库存.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_调整库存.TabIndex = 6
        Me.CheckBox1_权限_调整库存.Text = "调整库存"
        Me.CheckBox1_权限_调整库存.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_进货统计分析
        '
        Me.CheckBox1_权限_进货统计分析.AutoSize = True
        Me.CheckBox1_权限_进货统计分析.Location = New System.Drawing.Point(484, 52)
        Me.CheckBox1_权限_进货统计分析.Name = "CheckBox1_权限_进货统计分析"
        Me.CheckBox1_权限_进货统计分析.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1_权限_进货统计分析.TabIndex = 6
        Me.CheckBox1_权限_进货统计分析.Text = "进货统计分析"
        Me.CheckBox1_权限_进货统计分析.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_销售统计分析
        '
        Me.CheckBox1_权限_销售统计分析.AutoSize = True
        Me.CheckBox1_权限_销售统计分析.Location = New System.Drawing.Point(368, 52)
        Me.CheckBox1_权限_销售统计分析.Name = "CheckBox1_权限_销售统计分析"
        Me.CheckBox1_权限_销售统计分析.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1_权限_销售统计分析.TabIndex = 6
        Me.CheckBox1_权限_销售统计分析.Text = "销售统计分析"
        Me.CheckBox1_权限_销售统计分析.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_日销售明细
        '
        Me.CheckBox1_权限_日销售明细.AutoSize = True
        Me.CheckBox1_权限_日销售明细.Location = New System.Drawing.Point(248, 52)
        Me.CheckBox1_权限_日销售明细.Name = "CheckBox1_权限_日销售明细"
        Me.CheckBox1_权限_日销售明细.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox1_权限_日销售明细.TabIndex = 5
        Me.CheckBox1_权限_日销售明细.Text = "日销售明细"
        Me.CheckBox1_权限_日销售明细.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_采购进库
        '
        Me.CheckBox1_权限_采购进库.AutoSize = True
        Me.CheckBox1_权限_采购进库.Location = New System.Drawing.Point(8, 142)
        Me.CheckBox1_权限_采购进库.Name = "CheckBox1_权限_采购进库"
        Me.CheckBox1_权限_采购进库.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_采购进库.TabIndex = 4
        Me.CheckBox1_权限_采购进库.Text = "采购进库"
        Me.CheckBox1_权限_采购进库.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_商品中心
        '
        Me.CheckBox1_权限_商品中心.AutoSize = True
        Me.CheckBox1_权限_商品中心.Location = New System.Drawing.Point(125, 52)
        Me.CheckBox1_权限_商品中心.Name = "CheckBox1_权限_商品中心"
        Me.CheckBox1_权限_商品中心.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_商品中心.TabIndex = 5
        Me.CheckBox1_权限_商品中心.Text = "商品中心"
        Me.CheckBox1_权限_商品中心.UseVisualStyleBackColor = True
        '
        'CheckBox1_权限_前台销售
        '
        Me.CheckBox1_权限_前台销售.AutoSize = True
        Me.CheckBox1_权限_前台销售.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox1_权限_前台销售.Name = "CheckBox1_权限_前台销售"
        Me.CheckBox1_权限_前台销售.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1_权限_前台销售.TabIndex = 4
        Me.CheckBox1_权限_前台销售.Text = "前台销售"
        Me.CheckBox1_权限_前台销售.UseVisualStyleBackColor = True
        '
        'Button1角色权限保存
        '
        Me.Button1角色权限保存.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1角色权限保存.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1角色权限保存.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1角色权限保存.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1角色权限保存.Image = Global.Assets.ImageResources.ImageResource058()
        Me.Button1角色权限保存.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1角色权限保存.Location = New System.Drawing.Point(199, 11)
        Me.Button1角色权限保存.Name = "Button1角色权限保存"
        Me.Button1角色权限保存.Size = New System.Drawing.Size(123, 34)
        Me.Button1角色权限保存.TabIndex = 3
        Me.Button1角色权限保存.Text = "确定保存"
        Me.Button1角色权限保存.UseVisualStyleBackColor = True
        '
        'TextBox1角色名称
        '
        Me.TextBox1角色名称.Location = New System.Drawing.Point(63, 17)
        Me.TextBox1角色名称.Name = "TextBox1角色名称"
        Me.TextBox1角色名称.Size = New System.Drawing.Size(130, 21)
        Me.TextBox1角色名称.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "角色名称"
        '
        'PictureBox隐藏添加角色
        '
        Me.PictureBox隐藏添加角色.Image = Global.Assets.ImageResources.ImageResource080()
        Me.PictureBox隐藏添加角色.Location = New System.Drawing.Point(502, 12)
        Me.PictureBox隐藏添加角色.Name = "PictureBox隐藏添加角色"
        Me.PictureBox隐藏添加角色.Size = New System.Drawing.Size(100, 10)
        Me.PictureBox隐藏添加角色.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox隐藏添加角色.TabIndex = 0
        Me.PictureBox隐藏添加角色.TabStop = False
        '
        'GroupBox角色列表
        '
        Me.GroupBox角色列表.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox角色列表.Controls.Add(Me.DataGridView1角色列表)
        Me.GroupBox角色列表.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox角色列表.Name = "GroupBox角色列表"
        Me.GroupBox角色列表.Size = New System.Drawing.Size(606, 152)
        Me.GroupBox角色列表.TabIndex = 0
        Me.GroupBox角色列表.TabStop = False
        Me.GroupBox角色列表.Text = "角色列表"
        '
        'DataGridView1角色列表
        '
        Me.DataGridView1角色列表.AllowUserToAddRows = False
        Me.DataGridView1角色列表.AllowUserToDeleteRows = False
        Me.DataGridView1角色列表.AllowUserToResizeColumns = False
        Me.DataGridView1角色列表.AllowUserToResizeRows = False
        Me.DataGridView1角色列表.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1角色列表.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1角色列表.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1角色列表.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1角色列表_角色名称, Me.Column1角色列表_查看权限, Me.Column1角色列表_修改, Me.Column1角色列表_删除, Me.Column1角色列表_角色ID})
        Me.DataGridView1角色列表.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1角色列表.Location = New System.Drawing.Point(3, 17)
        Me.DataGridView1角色列表.Name = "DataGridView1角色列表"
        Me.DataGridView1角色列表.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1角色列表.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1角色列表.RowTemplate.Height = 23
        Me.DataGridView1角色列表.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1角色列表.Size = New System.Drawing.Size(600, 132)
        Me.DataGridView1角色列表.TabIndex = 0
        '
        'Column1角色列表_角色名称
        '
        Me.Column1角色列表_角色名称.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1角色列表_角色名称.HeaderText = "角色名称"
        Me.Column1角色列表_角色名称.Name = "Column1角色列表_角色名称"
        Me.Column1角色列表_角色名称.ReadOnly = True
        '
        'Column1角色列表_查看权限
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.NullValue = "查看权限"
        Me.Column1角色列表_查看权限.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column1角色列表_查看权限.HeaderText = "操作"
        Me.Column1角色列表_查看权限.Name = "Column1角色列表_查看权限"
        Me.Column1角色列表_查看权限.ReadOnly = True
        Me.Column1角色列表_查看权限.Text = "查看权限"
        Me.Column1角色列表_查看权限.UseColumnTextForButtonValue = True
        Me.Column1角色列表_查看权限.Width = 80
        '
        'Column1角色列表_修改
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.NullValue = "修改"
        Me.Column1角色列表_修改.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column1角色列表_修改.HeaderText = "操作"
        Me.Column1角色列表_修改.Name = "Column1角色列表_修改"
        Me.Column1角色列表_修改.ReadOnly = True
        Me.Column1角色列表_修改.Text = "修改"
        Me.Column1角色列表_修改.UseColumnTextForButtonValue = True
        Me.Column1角色列表_修改.Width = 50
        '
        'Column1角色列表_删除
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = "删除"
        Me.Column1角色列表_删除.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column1角色列表_删除.HeaderText = "操作"
        Me.Column1角色列表_删除.Name = "Column1角色列表_删除"
        Me.Column1角色列表_删除.ReadOnly = True
        Me.Column1角色列表_删除.Text = "删除"
        Me.Column1角色列表_删除.UseColumnTextForButtonValue = True
        Me.Column1角色列表_删除.Width = 50
        '
        'Column1角色列表_角色ID
        '
        Me.Column1角色列表_角色ID.HeaderText = "角色ID"
        Me.Column1角色列表_角色ID.Name = "Column1角色列表_角色ID"
        Me.Column1角色列表_角色ID.ReadOnly = True
        Me.Column1角色列表_角色ID.Visible = False
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(0, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(628, 58)
        Me.Panel头.TabIndex = 1
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(550, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "关闭本窗口"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(193, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "● 程序设置"
        '
        'CheckBox1使用自带SQL数据库
        '
        Me.CheckBox1使用自带SQL数据库.AutoSize = True
        Me.CheckBox1使用自带SQL数据库.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1使用自带SQL数据库.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1使用自带SQL数据库.ForeColor = System.Drawing.Color.Indigo
        Me.CheckBox1使用自带SQL数据库.Location = New System.Drawing.Point(387, 157)
        Me.CheckBox1使用自带SQL数据库.Name = "CheckBox1使用自带SQL数据库"
        Me.CheckBox1使用自带SQL数据库.Size = New System.Drawing.Size(163, 20)
        Me.CheckBox1使用自带SQL数据库.TabIndex = 22
        Me.CheckBox1使用自带SQL数据库.Text = "使用自带SQL数据库"
        Me.CheckBox1使用自带SQL数据库.UseVisualStyleBackColor = False
        '
        'Form2_程序设置
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 428)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_程序设置"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form2_程序设置"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1常规设置.ResumeLayout(False)
        Me.TabPage1常规设置.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxVIP设置.ResumeLayout(False)
        Me.GroupBoxVIP设置.PerformLayout()
        Me.TabPage1SQL数据库连接.ResumeLayout(False)
        Me.TabPage1SQL数据库连接.PerformLayout()
        CType(Me.PictureBox1显示密码, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1单据订单编码.ResumeLayout(False)
        Me.TabPage1单据订单编码.PerformLayout()
        CType(Me.DataGridView1单据订单编码, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1员工角色及权限.ResumeLayout(False)
        Me.GroupBox添加角色.ResumeLayout(False)
        Me.GroupBox添加角色.PerformLayout()
        CType(Me.PictureBox隐藏添加角色, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox角色列表.ResumeLayout(False)
        CType(Me.DataGridView1角色列表, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
