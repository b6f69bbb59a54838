<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_前台销售_解单
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel头 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button()
        Me.Label1头 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1单号 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1日期 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1金额 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1数量 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1备注 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1操作员 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1订单id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1删除 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel头.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Label1)
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(0, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(685, 58)
        Me.Panel头.TabIndex = 4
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
        Me.Label1.Text = "▷点击单元格解单"
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(606, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "退出"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("黑体", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(193, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "● 解 冻 资 金 ●"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Location = New System.Drawing.Point(0, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(685, 453)
        Me.Panel2.TabIndex = 5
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1单号, Me.Column1日期, Me.Column1金额, Me.Column1数量, Me.Column1备注, Me.Column1操作员, Me.Column1订单id, Me.Column1删除})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(685, 453)
        Me.DataGridView1.TabIndex = 0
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
        'Column1删除
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = "解冻"
        Me.Column1删除.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1删除.HeaderText = "删除"
        Me.Column1删除.Name = "Column1删除"
        Me.Column1删除.ReadOnly = True
        Me.Column1删除.UseColumnTextForButtonValue = True
        Me.Column1删除.Width = 50
        '
        'Timer1
        '
        '
        'Form_前台销售_解单
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 510)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_前台销售_解单"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "前台解单"
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Column1单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1操作员 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1订单id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1删除 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
