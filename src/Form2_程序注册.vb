''' <summary>
''' 程序注册：显示本机机器码，收注册码。注册码的校验属于软件供应商，此处没有，所以任何注册码都不被接受，程序不被注册。
''' </summary>
Public Class Form2_程序注册
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox1机器码 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1注册码ID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1注册码 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1注册 As System.Windows.Forms.Button
    Friend WithEvents Button1关闭 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox1机器码 = New System.Windows.Forms.TextBox()
        Me.TextBox1注册码ID = New System.Windows.Forms.TextBox()
        Me.TextBox1注册码 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1注册 = New System.Windows.Forms.Button()
        Me.Button1关闭 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Dim 名称() As String = {"机器码：", "注册码ID：", "注册码："}
        Dim 框() As System.Windows.Forms.TextBox = {Me.TextBox1机器码, Me.TextBox1注册码ID, Me.TextBox1注册码}
        For i As Integer = 0 To 2
            Me.TableLayoutPanel1.Controls.Add(New System.Windows.Forms.Label With {.Text = 名称(i), .Dock = System.Windows.Forms.DockStyle.Fill, .TextAlign = System.Drawing.ContentAlignment.MiddleRight}, 0, i)
            框(i).Dock = System.Windows.Forms.DockStyle.Fill
            Me.TableLayoutPanel1.Controls.Add(框(i), 1, i)
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Next
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.TextBox1机器码.Name = "TextBox1机器码"
        Me.TextBox1机器码.ReadOnly = True
        Me.TextBox1注册码ID.Name = "TextBox1注册码ID"
        Me.TextBox1注册码ID.ReadOnly = True
        Me.TextBox1注册码.Name = "TextBox1注册码"
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1关闭)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1注册)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(460, 40)
        Me.Button1注册.Name = "Button1注册"
        Me.Button1注册.Size = New System.Drawing.Size(90, 30)
        Me.Button1注册.Text = "注册"
        Me.Button1关闭.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1关闭.Name = "Button1关闭"
        Me.Button1关闭.Size = New System.Drawing.Size(90, 30)
        Me.Button1关闭.Text = "关闭"
        Me.AcceptButton = Me.Button1注册
        Me.CancelButton = Me.Button1关闭
        Me.ClientSize = New System.Drawing.Size(460, 170)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_程序注册"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "程序注册"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Form2_程序注册_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1机器码.Text = 用户验证文件名称
        TextBox1注册码ID.Text = 程序注册码ID
    End Sub

    Private Sub Button1注册_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1注册.Click
        MsgBox("无法验证注册码，注册未成功。请把机器码发给软件供应商。", MsgBoxStyle.Exclamation, "程序注册")
    End Sub
End Class
