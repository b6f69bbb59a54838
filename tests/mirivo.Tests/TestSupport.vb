Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>测试共用：自己的安装目录、测试数据库连接、自动应答弹出的对话框。</summary>
Public Module TestSupport
    ''' <summary>Form1.Startup.vb 检查的安装标记文件夹（安装程序建立它）。</summary>
    Public Const 安装标记 As String = "!dhl!@#th890y0q8t98742q0918t$$#~~Y_xIwT2hEVWqTkP7F@EOqMWuftTd6iSu$$$(@%%%%%%%%%%%%%%%%%%%%!d"

    ''' <summary>
    ''' 像安装程序那样在一个新的临时文件夹里建立程序目录（含安装标记和 Data 文件夹），
    ''' 把程序硬盘号指向它，并把数据库连接指向测试用的 SQL Server 替身。
    ''' </summary>
    Public Function 安装到临时目录() As String
        Dim 目录 As String = Path.Combine(Path.GetTempPath(), "mirivo-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(目录, 安装标记))
        Directory.CreateDirectory(Path.Combine(目录, "Data"))
        mirivo.程序硬盘号 = 目录 & Path.DirectorySeparatorChar
        连接测试库()
        Return 目录
    End Function

    ''' <summary>连接 .ci/run 启动的 SQL Server 替身（端口取环境变量 MIRIVO_SQL_PORT，默认 1433）。</summary>
    Public Sub 连接测试库()
        mirivo.服务器地址 = "127.0.0.1"
        mirivo.服务器端口 = If(Environment.GetEnvironmentVariable("MIRIVO_SQL_PORT"), "1433")
        DataAccess.Database.sqlcon = "Data Source=" + mirivo.服务器地址 + "," + mirivo.服务器端口 + ";user id=" + mirivo.用户ID + ";password=" + mirivo.密码是 + ";Initial Catalog=" + mirivo.数据库名 + ";packet size=8192"
        DataAccess.Database.s连接 = DataAccess.Database.sqlcon
    End Sub

    ''' <summary>调用窗体的（私有）方法，例如事件处理程序。</summary>
    Public Sub 调用(ByVal 窗 As Object, ByVal 名称 As String, ParamArray ByVal 参数() As Object)
        窗.GetType().GetMethod(名称, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(窗, 参数)
    End Sub

    ''' <summary>按名字找窗体上的控件（含子容器）。</summary>
    Public Function 控件(ByVal 窗 As Control, ByVal 名称 As String) As Object
        Return 窗.Controls.Find(名称, True)(0)
    End Function

    ''' <summary>执行带参数的插入语句，返回新行的编号。</summary>
    Public Function 新编号(ByVal sql As String, ByVal ParamArray 值() As Object) As Integer
        Return CInt(DataAccess.Database.参数查询(sql & "; select SCOPE_IDENTITY()", 值).Rows(0)(0))
    End Function

    ''' <summary>一个测试里唯一的名字，避免与别的测试的数据相撞。</summary>
    Public Function 唯一名(ByVal 前缀 As String) As String
        Return 前缀 & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function
End Module

''' <summary>
''' 在 Using 块内，每 100 毫秒查看一次打开的模态窗体（包括 MsgBox）：
''' 交给 应答（返回 True 表示已处理），否则记下标题后以 Cancel 关闭。
''' 模态窗体自己运行消息循环，所以计时器在 ShowDialog/MsgBox 期间也会触发。
''' </summary>
Public Class 弹窗应答
    Implements IDisposable

    Public ReadOnly 已关闭 As New List(Of String)
    Private ReadOnly _应答 As Func(Of Form, Boolean)
    Private ReadOnly _计时器 As New Timer With {.Interval = 100}

    Public Sub New(Optional ByVal 应答 As Func(Of Form, Boolean) = Nothing)
        _应答 = 应答
        AddHandler _计时器.Tick, AddressOf 查看
        _计时器.Start()
    End Sub

    Private Sub 查看(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            已关闭.Add(f.GetType().Name & ":" & f.Text)
            If _应答 IsNot Nothing AndAlso _应答(f) Then Continue For
            f.DialogResult = DialogResult.Cancel
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _计时器.Stop()
        _计时器.Dispose()
    End Sub
End Class
