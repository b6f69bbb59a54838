Imports System.IO
Imports System.Text

Namespace Global.AppGlobals

    ''' <summary>
    ''' 程序共用的日志、提示、权限、格式、路径、INI 读写和设置值。
    ''' </summary>
    Public NotInheritable Class ErrorLogger

        ' ---- 错误日志 ----
        Public Shared ReadOnly Property 错误日志文件 As String
            Get
                Return mirivo.程序硬盘号 & "错误日志.txt"
            End Get
        End Property

        Public Shared Sub LogError(ByVal ex As Exception)
            Try
                File.AppendAllText(错误日志文件, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & ex.ToString() & Environment.NewLine, Encoding.UTF8)
            Catch
            End Try
        End Sub

        Public Shared Sub ShowErrorBox(ByVal ex As Exception)
            LogError(ex)
            Try
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            Catch
            End Try
        End Sub

        ' ---- 提示并记入操作日志 ----
        Public Shared Sub ShowMessage(ByVal 标题 As String, ByVal 内容 As String, ByVal 成功 As Boolean)
            Try
                File.AppendAllText(mirivo.程序硬盘号 & "操作日志.txt", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & 当前用户名 & " " & 标题 & " " & 内容 & Environment.NewLine, Encoding.UTF8)
            Catch
            End Try
            MsgBox(内容, If(成功, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), 标题)
        End Sub

        ' ---- 隐藏字符串的替身：原样返回，不做任何解密或加密 ----
        Public Shared Function DecryptString(ByVal text As String, ByVal key As Object) As String
            Return text
        End Function
        Public Shared Function CombineCode(ByVal text As String, ByVal key As Object) As String
            Return DecryptString(text, key)
        End Function
        Public Shared Function EncryptString(ByVal text As String, ByVal key As Object) As String
            Return text
        End Function
        Public Shared Function GetKey(ByVal s As String) As String
            Return s
        End Function
        Public Shared Function B64Encrypt(ByVal s As String) As String
            Return GetKey(s)
        End Function

        ' ---- 网页 ----
        Public Shared Function GetWebPage(ByVal url As String) As String
            Using client As New System.Net.WebClient()
                client.Encoding = Encoding.UTF8
                Return client.DownloadString(url)
            End Using
        End Function

        ''' <summary>返回 source 中位于 startTag 与 endTag 之间的文字，找不到时返回空串。</summary>
        Public Shared Function ExtractValue(ByVal startTag As String, ByVal endTag As String, ByVal source As String) As String
            If String.IsNullOrEmpty(source) Then Return ""
            Dim i As Integer = source.IndexOf(startTag)
            If i < 0 Then Return ""
            i += startTag.Length
            Dim j As Integer = source.IndexOf(endTag, i)
            If j < 0 Then Return ""
            Return source.Substring(i, j - i)
        End Function

        ' ---- 联网授权状态（Form1.更新 读写） ----
        Public Shared _服务器地址, _机器识别码, _域名, _更新参数, _序列号, _会员号, _剩余天数, _注册状态, _附加信息, _试用标题 As String
        Public Shared _标题, _类别, _明文网址, _发送数据, _排序, _新格式数据, _升级, _建站, _建站1, _建站2, _建站3 As String
        Public Shared _多店, _多店1, _多店2, _多店3, _强制, _网盘链接 As String
        Public Shared _本地模式, _已注册 As Boolean
        ' _跳过更新 = 检测不自动升级（程序设置的 不自动检测最新版本）
        Public Shared Property _跳过更新 As Boolean
            Get
                Return 检测不自动升级
            End Get
            Set(value As Boolean)
                检测不自动升级 = value
            End Set
        End Property
        Public Shared ReadOnly Property _程序运行目录 As String
            Get
                Return mirivo.程序硬盘号
            End Get
        End Property
        Public Shared BarCodeUnlaw As Boolean
        Public Shared BarCodeFilse As String = ""
        Public Shared xSql As String = ""

        ' ---- 权限 ----
        Public Shared 权限控制 As String = ""
        Public Shared 无权限提示 As String = "对不起，您没有此项操作权限！"

        ' ---- 数字格式（读取销售设置 按系统参数的小数位设置） ----
        Public Shared NumberFormat As String = "0.00"

        ' ---- 路径 ----
        Public Shared ReadOnly Property AppDir As String
            Get
                Return System.Windows.Forms.Application.StartupPath
            End Get
        End Property
        Public Shared ReadOnly Property AppPath As String
            Get
                Return mirivo.程序硬盘号
            End Get
        End Property
        Public Shared ReadOnly Property TemplateFolder As String
            Get
                Return mirivo.程序硬盘号
            End Get
        End Property
        Public Shared ReadOnly Property ini_文件路径 As String
            Get
                Return mirivo.本地配置文件
            End Get
        End Property
        Public Shared ReadOnly Property 数据库_文件路径 As String
            Get
                Return mirivo.全局参数文件
            End Get
        End Property
        Public Shared 定位和选择文件窗口标题 As String = "请选择保存位置"

        ' ---- INI 读写（[节] 键=值） ----
        ''' <summary>写入 INI 文件；file 是文件夹时写入其中的本地配置文件。</summary>
        Public Shared Sub 保存设置到数据库(ByVal section As String, ByVal key As String, ByVal value As Object, ByVal file As String)
            If Directory.Exists(file) Then file = Path.Combine(file, "Data", Path.GetFileName(mirivo.本地配置文件))
            Dim lines As New List(Of String)
            If IO.File.Exists(file) Then lines.AddRange(IO.File.ReadAllLines(file, Encoding.UTF8))
            Dim text As String = key & "=" & CStr(value)
            Dim inSection As Boolean = False
            Dim sectionLine As Integer = -1
            For i As Integer = 0 To lines.Count - 1
                Dim t As String = lines(i).Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    If inSection Then Exit For
                    inSection = (t.Substring(1, t.Length - 2) = section)
                    If inSection Then sectionLine = i
                ElseIf inSection AndAlso t.Contains("=") AndAlso t.Substring(0, t.IndexOf("=")).Trim() = key Then
                    lines(i) = text
                    IO.File.WriteAllLines(file, lines, Encoding.UTF8)
                    Return
                End If
            Next
            If sectionLine < 0 Then
                lines.Add("[" & section & "]")
                lines.Add(text)
            Else
                Dim j As Integer = sectionLine + 1
                While j < lines.Count AndAlso Not lines(j).Trim().StartsWith("[")
                    j += 1
                End While
                While j > sectionLine + 1 AndAlso lines(j - 1).Trim() = ""
                    j -= 1
                End While
                lines.Insert(j, text)
            End If
            Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(file))
            If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
            IO.File.WriteAllLines(file, lines, Encoding.UTF8)
        End Sub

        ''' <summary>读取本机的设置（本地配置文件）；没有该键时返回 default。</summary>
        Public Shared Function 读取注册表(ByVal section As String, ByVal key As String, ByVal [default] As String, ByVal 用户 As String) As String
            Return mirivo.读取INI(section, key, [default], mirivo.本地配置文件)
        End Function

        ' ---- 设置值 ----
        Public Shared 允许负库存销货 As Boolean
        Public Shared 检测不自动升级, 使用自带数据库 As Boolean
        Public Shared 销售小数位数 As String = "2"
        ''' <summary>会员自动升级方式。</summary>
        Public Shared VIP升级方式 As String = ""
        ''' <summary>多少元积 1 分。</summary>
        Public Shared 金额转积分 As Double = 1
        ''' <summary>1 积分抵多少元。</summary>
        Public Shared 积分转金额 As Double = 0

        ' ---- 当前用户 ----
        Public Shared 当前用户名 As String = ""
        Public Shared 操作员编号 As Integer
        Public Shared 软件开发者 As String = ""
        ''' <summary>厂家密码无从得知：每次启动取一个无人知道的值，清空单据的口令因此始终不符。</summary>
        Public Shared ReadOnly AdminPassword As String = Guid.NewGuid().ToString("N")

        ' ---- 其它 ----
        ''' <summary>下拉框的一项：显示文字和对应的编号。</summary>
        Public Class ComboItem
            Private ReadOnly _text As String
            Private ReadOnly _value As String
            Public Sub New(ByVal text As String, ByVal value As String)
                _text = text
                _value = value
            End Sub
            Public ReadOnly Property Text As String
                Get
                    Return _text
                End Get
            End Property
            Public Function GetValue() As String
                Return _value
            End Function
            Public Overrides Function ToString() As String
                Return _text
            End Function
        End Class

        ''' <summary>
        ''' 把 table 中上级为 id 的类别逐级缩进加入 target。table 的列依次为：编号、名称、上级编号。
        ''' parentId 是 id 的上级；n 和 mode 不影响结果。
        ''' </summary>
        Public Shared Sub AddSubCategories(ByVal id As Integer, ByVal parentId As Integer, ByVal depth As Integer, ByVal table As DataTable, ByVal target As System.Windows.Forms.ComboBox, ByVal n As Integer, ByVal mode As String)
            For Each row As DataRow In table.Rows
                If row(2).ToString() = id.ToString() AndAlso row(0).ToString() <> id.ToString() Then
                    target.Items.Add(New ComboItem(New String(" "c, (depth + 1) * 2) & "└" & row(1).ToString(), row(0).ToString()))
                    AddSubCategories(CInt(row(0)), id, depth + 1, table, target, n, mode)
                End If
            Next
        End Sub

        ''' <summary>d 所在星期的星期一。</summary>
        Public Shared Function DateWeekMin(ByVal d As Date) As DateTime
            Return d.Date.AddDays(-((CInt(d.DayOfWeek) + 6) Mod 7))
        End Function

        ''' <summary>每个汉字取拼音首字母（大写），字母和数字照留，其它字符略去。</summary>
        Public Shared Function 获取汉语拼音首写(ByVal s As Object) As String
            Dim gb As Encoding = Encoding.GetEncoding(936)
            Dim 界 As Integer() = {&HB0A1, &HB0C5, &HB2C1, &HB4EE, &HB6EA, &HB7A2, &HB8C1, &HB9FE, &HBBF7, &HBFA6, &HC0AC, &HC2E8, &HC4C3, &HC5B6, &HC5BE, &HC6DA, &HC8BB, &HC8F6, &HCBFA, &HCDDA, &HCEF4, &HD1B9, &HD4D1, &HD7FA}
            Const 字母 As String = "ABCDEFGHJKLMNOPQRSTWXYZ"
            Dim sb As New StringBuilder()
            For Each c As Char In CStr(s)
                If c < ChrW(128) Then
                    If Char.IsLetterOrDigit(c) Then sb.Append(Char.ToUpper(c))
                    Continue For
                End If
                Dim b As Byte() = gb.GetBytes(c.ToString())
                If b.Length < 2 Then Continue For
                Dim code As Integer = b(0) * 256 + b(1)
                For i As Integer = 0 To 字母.Length - 1
                    If code >= 界(i) AndAlso code < 界(i + 1) Then
                        sb.Append(字母(i))
                        Exit For
                    End If
                Next
            Next
            Return sb.ToString()
        End Function

        Public Shared Function 去除首尾(ByVal s As String, ByVal sep As String) As String
            Return 去除末尾(If(s Is Nothing, "", s).TrimStart(sep.ToCharArray()), sep)
        End Function
        Public Shared Function 去除末尾(ByVal s As String, ByVal sep As String) As String
            Return If(s Is Nothing, "", s).TrimEnd(sep.ToCharArray())
        End Function
        ''' <summary>列表的分隔符：spec 的第一个字符（去除首尾/去除末尾 只去这个字符，不伤及末项）。</summary>
        Public Shared Function 解析字符(ByVal spec As String) As String
            Return Left(spec, 1)
        End Function
    End Class
End Namespace
