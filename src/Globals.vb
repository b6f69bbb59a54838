Imports System.IO
Imports System.Text

''' <summary>程序各处直接使用的全局参数：路径、INI 读取、数据库连接参数、当前用户、系统参数和授权状态。</summary>
Public Module 全局变量
    ''' <summary>程序所在文件夹，末尾带分隔符。</summary>
    Public 程序硬盘号 As String = System.Windows.Forms.Application.StartupPath & Path.DirectorySeparatorChar

    Public ReadOnly Property 全局参数文件 As String
        Get
            Return 程序硬盘号 & "Data" & Path.DirectorySeparatorChar & "全局参数.ini"
        End Get
    End Property

    Public ReadOnly Property 本地配置文件 As String
        Get
            Return 程序硬盘号 & "Data" & Path.DirectorySeparatorChar & "本地配置.ini"
        End Get
    End Property

    ' 数据库连接参数（全局参数文件 [数据库]）
    Public 服务器地址 As String = "127.0.0.1"
    Public 服务器端口 As String = "1433"
    Public 用户ID As String = "sa"
    Public 密码是 As String = ""
    Public 数据库名 As String = "mirivo"

    Public 启动外网告警, 本地参数标志 As Boolean

    ' 当前用户
    Public 用户 As String = ""
    Public 用户名称 As String = ""
    Public 用户计算机名 As String = Environment.MachineName

    ' 系统参数
    Public 警戒值 As String = ""
    Public 备件库存最低点, 备件库存最高点 As Double
    Public 联动删除单号 As Boolean
    Public 密码安全规则 As String = ""

    ' 授权与机器识别
    Public 程序注册码ID As String = ""
    Public 用户验证文件名称 As String = ""
    Public 软件唯一标识 As String = ""
    Public 软件授权ID As String = ""
    Public 程序使用天数 As String = ""
    Public 过期提示 As String = ""
    Public 正版授权 As String = ""
    Public 程序注册OK As Boolean
    Public 软件试用期 As String = ""
    Public 软件名称 As String = ""

    ''' <summary>读 INI 文件 [section] key=value；文件或键不存在时返回 default。</summary>
    Public Function 读取INI(ByVal section As String, ByVal key As String, ByVal [default] As String, ByVal file As String) As String
        If Not IO.File.Exists(file) Then Return [default]
        Dim inSection As Boolean = False
        For Each line As String In IO.File.ReadAllLines(file, Encoding.UTF8)
            Dim t As String = line.Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                inSection = (t.Substring(1, t.Length - 2) = section)
            ElseIf inSection AndAlso t.Contains("=") AndAlso t.Substring(0, t.IndexOf("=")).Trim() = key Then
                Return t.Substring(t.IndexOf("=") + 1).Trim()
            End If
        Next
        Return [default]
    End Function

    Public Function 解密字符串(ByVal s As String, ByVal key As Object) As String
        Return AppGlobals.ErrorLogger.DecryptString(s, key)
    End Function

    Public Function 获取密钥(ByVal s As String) As String
        Return AppGlobals.ErrorLogger.GetKey(s)
    End Function

    Public Sub 系统写错误日志(ByVal ex As Exception)
        AppGlobals.ErrorLogger.LogError(ex)
    End Sub
End Module
