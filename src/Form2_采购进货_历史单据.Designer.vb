<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_采购进货_历史单据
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2_采购进货_历史单据))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.导出ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打印预览ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.删除选中订单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清空所有订单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1确定选择订单 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1金额合计 = New System.Windows.Forms.Label()
        Me.Label1数量 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1本年 = New System.Windows.Forms.Button()
        Me.Button1本季 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1订单是否审核 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1单号 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1单据日期 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1进货仓库 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1数量 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1金额 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1供应商 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1最后操作员 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1最后更新日期 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1备注 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1订单ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1本月 = New System.Windows.Forms.Button()
        Me.Button1本周 = New System.Windows.Forms.Button()
        Me.Button1昨天 = New System.Windows.Forms.Button()
        Me.Button1当天 = New System.Windows.Forms.Button()
        Me.Button1查找 = New System.Windows.Forms.Button()
        Me.DateTimePicker1到 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePicker1从 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1筛选 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1头 = New System.Windows.Forms.Panel()
        Me.Label1头 = New System.Windows.Forms.Label()
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1头.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.导出ExcelToolStripMenuItem, Me.打印预览ToolStripMenuItem, Me.ToolStripMenuItem1, Me.删除选中订单ToolStripMenuItem, Me.清空所有订单ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 98)
        '
        '导出ExcelToolStripMenuItem
        '
        Me.导出ExcelToolStripMenuItem.Image = Global.Assets.ImageResources.Excel文档()
        Me.导出ExcelToolStripMenuItem.Name = "导出ExcelToolStripMenuItem"
        Me.导出ExcelToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.导出ExcelToolStripMenuItem.Text = "导出Excel(&E)"
        '
        '打印预览ToolStripMenuItem
        '
        Me.打印预览ToolStripMenuItem.Image = Global.Assets.ImageResources.ImageResource033()
        Me.打印预览ToolStripMenuItem.Name = "打印预览ToolStripMenuItem"
        Me.打印预览ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.打印预览ToolStripMenuItem.Text = "打印预览(&V)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(145, 6)
        '
        '删除选中订单ToolStripMenuItem
        '
        Me.删除选中订单ToolStripMenuItem.Image = Global.Assets.ImageResources.标记()
        Me.删除选中订单ToolStripMenuItem.Name = "删除选中订单ToolStripMenuItem"
        Me.删除选中订单ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.删除选中订单ToolStripMenuItem.Text = "删除选中订单(&d)"
        '
        '清空所有订单ToolStripMenuItem
        '
        Me.清空所有订单ToolStripMenuItem.Image = Global.Assets.ImageResources.ImageResource096()
        Me.清空所有订单ToolStripMenuItem.Name = "清空所有订单ToolStripMenuItem"
        Me.清空所有订单ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.清空所有订单ToolStripMenuItem.Text = "清空所有历史订单"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = Global.Assets.ImageResources.ImageResource112()
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Button1确定选择订单)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Button1本年)
        Me.Panel1.Controls.Add(Me.Button1本季)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Button1本月)
        Me.Panel1.Controls.Add(Me.Button1本周)
        Me.Panel1.Controls.Add(Me.Button1昨天)
        Me.Panel1.Controls.Add(Me.Button1当天)
        Me.Panel1.Controls.Add(Me.Button1查找)
        Me.Panel1.Controls.Add(Me.DateTimePicker1到)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.DateTimePicker1从)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBox1筛选)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(951, 447)
        Me.Panel1.TabIndex = 5
        '
        'Button1确定选择订单
        '
        Me.Button1确定选择订单.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1确定选择订单.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定选择订单.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定选择订单.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定选择订单.Image = Global.Assets.ImageResources.ImageResource040()
        Me.Button1确定选择订单.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定选择订单.Location = New System.Drawing.Point(790, 9)
        Me.Button1确定选择订单.Name = "Button1确定选择订单"
        Me.Button1确定选择订单.Size = New System.Drawing.Size(130, 23)
        Me.Button1确定选择订单.TabIndex = 16
        Me.Button1确定选择订单.Text = "确定选择订单(&X)"
        Me.Button1确定选择订单.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label1金额合计)
        Me.Panel3.Controls.Add(Me.Label1数量)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(3, 421)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(943, 23)
        Me.Panel3.TabIndex = 15
        '
        'Label1金额合计
        '
        Me.Label1金额合计.AutoSize = True
        Me.Label1金额合计.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1金额合计.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1金额合计.Location = New System.Drawing.Point(473, 3)
        Me.Label1金额合计.Name = "Label1金额合计"
        Me.Label1金额合计.Size = New System.Drawing.Size(53, 19)
        Me.Label1金额合计.TabIndex = 2
        Me.Label1金额合计.Text = "0.00"
        '
        'Label1数量
        '
        Me.Label1数量.AutoSize = True
        Me.Label1数量.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1数量.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1数量.Location = New System.Drawing.Point(401, 3)
        Me.Label1数量.Name = "Label1数量"
        Me.Label1数量.Size = New System.Drawing.Size(20, 19)
        Me.Label1数量.TabIndex = 1
        Me.Label1数量.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "合计："
        '
        'Button1本年
        '
        Me.Button1本年.BackgroundImage = CType(resources.GetObject("Button1本年.BackgroundImage"), System.Drawing.Image)
        Me.Button1本年.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1本年.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1本年.Location = New System.Drawing.Point(703, 9)
        Me.Button1本年.Name = "Button1本年"
        Me.Button1本年.Size = New System.Drawing.Size(44, 23)
        Me.Button1本年.TabIndex = 13
        Me.Button1本年.Text = "本年"
        Me.Button1本年.UseVisualStyleBackColor = True
        '
        'Button1本季
        '
        Me.Button1本季.BackgroundImage = CType(resources.GetObject("Button1本季.BackgroundImage"), System.Drawing.Image)
        Me.Button1本季.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1本季.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1本季.Location = New System.Drawing.Point(658, 9)
        Me.Button1本季.Name = "Button1本季"
        Me.Button1本季.Size = New System.Drawing.Size(44, 23)
        Me.Button1本季.TabIndex = 12
        Me.Button1本季.Text = "本季"
        Me.Button1本季.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Location = New System.Drawing.Point(3, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(943, 382)
        Me.Panel2.TabIndex = 11
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1订单是否审核, Me.Column1单号, Me.Column1单据日期, Me.Column1进货仓库, Me.Column1数量, Me.Column1金额, Me.Column1供应商, Me.Column1最后操作员, Me.Column1最后更新日期, Me.Column1备注, Me.Column1订单ID})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(943, 382)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1订单是否审核
        '
        Me.Column1订单是否审核.HeaderText = "√"
        Me.Column1订单是否审核.Name = "Column1订单是否审核"
        Me.Column1订单是否审核.ReadOnly = True
        Me.Column1订单是否审核.Width = 50
        '
        'Column1单号
        '
        Me.Column1单号.HeaderText = "订单单号"
        Me.Column1单号.Name = "Column1单号"
        Me.Column1单号.ReadOnly = True
        '
        'Column1单据日期
        '
        Me.Column1单据日期.HeaderText = "单据日期"
        Me.Column1单据日期.Name = "Column1单据日期"
        Me.Column1单据日期.ReadOnly = True
        Me.Column1单据日期.Width = 90
        '
        'Column1进货仓库
        '
        Me.Column1进货仓库.HeaderText = "进货仓库"
        Me.Column1进货仓库.Name = "Column1进货仓库"
        Me.Column1进货仓库.ReadOnly = True
        '
        'Column1数量
        '
        Me.Column1数量.HeaderText = "数量"
        Me.Column1数量.Name = "Column1数量"
        Me.Column1数量.ReadOnly = True
        Me.Column1数量.Width = 60
        '
        'Column1金额
        '
        Me.Column1金额.HeaderText = "金额"
        Me.Column1金额.Name = "Column1金额"
        Me.Column1金额.ReadOnly = True
        '
        'Column1供应商
        '
        Me.Column1供应商.HeaderText = "供应商"
        Me.Column1供应商.Name = "Column1供应商"
        Me.Column1供应商.ReadOnly = True
        '
        'Column1最后操作员
        '
        Me.Column1最后操作员.HeaderText = "最后操作员"
        Me.Column1最后操作员.Name = "Column1最后操作员"
        Me.Column1最后操作员.ReadOnly = True
        Me.Column1最后操作员.Width = 90
        '
        'Column1最后更新日期
        '
        Me.Column1最后更新日期.HeaderText = "最后更新日期"
        Me.Column1最后更新日期.Name = "Column1最后更新日期"
        Me.Column1最后更新日期.ReadOnly = True
        '
        'Column1备注
        '
        Me.Column1备注.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1备注.HeaderText = "备注"
        Me.Column1备注.Name = "Column1备注"
        Me.Column1备注.ReadOnly = True
        '
        'Column1订单ID
        '
        Me.Column1订单ID.HeaderText = "订单ID"
        Me.Column1订单ID.Name = "Column1订单ID"
        Me.Column1订单ID.ReadOnly = True
        Me.Column1订单ID.Visible = False
        '
        'Button1本月
        '
        Me.Button1本月.BackgroundImage = CType(resources.GetObject("Button1本月.BackgroundImage"), System.Drawing.Image)
        Me.Button1本月.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1本月.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1本月.Location = New System.Drawing.Point(613, 9)
        Me.Button1本月.Name = "Button1本月"
        Me.Button1本月.Size = New System.Drawing.Size(44, 23)
        Me.Button1本月.TabIndex = 10
        Me.Button1本月.Text = "本月"
        Me.Button1本月.UseVisualStyleBackColor = True
        '
        'Button1本周
        '
        Me.Button1本周.BackgroundImage = CType(resources.GetObject("Button1本周.BackgroundImage"), System.Drawing.Image)
        Me.Button1本周.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1本周.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1本周.Location = New System.Drawing.Point(568, 9)
        Me.Button1本周.Name = "Button1本周"
        Me.Button1本周.Size = New System.Drawing.Size(44, 23)
        Me.Button1本周.TabIndex = 9
        Me.Button1本周.Text = "本周"
        Me.Button1本周.UseVisualStyleBackColor = True
        '
        'Button1昨天
        '
        Me.Button1昨天.BackgroundImage = CType(resources.GetObject("Button1昨天.BackgroundImage"), System.Drawing.Image)
        Me.Button1昨天.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1昨天.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1昨天.Location = New System.Drawing.Point(523, 9)
        Me.Button1昨天.Name = "Button1昨天"
        Me.Button1昨天.Size = New System.Drawing.Size(44, 23)
        Me.Button1昨天.TabIndex = 8
        Me.Button1昨天.Text = "昨天"
        Me.Button1昨天.UseVisualStyleBackColor = True
        '
        'Button1当天
        '
        Me.Button1当天.BackgroundImage = CType(resources.GetObject("Button1当天.BackgroundImage"), System.Drawing.Image)
        Me.Button1当天.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1当天.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1当天.Location = New System.Drawing.Point(478, 9)
        Me.Button1当天.Name = "Button1当天"
        Me.Button1当天.Size = New System.Drawing.Size(44, 23)
        Me.Button1当天.TabIndex = 7
        Me.Button1当天.Text = "当天"
        Me.Button1当天.UseVisualStyleBackColor = True
        '
        'Button1查找
        '
        Me.Button1查找.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1查找.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1查找.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1查找.Image = Global.Assets.ImageResources.ImageResource048()
        Me.Button1查找.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1查找.Location = New System.Drawing.Point(402, 9)
        Me.Button1查找.Name = "Button1查找"
        Me.Button1查找.Size = New System.Drawing.Size(75, 23)
        Me.Button1查找.TabIndex = 6
        Me.Button1查找.Text = "查找(&F)"
        Me.Button1查找.UseVisualStyleBackColor = True
        '
        'DateTimePicker1到
        '
        Me.DateTimePicker1到.Checked = False
        Me.DateTimePicker1到.Location = New System.Drawing.Point(278, 10)
        Me.DateTimePicker1到.Name = "DateTimePicker1到"
        Me.DateTimePicker1到.ShowCheckBox = True
        Me.DateTimePicker1到.Size = New System.Drawing.Size(123, 21)
        Me.DateTimePicker1到.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(262, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "到"
        '
        'DateTimePicker1从
        '
        Me.DateTimePicker1从.Checked = False
        Me.DateTimePicker1从.Location = New System.Drawing.Point(139, 10)
        Me.DateTimePicker1从.Name = "DateTimePicker1从"
        Me.DateTimePicker1从.ShowCheckBox = True
        Me.DateTimePicker1从.Size = New System.Drawing.Size(123, 21)
        Me.DateTimePicker1从.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "从"
        '
        'ComboBox1筛选
        '
        Me.ComboBox1筛选.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1筛选.FormattingEnabled = True
        Me.ComboBox1筛选.Items.AddRange(New Object() {"已过账订单", "未过账订单", "审核未通过订单", "所有历史订单"})
        Me.ComboBox1筛选.Location = New System.Drawing.Point(40, 10)
        Me.ComboBox1筛选.Name = "ComboBox1筛选"
        Me.ComboBox1筛选.Size = New System.Drawing.Size(77, 20)
        Me.ComboBox1筛选.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "筛选:"
        '
        'Panel1头
        '
        Me.Panel1头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel1头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1头.Controls.Add(Me.Label1头)
        Me.Panel1头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel1头.Location = New System.Drawing.Point(0, 0)
        Me.Panel1头.Name = "Panel1头"
        Me.Panel1头.Size = New System.Drawing.Size(951, 58)
        Me.Panel1头.TabIndex = 4
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(269, 29)
        Me.Label1头.TabIndex = 26
        Me.Label1头.Text = "采购进货_历史单据"
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(871, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 25
        Me.Button1关闭本窗口.Text = "关闭(&E)"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Form2_采购进货_历史单据
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 503)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel1头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_采购进货_历史单据"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "采购进货_历史单据"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1头.ResumeLayout(False)
        Me.Panel1头.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1头 As System.Windows.Forms.Panel
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1筛选 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker1到 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1从 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1查找 As System.Windows.Forms.Button
    Friend WithEvents Button1昨天 As System.Windows.Forms.Button
    Friend WithEvents Button1当天 As System.Windows.Forms.Button
    Friend WithEvents Button1本周 As System.Windows.Forms.Button
    Friend WithEvents Button1本月 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1本年 As System.Windows.Forms.Button
    Friend WithEvents Button1本季 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1金额合计 As System.Windows.Forms.Label
    Friend WithEvents Label1数量 As System.Windows.Forms.Label
    Friend WithEvents Button1确定选择订单 As System.Windows.Forms.Button
    Friend WithEvents Column1订单是否审核 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1单据日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1进货仓库 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1供应商 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1最后操作员 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1最后更新日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1订单ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 导出ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打印预览ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 删除选中订单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空所有订单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
