Imports AppGlobals

''' <summary>启动时的对话框：登录、连接数据库、SQL Server 设置。</summary>
Public Class StartupTests

    Private Shared Sub 登录(ByVal 窗 As Form, ByVal 用户名 As String, ByVal 密码 As String)
        窗.Show()
        控件(窗, "TextBox1用户名").Text = 用户名
        控件(窗, "TextBox1密码").Text = 密码
        CType(控件(窗, "Button1登录"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub 主窗口建出每个中文名控件且表格列名与字段名相同()
        Using f As New mirivo.Form1()
            Dim 中文 As Func(Of String, Boolean) = Function(n) n.Any(Function(c) AscW(c) > 127)
            For Each p In GetType(mirivo.Form1).GetProperties(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                If Not GetType(System.ComponentModel.Component).IsAssignableFrom(p.PropertyType) OrElse Not 中文(p.Name) Then Continue For
                Dim v As Object = p.GetValue(f)
                Assert.True(v IsNot Nothing, p.Name)
                If TypeOf v Is DataGridViewColumn Then
                    Assert.Equal(p.Name, v.Name)
                    Assert.NotNull(v.DataGridView)
                End If
            Next
            Assert.Equal(7, CType(控件(f, "TabControl1"), TabControl).TabPages.Count)
            Assert.True(f.KeyPreview)
        End Using
    End Sub

    <Fact>
    Public Sub 管理员登录成功后返回OK并设当前用户和权限()
        安装到临时目录()
        Using f As New Form_系统登录()
            登录(f, "admin", "admin888")
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("admin", ErrorLogger.当前用户名)
            Assert.True(ErrorLogger.操作员编号 > 0)
            Assert.Contains("程序设置", ErrorLogger.权限控制)
        End Using
    End Sub

    <Fact>
    Public Sub 密码错误时提示并留在登录窗口关闭后返回No()
        安装到临时目录()
        ErrorLogger.当前用户名 = ""
        Using f As New Form_系统登录(), 应答 As New 弹窗应答()
            登录(f, "admin", "错误的密码")
            Assert.Equal(DialogResult.None, f.DialogResult)
            Assert.Single(应答.已关闭)
            Assert.Equal("", ErrorLogger.当前用户名)
            f.Close()
            Assert.Equal(DialogResult.No, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub 连接状态窗口连上数据库时返回OK()
        安装到临时目录()
        Using f As New Form2_sql连接状态窗口()
            Assert.Equal(DialogResult.OK, f.ShowDialog())
        End Using
    End Sub

    <Fact>
    Public Sub 连接状态窗口连不上数据库时返回Cancel()
        安装到临时目录()
        DataAccess.Database.sqlcon = Form2_SQLServer设置.连接字符串("127.0.0.1", "1", "sa", "", "mirivo")
        Try
            Using f As New Form2_sql连接状态窗口()
                Assert.Equal(DialogResult.Cancel, f.ShowDialog())
            End Using
        Finally
            连接测试库()
        End Try
    End Sub

    <Fact>
    Public Sub SQL设置保存后写入全局参数文件和全局参数()
        安装到临时目录()
        Try
            Using f As New Form2_SQLServer设置(), 应答 As New 弹窗应答(
                Function(窗)
                    If Not TypeOf 窗 Is Form2_SQLServer设置 Then Return False
                    控件(窗, "TextBox1_sql_服务器IP").Text = "localhost"
                    CType(控件(窗, "Button1_sql_保存连接"), Button).PerformClick()
                    Return True
                End Function)
                Assert.Equal(DialogResult.OK, f.ShowDialog())
            End Using
            Assert.Equal("localhost", mirivo.服务器地址)
            Assert.Equal("localhost", mirivo.读取INI("数据库", "服务器地址", "", mirivo.全局参数文件))
            Assert.Equal(mirivo.服务器端口, mirivo.读取INI("数据库", "服务器端口", "", mirivo.全局参数文件))
            Assert.Equal(mirivo.数据库名, mirivo.读取INI("数据库", "数据库名", "", mirivo.全局参数文件))
        Finally
            连接测试库()
        End Try
    End Sub
End Class
