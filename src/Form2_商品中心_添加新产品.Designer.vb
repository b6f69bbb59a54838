<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_商品中心_添加新产品
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2_商品中心_添加新产品))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CheckBox积分 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown1销售折扣 = New System.Windows.Forms.NumericUpDown
        Me.Button1浏览图片 = New System.Windows.Forms.Button
        Me.TextBox1产品图片 = New System.Windows.Forms.TextBox
        Me.PictureBox1产品图片 = New System.Windows.Forms.PictureBox
        Me.Button1确定保存 = New System.Windows.Forms.Button
        Me.TextBox1备注 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.CheckBox1上架 = New System.Windows.Forms.CheckBox
        Me.CheckBox1特价商品 = New System.Windows.Forms.CheckBox
        Me.TextBox1会员价 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox1库存上限 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox1库存下限 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox1折后价 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox1销售价 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1预设进货价 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox1规格型号 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button1单位管理 = New System.Windows.Forms.Button
        Me.ComboBox1单位 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button1颜色管理 = New System.Windows.Forms.Button
        Me.ComboBox1颜色 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1供应商管理 = New System.Windows.Forms.Button
        Me.ComboBox1供应商 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1商品类别 = New System.Windows.Forms.Button
        Me.ComboBox1商品类别 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox1商品条码 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1商品编码 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1商品名称 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel头 = New System.Windows.Forms.Panel
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Label1头 = New System.Windows.Forms.Label
        Me.ListBox仓库 = New System.Windows.Forms.ListBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown1销售折扣, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1产品图片, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel头.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel头)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(689, 520)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource112(), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.ListBox仓库)
        Me.Panel2.Controls.Add(Me.CheckBox积分)
        Me.Panel2.Controls.Add(Me.NumericUpDown1销售折扣)
        Me.Panel2.Controls.Add(Me.Button1浏览图片)
        Me.Panel2.Controls.Add(Me.TextBox1产品图片)
        Me.Panel2.Controls.Add(Me.Button1确定保存)
        Me.Panel2.Controls.Add(Me.TextBox1备注)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.CheckBox1上架)
        Me.Panel2.Controls.Add(Me.CheckBox1特价商品)
        Me.Panel2.Controls.Add(Me.TextBox1会员价)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.TextBox1库存上限)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.TextBox1库存下限)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.TextBox1折后价)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.TextBox1销售价)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.TextBox1预设进货价)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.TextBox1规格型号)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Button1单位管理)
        Me.Panel2.Controls.Add(Me.ComboBox1单位)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Button1颜色管理)
        Me.Panel2.Controls.Add(Me.ComboBox1颜色)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Button1供应商管理)
        Me.Panel2.Controls.Add(Me.ComboBox1供应商)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Button1商品类别)
        Me.Panel2.Controls.Add(Me.ComboBox1商品类别)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBox1商品条码)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBox1商品编码)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBox1商品名称)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.PictureBox1产品图片)
        Me.Panel2.Location = New System.Drawing.Point(0, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(689, 459)
        Me.Panel2.TabIndex = 4
        '
        'CheckBox积分
        '
        Me.CheckBox积分.AutoSize = True
        Me.CheckBox积分.Checked = True
        Me.CheckBox积分.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox积分.Location = New System.Drawing.Point(357, 324)
        Me.CheckBox积分.Name = "CheckBox积分"
        Me.CheckBox积分.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox积分.TabIndex = 43
        Me.CheckBox积分.Text = "积分"
        Me.CheckBox积分.UseVisualStyleBackColor = True
        '
        'NumericUpDown1销售折扣
        '
        Me.NumericUpDown1销售折扣.DecimalPlaces = 2
        Me.NumericUpDown1销售折扣.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown1销售折扣.Location = New System.Drawing.Point(202, 291)
        Me.NumericUpDown1销售折扣.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1销售折扣.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown1销售折扣.Name = "NumericUpDown1销售折扣"
        Me.NumericUpDown1销售折扣.ReadOnly = True
        Me.NumericUpDown1销售折扣.Size = New System.Drawing.Size(47, 21)
        Me.NumericUpDown1销售折扣.TabIndex = 42
        Me.NumericUpDown1销售折扣.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button1浏览图片
        '
        Me.Button1浏览图片.Image = CType(Global.Assets.ImageResources.ImageResource106(), System.Drawing.Image)
        Me.Button1浏览图片.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1浏览图片.Location = New System.Drawing.Point(602, 291)
        Me.Button1浏览图片.Name = "Button1浏览图片"
        Me.Button1浏览图片.Size = New System.Drawing.Size(75, 23)
        Me.Button1浏览图片.TabIndex = 41
        Me.Button1浏览图片.Text = "浏览"
        Me.Button1浏览图片.UseVisualStyleBackColor = True
        '
        'TextBox1产品图片
        '
        Me.TextBox1产品图片.Location = New System.Drawing.Point(379, 292)
        Me.TextBox1产品图片.Name = "TextBox1产品图片"
        Me.TextBox1产品图片.ReadOnly = True
        Me.TextBox1产品图片.Size = New System.Drawing.Size(226, 21)
        Me.TextBox1产品图片.TabIndex = 40
        '
        'PictureBox1产品图片
        '
        Me.PictureBox1产品图片.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1产品图片.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1产品图片.Image = CType(Global.Assets.ImageResources.ImageResource109(), System.Drawing.Image)
        Me.PictureBox1产品图片.Location = New System.Drawing.Point(379, 16)
        Me.PictureBox1产品图片.Name = "PictureBox1产品图片"
        Me.PictureBox1产品图片.Size = New System.Drawing.Size(298, 265)
        Me.PictureBox1产品图片.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1产品图片.TabIndex = 39
        Me.PictureBox1产品图片.TabStop = False
        '
        'Button1确定保存
        '
        Me.Button1确定保存.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1确定保存.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource117(), System.Drawing.Image)
        Me.Button1确定保存.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定保存.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定保存.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定保存.Image = CType(Global.Assets.ImageResources.ImageResource058(), System.Drawing.Image)
        Me.Button1确定保存.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定保存.Location = New System.Drawing.Point(275, 413)
        Me.Button1确定保存.Name = "Button1确定保存"
        Me.Button1确定保存.Size = New System.Drawing.Size(138, 43)
        Me.Button1确定保存.TabIndex = 38
        Me.Button1确定保存.Text = "确定保存"
        Me.Button1确定保存.UseVisualStyleBackColor = True
        '
        'TextBox1备注
        '
        Me.TextBox1备注.Location = New System.Drawing.Point(75, 353)
        Me.TextBox1备注.Multiline = True
        Me.TextBox1备注.Name = "TextBox1备注"
        Me.TextBox1备注.Size = New System.Drawing.Size(602, 54)
        Me.TextBox1备注.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(39, 356)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "备注:"
        '
        'CheckBox1上架
        '
        Me.CheckBox1上架.AutoSize = True
        Me.CheckBox1上架.Checked = True
        Me.CheckBox1上架.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1上架.Location = New System.Drawing.Point(279, 324)
        Me.CheckBox1上架.Name = "CheckBox1上架"
        Me.CheckBox1上架.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1上架.TabIndex = 35
        Me.CheckBox1上架.Text = "是否上架"
        Me.CheckBox1上架.UseVisualStyleBackColor = True
        '
        'CheckBox1特价商品
        '
        Me.CheckBox1特价商品.AutoSize = True
        Me.CheckBox1特价商品.Location = New System.Drawing.Point(201, 324)
        Me.CheckBox1特价商品.Name = "CheckBox1特价商品"
        Me.CheckBox1特价商品.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1特价商品.TabIndex = 34
        Me.CheckBox1特价商品.Text = "特价商品"
        Me.CheckBox1特价商品.UseVisualStyleBackColor = True
        '
        'TextBox1会员价
        '
        Me.TextBox1会员价.Location = New System.Drawing.Point(75, 322)
        Me.TextBox1会员价.Name = "TextBox1会员价"
        Me.TextBox1会员价.Size = New System.Drawing.Size(100, 21)
        Me.TextBox1会员价.TabIndex = 33
        Me.TextBox1会员价.Text = "[默认零售价]"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(27, 326)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 12)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "会员价:"
        '
        'TextBox1库存上限
        '
        Me.TextBox1库存上限.Location = New System.Drawing.Point(310, 260)
        Me.TextBox1库存上限.Name = "TextBox1库存上限"
        Me.TextBox1库存上限.Size = New System.Drawing.Size(50, 21)
        Me.TextBox1库存上限.TabIndex = 31
        Me.TextBox1库存上限.Text = "[暂不能设置]"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(255, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "库存上限:"
        '
        'TextBox1库存下限
        '
        Me.TextBox1库存下限.Location = New System.Drawing.Point(201, 260)
        Me.TextBox1库存下限.Name = "TextBox1库存下限"
        Me.TextBox1库存下限.Size = New System.Drawing.Size(48, 21)
        Me.TextBox1库存下限.TabIndex = 29
        Me.TextBox1库存下限.Text = "[暂不能设置]"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(146, 264)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "库存下限:"
        '
        'TextBox1折后价
        '
        Me.TextBox1折后价.Location = New System.Drawing.Point(310, 291)
        Me.TextBox1折后价.Name = "TextBox1折后价"
        Me.TextBox1折后价.Size = New System.Drawing.Size(50, 21)
        Me.TextBox1折后价.TabIndex = 27
        Me.TextBox1折后价.Text = "[默认零售价]"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(267, 295)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 12)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "折后价:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(146, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "零售定价:"
        '
        'TextBox1销售价
        '
        Me.TextBox1销售价.Location = New System.Drawing.Point(75, 291)
        Me.TextBox1销售价.Name = "TextBox1销售价"
        Me.TextBox1销售价.Size = New System.Drawing.Size(65, 21)
        Me.TextBox1销售价.TabIndex = 23
        Me.TextBox1销售价.Text = "[默认零售价]"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 295)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 12)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "销售价:"
        '
        'TextBox1预设进货价
        '
        Me.TextBox1预设进货价.Location = New System.Drawing.Point(75, 260)
        Me.TextBox1预设进货价.Name = "TextBox1预设进货价"
        Me.TextBox1预设进货价.Size = New System.Drawing.Size(65, 21)
        Me.TextBox1预设进货价.TabIndex = 21
        Me.TextBox1预设进货价.Text = "[默认零售价]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 264)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "预设进货价:"
        '
        'TextBox1规格型号
        '
        Me.TextBox1规格型号.Location = New System.Drawing.Point(75, 229)
        Me.TextBox1规格型号.Name = "TextBox1规格型号"
        Me.TextBox1规格型号.Size = New System.Drawing.Size(285, 21)
        Me.TextBox1规格型号.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 233)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "规格型号:"
        '
        'Button1单位管理
        '
        Me.Button1单位管理.BackgroundImage = CType(resources.GetObject("Button1单位管理.BackgroundImage"), System.Drawing.Image)
        Me.Button1单位管理.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1单位管理.Location = New System.Drawing.Point(337, 138)
        Me.Button1单位管理.Name = "Button1单位管理"
        Me.Button1单位管理.Size = New System.Drawing.Size(23, 23)
        Me.Button1单位管理.TabIndex = 17
        Me.Button1单位管理.UseVisualStyleBackColor = True
        '
        'ComboBox1单位
        '
        Me.ComboBox1单位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1单位.FormattingEnabled = True
        Me.ComboBox1单位.Location = New System.Drawing.Point(75, 140)
        Me.ComboBox1单位.Name = "ComboBox1单位"
        Me.ComboBox1单位.Size = New System.Drawing.Size(256, 20)
        Me.ComboBox1单位.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(39, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "单位:"
        '
        'Button1颜色管理
        '
        Me.Button1颜色管理.BackgroundImage = CType(resources.GetObject("Button1颜色管理.BackgroundImage"), System.Drawing.Image)
        Me.Button1颜色管理.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1颜色管理.Location = New System.Drawing.Point(337, 108)
        Me.Button1颜色管理.Name = "Button1颜色管理"
        Me.Button1颜色管理.Size = New System.Drawing.Size(23, 23)
        Me.Button1颜色管理.TabIndex = 14
        Me.Button1颜色管理.UseVisualStyleBackColor = True
        '
        'ComboBox1颜色
        '
        Me.ComboBox1颜色.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1颜色.FormattingEnabled = True
        Me.ComboBox1颜色.Location = New System.Drawing.Point(75, 110)
        Me.ComboBox1颜色.Name = "ComboBox1颜色"
        Me.ComboBox1颜色.Size = New System.Drawing.Size(256, 20)
        Me.ComboBox1颜色.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(39, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "颜色:"
        '
        'Button1供应商管理
        '
        Me.Button1供应商管理.BackgroundImage = CType(resources.GetObject("Button1供应商管理.BackgroundImage"), System.Drawing.Image)
        Me.Button1供应商管理.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1供应商管理.Location = New System.Drawing.Point(337, 78)
        Me.Button1供应商管理.Name = "Button1供应商管理"
        Me.Button1供应商管理.Size = New System.Drawing.Size(23, 23)
        Me.Button1供应商管理.TabIndex = 11
        Me.Button1供应商管理.UseVisualStyleBackColor = True
        '
        'ComboBox1供应商
        '
        Me.ComboBox1供应商.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1供应商.FormattingEnabled = True
        Me.ComboBox1供应商.Location = New System.Drawing.Point(75, 80)
        Me.ComboBox1供应商.Name = "ComboBox1供应商"
        Me.ComboBox1供应商.Size = New System.Drawing.Size(256, 20)
        Me.ComboBox1供应商.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "供应商:"
        '
        'Button1商品类别
        '
        Me.Button1商品类别.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource111(), System.Drawing.Image)
        Me.Button1商品类别.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1商品类别.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1商品类别.Location = New System.Drawing.Point(337, 48)
        Me.Button1商品类别.Name = "Button1商品类别"
        Me.Button1商品类别.Size = New System.Drawing.Size(23, 23)
        Me.Button1商品类别.TabIndex = 8
        Me.Button1商品类别.UseVisualStyleBackColor = True
        '
        'ComboBox1商品类别
        '
        Me.ComboBox1商品类别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1商品类别.FormattingEnabled = True
        Me.ComboBox1商品类别.Location = New System.Drawing.Point(75, 50)
        Me.ComboBox1商品类别.Name = "ComboBox1商品类别"
        Me.ComboBox1商品类别.Size = New System.Drawing.Size(256, 20)
        Me.ComboBox1商品类别.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "商品类别:"
        '
        'TextBox1商品条码
        '
        Me.TextBox1商品条码.Location = New System.Drawing.Point(75, 198)
        Me.TextBox1商品条码.Name = "TextBox1商品条码"
        Me.TextBox1商品条码.Size = New System.Drawing.Size(285, 21)
        Me.TextBox1商品条码.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "商品条码:"
        '
        'TextBox1商品编码
        '
        Me.TextBox1商品编码.Location = New System.Drawing.Point(75, 167)
        Me.TextBox1商品编码.Name = "TextBox1商品编码"
        Me.TextBox1商品编码.Size = New System.Drawing.Size(285, 21)
        Me.TextBox1商品编码.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "商品编码:"
        '
        'TextBox1商品名称
        '
        Me.TextBox1商品名称.Location = New System.Drawing.Point(75, 16)
        Me.TextBox1商品名称.Name = "TextBox1商品名称"
        Me.TextBox1商品名称.Size = New System.Drawing.Size(285, 21)
        Me.TextBox1商品名称.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "商品名称:"
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource118(), System.Drawing.Image)
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(0, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(689, 58)
        Me.Panel头.TabIndex = 3
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource113(), System.Drawing.Image)
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(611, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "关闭窗口"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(163, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "添加新产品"
        '
        'ListBox仓库
        '
        Me.ListBox仓库.FormattingEnabled = True
        Me.ListBox仓库.ItemHeight = 12
        Me.ListBox仓库.Location = New System.Drawing.Point(29, 416)
        Me.ListBox仓库.Name = "ListBox仓库"
        Me.ListBox仓库.Size = New System.Drawing.Size(120, 40)
        Me.ListBox仓库.TabIndex = 44
        Me.ListBox仓库.Visible = False
        '
        'Form2_商品中心_添加新产品
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 520)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_商品中心_添加新产品"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加新产品"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDown1销售折扣, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1产品图片, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1商品名称 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1商品编码 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1商品条码 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1商品类别 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1商品类别 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1供应商 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1供应商管理 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1颜色管理 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1颜色 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1单位管理 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1单位 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1规格型号 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1预设进货价 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox1销售价 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1折后价 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox1库存下限 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1库存上限 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox1会员价 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1特价商品 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1上架 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox1备注 As System.Windows.Forms.TextBox
    Friend WithEvents Button1确定保存 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1产品图片 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1产品图片 As System.Windows.Forms.TextBox
    Friend WithEvents Button1浏览图片 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1销售折扣 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox积分 As System.Windows.Forms.CheckBox
    Friend WithEvents ListBox仓库 As System.Windows.Forms.ListBox
End Class
