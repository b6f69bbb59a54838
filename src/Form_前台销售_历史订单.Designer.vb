<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_前台销售_历史订单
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel头 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Label1头 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1单号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1日期 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1金额 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1数量 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1备注 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1操作员 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1订单id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button1本年 = New System.Windows.Forms.Button
        Me.CheckBox退货 = New System.Windows.Forms.CheckBox
        Me.Button本季 = New System.Windows.Forms.Button
        Me.Button本月 = New System.Windows.Forms.Button
        Me.Button本周 = New System.Windows.Forms.Button
        Me.Button昨天 = New System.Windows.Forms.Button
        Me.Button查询 = New System.Windows.Forms.Button
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel头.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Label1)
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(0, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(753, 58)
        Me.Panel头.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(211, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 12)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "历史销售订单快速选择"
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(674, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "关闭[ESC]"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("华文中宋", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(133, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "历史订单"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = Global.Assets.ImageResources.ImageResource112()
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(0, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(753, 442)
        Me.Panel2.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 435)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.DataGridView1)
        Me.Panel4.Location = New System.Drawing.Point(0, 41)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(747, 394)
        Me.Panel4.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("华文楷体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1单号, Me.Column1日期, Me.Column1金额, Me.Column1数量, Me.Column1备注, Me.Column1操作员, Me.Column1订单id})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("华文楷体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(747, 394)
        Me.DataGridView1.TabIndex = 1
        '
        'Column1单号
        '
        Me.Column1单号.HeaderText = "单号"
        Me.Column1单号.Name = "Column1单号"
        Me.Column1单号.ReadOnly = True
        Me.Column1单号.Width = 112
        '
        'Column1日期
        '
        Me.Column1日期.HeaderText = "日期"
        Me.Column1日期.Name = "Column1日期"
        Me.Column1日期.ReadOnly = True
        Me.Column1日期.Width = 110
        '
        'Column1金额
        '
        Me.Column1金额.HeaderText = "金额"
        Me.Column1金额.Name = "Column1金额"
        Me.Column1金额.ReadOnly = True
        '
        'Column1数量
        '
        Me.Column1数量.HeaderText = "数量"
        Me.Column1数量.Name = "Column1数量"
        Me.Column1数量.ReadOnly = True
        Me.Column1数量.Width = 70
        '
        'Column1备注
        '
        Me.Column1备注.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1备注.HeaderText = "备注"
        Me.Column1备注.Name = "Column1备注"
        Me.Column1备注.ReadOnly = True
        '
        'Column1操作员
        '
        Me.Column1操作员.HeaderText = "操作员"
        Me.Column1操作员.Name = "Column1操作员"
        Me.Column1操作员.ReadOnly = True
        Me.Column1操作员.Width = 80
        '
        'Column1订单id
        '
        Me.Column1订单id.HeaderText = "订单id"
        Me.Column1订单id.Name = "Column1订单id"
        Me.Column1订单id.ReadOnly = True
        Me.Column1订单id.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Button1本年)
        Me.Panel3.Controls.Add(Me.CheckBox退货)
        Me.Panel3.Controls.Add(Me.Button本季)
        Me.Panel3.Controls.Add(Me.Button本月)
        Me.Panel3.Controls.Add(Me.Button本周)
        Me.Panel3.Controls.Add(Me.Button昨天)
        Me.Panel3.Controls.Add(Me.Button查询)
        Me.Panel3.Controls.Add(Me.DateTimePicker2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.DateTimePicker1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(744, 38)
        Me.Panel3.TabIndex = 0
        '
        'Button1本年
        '
        Me.Button1本年.BackgroundImage = Global.Assets.ImageResources.ImageResource116()
        Me.Button1本年.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1本年.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1本年.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1本年.Location = New System.Drawing.Point(670, 7)
        Me.Button1本年.Name = "Button1本年"
        Me.Button1本年.Size = New System.Drawing.Size(49, 23)
        Me.Button1本年.TabIndex = 9
        Me.Button1本年.Text = "本年"
        Me.Button1本年.UseVisualStyleBackColor = True
        '
        'CheckBox退货
        '
        Me.CheckBox退货.AutoSize = True
        Me.CheckBox退货.Location = New System.Drawing.Point(417, 11)
        Me.CheckBox退货.Name = "CheckBox退货"
        Me.CheckBox退货.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox退货.TabIndex = 9
        Me.CheckBox退货.Text = "退货"
        Me.CheckBox退货.UseVisualStyleBackColor = True
        '
        'Button本季
        '
        Me.Button本季.BackgroundImage = Global.Assets.ImageResources.ImageResource116()
        Me.Button本季.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button本季.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button本季.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button本季.Location = New System.Drawing.Point(619, 7)
        Me.Button本季.Name = "Button本季"
        Me.Button本季.Size = New System.Drawing.Size(49, 23)
        Me.Button本季.TabIndex = 8
        Me.Button本季.Text = "本季"
        Me.Button本季.UseVisualStyleBackColor = True
        '
        'Button本月
        '
        Me.Button本月.BackgroundImage = Global.Assets.ImageResources.ImageResource116()
        Me.Button本月.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button本月.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button本月.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button本月.Location = New System.Drawing.Point(568, 7)
        Me.Button本月.Name = "Button本月"
        Me.Button本月.Size = New System.Drawing.Size(49, 23)
        Me.Button本月.TabIndex = 7
        Me.Button本月.Text = "本月"
        Me.Button本月.UseVisualStyleBackColor = True
        '
        'Button本周
        '
        Me.Button本周.BackgroundImage = Global.Assets.ImageResources.ImageResource116()
        Me.Button本周.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button本周.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button本周.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button本周.Location = New System.Drawing.Point(517, 7)
        Me.Button本周.Name = "Button本周"
        Me.Button本周.Size = New System.Drawing.Size(49, 23)
        Me.Button本周.TabIndex = 6
        Me.Button本周.Text = "本周"
        Me.Button本周.UseVisualStyleBackColor = True
        '
        'Button昨天
        '
        Me.Button昨天.BackgroundImage = Global.Assets.ImageResources.ImageResource116()
        Me.Button昨天.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button昨天.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button昨天.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button昨天.Location = New System.Drawing.Point(466, 7)
        Me.Button昨天.Name = "Button昨天"
        Me.Button昨天.Size = New System.Drawing.Size(49, 23)
        Me.Button昨天.TabIndex = 5
        Me.Button昨天.Text = "昨天"
        Me.Button昨天.UseVisualStyleBackColor = True
        '
        'Button查询
        '
        Me.Button查询.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button查询.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button查询.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button查询.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button查询.Image = Global.Assets.ImageResources.ImageResource048()
        Me.Button查询.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button查询.Location = New System.Drawing.Point(336, 7)
        Me.Button查询.Name = "Button查询"
        Me.Button查询.Size = New System.Drawing.Size(75, 23)
        Me.Button查询.TabIndex = 4
        Me.Button查询.Text = "查询[空格]"
        Me.Button查询.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(189, 8)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowCheckBox = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(141, 21)
        Me.DateTimePicker2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "→"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(32, 8)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowCheckBox = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(138, 21)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "时段"
        '
        'Form_前台销售_历史订单
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 500)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel头)
        Me.KeyPreview = True
        Me.Name = "Form_前台销售_历史订单"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "历史订单查询"
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button本季 As System.Windows.Forms.Button
    Friend WithEvents Button本月 As System.Windows.Forms.Button
    Friend WithEvents Button本周 As System.Windows.Forms.Button
    Friend WithEvents Button昨天 As System.Windows.Forms.Button
    Friend WithEvents Button查询 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox退货 As System.Windows.Forms.CheckBox
    Friend WithEvents Column1单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1操作员 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1订单id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1本年 As System.Windows.Forms.Button
End Class
