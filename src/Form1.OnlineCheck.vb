Imports System.IO
Imports AppGlobals
Imports Assets
Imports ProcessMemory

Partial Public Class Form1
    Inherits Form

    Public Sub 更新(ByVal htmlString As String)

        Try

            ErrorLogger._服务器地址 = ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(74832), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(74900)))

            Try

                If htmlString.Trim = "" Then
                    _currentUserName = ErrorLogger.GetWebPage(ErrorLogger._服务器地址 & ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(74920), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75012))) & ErrorLogger._机器识别码 & ProcessPatcher.LoadResourceString(75032) & ErrorLogger._域名.Replace(ProcessPatcher.LoadResourceString(75056), ProcessPatcher.LoadResourceString(75062)).Replace(ProcessPatcher.LoadResourceString(75068), ProcessPatcher.LoadResourceString(75074)) & ErrorLogger._更新参数 & ErrorLogger._序列号)
                Else
                    _currentUserName = htmlString
                End If

                If _currentUserName.Contains(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75080), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75132)))) = True Then

                Else
                    ErrorLogger._服务器地址 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(75152), ProcessPatcher.LoadResourceString(75168), ErrorLogger.GetWebPage(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75184), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75252)))))

                    Try
                        If ErrorLogger._本地模式 Then GoTo 读取授权
                    Catch ex As Exception
                        GoTo 读取授权
                    End Try

                    Try
                        If htmlString.Trim = "" Then
                            _currentUserName = ErrorLogger.GetWebPage(ErrorLogger._服务器地址 & ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75272), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75364))) & ErrorLogger._机器识别码 & ProcessPatcher.LoadResourceString(75384) & ErrorLogger._域名.Replace(ProcessPatcher.LoadResourceString(75408), ProcessPatcher.LoadResourceString(75414)).Replace(ProcessPatcher.LoadResourceString(75420), ProcessPatcher.LoadResourceString(75426)) & ErrorLogger._更新参数 & ErrorLogger._序列号)
                        Else
                            _currentUserName = htmlString
                        End If
                    Catch ex As Exception
                        ErrorLogger.LogError(ex)
                    End Try

                End If


                If _currentUserName.Trim = "" Or _currentUserName.Contains(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75432), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75484)))) = False Then
                Else

                    Try
                        If ErrorLogger._本地模式 Then GoTo 读取授权
                    Catch ex As Exception
                    End Try
                End If

读取授权:
                If ErrorLogger._本地模式 Then

                    Dim 硬盘未备份 As Boolean = False

                    硬盘未备份 = ("")

                End If

            Catch ex As Exception

                Do
                    If My.Computer.FileSystem.FileExists(_dataFilePath) = False Then

                        Dim 昨天 As String = DateTime.Now.AddDays(-1).ToString(ProcessPatcher.LoadResourceString(75504))

                        Dim 授权数据 As String = ErrorLogger._会员号.ToString & ProcessPatcher.LoadResourceString(75528) & ErrorLogger._机器识别码 & ProcessPatcher.LoadResourceString(75534) & 昨天 & ProcessPatcher.LoadResourceString(75540)

                        Dim 加密数据 As String = ErrorLogger.EncryptString(授权数据, ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75560)))

                        If 加密数据.Contains(ProcessPatcher.LoadResourceString(75580)) = True Then
                        Else
                            My.Computer.FileSystem.WriteAllText(_dataFilePath, 加密数据, False)
                            Continue Do
                        End If
                        Exit Do
                    End If

                    Dim 授权内容 As String = My.Computer.FileSystem.ReadAllText(_dataFilePath)
                    If 授权内容 <> "" Then
                        授权内容 = ErrorLogger.DecryptString(授权内容, ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75592)))
                    End If

                    If 授权内容.Contains(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75612), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75664)))) = True Then
                    Else
                        Exit Try
                    End If

                    Dim YH_list() As String = (授权内容.Split("_"c))

                    If YH_list(0).ToString.Trim <> ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75684), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75712))) Then
                        ErrorLogger._会员号 = YH_list(0).ToString.Trim
                        Exit Sub
                    End If

                    If YH_list(1).ToString.Trim = ErrorLogger._机器识别码 Then
                        If YH_list(2).ToString.Trim <> "" Then
                            Dim 到期日期 As String = YH_list(2).ToString
                            Dim 时间 As DateTime = Now()
                            Dim date_dq As DateTime = System.Convert.ToDateTime(到期日期)
                            Dim date_jt As DateTime = System.Convert.ToDateTime(时间)
                            Dim date_ts As New TimeSpan
                            date_ts = date_dq - date_jt

                            ErrorLogger._会员号 = YH_list(0).ToString.Trim
                            ErrorLogger._剩余天数 = CStr(date_ts.Days)

                            If CDbl(ErrorLogger._剩余天数) > 1 Then

                                ErrorLogger._注册状态 = ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75732), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75760)))
                            End If
                            ErrorLogger._附加信息 = YH_list(3).ToString.Trim

                            GoTo 检查注册
                        End If
                        Exit Do
                    End If

                    Dim 昨天2 As String = DateTime.Now.AddDays(-1).ToString(ProcessPatcher.LoadResourceString(75780))

                    Dim 授权数据2 As String = ErrorLogger._会员号.ToString & ProcessPatcher.LoadResourceString(75804) & ErrorLogger._机器识别码 & ProcessPatcher.LoadResourceString(75810) & 昨天2 & ProcessPatcher.LoadResourceString(75816)

                    Dim 加密数据2 As String = ErrorLogger.EncryptString(授权数据2, ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(75836)))

                    If 加密数据2.Contains(ProcessPatcher.LoadResourceString(75856)) Then Exit Do

                    My.Computer.FileSystem.WriteAllText(_dataFilePath, 加密数据2, False)
                Loop

            End Try

            If _currentUserName.Trim = "" Then
                MsgBox(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(75868), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(76112))), MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Try
            End If

            Me.WebBrowser1TJ.Navigate(ErrorLogger._服务器地址 & ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(76132), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(76224))) & Label版本.Text & ProcessPatcher.LoadResourceString(76244) & ErrorLogger._域名)

            If _currentUserName = "" Then Exit Try

            Dim 用户数 As Integer = 0

            For i As Integer = 0 To 100
                用户数 += i

            Next
            If _currentUserName.Contains(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(76268), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(76320)))) = False Or 用户数 <> CDbl(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(76340), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(76368)))) Then
                Me.Close()
            End If

            If 用户数 = 5050 Then
            Else
                Me.Close()
            End If


            Dim 版本 As String = ""

            版本 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76388), ProcessPatcher.LoadResourceString(76408), _currentUserName)

            Dim 公告 As String = ""

            Dim 说明 As String = ""

            Dim 备注 As String = ""

            公告 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76414), ProcessPatcher.LoadResourceString(76434), _currentUserName)

            说明 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76440), ProcessPatcher.LoadResourceString(76462), _currentUserName)

            备注 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76468), ProcessPatcher.LoadResourceString(76490), _currentUserName)

            Dim 软件名 As String = ""

            Dim 标题 As String = ""

            软件名 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76496), ProcessPatcher.LoadResourceString(76534), _currentUserName)

            标题 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76540), ProcessPatcher.LoadResourceString(76580), _currentUserName)

            Dim 链接 As String = ""

            Dim 到期 As String = ""

            链接 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76586), ProcessPatcher.LoadResourceString(76614), _currentUserName)

            到期 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76620), ProcessPatcher.LoadResourceString(76650), _currentUserName)


            ErrorLogger._标题 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76656), ProcessPatcher.LoadResourceString(76666), _currentUserName)

            ErrorLogger._会员号 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76682), ProcessPatcher.LoadResourceString(76704), _currentUserName)

            ErrorLogger._注册状态 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76720), ProcessPatcher.LoadResourceString(76742), _currentUserName)

            ErrorLogger._剩余天数 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76758), ProcessPatcher.LoadResourceString(76778), _currentUserName)

            ErrorLogger._类别 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76784), ProcessPatcher.LoadResourceString(76826), _currentUserName)

            ErrorLogger._明文网址 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76832), ProcessPatcher.LoadResourceString(76842), _currentUserName)

            ErrorLogger._发送数据 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76858), ProcessPatcher.LoadResourceString(76882), _currentUserName)

            ErrorLogger._排序 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76888), ProcessPatcher.LoadResourceString(76908), _currentUserName)

            ErrorLogger._新格式数据 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76914), ProcessPatcher.LoadResourceString(76938), _currentUserName)

            ErrorLogger._升级 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76944), ProcessPatcher.LoadResourceString(76964), _currentUserName)

            ErrorLogger._建站 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(76970), ProcessPatcher.LoadResourceString(76994), _currentUserName)

            ErrorLogger._建站1 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77000), ProcessPatcher.LoadResourceString(77020), _currentUserName)

            ErrorLogger._建站2 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77026), ProcessPatcher.LoadResourceString(77042), _currentUserName)

            ErrorLogger._建站3 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77048), ProcessPatcher.LoadResourceString(77072), _currentUserName)

            ErrorLogger._多店 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77088), ProcessPatcher.LoadResourceString(77110), _currentUserName)

            ErrorLogger._多店1 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77126), ProcessPatcher.LoadResourceString(77144), _currentUserName)

            ErrorLogger._多店2 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77160), ProcessPatcher.LoadResourceString(77190), _currentUserName)

            ErrorLogger._多店3 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77206), ProcessPatcher.LoadResourceString(77242), _currentUserName)

            ErrorLogger._附加信息 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77258), ProcessPatcher.LoadResourceString(77288), _currentUserName)

            ErrorLogger._强制 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77304), ProcessPatcher.LoadResourceString(77336), _currentUserName)

            Dim Str1 As String = System.DateTime.Now.AddDays(CDbl(ErrorLogger._剩余天数)).ToString(ProcessPatcher.LoadResourceString(77352))


            Dim YH As String = ErrorLogger._会员号.ToString & ProcessPatcher.LoadResourceString(77376) & ErrorLogger._机器识别码 & ProcessPatcher.LoadResourceString(77382) & Str1 & ProcessPatcher.LoadResourceString(77388) & ErrorLogger._附加信息.ToString & ProcessPatcher.LoadResourceString(77394)


            Dim 要加密数据 As String = ErrorLogger.EncryptString(YH, ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77408)))

            If 要加密数据.Contains(ProcessPatcher.LoadResourceString(77428)) = True Then
            Else
                My.Computer.FileSystem.WriteAllText(_dataFilePath, 要加密数据, False)
            End If

            ErrorLogger._网盘链接 = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77440), ProcessPatcher.LoadResourceString(77474), _currentUserName)

检查注册:
            If ErrorLogger._会员号 = ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77490), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77518))) Then

                If ErrorLogger._注册状态 = ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77538), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77566))) Then

                    输入注册码ToolStripMenuItem.Visible = False

                    ErrorLogger._已注册 = True

                    Panel1正版标识.Visible = True
                Else

                    输入注册码ToolStripMenuItem.Visible = True

                    Panel1正版标识.Visible = False
                End If

                If ErrorLogger._注册状态 = ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77586), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77614))) Then

                    Try

                        Me.Text = Me.Text.Replace(ErrorLogger._试用标题, "")


                        If CInt(ErrorLogger._剩余天数) <= CInt(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77634), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77662)))) Then

                            If Me.Text.Contains(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77682), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77710)))) = False Then

                                Me.Text = Me.Text & ProcessPatcher.LoadResourceString(77730) & ErrorLogger._剩余天数 & ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77738), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77766)))

                            End If

                        Else

                            Me.ToolStripStatusLabel1程序注册.Visible = False
                            If Me.Text.Contains(ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77786), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77838)))) = False Then

                                Me.Text = Me.Text & ProcessPatcher.LoadResourceString(77858) & ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77866), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77918)))

                            End If
                        End If

                    Catch ex As Exception

                        Me.Text = Me.Text & ProcessPatcher.LoadResourceString(77938) & ErrorLogger._剩余天数 & ErrorLogger.DecryptString(ProcessPatcher.LoadResourceString(77946), ErrorLogger.GetKey(ProcessPatcher.LoadResourceString(77974)))
                    End Try
                End If
            Else

                Me.ToolStripStatusLabel1硬盘号.Visible = False
                输入注册码ToolStripMenuItem.Visible = False
            End If

            Dim gg As String = ""
            gg = ErrorLogger.ExtractValue(ProcessPatcher.LoadResourceString(77994), ProcessPatcher.LoadResourceString(78018), _currentUserName)

            Dim Str As String = ""

            If File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78034)) Then

                软件名 = 软件名.Replace(ProcessPatcher.LoadResourceString(78066), ProcessPatcher.LoadResourceString(78096))
            End If
            If File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78112)) Then

                软件名 = 软件名.Replace(ProcessPatcher.LoadResourceString(78140), ProcessPatcher.LoadResourceString(78166))
            End If

            If File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78182)) Then

                软件名 = 软件名.Replace(ProcessPatcher.LoadResourceString(78210), ProcessPatcher.LoadResourceString(78236))
            End If
            If File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78252)) Or File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78278)) Then

                软件名 = 软件名.Replace(ProcessPatcher.LoadResourceString(78304), ProcessPatcher.LoadResourceString(78328))
            End If


            Try


                If My.Computer.FileSystem.FileExists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78344)) = False Then
                    My.Computer.FileSystem.WriteAllText(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78370), ProcessPatcher.LoadResourceString(78396), False, System.Text.Encoding.GetEncoding(ProcessPatcher.LoadResourceString(78528)))
                End If

                Dim myProcess As New Process

                myProcess.StartInfo.FileName = ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78544)

                myProcess.StartInfo.UseShellExecute = False

                myProcess.StartInfo.CreateNoWindow = True


                myProcess.Start()
            Catch ex As Exception

            End Try

            If ErrorLogger._强制 = ProcessPatcher.LoadResourceString(78570) Then
                ErrorLogger._跳过更新 = False
            End If

            If ErrorLogger._跳过更新 = False And 版本 <> Label版本.Text Then
                Dim fr As Form2_程序升级
                fr = New Form2_程序升级
                fr.GroupBox1.Text = ProcessPatcher.LoadResourceString(78582) & Label版本.Text & ProcessPatcher.LoadResourceString(78600) & 版本 & ProcessPatcher.LoadResourceString(78618)
                fr.TextBox1.Text = 公告.Replace(ProcessPatcher.LoadResourceString(78626), ProcessPatcher.LoadResourceString(78642)) & 说明.Replace(ProcessPatcher.LoadResourceString(78650), ProcessPatcher.LoadResourceString(78666)) & 备注.Replace(ProcessPatcher.LoadResourceString(78674), ProcessPatcher.LoadResourceString(78690))

                If ErrorLogger._网盘链接 = "" Then
                    fr.Button2转到网盘升级.Visible = False

                End If

                If ErrorLogger._强制 = ProcessPatcher.LoadResourceString(78698) Then
                    If File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78710)) = False Then
                        Dim fs As IO.FileStream
                        Dim bw As IO.BinaryWriter
                        Dim RM As System.Resources.ResourceManager = ImageResources.Manager
                        Dim by() As Byte
                        by = RM.GetObject(ProcessPatcher.LoadResourceString(78736))
                        fs = New IO.FileStream(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78752), IO.FileMode.OpenOrCreate)
                        bw = New IO.BinaryWriter(fs)
                        bw.Write(by)
                        fs.Close()

                    End If


                    fr.Button1暂时不升级继续使用.Visible = False
                End If
                Dim fg As DialogResult = fr.ShowDialog()

                If fg = Windows.Forms.DialogResult.OK Then

                    If fr.暂时升级 = False Then
                        Dim yy As String
                        yy = ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78778)


                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78804), ProcessPatcher.LoadResourceString(78820), 公告, yy)

                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78828), ProcessPatcher.LoadResourceString(78844), 说明, yy)

                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78854), ProcessPatcher.LoadResourceString(78870), 备注, yy)

                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78880), ProcessPatcher.LoadResourceString(78896), 标题, yy)

                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78910), ProcessPatcher.LoadResourceString(78926), 软件名, yy)

                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78938), ProcessPatcher.LoadResourceString(78954), 链接, yy)

                        ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(78964), ProcessPatcher.LoadResourceString(78980), 到期, yy)

                        Process.Start(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(78992))
                        Me.Close()
                    End If

                Else


                    Me.NotifyIcon1.Visible = False
                    Me.NotifyIcon1.Dispose()
                    Process.GetCurrentProcess.Kill()

                End If
            Else
                If File.Exists(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(79018)) Then
                    File.Delete(ErrorLogger._程序运行目录 & ProcessPatcher.LoadResourceString(79044))
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
        _currentUserName = ""
    End Sub

End Class
