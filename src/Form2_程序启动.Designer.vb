<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_程序启动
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel头 = New System.Windows.Forms.Panel()
        Me.Label1头 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel头.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(0, 0)
        Me.Panel头.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128268)
        Me.Panel头.Size = New System.Drawing.Size(537, 58)
        Me.Panel头.TabIndex = 5
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font(ProcessMemory.ProcessPatcher.LoadResourceString(128284), 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(30, 18)
        Me.Label1头.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128292)
        Me.Label1头.Size = New System.Drawing.Size(348, 24)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = ProcessMemory.ProcessPatcher.LoadResourceString(128310)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Blue
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(0, 195)
        Me.Panel2.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128342)
        Me.Panel2.Size = New System.Drawing.Size(405, 25)
        Me.Panel2.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(134, 5)
        Me.Label3.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128358)
        Me.Label3.Size = New System.Drawing.Size(137, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = ProcessMemory.ProcessPatcher.LoadResourceString(128374)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 175)
        Me.ProgressBar1.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128414)
        Me.ProgressBar1.Size = New System.Drawing.Size(405, 14)
        Me.ProgressBar1.TabIndex = 13
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.Font = New System.Drawing.Font(ProcessMemory.ProcessPatcher.LoadResourceString(128442), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.StatusLabel.Location = New System.Drawing.Point(12, 147)
        Me.StatusLabel.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128454)
        Me.StatusLabel.Size = New System.Drawing.Size(122, 25)
        Me.StatusLabel.TabIndex = 14
        Me.StatusLabel.Text = ProcessMemory.ProcessPatcher.LoadResourceString(128462)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Assets.ImageResources.ImageResource124()
        Me.PictureBox1.Location = New System.Drawing.Point(165, 64)
        Me.PictureBox1.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128482)
        Me.PictureBox1.Size = New System.Drawing.Size(59, 59)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Form2_程序启动
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Assets.ImageResources.ImageResource121()
        Me.ClientSize = New System.Drawing.Size(405, 221)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ProcessMemory.ProcessPatcher.LoadResourceString(128508)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ProcessMemory.ProcessPatcher.LoadResourceString(128532)
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
