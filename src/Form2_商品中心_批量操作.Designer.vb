<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_商品中心_批量操作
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1批量上下架 = New System.Windows.Forms.TabPage
        Me.Panel1批量上下架 = New System.Windows.Forms.Panel
        Me.ComboBox1商品类别 = New System.Windows.Forms.ComboBox
        Me.RadioButton1下架处理 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton1上架处理 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox1供应商 = New System.Windows.Forms.ComboBox
        Me.ComboBox1库存数 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1批量上下架 = New System.Windows.Forms.Button
        Me.TextBox1库存数 = New System.Windows.Forms.TextBox
        Me.TabPage1批量设置折扣 = New System.Windows.Forms.TabPage
        Me.Panel1批量折扣 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox1批量折扣_商品类别 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox1批量折扣_供应商 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button1批量折扣 = New System.Windows.Forms.Button
        Me.TextBox1销售折扣 = New System.Windows.Forms.TextBox
        Me.TabPage1批量设置特价 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButton1批量特价_正常商品 = New System.Windows.Forms.RadioButton
        Me.RadioButton1批量特价_特价商品 = New System.Windows.Forms.RadioButton
        Me.ComboBox1批量特价_商品类别 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox1批量特价_供应商 = New System.Windows.Forms.ComboBox
        Me.Button1批量特价 = New System.Windows.Forms.Button
        Me.Panel头 = New System.Windows.Forms.Panel
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Label1头 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1批量上下架.SuspendLayout()
        Me.Panel1批量上下架.SuspendLayout()
        Me.TabPage1批量设置折扣.SuspendLayout()
        Me.Panel1批量折扣.SuspendLayout()
        Me.TabPage1批量设置特价.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel头.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(610, 278)
        Me.Panel1.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1批量上下架)
        Me.TabControl1.Controls.Add(Me.TabPage1批量设置折扣)
        Me.TabControl1.Controls.Add(Me.TabPage1批量设置特价)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(604, 272)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1批量上下架
        '
        Me.TabPage1批量上下架.Controls.Add(Me.Panel1批量上下架)
        Me.TabPage1批量上下架.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1批量上下架.Name = "TabPage1批量上下架"
        Me.TabPage1批量上下架.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1批量上下架.Size = New System.Drawing.Size(596, 246)
        Me.TabPage1批量上下架.TabIndex = 0
        Me.TabPage1批量上下架.Text = "批量上下架"
        Me.TabPage1批量上下架.UseVisualStyleBackColor = True
        '
        'Panel1批量上下架
        '
        Me.Panel1批量上下架.Controls.Add(Me.ComboBox1商品类别)
        Me.Panel1批量上下架.Controls.Add(Me.RadioButton1下架处理)
        Me.Panel1批量上下架.Controls.Add(Me.Label1)
        Me.Panel1批量上下架.Controls.Add(Me.RadioButton1上架处理)
        Me.Panel1批量上下架.Controls.Add(Me.Label2)
        Me.Panel1批量上下架.Controls.Add(Me.Label4)
        Me.Panel1批量上下架.Controls.Add(Me.ComboBox1供应商)
        Me.Panel1批量上下架.Controls.Add(Me.ComboBox1库存数)
        Me.Panel1批量上下架.Controls.Add(Me.Label3)
        Me.Panel1批量上下架.Controls.Add(Me.Button1批量上下架)
        Me.Panel1批量上下架.Controls.Add(Me.TextBox1库存数)
        Me.Panel1批量上下架.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1批量上下架.Location = New System.Drawing.Point(3, 3)
        Me.Panel1批量上下架.Name = "Panel1批量上下架"
        Me.Panel1批量上下架.Size = New System.Drawing.Size(590, 240)
        Me.Panel1批量上下架.TabIndex = 11
        '
        'ComboBox1商品类别
        '
        Me.ComboBox1商品类别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1商品类别.FormattingEnabled = True
        Me.ComboBox1商品类别.Location = New System.Drawing.Point(104, 25)
        Me.ComboBox1商品类别.Name = "ComboBox1商品类别"
        Me.ComboBox1商品类别.Size = New System.Drawing.Size(331, 20)
        Me.ComboBox1商品类别.TabIndex = 0
        '
        'RadioButton1下架处理
        '
        Me.RadioButton1下架处理.AutoSize = True
        Me.RadioButton1下架处理.Checked = True
        Me.RadioButton1下架处理.Location = New System.Drawing.Point(250, 147)
        Me.RadioButton1下架处理.Name = "RadioButton1下架处理"
        Me.RadioButton1下架处理.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1下架处理.TabIndex = 10
        Me.RadioButton1下架处理.TabStop = True
        Me.RadioButton1下架处理.Text = "下架处理"
        Me.RadioButton1下架处理.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "商品类别："
        '
        'RadioButton1上架处理
        '
        Me.RadioButton1上架处理.AutoSize = True
        Me.RadioButton1上架处理.Location = New System.Drawing.Point(104, 147)
        Me.RadioButton1上架处理.Name = "RadioButton1上架处理"
        Me.RadioButton1上架处理.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1上架处理.TabIndex = 9
        Me.RadioButton1上架处理.Text = "上架处理"
        Me.RadioButton1上架处理.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "供应商："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(159, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "＜"
        '
        'ComboBox1供应商
        '
        Me.ComboBox1供应商.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1供应商.FormattingEnabled = True
        Me.ComboBox1供应商.Location = New System.Drawing.Point(104, 66)
        Me.ComboBox1供应商.Name = "ComboBox1供应商"
        Me.ComboBox1供应商.Size = New System.Drawing.Size(331, 20)
        Me.ComboBox1供应商.TabIndex = 3
        '
        'ComboBox1库存数
        '
        Me.ComboBox1库存数.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1库存数.FormattingEnabled = True
        Me.ComboBox1库存数.Items.AddRange(New Object() {"库存数", ">", "<"})
        Me.ComboBox1库存数.Location = New System.Drawing.Point(104, 106)
        Me.ComboBox1库存数.Name = "ComboBox1库存数"
        Me.ComboBox1库存数.Size = New System.Drawing.Size(49, 20)
        Me.ComboBox1库存数.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(51, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "库存数："
        '
        'Button1批量上下架
        '
        Me.Button1批量上下架.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1批量上下架.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1批量上下架.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1批量上下架.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1批量上下架.Location = New System.Drawing.Point(217, 173)
        Me.Button1批量上下架.Name = "Button1批量上下架"
        Me.Button1批量上下架.Size = New System.Drawing.Size(174, 49)
        Me.Button1批量上下架.TabIndex = 6
        Me.Button1批量上下架.Text = "批量上下架"
        Me.Button1批量上下架.UseVisualStyleBackColor = True
        '
        'TextBox1库存数
        '
        Me.TextBox1库存数.Location = New System.Drawing.Point(178, 106)
        Me.TextBox1库存数.Name = "TextBox1库存数"
        Me.TextBox1库存数.Size = New System.Drawing.Size(100, 21)
        Me.TextBox1库存数.TabIndex = 5
        Me.TextBox1库存数.Text = "0"
        '
        'TabPage1批量设置折扣
        '
        Me.TabPage1批量设置折扣.Controls.Add(Me.Panel1批量折扣)
        Me.TabPage1批量设置折扣.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1批量设置折扣.Name = "TabPage1批量设置折扣"
        Me.TabPage1批量设置折扣.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1批量设置折扣.Size = New System.Drawing.Size(596, 246)
        Me.TabPage1批量设置折扣.TabIndex = 1
        Me.TabPage1批量设置折扣.Text = "批量设置折扣"
        Me.TabPage1批量设置折扣.UseVisualStyleBackColor = True
        '
        'Panel1批量折扣
        '
        Me.Panel1批量折扣.Controls.Add(Me.Label7)
        Me.Panel1批量折扣.Controls.Add(Me.ComboBox1批量折扣_商品类别)
        Me.Panel1批量折扣.Controls.Add(Me.Label5)
        Me.Panel1批量折扣.Controls.Add(Me.Label6)
        Me.Panel1批量折扣.Controls.Add(Me.ComboBox1批量折扣_供应商)
        Me.Panel1批量折扣.Controls.Add(Me.Label8)
        Me.Panel1批量折扣.Controls.Add(Me.Button1批量折扣)
        Me.Panel1批量折扣.Controls.Add(Me.TextBox1销售折扣)
        Me.Panel1批量折扣.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1批量折扣.Location = New System.Drawing.Point(3, 3)
        Me.Panel1批量折扣.Name = "Panel1批量折扣"
        Me.Panel1批量折扣.Size = New System.Drawing.Size(590, 240)
        Me.Panel1批量折扣.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(169, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "折(1—10)"
        '
        'ComboBox1批量折扣_商品类别
        '
        Me.ComboBox1批量折扣_商品类别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1批量折扣_商品类别.FormattingEnabled = True
        Me.ComboBox1批量折扣_商品类别.Location = New System.Drawing.Point(104, 25)
        Me.ComboBox1批量折扣_商品类别.Name = "ComboBox1批量折扣_商品类别"
        Me.ComboBox1批量折扣_商品类别.Size = New System.Drawing.Size(331, 20)
        Me.ComboBox1批量折扣_商品类别.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(39, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "商品类别："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "供应商："
        '
        'ComboBox1批量折扣_供应商
        '
        Me.ComboBox1批量折扣_供应商.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1批量折扣_供应商.FormattingEnabled = True
        Me.ComboBox1批量折扣_供应商.Location = New System.Drawing.Point(104, 66)
        Me.ComboBox1批量折扣_供应商.Name = "ComboBox1批量折扣_供应商"
        Me.ComboBox1批量折扣_供应商.Size = New System.Drawing.Size(331, 20)
        Me.ComboBox1批量折扣_供应商.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "销售折扣："
        '
        'Button1批量折扣
        '
        Me.Button1批量折扣.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1批量折扣.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1批量折扣.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1批量折扣.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1批量折扣.Location = New System.Drawing.Point(217, 173)
        Me.Button1批量折扣.Name = "Button1批量折扣"
        Me.Button1批量折扣.Size = New System.Drawing.Size(174, 49)
        Me.Button1批量折扣.TabIndex = 6
        Me.Button1批量折扣.Text = "批量设置折扣"
        Me.Button1批量折扣.UseVisualStyleBackColor = True
        '
        'TextBox1销售折扣
        '
        Me.TextBox1销售折扣.Location = New System.Drawing.Point(104, 106)
        Me.TextBox1销售折扣.Name = "TextBox1销售折扣"
        Me.TextBox1销售折扣.Size = New System.Drawing.Size(59, 21)
        Me.TextBox1销售折扣.TabIndex = 5
        Me.TextBox1销售折扣.Text = "10"
        '
        'TabPage1批量设置特价
        '
        Me.TabPage1批量设置特价.Controls.Add(Me.Panel2)
        Me.TabPage1批量设置特价.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1批量设置特价.Name = "TabPage1批量设置特价"
        Me.TabPage1批量设置特价.Size = New System.Drawing.Size(596, 246)
        Me.TabPage1批量设置特价.TabIndex = 2
        Me.TabPage1批量设置特价.Text = "批量设置特价"
        Me.TabPage1批量设置特价.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton1批量特价_正常商品)
        Me.Panel2.Controls.Add(Me.RadioButton1批量特价_特价商品)
        Me.Panel2.Controls.Add(Me.ComboBox1批量特价_商品类别)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.ComboBox1批量特价_供应商)
        Me.Panel2.Controls.Add(Me.Button1批量特价)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(596, 246)
        Me.Panel2.TabIndex = 13
        '
        'RadioButton1批量特价_正常商品
        '
        Me.RadioButton1批量特价_正常商品.AutoSize = True
        Me.RadioButton1批量特价_正常商品.Checked = True
        Me.RadioButton1批量特价_正常商品.Location = New System.Drawing.Point(220, 118)
        Me.RadioButton1批量特价_正常商品.Name = "RadioButton1批量特价_正常商品"
        Me.RadioButton1批量特价_正常商品.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1批量特价_正常商品.TabIndex = 8
        Me.RadioButton1批量特价_正常商品.TabStop = True
        Me.RadioButton1批量特价_正常商品.Text = "正常商品"
        Me.RadioButton1批量特价_正常商品.UseVisualStyleBackColor = True
        '
        'RadioButton1批量特价_特价商品
        '
        Me.RadioButton1批量特价_特价商品.AutoSize = True
        Me.RadioButton1批量特价_特价商品.Location = New System.Drawing.Point(107, 118)
        Me.RadioButton1批量特价_特价商品.Name = "RadioButton1批量特价_特价商品"
        Me.RadioButton1批量特价_特价商品.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1批量特价_特价商品.TabIndex = 7
        Me.RadioButton1批量特价_特价商品.Text = "特价商品"
        Me.RadioButton1批量特价_特价商品.UseVisualStyleBackColor = True
        '
        'ComboBox1批量特价_商品类别
        '
        Me.ComboBox1批量特价_商品类别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1批量特价_商品类别.FormattingEnabled = True
        Me.ComboBox1批量特价_商品类别.Location = New System.Drawing.Point(107, 28)
        Me.ComboBox1批量特价_商品类别.Name = "ComboBox1批量特价_商品类别"
        Me.ComboBox1批量特价_商品类别.Size = New System.Drawing.Size(331, 20)
        Me.ComboBox1批量特价_商品类别.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(42, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "商品类别："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(54, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "供应商："
        '
        'ComboBox1批量特价_供应商
        '
        Me.ComboBox1批量特价_供应商.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1批量特价_供应商.FormattingEnabled = True
        Me.ComboBox1批量特价_供应商.Location = New System.Drawing.Point(107, 69)
        Me.ComboBox1批量特价_供应商.Name = "ComboBox1批量特价_供应商"
        Me.ComboBox1批量特价_供应商.Size = New System.Drawing.Size(331, 20)
        Me.ComboBox1批量特价_供应商.TabIndex = 3
        '
        'Button1批量特价
        '
        Me.Button1批量特价.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1批量特价.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1批量特价.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1批量特价.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1批量特价.Location = New System.Drawing.Point(220, 176)
        Me.Button1批量特价.Name = "Button1批量特价"
        Me.Button1批量特价.Size = New System.Drawing.Size(174, 49)
        Me.Button1批量特价.TabIndex = 6
        Me.Button1批量特价.Text = "批量设置特价"
        Me.Button1批量特价.UseVisualStyleBackColor = True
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
        Me.Panel头.Size = New System.Drawing.Size(610, 58)
        Me.Panel头.TabIndex = 3
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(532, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "关闭"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("仿宋_GB2312", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(253, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "商品中心 -- 批量操作"
        '
        'Form2_商品中心_批量操作
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 336)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_商品中心_批量操作"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品中心 -- 批量操作"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1批量上下架.ResumeLayout(False)
        Me.Panel1批量上下架.ResumeLayout(False)
        Me.Panel1批量上下架.PerformLayout()
        Me.TabPage1批量设置折扣.ResumeLayout(False)
        Me.Panel1批量折扣.ResumeLayout(False)
        Me.Panel1批量折扣.PerformLayout()
        Me.TabPage1批量设置特价.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1批量上下架 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1批量设置折扣 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1批量设置特价 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1库存数 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1供应商 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1商品类别 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1批量上下架 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1库存数 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1下架处理 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1上架处理 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1批量上下架 As System.Windows.Forms.Panel
    Friend WithEvents Panel1批量折扣 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1批量折扣_商品类别 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1批量折扣_供应商 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1批量折扣 As System.Windows.Forms.Button
    Friend WithEvents TextBox1销售折扣 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1批量特价_商品类别 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1批量特价_供应商 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1批量特价 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1批量特价_正常商品 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1批量特价_特价商品 As System.Windows.Forms.RadioButton
End Class
