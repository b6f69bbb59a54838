Imports AppGlobals

''' <summary>工具栏、状态栏和 关于软件 菜单中其余的处理：程序设置、员工中心、切换用户、注册、关于、网址；联网检查的启动。</summary>
Partial Public Class Form1

    Private Sub OpenProgramSettings(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1程序设置.Click
        打开程序设置("程序设置", ToolStripButton1程序设置, "")
    End Sub

    Private Sub OpenStaffCenter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1员工中心.Click
        打开程序设置("员工中心", ToolStripButton1员工中心, "员工角色及权限")
    End Sub

    ''' <summary>权限许可时打开程序设置（转到 页 所名的页）；关闭后按保存的小数位数重设数字格式。</summary>
    Private Sub 打开程序设置(ByVal 权限 As String, ByVal 按钮 As ToolStripButton, ByVal 页 As String)
        Try
            If Not ErrorLogger.权限控制.Contains(权限) Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            改变导航菜单背景(按钮)
            Dim f As New Form2_程序设置
            f.跳转选项 = 页
            f.ShowDialog()
            ErrorLogger.NumberFormat = If(CInt(ErrorLogger.销售小数位数) > 0, "0." & New String("0"c, CInt(ErrorLogger.销售小数位数)), "0")
            DGV金额格式()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub OpenDropDownMenu(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripSplitButton1其它事务.Click, ToolStripSplitButton1基础信息.Click, ToolStripSplitButton1关于软件.Click
        改变导航菜单背景(CType(sender, ToolStripDropDownButton))
        CType(sender, ToolStripDropDownButton).ShowDropDown()
    End Sub

    Private Sub ShowAbout(ByVal sender As Object, ByVal e As EventArgs) Handles 关于系统ToolStripMenuItem.Click
        Dim 公司 As String = ""
        Dim dt As DataTable = DataAccess.Database.参数查询("select 公司名称 from 公司资料")
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then 公司 = dt.Rows(0)("公司名称").ToString
        MsgBox("版本：" & Label版本.Text & vbCrLf & "公司：" & 公司, MsgBoxStyle.Information, "关于系统")
    End Sub

    ''' <summary>切换用户：再次登录；成功时状态栏显示新用户（登录窗口已换上其权限）。</summary>
    Private Sub SwitchUser(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel1登录.Click
        Using f As New Form_系统登录
            If f.ShowDialog() = DialogResult.OK Then ToolStripStatusLabel1登录.Text = 用户
        End Using
    End Sub

    ''' <summary>显示完整的机器码，可选中复制。</summary>
    Private Sub ShowMachineCode(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel1硬盘号.Click
        InputBox("本机机器码（可复制后发给软件供应商）：", "硬盘号", 用户验证文件名称)
    End Sub

    Private Sub OpenRegistration(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel1程序注册.Click, 输入注册码ToolStripMenuItem.Click
        Using f As New Form2_程序注册
            f.ShowDialog()
        End Using
    End Sub

    ''' <summary>软件供应商的网址只有联网检查（更新）才取得；没有时说明。</summary>
    Private Sub OpenMakerWebsite(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel1官网.Click, ToolStripStatusLabel1联系我们.Click, ToolStripStatusLabel1使用教程.Click,
            好用快递单打印软件ToolStripMenuItem.Click, 恒源发货单打印软件ToolStripMenuItem.Click, 简用仓库管理软件ToolStripMenuItem.Click, 安卓电脑条码扫描器ToolStripMenuItem.Click
        If String.IsNullOrEmpty(ErrorLogger._明文网址) Then
            MsgBox("尚未取得软件供应商的网址（联网检查未完成）。", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            Process.Start(ErrorLogger._明文网址)
        Catch ex As Exception
            ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    ''' <summary>启动时打开的统计页载入后，以其内容做联网授权和升级检查。</summary>
    Private Sub WebBrowser1webtj_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1webtj.DocumentCompleted
        Dim 内容 As String = ""
        Try
            内容 = WebBrowser1webtj.DocumentText
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
        更新(内容)
    End Sub
End Class
