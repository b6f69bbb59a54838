''' <summary>
''' 有新版本时（Form1.更新）：GroupBox1 说明新旧版本，TextBox1 是升级说明。立即升级：OK 且 暂时升级=False；
''' 暂时不升级：OK 且 暂时升级=True；转到网盘升级：打开网盘链接。关闭窗口返回 Cancel。
''' </summary>
Public Class Form2_程序升级
    Inherits System.Windows.Forms.Form

    Public 暂时升级 As Boolean = False

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1立即升级 As System.Windows.Forms.Button
    Friend WithEvents Button2转到网盘升级 As System.Windows.Forms.Button
    Friend WithEvents Button1暂时不升级继续使用 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1立即升级 = New System.Windows.Forms.Button()
        Me.Button2转到网盘升级 = New System.Windows.Forms.Button()
        Me.Button1暂时不升级继续使用 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "发现新版本"
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1暂时不升级继续使用)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button2转到网盘升级)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1立即升级)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(480, 40)
        Me.Button1立即升级.Name = "Button1立即升级"
        Me.Button1立即升级.Size = New System.Drawing.Size(110, 30)
        Me.Button1立即升级.Text = "立即升级"
        Me.Button2转到网盘升级.Name = "Button2转到网盘升级"
        Me.Button2转到网盘升级.Size = New System.Drawing.Size(110, 30)
        Me.Button2转到网盘升级.Text = "转到网盘升级"
        Me.Button1暂时不升级继续使用.Name = "Button1暂时不升级继续使用"
        Me.Button1暂时不升级继续使用.Size = New System.Drawing.Size(140, 30)
        Me.Button1暂时不升级继续使用.Text = "暂时不升级继续使用"
        Me.ClientSize = New System.Drawing.Size(480, 300)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_程序升级"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "程序升级"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Button1立即升级_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1立即升级.Click
        暂时升级 = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button1暂时不升级继续使用_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1暂时不升级继续使用.Click
        暂时升级 = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button2转到网盘升级_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2转到网盘升级.Click
        Try
            Process.Start(AppGlobals.ErrorLogger._网盘链接)
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
End Class
