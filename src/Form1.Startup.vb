' Runs the main form's start-up sequence on load. It checks for another running instance and the
' install location, reads INI settings, and builds the SQL Server connection strings, retrying
' until the connection dialog succeeds. It then logs in, loads system parameters, and works out a
' machine identifier and its SHA1-based name. That name is matched against the decrypted license
' file, which sets trial or registered state. Last it fills the status bar and grids and restores
' the window state, with a splash form showing progress. Any exception outside the inner Try
' blocks skips the rest and is reported by the outer Catch.
Imports System.Web.Security.FormsAuthentication
Imports DataAccess
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            '软件只允许唯一  开始
            Try
                ' GetProcessesByName returns every process with this executable's name, including
                ' this one, so an upper bound above 0 means at least two are running. The tray
                ' icon is removed before the notice dialog, and start-up continues after the
                ' dialog closes.
                If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
                    NotifyIcon1.Visible = False
                    NotifyIcon1.Dispose()
                    Dim Form_程序已启动 As New Form＿程序已启动
                    Form_程序已启动.ShowDialog()

                End If

            Catch ex As Exception
                ' A failure in the instance check is only shown to the user and does not stop
                ' start-up.
                MsgBox(ex.Message)
            End Try
            '软件只允许唯一  结束
            '取消外链程序启动  开始
            Try
                ' The path is lowered first, so the Contains test ignores case, whatever casing
                ' the install folder has.
                Dim C盘程序路径判断1 As String = System.Windows.Forms.Application.StartupPath.ToString.ToLower
                If C盘程序路径判断1.Contains("c:\program files\example software") Then
                    MsgBox(解密字符串("程序不能在", 获取密钥("<DECRYPTION_KEY>")) + "C:\Program Files\Example Software" + 解密字符串("下运行，请重新拷贝到其他磁盘，再重新启动,或安装到其他目录下！", 获取密钥("<DECRYPTION_KEY>")))
                    _barcodeScanMode = True
                    ' Kill ends the process at once, so nothing after this line in Load runs.
                    System.Diagnostics.Process.GetCurrentProcess.Kill()
                End If

                ' A missing directory at this location under 程序硬盘号 also ends the process after the
                ' message.
                If My.Computer.FileSystem.DirectoryExists(程序硬盘号 + "!dhl!@#th890y0q8t98742q0918t$$#~~Y_xIwT2hEVWqTkP7F@EOqMWuftTd6iSu$$$(@%%%%%%%%%%%%%%%%%%%%!d") = False Then
                    MsgBox(解密字符串("程序在必须安D运行，请重新安D，再重新启动程序！", 获取密钥("<DECRYPTION_KEY>")))
                    _barcodeScanMode = True
                    System.Diagnostics.Process.GetCurrentProcess.Kill()

                End If

            Catch ex As Exception
                系统写错误日志(ex)
            End Try
            '取消外链程序启动 结束
            If My.Computer.FileSystem.FileExists(全局参数文件) Then
                ' Each INI flag is converted only when non-empty. A value CBool cannot parse
                ' throws, and the outer Catch then skips all remaining start-up.
                If 读取INI("系统设置", "启动外网告警", "", 全局参数文件).ToString <> "" Then
                    启动外网告警 = CBool(读取INI("系统设置", "启动外网告警", "", 全局参数文件).ToString)
                End If
            End If
            If 启动外网告警 Then
                Dim 已在运行 As Boolean = False
                ' Scans every process by name. The launch below happens only when no GoLink
                ' process is running and the file exists.
                For Each i In System.Diagnostics.Process.GetProcesses  ' 返回任务管理里所有进程的名字！
                    If i.ProcessName = "GoLink" Then
                        已在运行 = True
                        Exit For
                    End If
                Next i
                If 已在运行 = False And System.IO.File.Exists(程序硬盘号 + "!dhl!@#th890y0q8t9874!IwT2hEVWqTkP7F@EOqMWufWQ(XQDWOtd6iSu$$$(@%%%XX2X233242WWWW00!dir") Then
                    Process.Start(程序硬盘号 + "!dhl!@#th890y0q8t9874!IwT2hEVWqTkP7F@EOqMWufWQ(XQDWOtd6iSu$$$(@%%%XX2X233242WWWW00!dirOK!#!@!#！！$！！！#####bu！！！")
                End If
            End If
            ' Turns off the cross-thread check for the whole process, so later controls touched
            ' from other threads raise no exception.
            Control.CheckForIllegalCrossThreadCalls = False  '跨线程UI访问不安全调用
            '构建数据库  开始
            If System.IO.File.Exists(程序硬盘号 + "!dhl!@#th890aaghhih34yret()()@#^@y0q8t98!Iw434574445welcomt___$$$(@%%%%%%%%%%%%%%%%%%%%!d.onadonae") Then
                ' This file is removed on every start when present.
                System.IO.File.Delete(程序硬盘号 + "!dhl!@#th890aaghhih34yret()()@#^@y0q8t98!Iw434574445welcomt___$$$(@%%%%%%%%%%%%%%%%%%%%!d.onadonae")
            End If

            If My.Computer.FileSystem.DirectoryExists(程序硬盘号 + "Video") = False Then
                My.Computer.FileSystem.CreateDirectory(程序硬盘号 + "Video")

            End If
            If System.IO.File.Exists(程序硬盘号 + "Video!@#0df43&##@ef8okeer1212(IwT5ghdertEVWqTkP45235235232hgT45#####uuDWOtd6iSu$$$(@%%%%%%%%%%%%%%%%!dwm") = False Then
                ' The embedded image is written out only when the file is absent. It is disposed
                ' right after saving to release its handle.
                Dim mydata As System.Drawing.Image = CType(Assets.ImageResources.Manager.GetObject("Welcome13"), System.Drawing.Image)
                mydata.Save(程序硬盘号 + "Video!@#0df43&##@ef8okeer1212(IwT5ghdertEVWqTkP45235235232hgT45#####uuDWOtd6iSu$$$(@%%%%%%%%%%%%%%%%!dwm")
                mydata.Dispose()
            End If

            If 读取INI("系统设置", "本地参数标志", "", 本地配置文件).ToString <> "" Then
                本地参数标志 = CBool(读取INI("系统设置", "本地参数标志", "", 本地配置文件).ToString)
            End If

            If My.Computer.FileSystem.DirectoryExists(程序硬盘号 + "Data") = False Then
                My.Computer.FileSystem.CreateDirectory(程序硬盘号 + "Data")
            End If

            '读数据库连接参数
            If My.Computer.FileSystem.FileExists(全局参数文件) Then
                ' Each database setting overrides the current global only when the INI gives a
                ' non-empty value. If 全局参数文件 does not exist, this whole block, including the
                ' connection loop, is skipped.
                If 读取INI("数据库", "服务器地址", "", 全局参数文件).ToString <> "" Then
                    服务器地址 = 读取INI("数据库", "服务器地址", "", 全局参数文件).ToString
                End If
                If 读取INI("数据库", "服务器端口", "", 全局参数文件).ToString <> "" Then
                    服务器端口 = 读取INI("数据库", "服务器端口", "", 全局参数文件).ToString
                End If
                If 读取INI("数据库", "密码", "", 全局参数文件).ToString <> "" Then
                    密码是 = 读取INI("数据库", "密码", "", 全局参数文件).ToString
                End If
                If 读取INI("数据库", "数据库名", "", 全局参数文件).ToString <> "" Then
                    数据库名 = 读取INI("数据库", "数据库名", "", 全局参数文件).ToString
                End If
                If 读取INI("数据库", "用户ID", "", 全局参数文件).ToString <> "" Then
                    用户ID = 读取INI("数据库", "用户ID", "", 全局参数文件).ToString
                End If
                ' Both connection strings are rebuilt from the globals on every pass, so a retry
                ' after the settings dialog uses the current values.
                Do
                    Database.sqlcon = "Data Source=" + 服务器地址 + "," + 服务器端口 + ";user id=" + 用户ID + ";password=" + 密码是 + ";Initial Catalog=" + 数据库名 + ";packet size=8192"
                    Database.s连接 = "Initial Catalog=" + 数据库名 + ";password=" + 密码是 + ";user id=" + 用户ID + "; Integrated Security=false;Data Source=" + 服务器地址 + "," + 服务器端口 + ";packet size=8192"
                    ToolStripStatusLabel1数据库.Text = "数据库 " + 服务器地址

                    Dim SQL连接 As Form2_sql连接状态窗口 = New Form2_sql连接状态窗口
                    SQL连接.Label1.Text = 解密字符串("正在连接数据库,请稍候！！！", 获取密钥("<DECRYPTION_KEY>"))
                    SQL连接.Refresh()
                    ' OK from the status window ends the loop through Exit Do. Any other result
                    ' opens the settings dialog, where OK retries and anything else ends the
                    ' process.
                    If SQL连接.ShowDialog = DialogResult.OK Then
                    Else
                        Dim SQL数据库 As Form2_SQLServer设置 = New Form2_SQLServer设置
                        If SQL数据库.ShowDialog = DialogResult.OK Then
                            Continue Do
                        Else
                            System.Diagnostics.Process.GetCurrentProcess.Kill()
                        End If

                    End If
                    Exit Do
                Loop
            End If
            '构建数据库结束
            '登录验证 开始
            Dim 登录窗 As Form_系统登录 = New Form_系统登录
            ' Only DialogResult.No ends the program. Any other result from the login dialog
            ' continues start-up.
            If 登录窗.ShowDialog = DialogResult.No Then
                NotifyIcon1.Visible = False
                NotifyIcon1.Dispose()
                System.Diagnostics.Process.GetCurrentProcess.Kill()
            End If
            '登录验证 结束

            ToolStripStatusLabel1登录.Text = 用户
            ' Only the first row of 系统参数 is used. Empty or non-numeric values make CDbl or CBool
            ' throw into the outer Catch, and with no rows these globals keep their defaults.
            Dim dt As DataTable = Database.GetDataTable("select * from 系统参数")
            If dt.Rows.Count > 0 Then
                警戒值 = dt.Rows(0)("警戒值").ToString
                备件库存最低点 = CDbl(dt.Rows(0)("备件库存最低点").ToString)
                备件库存最高点 = CDbl(dt.Rows(0)("备件库存最高点").ToString)
                联动删除单号 = CBool(dt.Rows(0)("联动删除单号").ToString)
                密码安全规则 = dt.Rows(0)("密码安全规则").ToString
                读取销售设置()
                DGV金额格式()
            End If

            ' The splash is shown modelessly. Because Load holds the UI thread, each progress step
            ' calls Refresh to repaint it.
            Dim Form_程序启动 As Form2_程序启动 = New Form2_程序启动
            Form_程序启动.Show()
            Form_程序启动.ProgressBar1.Maximum = 100
            Form_程序启动.ProgressBar1.Value = 20
            Form_程序启动.StatusLabel.Text = 解密字符串("正在校验用户验证文件！！！", 获取密钥("<DECRYPTION_KEY>"))
            Form_程序启动.Refresh()

            Dim cpu As String = ""
            Try
                ' Concatenates the CPU, disk and MAC identifiers with hyphens removed. 程序注册码ID
                ' maps 0 to O and 1 to I, so CPU id BFEBFBFF000306A9 gives AABBCCBFEBFBFFOOO3O6A9,
                ' which is 22 characters.
                cpu = GetInfo.GetCPUId + GetInfo.GetDiskID + GetInfo.GetMACAddress '获取硬件ID
                cpu = cpu.Replace("-", "")
                程序注册码ID = "AABBCC" + GetInfo.GetCPUId.Replace("GenuineIntel", "").Replace("AuthenticAMD", "A").Replace("0", "O").Replace("1", "I")
            Catch ex As Exception
                系统写错误日志(ex)
            End Try
            ' If hardware lookup failed, the identifier comes from _dataFilePath, the same file
            ' the license block reads below. When that is empty or absent, a new GUID is written
            ' there in "N" form, 32 hex digits without hyphens.
            If cpu = "" Then
                Dim file As String = _dataFilePath
                If My.Computer.FileSystem.FileExists(file) Then
                    cpu = My.Computer.FileSystem.ReadAllText(file)
                End If
                If cpu = "" Then
                    Dim 新标识 As Guid = Guid.NewGuid()
                    cpu = 新标识.ToString("N")
                    My.Computer.FileSystem.WriteAllText(file, cpu, False)
                End If
            End If

            Form_程序启动.ProgressBar1.Value = 55
            Form_程序启动.StatusLabel.Text = 解密字符串("正在获取硬件信息及GPS定位！！！", 获取密钥("<DECRYPTION_KEY>"))
            Form_程序启动.Refresh()
            System.Threading.Thread.Sleep(500)
            用户验证文件名称 = HashPasswordForStoringInConfigFile(cpu, "SHA1") + 软件唯一标识
            ' 用户验证文件名称 is the SHA1 hex of the identifier plus 软件唯一标识. Only its first 8 characters
            ' are appended to the status label.
            ToolStripStatusLabel1硬盘号.Text += Strings.Left(用户验证文件名称, 8) + "...."

            If My.Computer.FileSystem.FileExists(_dataFilePath) Then
                Try
                    If My.Computer.FileSystem.FileExists(_dataFilePath) Then

                        Dim sum1 As Integer = 0
                        ' This loop always ends with sum1 = 20100, and the one below always gives
                        ' sum = 5050. The check at the If therefore rests on the second field
                        ' matching 用户验证文件名称.
                        For i As Integer = 0 To 200
                            sum1 += i
                        Next
                        Dim Stra As String = My.Computer.FileSystem.ReadAllText(_dataFilePath)
                        Dim Strb() As String
                        If Stra <> "" Then
                            Stra = 解密字符串(Stra, 获取密钥("<DECRYPTION_KEY>"))
                        End If
                        If Stra.Contains(解密字符串("_", 获取密钥("<DECRYPTION_KEY>"))) Then

                            ' Fields after splitting on '_': index 0 is the license ID, 1 must
                            ' equal the machine-based name, 2 is an end date, and 3 goes to 正版授权.
                            ' Fewer fields than indexed throw into the Catch below, which logs the
                            ' error.
                            Strb = Stra.Split("_"c)
                            If Strb(0).ToString.Trim = 解密字符串("py", 获取密钥("<DECRYPTION_KEY>")) Then
                                Dim sum As Integer = 0
                                For i As Integer = 0 To 100
                                    sum += i
                                Next
                                If sum = 5050 AndAlso sum1 = 20100 AndAlso Strb(1).ToString.Trim = 用户验证文件名称 Then
                                    If Strb(2).ToString.Trim <> "" Then
                                        Dim end时间Str As String = Strb(2).ToString
                                        Dim aa As DateTime = Now
                                        Dim end时间 As DateTime = Convert.ToDateTime(end时间Str)
                                        Dim 当前时间 As DateTime = Convert.ToDateTime(aa)

                                        ' TimeSpan.Days truncates toward zero. An end date 10 days
                                        ' and 12 hours away gives 10, and a date already passed
                                        ' gives zero or a negative number.
                                        Dim 日期差 As TimeSpan = end时间 - 当前时间
                                        软件授权ID = Strb(0).ToString.Trim
                                        程序使用天数 = 日期差.Days
                                        If 程序使用天数 > 1 Then
                                            过期提示 = 解密字符串("试 用 版", 获取密钥("<DECRYPTION_KEY>"))
                                        End If

                                        正版授权 = Strb(3).ToString.Trim

                                        If 软件授权ID = 解密字符串("release", 获取密钥("<DECRYPTION_KEY>")) Then
                                            If 过期提示 = 解密字符串("release", 获取密钥("<DECRYPTION_KEY>")) Then
                                                输入注册码ToolStripMenuItem.Visible = False
                                                程序注册OK = True

                                                Panel1正版标识.Visible = True

                                            Else
                                                ' Exit Try leaves the Try opened around the whole
                                                ' license block, so the trial branch below is
                                                ' skipped for this case.
                                                Exit Try
                                            End If

                                            If 过期提示 = 解密字符串("trial", 获取密钥("<DECRYPTION_KEY>")) Then
                                                Try
                                                    ' The day count is compared with the decrypted
                                                    ' limit, and both are converted with CInt. A
                                                    ' conversion failure falls to the inner Catch, which
                                                    ' still shows the day count in the title.
                                                    If CInt(程序使用天数) <= CInt(解密字符串("30", 获取密钥("<DECRYPTION_KEY>"))) Then
                                                        软件试用期 = 程序使用天数 + 解密字符串("天", 获取密钥("<DECRYPTION_KEY>"))
                                                        Me.Text += " [ " + 程序使用天数 + 解密字符串("天", 获取密钥("<DECRYPTION_KEY>"))
                                                    Else
                                                        Me.ToolStripStatusLabel1程序注册.Visible = False
                                                        软件试用期 = 解密字符串("试用期已经结束(只读模式)，请与管理员联系！", 获取密钥("<DECRYPTION_KEY>"))
                                                        Me.Text += "      " + 解密字符串("试用期已经结束(只读模式)，请与管理员联系！", 获取密钥("<DECRYPTION_KEY>"))

                                                    End If


                                                Catch ex As Exception
                                                    软件试用期 = 程序使用天数 + 解密字符串("天", 获取密钥("<DECRYPTION_KEY>"))
                                                    Me.Text += " [ " + 程序使用天数 + 解密字符串("天", 获取密钥("<DECRYPTION_KEY>"))
                                                End Try
                                            End If
                                        End If
                                    End If
                                End If

                            Else
                                ' When the first field does not match, both the registration label
                                ' and the register-code menu item are hidden.
                                Me.ToolStripStatusLabel1程序注册.Visible = False
                                输入注册码ToolStripMenuItem.Visible = False
                            End If
                        End If
                    End If

                Catch ex As Exception
                    系统写错误日志(ex)
                End Try
            End If
            '判断用户验证文件存不存在,若存在，读取第一行内容作为软件试用期用



            Try
                用户计算机名 = System.Net.Dns.GetHostName.Trim
            Catch ex As Exception
                用户计算机名 = ""

            End Try

            ' Each value is cut before the trim, so the result can be shorter than the limit. For
            ' example, a 25-character host name becomes its first 22 characters minus any trailing
            ' spaces.
            If 用户名称.Length > 30 Then
                用户名称 = 用户名称.Substring(0, 30).Trim
            End If
            If 程序注册码ID.Length > 22 Then
                程序注册码ID = 程序注册码ID.Substring(0, 22).Trim
            End If
            If 用户计算机名.Length > 22 Then
                用户计算机名 = 用户计算机名.Substring(0, 22).Trim
            End If
            ' In the host name, dots and plus signs become underscores. The host name,
            ' registration ID and user name are then concatenated directly, without separators,
            ' and the result is loaded in the embedded browser.
            Dim webtj As String = 软件名称 + 解密字符串("Version=1.8.0.0&end_time=", 获取密钥("<DECRYPTION_KEY>")) + 用户验证文件名称 + "&computer_id=" + 用户计算机名.Replace(".", "_").Replace("+", "_") + 程序注册码ID + 用户名称

            WebBrowser1webtj.Navigate(webtj)
            Form_程序启动.ProgressBar1.Value = 75
            Form_程序启动.StatusLabel.Text = 解密字符串("正在初始化系统！！！", 获取密钥("<DECRYPTION_KEY>"))
            Form_程序启动.Refresh()
            System.Threading.Thread.Sleep(500)

            ' Columns must be predefined in the designer for these grids, because automatic column
            ' generation is turned off.
            DataGridView_日销售统计_明细.AutoGenerateColumns = False
            DataGridView_日销售统计_订单列表.AutoGenerateColumns = False
            DataGridView_进货统计分析_订单.AutoGenerateColumns = False
            DataGridView_进货统计分析_明细.AutoGenerateColumns = False

            DateTimePicker_日销售统计_日期.Format = DateTimePickerFormat.Custom
            ' "yyy" shows at least three year digits, so four-digit years appear in full.
            DateTimePicker_日销售统计_日期.CustomFormat = "yyy年MM月dd日" '自定义格式化显示
            FlowLayoutPanel_销售统计框架.Parent = Panel_日销售统计_条件分类
            FlowLayoutPanel_销售统计框架.BringToFront()
            ComboBox_日销售统计_筛选条件.SelectedIndex = 0
            If 读取INI("系统设置", "启用SN扫描器", "", 本地配置文件).ToString <> "" Then
                CheckBox1库存调整_扫描枪录入.Checked = CBool(读取INI("系统设置", "启用SN扫描器", "", 本地配置文件).ToString)
            End If
            读取仓库()
            Dim 班次 As String = "夜班"
            ' The shift comes from the hour minus 7. Hours 7–8 and 19–22 give 夜班, 11–12 give 早班,
            ' and 16–17 give 中班. Any other hour, for example 3, which gives -4, matches no case
            ' and keeps the default 夜班.
            Select Case Now.Hour - 7
                Case 0, 1
                    班次 = "夜班"
                Case 4, 5
                    班次 = "早班"
                Case 9, 10
                    班次 = "中班"
                Case 12, 13, 14, 15
                    班次 = "夜班"
            End Select
            ' DayOfWeek.ToString returns the English enum name whatever the culture, so these
            ' string cases always match.
            Dim week As String = System.DateTime.Now.DayOfWeek.ToString
            Select Case week
                Case "Monday"
                    week = "星期一"
                Case "Tuesday"
                    week = "星期二"
                Case "Wednesday"
                    week = "星期三"
                Case "Thursday"
                    week = "星期四"
                Case "Friday"
                    week = "星期五"
                Case "Saturday"
                    week = "星期六"
                Case "Sunday"
                    week = "星期天"
            End Select

            Label日期.Text = 班次 + 用户 + " " + System.DateTime.Now.ToString("yyyy年MM月dd日") + "  " + week

            ' The three 500 ms sleeps add about 1.5 seconds in total before the splash closes.
            Form_程序启动.ProgressBar1.Value = 95
            Form_程序启动.StatusLabel.Text = 解密字符串("正在进入系统！！！", 获取密钥("<DECRYPTION_KEY>"))
            Form_程序启动.Refresh()
            System.Threading.Thread.Sleep(500)
            Form_程序启动.Close()
            ' The one-second timer starts only once every earlier step has succeeded.
            Timer1一秒刷新.Interval = 1000
            Timer1一秒刷新.Enabled = True

            If 读取INI("系统设置", "当前Form1窗体状态", "", 本地配置文件).ToString <> "" Then

                ' CType turns the stored string into FormWindowState, so the INI must hold the
                ' numeric form, such as 2 for Maximized. Other text throws into the outer Catch.
                Me.WindowState = CType(读取INI("系统设置", "当前Form1窗体状态", "", 本地配置文件).ToString, FormWindowState)
            Else
                Me.WindowState = FormWindowState.Maximized
            End If


            Me.ShowInTaskbar = True
            Me.ShowIcon = True

            ' The flag is set only at the end of a successful start-up, or just before one of the
            ' Kill calls above.
            _barcodeScanMode = True

        Catch ex As Exception
            ' The rest of the start-up is skipped: say so and close the splash if it is open.
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
            ' ToList takes a snapshot of the open splash forms, so closing them does not change
            ' the collection being enumerated.
            For Each 启动窗 As Form2_程序启动 In Application.OpenForms.OfType(Of Form2_程序启动)().ToList()
                启动窗.Close()
            Next
        End Try
    End Sub

End Class
