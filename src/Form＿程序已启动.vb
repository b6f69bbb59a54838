''' <summary>本程序已有一份在运行时显示；关闭它即结束这第二份（Form1_Load 打开它之前已收起托盘图标）。</summary>
Public Class Form＿程序已启动
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1确定 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1确定 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "程序已经启动，不能重复运行！"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1确定
        '
        Me.Button1确定.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1确定.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1确定.Name = "Button1确定"
        Me.Button1确定.Size = New System.Drawing.Size(320, 32)
        Me.Button1确定.Text = "确定"
        '
        'Form＿程序已启动
        '
        Me.AcceptButton = Me.Button1确定
        Me.ClientSize = New System.Drawing.Size(320, 120)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1确定)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form＿程序已启动"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "提示"
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub

    Private Sub Form＿程序已启动_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        System.Diagnostics.Process.GetCurrentProcess.Kill()
    End Sub
End Class
