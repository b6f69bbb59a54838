Imports System.Data.SqlClient
Imports AppGlobals

''' <summary>
''' 连不上数据库时改连接参数：测试连接，保存到 全局参数文件 [数据库] 和全局参数后返回 OK；取消返回 Cancel。
''' 测试连接、保存连接 也供程序设置的 SQL 页使用。
''' </summary>
Public Class Form2_SQLServer设置
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox1_sql_服务器IP As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_sql_端口 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_sql_用户名 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_sql_密码 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_sql_数据库 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1_sql_测试连接 As System.Windows.Forms.Button
    Friend WithEvents Button1_sql_保存连接 As System.Windows.Forms.Button
    Friend WithEvents Button1取消 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox1_sql_服务器IP = New System.Windows.Forms.TextBox()
        Me.TextBox1_sql_端口 = New System.Windows.Forms.TextBox()
        Me.TextBox1_sql_用户名 = New System.Windows.Forms.TextBox()
        Me.TextBox1_sql_密码 = New System.Windows.Forms.TextBox()
        Me.TextBox1_sql_数据库 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1_sql_测试连接 = New System.Windows.Forms.Button()
        Me.Button1_sql_保存连接 = New System.Windows.Forms.Button()
        Me.Button1取消 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Dim 名称() As String = {"服务器IP：", "端口：", "用户名：", "密码：", "数据库："}
        Dim 框() As System.Windows.Forms.TextBox = {Me.TextBox1_sql_服务器IP, Me.TextBox1_sql_端口, Me.TextBox1_sql_用户名, Me.TextBox1_sql_密码, Me.TextBox1_sql_数据库}
        For i As Integer = 0 To 4
            Me.TableLayoutPanel1.Controls.Add(New System.Windows.Forms.Label With {.Text = 名称(i), .Dock = System.Windows.Forms.DockStyle.Fill, .TextAlign = System.Drawing.ContentAlignment.MiddleRight}, 0, i)
            框(i).Dock = System.Windows.Forms.DockStyle.Fill
            Me.TableLayoutPanel1.Controls.Add(框(i), 1, i)
        Next
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel1.RowCount = 6
        For i As Integer = 1 To 5
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Next
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TextBox1_sql_服务器IP.Name = "TextBox1_sql_服务器IP"
        Me.TextBox1_sql_端口.Name = "TextBox1_sql_端口"
        Me.TextBox1_sql_用户名.Name = "TextBox1_sql_用户名"
        Me.TextBox1_sql_密码.Name = "TextBox1_sql_密码"
        Me.TextBox1_sql_密码.PasswordChar = "*"c
        Me.TextBox1_sql_数据库.Name = "TextBox1_sql_数据库"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1_sql_测试连接)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1_sql_保存连接)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1取消)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(400, 40)
        Me.Button1_sql_测试连接.Name = "Button1_sql_测试连接"
        Me.Button1_sql_测试连接.Size = New System.Drawing.Size(110, 30)
        Me.Button1_sql_测试连接.Text = "测试SQL连接"
        Me.Button1_sql_保存连接.Name = "Button1_sql_保存连接"
        Me.Button1_sql_保存连接.Size = New System.Drawing.Size(110, 30)
        Me.Button1_sql_保存连接.Text = "保存SQL连接"
        Me.Button1取消.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1取消.Name = "Button1取消"
        Me.Button1取消.Size = New System.Drawing.Size(110, 30)
        Me.Button1取消.Text = "取消"
        '
        'Form2_SQLServer设置
        '
        Me.CancelButton = Me.Button1取消
        Me.ClientSize = New System.Drawing.Size(400, 230)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_SQLServer设置"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL Server 数据库设置"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>与 Form1_Load 所建的 Database.sqlcon 同一格式。</summary>
    Public Shared Function 连接字符串(ByVal 服务器 As String, ByVal 端口 As String, ByVal 用户 As String, ByVal 密码 As String, ByVal 数据库 As String) As String
        Return "Data Source=" + 服务器 + "," + 端口 + ";user id=" + 用户 + ";password=" + 密码 + ";Initial Catalog=" + 数据库 + ";packet size=8192"
    End Function

    Public Shared Function 测试连接(ByVal 服务器 As String, ByVal 端口 As String, ByVal 用户 As String, ByVal 密码 As String, ByVal 数据库 As String) As Boolean
        Return 测试连接(连接字符串(服务器, 端口, 用户, 密码, 数据库))
    End Function

    ''' <summary>试开一次连接（最多等 5 秒）；出错记入错误日志并返回 False。</summary>
    Public Shared Function 测试连接(ByVal 连接 As String) As Boolean
        Try
            Dim 串 As New SqlConnectionStringBuilder(连接) With {.ConnectTimeout = 5}
            Using cn As New SqlConnection(串.ConnectionString)
                cn.Open()
            End Using
            Return True
        Catch ex As Exception
            ErrorLogger.LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>写入 全局参数文件 [数据库]（Form1_Load 读的键）并改全局参数。</summary>
    Public Shared Sub 保存连接(ByVal 服务器 As String, ByVal 端口 As String, ByVal 用户 As String, ByVal 密码 As String, ByVal 数据库 As String)
        ErrorLogger.保存设置到数据库("数据库", "服务器地址", 服务器, 全局参数文件)
        ErrorLogger.保存设置到数据库("数据库", "服务器端口", 端口, 全局参数文件)
        ErrorLogger.保存设置到数据库("数据库", "用户ID", 用户, 全局参数文件)
        ErrorLogger.保存设置到数据库("数据库", "密码", 密码, 全局参数文件)
        ErrorLogger.保存设置到数据库("数据库", "数据库名", 数据库, 全局参数文件)
        服务器地址 = 服务器
        服务器端口 = 端口
        用户ID = 用户
        密码是 = 密码
        数据库名 = 数据库
    End Sub

    Private Sub Form2_SQLServer设置_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1_sql_服务器IP.Text = 服务器地址
        TextBox1_sql_端口.Text = 服务器端口
        TextBox1_sql_用户名.Text = 用户ID
        TextBox1_sql_密码.Text = 密码是
        TextBox1_sql_数据库.Text = 数据库名
    End Sub

    Private Sub Button1_sql_测试连接_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_sql_测试连接.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim 成功 As Boolean = 测试连接(TextBox1_sql_服务器IP.Text.Trim, TextBox1_sql_端口.Text.Trim, TextBox1_sql_用户名.Text.Trim, TextBox1_sql_密码.Text, TextBox1_sql_数据库.Text.Trim)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If 成功 Then
            MsgBox("数据库连接成功！", MsgBoxStyle.Information)
        Else
            MsgBox("数据库连接失败，请检查设置！", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Button1_sql_保存连接_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_sql_保存连接.Click
        Try
            保存连接(TextBox1_sql_服务器IP.Text.Trim, TextBox1_sql_端口.Text.Trim, TextBox1_sql_用户名.Text.Trim, TextBox1_sql_密码.Text, TextBox1_sql_数据库.Text.Trim)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
End Class
