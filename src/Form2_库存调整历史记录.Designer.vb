<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_库存调整历史记录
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2_库存调整历史记录))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1头 = New System.Windows.Forms.Panel
        Me.Label1头 = New System.Windows.Forms.Label
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1确定选择订单 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label1金额合计 = New System.Windows.Forms.Label
        Me.Label1数量 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1本年 = New System.Windows.Forms.Button
        Me.Button1本季 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1订单是否审核 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1单号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1单据日期 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1调整仓 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1调入仓 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1数量 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1金额 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1调整原因 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1最后操作员 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1最后更新日期 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1备注 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1订单ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button1本月 = New System.Windows.Forms.Button
        Me.Button1本周 = New System.Windows.Forms.Button
        Me.Button1昨天 = New System.Windows.Forms.Button
        Me.Button1当天 = New System.Windows.Forms.Button
        Me.Button1查找 = New System.Windows.Forms.Button
        Me.DateTimePicker1到 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePicker1从 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.RadioButton1全部 = New System.Windows.Forms.RadioButton
        Me.RadioButton1未审核 = New System.Windows.Forms.RadioButton
        Me.RadioButton1已审核 = New System.Windows.Forms.RadioButton
        Me.RadioButton1已删除 = New System.Windows.Forms.RadioButton
        Me.Panel1头.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1头
        '
        Me.Panel1头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1头.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource118(), System.Drawing.Image)
        Me.Panel1头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1头.Controls.Add(Me.Label1头)
        Me.Panel1头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel1头.Location = New System.Drawing.Point(-6, 0)
        Me.Panel1头.Name = "Panel1头"
        Me.Panel1头.Size = New System.Drawing.Size(1029, 58)
        Me.Panel1头.TabIndex = 5
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("楷体_GB2312", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(269, 29)
        Me.Label1头.TabIndex = 26
        Me.Label1头.Text = "库存调整历史记录"
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource113(), System.Drawing.Image)
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(949, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 25
        Me.Button1关闭本窗口.Text = "关闭(&Z)"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource112(), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.RadioButton1已删除)
        Me.Panel1.Controls.Add(Me.RadioButton1已审核)
        Me.Panel1.Controls.Add(Me.RadioButton1未审核)
        Me.Panel1.Controls.Add(Me.RadioButton1全部)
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
        Me.Panel1.Location = New System.Drawing.Point(-3, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 525)
        Me.Panel1.TabIndex = 6
        '
        'Button1确定选择订单
        '
        Me.Button1确定选择订单.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource113(), System.Drawing.Image)
        Me.Button1确定选择订单.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定选择订单.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定选择订单.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定选择订单.Image = CType(Global.Assets.ImageResources.ImageResource040(), System.Drawing.Image)
        Me.Button1确定选择订单.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定选择订单.Location = New System.Drawing.Point(897, 9)
        Me.Button1确定选择订单.Name = "Button1确定选择订单"
        Me.Button1确定选择订单.Size = New System.Drawing.Size(119, 23)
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
        Me.Panel3.Location = New System.Drawing.Point(3, 499)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1015, 23)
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
        Me.Button1本年.Location = New System.Drawing.Point(813, 8)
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
        Me.Button1本季.Location = New System.Drawing.Point(768, 8)
        Me.Button1本季.Name = "Button1本季"
        Me.Button1本季.Size = New System.Drawing.Size(44, 23)
        Me.Button1本季.TabIndex = 12
        Me.Button1本季.Text = "本季"
        Me.Button1本季.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Location = New System.Drawing.Point(3, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1013, 460)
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1订单是否审核, Me.Column1单号, Me.Column1单据日期, Me.Column1调整仓, Me.Column1调入仓, Me.Column1数量, Me.Column1金额, Me.Column1调整原因, Me.Column1最后操作员, Me.Column1最后更新日期, Me.Column1备注, Me.Column1订单ID})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1013, 460)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1订单是否审核
        '
        Me.Column1订单是否审核.HeaderText = "已审核"
        Me.Column1订单是否审核.Name = "Column1订单是否审核"
        Me.Column1订单是否审核.ReadOnly = True
        Me.Column1订单是否审核.Width = 50
        '
        'Column1单号
        '
        Me.Column1单号.HeaderText = "单号"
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
        'Column1调整仓
        '
        Me.Column1调整仓.HeaderText = "调整仓"
        Me.Column1调整仓.Name = "Column1调整仓"
        Me.Column1调整仓.ReadOnly = True
        '
        'Column1调入仓
        '
        Me.Column1调入仓.HeaderText = "调入仓"
        Me.Column1调入仓.Name = "Column1调入仓"
        Me.Column1调入仓.ReadOnly = True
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
        'Column1调整原因
        '
        Me.Column1调整原因.HeaderText = "调整原因"
        Me.Column1调整原因.Name = "Column1调整原因"
        Me.Column1调整原因.ReadOnly = True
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
        Me.Button1本月.Location = New System.Drawing.Point(723, 8)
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
        Me.Button1本周.Location = New System.Drawing.Point(678, 8)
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
        Me.Button1昨天.Location = New System.Drawing.Point(633, 8)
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
        Me.Button1当天.Location = New System.Drawing.Point(588, 8)
        Me.Button1当天.Name = "Button1当天"
        Me.Button1当天.Size = New System.Drawing.Size(44, 23)
        Me.Button1当天.TabIndex = 7
        Me.Button1当天.Text = "当天"
        Me.Button1当天.UseVisualStyleBackColor = True
        '
        'Button1查找
        '
        Me.Button1查找.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource117(), System.Drawing.Image)
        Me.Button1查找.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1查找.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1查找.Image = CType(Global.Assets.ImageResources.ImageResource048(), System.Drawing.Image)
        Me.Button1查找.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1查找.Location = New System.Drawing.Point(512, 8)
        Me.Button1查找.Name = "Button1查找"
        Me.Button1查找.Size = New System.Drawing.Size(75, 23)
        Me.Button1查找.TabIndex = 6
        Me.Button1查找.Text = "查找(&C)"
        Me.Button1查找.UseVisualStyleBackColor = True
        '
        'DateTimePicker1到
        '
        Me.DateTimePicker1到.Checked = False
        Me.DateTimePicker1到.Location = New System.Drawing.Point(388, 9)
        Me.DateTimePicker1到.Name = "DateTimePicker1到"
        Me.DateTimePicker1到.ShowCheckBox = True
        Me.DateTimePicker1到.Size = New System.Drawing.Size(123, 21)
        Me.DateTimePicker1到.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(370, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "至"
        '
        'DateTimePicker1从
        '
        Me.DateTimePicker1从.Checked = False
        Me.DateTimePicker1从.Location = New System.Drawing.Point(244, 9)
        Me.DateTimePicker1从.Name = "DateTimePicker1从"
        Me.DateTimePicker1从.ShowCheckBox = True
        Me.DateTimePicker1从.Size = New System.Drawing.Size(123, 21)
        Me.DateTimePicker1从.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(227, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "从"
        '
        'RadioButton1全部
        '
        Me.RadioButton1全部.AutoSize = True
        Me.RadioButton1全部.Checked = True
        Me.RadioButton1全部.Location = New System.Drawing.Point(4, 11)
        Me.RadioButton1全部.Name = "RadioButton1全部"
        Me.RadioButton1全部.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1全部.TabIndex = 17
        Me.RadioButton1全部.TabStop = True
        Me.RadioButton1全部.Text = "全部"
        Me.RadioButton1全部.UseVisualStyleBackColor = True
        '
        'RadioButton1未审核
        '
        Me.RadioButton1未审核.AutoSize = True
        Me.RadioButton1未审核.Location = New System.Drawing.Point(51, 11)
        Me.RadioButton1未审核.Name = "RadioButton1未审核"
        Me.RadioButton1未审核.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton1未审核.TabIndex = 18
        Me.RadioButton1未审核.Text = "未完成"
        Me.RadioButton1未审核.UseVisualStyleBackColor = True
        '
        'RadioButton1已审核
        '
        Me.RadioButton1已审核.AutoSize = True
        Me.RadioButton1已审核.Location = New System.Drawing.Point(110, 11)
        Me.RadioButton1已审核.Name = "RadioButton1已审核"
        Me.RadioButton1已审核.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton1已审核.TabIndex = 2
        Me.RadioButton1已审核.Text = "已完成"
        Me.RadioButton1已审核.UseVisualStyleBackColor = True
        '
        'RadioButton1已删除
        '
        Me.RadioButton1已删除.AutoSize = True
        Me.RadioButton1已删除.Location = New System.Drawing.Point(169, 11)
        Me.RadioButton1已删除.Name = "RadioButton1已删除"
        Me.RadioButton1已删除.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton1已删除.TabIndex = 2
        Me.RadioButton1已删除.Text = "已删除"
        Me.RadioButton1已删除.UseVisualStyleBackColor = True
        '
        'Form2_库存调整历史记录
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 581)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel1头)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "_客户订单搜索"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "客户订单"
        Me.Panel1头.ResumeLayout(False)
        Me.Panel1头.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1头 As System.Windows.Forms.Panel
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1确定选择订单 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1金额合计 As System.Windows.Forms.Label
    Friend WithEvents Label1数量 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1本年 As System.Windows.Forms.Button
    Friend WithEvents Button1本季 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1本月 As System.Windows.Forms.Button
    Friend WithEvents Button1本周 As System.Windows.Forms.Button
    Friend WithEvents Button1昨天 As System.Windows.Forms.Button
    Friend WithEvents Button1当天 As System.Windows.Forms.Button
    Friend WithEvents Button1查找 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1到 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1从 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Column1订单是否审核 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1单据日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1调整仓 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1调入仓 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1调整原因 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1最后操作员 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1最后更新日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1订单ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RadioButton1已删除 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1已审核 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1未审核 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1全部 As System.Windows.Forms.RadioButton
End Class
