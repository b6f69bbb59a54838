Imports AppGlobals
Imports DataAccess

''' <summary>
''' 登录：用户名和密码对照用户表，成功时设当前用户、操作员编号和其角色的权限并返回 OK；
''' 密码不符时提示并留在本窗口；取消或关闭返回 No（Form1_Load 随即结束程序）。
''' </summary>
Public Class Form_系统登录
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox1用户名 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1密码 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1登录 As System.Windows.Forms.Button
    Friend WithEvents Button1取消 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox1用户名 = New System.Windows.Forms.TextBox()
        Me.TextBox1密码 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1登录 = New System.Windows.Forms.Button()
        Me.Button1取消 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(New System.Windows.Forms.Label With {.Text = "用户名：", .Dock = System.Windows.Forms.DockStyle.Fill, .TextAlign = System.Drawing.ContentAlignment.MiddleRight}, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1用户名, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(New System.Windows.Forms.Label With {.Text = "密  码：", .Dock = System.Windows.Forms.DockStyle.Fill, .TextAlign = System.Drawing.ContentAlignment.MiddleRight}, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1密码, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel1.RowCount = 3
        For i As Integer = 1 To 2
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Next
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'TextBox1用户名
        '
        Me.TextBox1用户名.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1用户名.Name = "TextBox1用户名"
        Me.TextBox1用户名.TabIndex = 0
        '
        'TextBox1密码
        '
        Me.TextBox1密码.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1密码.Name = "TextBox1密码"
        Me.TextBox1密码.PasswordChar = "*"c
        Me.TextBox1密码.TabIndex = 1
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1取消)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1登录)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(320, 40)
        '
        'Button1登录
        '
        Me.Button1登录.Name = "Button1登录"
        Me.Button1登录.Size = New System.Drawing.Size(90, 30)
        Me.Button1登录.TabIndex = 2
        Me.Button1登录.Text = "登录"
        '
        'Button1取消
        '
        Me.Button1取消.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Button1取消.Name = "Button1取消"
        Me.Button1取消.Size = New System.Drawing.Size(90, 30)
        Me.Button1取消.TabIndex = 3
        Me.Button1取消.Text = "取消"
        '
        'Form_系统登录
        '
        Me.AcceptButton = Me.Button1登录
        Me.CancelButton = Me.Button1取消
        Me.ClientSize = New System.Drawing.Size(320, 140)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_系统登录"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系统登录"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub Button1登录_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1登录.Click
        Dim dt As DataTable = Database.参数查询("select u.id, u.用户名, u.full_name, r.权限 from tUser u left join 角色 r on r.角色ID = u.角色ID where u.用户名 = @p0 and u.密码 = @p1", TextBox1用户名.Text.Trim, TextBox1密码.Text)
        If dt Is Nothing Then
            MsgBox("无法读取用户资料，请检查数据库连接！", MsgBoxStyle.Exclamation, "系统登录")
            Exit Sub
        End If
        If dt.Rows.Count = 0 Then
            MsgBox("用户名或密码错误，请重新输入！", MsgBoxStyle.Exclamation, "系统登录")
            TextBox1密码.SelectAll()
            TextBox1密码.Focus()
            Exit Sub
        End If
        Dim r As DataRow = dt.Rows(0)
        ErrorLogger.当前用户名 = r("用户名").ToString
        ErrorLogger.操作员编号 = CInt(r("id"))
        用户 = If(r("full_name").ToString <> "", r("full_name").ToString, ErrorLogger.当前用户名)
        ErrorLogger.权限控制 = r("权限").ToString
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Form_系统登录_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub
End Class
