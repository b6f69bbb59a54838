Partial Class Form2_商品批量导入
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2_商品批量导入))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ListBox颜色 = New System.Windows.Forms.ListBox()
        Me.ListBox单位 = New System.Windows.Forms.ListBox()
        Me.Panel3底 = New System.Windows.Forms.Panel()
        Me.Button1确定导入 = New System.Windows.Forms.Button()
        Me.PictureBox1雷达效果 = New System.Windows.Forms.PictureBox()
        Me.CheckBox1跳过相同的条码 = New System.Windows.Forms.CheckBox()
        Me.Label25导入状态 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ListBox现在商品条码 = New System.Windows.Forms.ListBox()
        Me.Panel4状态窗口 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1状态明细 = New System.Windows.Forms.Label()
        Me.ProgressBar1状态窗口 = New System.Windows.Forms.ProgressBar()
        Me.Label1状态窗口 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1批量等待导入数据 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.删除选中行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListBox仓库 = New System.Windows.Forms.ListBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CheckBox1上架 = New System.Windows.Forms.CheckBox()
        Me.ComboBox销售价 = New System.Windows.Forms.ComboBox()
        Me.ComboBox规格型号 = New System.Windows.Forms.ComboBox()
        Me.ComboBox颜色 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox商品类别 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox单位 = New System.Windows.Forms.ComboBox()
        Me.CheckBox积分 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox特价商品 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox备注 = New System.Windows.Forms.ComboBox()
        Me.ComboBox会员价 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox库存上限 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox商品条码 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox库存下限 = New System.Windows.Forms.ComboBox()
        Me.ComboBox商品编码 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox预设进货价 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox供应商 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox商品名称 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1重新读取 = New System.Windows.Forms.Button()
        Me.CheckBox1第一行为标题 = New System.Windows.Forms.CheckBox()
        Me.Label1第一步 = New System.Windows.Forms.Label()
        Me.Button1读取上次文件 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox1Excel文件路径 = New System.Windows.Forms.TextBox()
        Me.Button1打开Excel文件路径 = New System.Windows.Forms.Button()
        Me.ComboBox1表名 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel头 = New System.Windows.Forms.Panel()
        Me.Label1教程 = New System.Windows.Forms.Label()
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button()
        Me.Label1头 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.Components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.Components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3底.SuspendLayout()
        CType(Me.PictureBox1雷达效果, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4状态窗口.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1批量等待导入数据.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel头.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1992, 847)
        Me.Panel1.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.ListBox颜色)
        Me.GroupBox3.Controls.Add(Me.ListBox单位)
        Me.GroupBox3.Controls.Add(Me.Panel3底)
        Me.GroupBox3.Controls.Add(Me.ListBox现在商品条码)
        Me.GroupBox3.Controls.Add(Me.Panel4状态窗口)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 294)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1092, 259)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "系统里面全部商品资料(当 Excel 表里面（条码）或（商品编码）在系统里面已经存在,则略过不导入)"
        '
        'ListBox颜色
        '
        Me.ListBox颜色.FormattingEnabled = True
        Me.ListBox颜色.ItemHeight = 12
        Me.ListBox颜色.Location = New System.Drawing.Point(261, 35)
        Me.ListBox颜色.Name = "ListBox颜色"
        Me.ListBox颜色.Size = New System.Drawing.Size(120, 88)
        Me.ListBox颜色.TabIndex = 68
        Me.ListBox颜色.Visible = False
        '
        'ListBox单位
        '
        Me.ListBox单位.FormattingEnabled = True
        Me.ListBox单位.ItemHeight = 12
        Me.ListBox单位.Location = New System.Drawing.Point(140, 35)
        Me.ListBox单位.Name = "ListBox单位"
        Me.ListBox单位.Size = New System.Drawing.Size(120, 88)
        Me.ListBox单位.TabIndex = 68
        Me.ListBox单位.Visible = False
        '
        'Panel3底
        '
        Me.Panel3底.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3底.Controls.Add(Me.Button1确定导入)
        Me.Panel3底.Controls.Add(Me.PictureBox1雷达效果)
        Me.Panel3底.Controls.Add(Me.CheckBox1跳过相同的条码)
        Me.Panel3底.Controls.Add(Me.Label25导入状态)
        Me.Panel3底.Controls.Add(Me.ProgressBar1)
        Me.Panel3底.Location = New System.Drawing.Point(6, 202)
        Me.Panel3底.Name = "Panel3底"
        Me.Panel3底.Size = New System.Drawing.Size(1079, 56)
        Me.Panel3底.TabIndex = 67
        '
        'Button1确定导入
        '
        Me.Button1确定导入.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1确定导入.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1确定导入.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定导入.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定导入.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1确定导入.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定导入.Image = Global.Assets.ImageResources.ImageResource067()
        Me.Button1确定导入.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定导入.Location = New System.Drawing.Point(448, 5)
        Me.Button1确定导入.Name = "Button1确定导入"
        Me.Button1确定导入.Size = New System.Drawing.Size(188, 47)
        Me.Button1确定导入.TabIndex = 1
        Me.Button1确定导入.Text = "  开始导入"
        Me.Button1确定导入.UseVisualStyleBackColor = True
        '
        'PictureBox1雷达效果
        '
        Me.PictureBox1雷达效果.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1雷达效果.Image = Global.Assets.ImageResources.ImageResource122()
        Me.PictureBox1雷达效果.Location = New System.Drawing.Point(637, 5)
        Me.PictureBox1雷达效果.Name = "PictureBox1雷达效果"
        Me.PictureBox1雷达效果.Size = New System.Drawing.Size(64, 47)
        Me.PictureBox1雷达效果.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1雷达效果.TabIndex = 61
        Me.PictureBox1雷达效果.TabStop = False
        Me.PictureBox1雷达效果.Visible = False
        '
        'CheckBox1跳过相同的条码
        '
        Me.CheckBox1跳过相同的条码.AutoSize = True
        Me.CheckBox1跳过相同的条码.Location = New System.Drawing.Point(334, 32)
        Me.CheckBox1跳过相同的条码.Name = "CheckBox1跳过相同的条码"
        Me.CheckBox1跳过相同的条码.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox1跳过相同的条码.TabIndex = 65
        Me.CheckBox1跳过相同的条码.Text = "跳过相同的条码"
        Me.CheckBox1跳过相同的条码.UseVisualStyleBackColor = True
        '
        'Label25导入状态
        '
        Me.Label25导入状态.AutoSize = True
        Me.Label25导入状态.Location = New System.Drawing.Point(2, 6)
        Me.Label25导入状态.Name = "Label25导入状态"
        Me.Label25导入状态.Size = New System.Drawing.Size(59, 12)
        Me.Label25导入状态.TabIndex = 63
        Me.Label25导入状态.Text = "导入状态"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(706, 36)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(368, 14)
        Me.ProgressBar1.TabIndex = 64
        Me.ProgressBar1.Visible = False
        '
        'ListBox现在商品条码
        '
        Me.ListBox现在商品条码.FormattingEnabled = True
        Me.ListBox现在商品条码.ItemHeight = 12
        Me.ListBox现在商品条码.Location = New System.Drawing.Point(14, 35)
        Me.ListBox现在商品条码.Name = "ListBox现在商品条码"
        Me.ListBox现在商品条码.Size = New System.Drawing.Size(120, 88)
        Me.ListBox现在商品条码.TabIndex = 66
        Me.ListBox现在商品条码.Visible = False
        '
        'Panel4状态窗口
        '
        Me.Panel4状态窗口.BackColor = System.Drawing.Color.Transparent
        Me.Panel4状态窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource115()
        Me.Panel4状态窗口.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4状态窗口.Controls.Add(Me.Button1)
        Me.Panel4状态窗口.Controls.Add(Me.Label1状态明细)
        Me.Panel4状态窗口.Controls.Add(Me.ProgressBar1状态窗口)
        Me.Panel4状态窗口.Controls.Add(Me.Label1状态窗口)
        Me.Panel4状态窗口.Location = New System.Drawing.Point(387, 23)
        Me.Panel4状态窗口.Name = "Panel4状态窗口"
        Me.Panel4状态窗口.Size = New System.Drawing.Size(318, 100)
        Me.Panel4状态窗口.TabIndex = 62
        Me.Panel4状态窗口.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(292, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1状态明细
        '
        Me.Label1状态明细.AutoSize = True
        Me.Label1状态明细.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1状态明细.Location = New System.Drawing.Point(3, 49)
        Me.Label1状态明细.Name = "Label1状态明细"
        Me.Label1状态明细.Size = New System.Drawing.Size(41, 12)
        Me.Label1状态明细.TabIndex = 6
        Me.Label1状态明细.Text = "Label2"
        '
        'ProgressBar1状态窗口
        '
        Me.ProgressBar1状态窗口.Location = New System.Drawing.Point(0, 83)
        Me.ProgressBar1状态窗口.Name = "ProgressBar1状态窗口"
        Me.ProgressBar1状态窗口.Size = New System.Drawing.Size(315, 12)
        Me.ProgressBar1状态窗口.TabIndex = 5
        '
        'Label1状态窗口
        '
        Me.Label1状态窗口.AutoSize = True
        Me.Label1状态窗口.BackColor = System.Drawing.Color.Transparent
        Me.Label1状态窗口.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1状态窗口.Location = New System.Drawing.Point(3, 67)
        Me.Label1状态窗口.Name = "Label1状态窗口"
        Me.Label1状态窗口.Size = New System.Drawing.Size(41, 12)
        Me.Label1状态窗口.TabIndex = 4
        Me.Label1状态窗口.Text = "Label1"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Green
        Me.Label25.Location = New System.Drawing.Point(1046, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 29)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "3"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1批量等待导入数据
        Me.DataGridView1.Location = New System.Drawing.Point(6, 20)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1080, 181)
        Me.DataGridView1.TabIndex = 0
        '
        'ContextMenuStrip1批量等待导入数据
        '
        Me.ContextMenuStrip1批量等待导入数据.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.删除选中行ToolStripMenuItem})
        Me.ContextMenuStrip1批量等待导入数据.Name = "ContextMenuStrip1批量等待导入数据"
        Me.ContextMenuStrip1批量等待导入数据.Size = New System.Drawing.Size(193, 26)
        '
        '删除选中行ToolStripMenuItem
        '
        Me.删除选中行ToolStripMenuItem.Name = "删除选中行ToolStripMenuItem"
        Me.删除选中行ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.删除选中行ToolStripMenuItem.Text = "删除选中行(不导入)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.ListBox仓库)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.CheckBox1上架)
        Me.GroupBox2.Controls.Add(Me.ComboBox销售价)
        Me.GroupBox2.Controls.Add(Me.ComboBox规格型号)
        Me.GroupBox2.Controls.Add(Me.ComboBox颜色)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.ComboBox商品类别)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ComboBox单位)
        Me.GroupBox2.Controls.Add(Me.CheckBox积分)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.CheckBox特价商品)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ComboBox备注)
        Me.GroupBox2.Controls.Add(Me.ComboBox会员价)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.ComboBox库存上限)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.ComboBox商品条码)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ComboBox库存下限)
        Me.GroupBox2.Controls.Add(Me.ComboBox商品编码)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.ComboBox预设进货价)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.ComboBox供应商)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ComboBox商品名称)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1092, 194)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "给 Excel 表 匹配的 系统 数据列名称 (可自由修改 ,可同时导入多列)"
        '
        'ListBox仓库
        '
        Me.ListBox仓库.FormattingEnabled = True
        Me.ListBox仓库.ItemHeight = 12
        Me.ListBox仓库.Location = New System.Drawing.Point(680, 114)
        Me.ListBox仓库.Name = "ListBox仓库"
        Me.ListBox仓库.Size = New System.Drawing.Size(69, 40)
        Me.ListBox仓库.TabIndex = 61
        Me.ListBox仓库.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(301, 137)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 16)
        Me.Label28.TabIndex = 60
        Me.Label28.Text = "单条码"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Green
        Me.Label24.Location = New System.Drawing.Point(1049, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 29)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "2"
        '
        'CheckBox1上架
        '
        Me.CheckBox1上架.AutoSize = True
        Me.CheckBox1上架.Checked = True
        Me.CheckBox1上架.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1上架.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1上架.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1上架.Location = New System.Drawing.Point(881, 19)
        Me.CheckBox1上架.Name = "CheckBox1上架"
        Me.CheckBox1上架.Size = New System.Drawing.Size(95, 20)
        Me.CheckBox1上架.TabIndex = 36
        Me.CheckBox1上架.Text = "商品可销售"
        Me.CheckBox1上架.UseVisualStyleBackColor = True
        '
        'ComboBox销售价
        '
        Me.ComboBox销售价.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox销售价.FormattingEnabled = True
        Me.ComboBox销售价.Location = New System.Drawing.Point(530, 164)
        Me.ComboBox销售价.Name = "ComboBox销售价"
        Me.ComboBox销售价.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox销售价.TabIndex = 30
        '
        'ComboBox规格型号
        '
        Me.ComboBox规格型号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox规格型号.FormattingEnabled = True
        Me.ComboBox规格型号.Location = New System.Drawing.Point(174, 160)
        Me.ComboBox规格型号.Name = "ComboBox规格型号"
        Me.ComboBox规格型号.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox规格型号.TabIndex = 30
        '
        'ComboBox颜色
        '
        Me.ComboBox颜色.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox颜色.FormattingEnabled = True
        Me.ComboBox颜色.Location = New System.Drawing.Point(530, 86)
        Me.ComboBox颜色.Name = "ComboBox颜色"
        Me.ComboBox颜色.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox颜色.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(455, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 19)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "颜色："
        '
        'ComboBox商品类别
        '
        Me.ComboBox商品类别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox商品类别.FormattingEnabled = True
        Me.ComboBox商品类别.Location = New System.Drawing.Point(518, 19)
        Me.ComboBox商品类别.Name = "ComboBox商品类别"
        Me.ComboBox商品类别.Size = New System.Drawing.Size(163, 20)
        Me.ComboBox商品类别.TabIndex = 30
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(455, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 19)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "单位："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(403, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 19)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "商品类别："
        '
        'ComboBox单位
        '
        Me.ComboBox单位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox单位.FormattingEnabled = True
        Me.ComboBox单位.Location = New System.Drawing.Point(530, 112)
        Me.ComboBox单位.Name = "ComboBox单位"
        Me.ComboBox单位.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox单位.TabIndex = 30
        '
        'CheckBox积分
        '
        Me.CheckBox积分.AutoSize = True
        Me.CheckBox积分.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox积分.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox积分.Location = New System.Drawing.Point(709, 19)
        Me.CheckBox积分.Name = "CheckBox积分"
        Me.CheckBox积分.Size = New System.Drawing.Size(61, 20)
        Me.CheckBox积分.TabIndex = 31
        Me.CheckBox积分.Text = "要积分"
        Me.CheckBox积分.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.Location = New System.Drawing.Point(435, 165)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 19)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "销售价："
        '
        'CheckBox特价商品
        '
        Me.CheckBox特价商品.AutoSize = True
        Me.CheckBox特价商品.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox特价商品.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox特价商品.Location = New System.Drawing.Point(778, 19)
        Me.CheckBox特价商品.Name = "CheckBox特价商品"
        Me.CheckBox特价商品.Size = New System.Drawing.Size(95, 20)
        Me.CheckBox特价商品.TabIndex = 2
        Me.CheckBox特价商品.Text = "特价商品"
        Me.CheckBox特价商品.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(59, 161)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 19)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "规格型号："
        '
        'ComboBox备注
        '
        Me.ComboBox备注.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox备注.FormattingEnabled = True
        Me.ComboBox备注.Location = New System.Drawing.Point(904, 160)
        Me.ComboBox备注.Name = "ComboBox备注"
        Me.ComboBox备注.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox备注.TabIndex = 30
        '
        'ComboBox会员价
        '
        Me.ComboBox会员价.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox会员价.FormattingEnabled = True
        Me.ComboBox会员价.Location = New System.Drawing.Point(530, 138)
        Me.ComboBox会员价.Name = "ComboBox会员价"
        Me.ComboBox会员价.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox会员价.TabIndex = 30
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.Location = New System.Drawing.Point(829, 161)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 19)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "备注："
        '
        'ComboBox库存上限
        '
        Me.ComboBox库存上限.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox库存上限.FormattingEnabled = True
        Me.ComboBox库存上限.Location = New System.Drawing.Point(904, 134)
        Me.ComboBox库存上限.Name = "ComboBox库存上限"
        Me.ComboBox库存上限.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox库存上限.TabIndex = 30
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.Location = New System.Drawing.Point(435, 139)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 19)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "会员价："
        '
        'ComboBox商品条码
        '
        Me.ComboBox商品条码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox商品条码.FormattingEnabled = True
        Me.ComboBox商品条码.Location = New System.Drawing.Point(174, 134)
        Me.ComboBox商品条码.Name = "ComboBox商品条码"
        Me.ComboBox商品条码.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox商品条码.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(789, 135)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(109, 19)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "库存上限："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(59, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 19)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "商品条码："
        '
        'ComboBox库存下限
        '
        Me.ComboBox库存下限.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox库存下限.FormattingEnabled = True
        Me.ComboBox库存下限.Location = New System.Drawing.Point(904, 108)
        Me.ComboBox库存下限.Name = "ComboBox库存下限"
        Me.ComboBox库存下限.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox库存下限.TabIndex = 30
        '
        'ComboBox商品编码
        '
        Me.ComboBox商品编码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox商品编码.FormattingEnabled = True
        Me.ComboBox商品编码.Location = New System.Drawing.Point(174, 108)
        Me.ComboBox商品编码.Name = "ComboBox商品编码"
        Me.ComboBox商品编码.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox商品编码.TabIndex = 30
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(789, 109)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 19)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "库存下限："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 19)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "商品编码："
        '
        'ComboBox预设进货价
        '
        Me.ComboBox预设进货价.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox预设进货价.FormattingEnabled = True
        Me.ComboBox预设进货价.Location = New System.Drawing.Point(904, 82)
        Me.ComboBox预设进货价.Name = "ComboBox预设进货价"
        Me.ComboBox预设进货价.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox预设进货价.TabIndex = 30
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.Location = New System.Drawing.Point(769, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 19)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "预设进货价："
        '
        'ComboBox供应商
        '
        Me.ComboBox供应商.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox供应商.FormattingEnabled = True
        Me.ComboBox供应商.Location = New System.Drawing.Point(139, 19)
        Me.ComboBox供应商.Name = "ComboBox供应商"
        Me.ComboBox供应商.Size = New System.Drawing.Size(242, 20)
        Me.ComboBox供应商.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(44, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 19)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "供应商："
        '
        'ComboBox商品名称
        '
        Me.ComboBox商品名称.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox商品名称.FormattingEnabled = True
        Me.ComboBox商品名称.Location = New System.Drawing.Point(174, 82)
        Me.ComboBox商品名称.Name = "ComboBox商品名称"
        Me.ComboBox商品名称.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox商品名称.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(59, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 19)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "商品名称："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(905, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 19)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Excel表 第几列"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(718, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 19)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "系统 第几列"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(537, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 19)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Excel表 第几列"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(358, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 19)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "系统 第几列"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(178, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 19)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Excel表 第几列"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(6, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 19)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "系统 第几列"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Button1重新读取)
        Me.GroupBox1.Controls.Add(Me.CheckBox1第一行为标题)
        Me.GroupBox1.Controls.Add(Me.Label1第一步)
        Me.GroupBox1.Controls.Add(Me.Button1读取上次文件)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TextBox1Excel文件路径)
        Me.GroupBox1.Controls.Add(Me.Button1打开Excel文件路径)
        Me.GroupBox1.Controls.Add(Me.ComboBox1表名)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1092, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1、选择 导入的 Excel 表位置 和 表名"
        '
        'Button1重新读取
        '
        Me.Button1重新读取.Enabled = False
        Me.Button1重新读取.Location = New System.Drawing.Point(959, 14)
        Me.Button1重新读取.Name = "Button1重新读取"
        Me.Button1重新读取.Size = New System.Drawing.Size(75, 23)
        Me.Button1重新读取.TabIndex = 59
        Me.Button1重新读取.Text = "重新读取"
        Me.Button1重新读取.UseVisualStyleBackColor = True
        Me.Button1重新读取.Visible = False
        '
        'CheckBox1第一行为标题
        '
        Me.CheckBox1第一行为标题.AutoSize = True
        Me.CheckBox1第一行为标题.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1第一行为标题.ForeColor = System.Drawing.Color.Fuchsia
        Me.CheckBox1第一行为标题.Location = New System.Drawing.Point(231, 42)
        Me.CheckBox1第一行为标题.Name = "CheckBox1第一行为标题"
        Me.CheckBox1第一行为标题.Size = New System.Drawing.Size(116, 18)
        Me.CheckBox1第一行为标题.TabIndex = 58
        Me.CheckBox1第一行为标题.Text = "表第一行为标题"
        Me.CheckBox1第一行为标题.UseVisualStyleBackColor = True
        '
        'Label1第一步
        '
        Me.Label1第一步.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1第一步.AutoSize = True
        Me.Label1第一步.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1第一步.ForeColor = System.Drawing.Color.Green
        Me.Label1第一步.Location = New System.Drawing.Point(1049, 26)
        Me.Label1第一步.Name = "Label1第一步"
        Me.Label1第一步.Size = New System.Drawing.Size(43, 29)
        Me.Label1第一步.TabIndex = 57
        Me.Label1第一步.Text = "1"
        '
        'Button1读取上次文件
        '
        Me.Button1读取上次文件.BackgroundImage = Global.Assets.ImageResources.ImageResource116()
        Me.Button1读取上次文件.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1读取上次文件.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1读取上次文件.ForeColor = System.Drawing.Color.White
        Me.Button1读取上次文件.Location = New System.Drawing.Point(812, 12)
        Me.Button1读取上次文件.Name = "Button1读取上次文件"
        Me.Button1读取上次文件.Size = New System.Drawing.Size(130, 23)
        Me.Button1读取上次文件.TabIndex = 56
        Me.Button1读取上次文件.Text = "↑读取上次文件"
        Me.Button1读取上次文件.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(353, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(249, 12)
        Me.Label18.TabIndex = 55
        Me.Label18.Text = "第一行为标题(GridView1的标题栏)会略过导入"
        '
        'TextBox1Excel文件路径
        '
        Me.TextBox1Excel文件路径.Location = New System.Drawing.Point(105, 14)
        Me.TextBox1Excel文件路径.Name = "TextBox1Excel文件路径"
        Me.TextBox1Excel文件路径.Size = New System.Drawing.Size(537, 21)
        Me.TextBox1Excel文件路径.TabIndex = 51
        '
        'Button1打开Excel文件路径
        '
        Me.Button1打开Excel文件路径.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1打开Excel文件路径.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1打开Excel文件路径.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1打开Excel文件路径.ForeColor = System.Drawing.Color.White
        Me.Button1打开Excel文件路径.Location = New System.Drawing.Point(648, 12)
        Me.Button1打开Excel文件路径.Name = "Button1打开Excel文件路径"
        Me.Button1打开Excel文件路径.Size = New System.Drawing.Size(158, 23)
        Me.Button1打开Excel文件路径.TabIndex = 52
        Me.Button1打开Excel文件路径.Text = "打开 Excel表 浏览"
        Me.Button1打开Excel文件路径.UseVisualStyleBackColor = True
        '
        'ComboBox1表名
        '
        Me.ComboBox1表名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1表名.FormattingEnabled = True
        Me.ComboBox1表名.Location = New System.Drawing.Point(104, 40)
        Me.ComboBox1表名.Name = "ComboBox1表名"
        Me.ComboBox1表名.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1表名.TabIndex = 54
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(39, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 12)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "表单位置0:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 12)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Excel表 保存位置:"
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Label1教程)
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(-1, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(1097, 58)
        Me.Panel头.TabIndex = 3
        '
        'Label1教程
        '
        Me.Label1教程.AutoSize = True
        Me.Label1教程.BackColor = System.Drawing.Color.Transparent
        Me.Label1教程.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1教程.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1教程.Location = New System.Drawing.Point(231, 36)
        Me.Label1教程.Name = "Label1教程"
        Me.Label1教程.Size = New System.Drawing.Size(480, 12)
        Me.Label1教程.TabIndex = 29
        Me.Label1教程.Text = "第一行为标题，在 Excel 表里面的 第一行是标题名称,第二行开始是数值.（前两行都是标题，数值从第三行开始）"
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(1019, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "取消导入"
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
        Me.Label1头.Size = New System.Drawing.Size(193, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "批量导入数据"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackgroundImage = Global.Assets.ImageResources.ImageResource112()
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(1, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1095, 553)
        Me.Panel2.TabIndex = 5
        '
        'Form2_商品批量导入
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1096, 614)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel头)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2_商品批量导入"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品批量导入"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel3底.ResumeLayout(False)
        Me.Panel3底.PerformLayout()
        CType(Me.PictureBox1雷达效果, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4状态窗口.ResumeLayout(False)
        Me.Panel4状态窗口.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1批量等待导入数据.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
