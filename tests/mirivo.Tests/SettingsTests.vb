Imports AppGlobals

''' <summary>程序设置、员工中心、切换用户、注册、关于和网址。</summary>
Public Class SettingsTests
    Private Shared Sub 点(ByVal 窗 As Form, ByVal 名称 As String)
        CType(控件(窗, 名称), Button).PerformClick()
    End Sub

    Private Shared Function 项(ByVal f As Form1, ByVal 名称 As String) As ToolStripItem
        Return f.Controls.Find("ToolStrip1菜单", True).Cast(Of ToolStrip).Concat(f.Controls.Find("StatusStrip1", True).Cast(Of ToolStrip)) _
            .SelectMany(Function(t) t.Items.Cast(Of ToolStripItem).Concat(t.Items.OfType(Of ToolStripDropDownItem).SelectMany(Function(d) d.DropDownItems.Cast(Of ToolStripItem)))) _
            .First(Function(i) i.Name = 名称)
    End Function

    ''' <summary>
    ''' 在主窗口点一项。类型名为 目标 的窗口交给 操作 一次后关闭；其它对话框交给 其它（未处理时以 Cancel 关闭）。
    ''' </summary>
    Private Shared Function 点项(ByVal f As Form1, ByVal 名称 As String, ByVal 目标 As String, ByVal 操作 As Action(Of Form), Optional ByVal 其它 As Func(Of Form, Boolean) = Nothing) As 弹窗应答
        Dim 已操作 As Boolean = False
        Dim 记录 As New 弹窗应答(
            Function(窗)
                If 窗.GetType().Name <> 目标 Then
                    If 其它 Is Nothing OrElse Not 其它(窗) Then 窗.DialogResult = DialogResult.Cancel
                ElseIf Not 已操作 Then
                    已操作 = True
                    窗.BeginInvoke(Sub()
                                      操作(窗)
                                      If 窗.Visible AndAlso 窗.DialogResult = DialogResult.None Then 窗.DialogResult = DialogResult.Cancel
                                  End Sub)
                End If
                Return True
            End Function)
        项(f, 名称).PerformClick()
        记录.Dispose()
        Return 记录
    End Function

    Private Shared Function 框(ByVal 窗 As Form, ByVal 名称 As String) As String
        Dim c As Control = 控件(窗, 名称)
        Return If(TypeOf c Is CheckBox, CType(c, CheckBox).Checked.ToString, c.Text)
    End Function

    Private Shared Function 页(ByVal 窗 As Form) As TabControl
        Return CType(控件(窗, "TabControl1"), TabControl)
    End Function

    <Fact>
    Public Sub 程序设置显示所存的销售设置保存后再打开仍显示且改变数字格式()
        安装到临时目录()
        Dim 原权限 As String = ErrorLogger.权限控制
        ErrorLogger.权限控制 = "程序设置"
        Using f As New Form1()
            f.读取销售设置()
            Try
                Dim 所显示 As String = ""
                点项(f, "ToolStripButton1程序设置", "Form2_程序设置",
                    Sub(窗)
                        所显示 = 框(窗, "CheckBox销售设置_允许负库存销售") & "|" & 框(窗, "TextBox销售设置_小数位数") & "|" & 框(窗, "TextBox金额转积分")
                        CType(控件(窗, "CheckBox销售设置_允许负库存销售"), CheckBox).Checked = True
                        控件(窗, "TextBox销售设置_小数位数").Text = "3"
                        控件(窗, "TextBox金额转积分").Text = "500"
                        控件(窗, "TextBox积分转金额").Text = "200"
                        点(窗, "Button_常规设置_确定保存")
                    End Sub)
                Assert.Equal("False|2|1000", 所显示)
                Assert.True(ErrorLogger.允许负库存销货)
                Assert.Equal("0.000", ErrorLogger.NumberFormat)
                Assert.Equal(200.0, ErrorLogger.积分转金额)
                点项(f, "ToolStripButton1程序设置", "Form2_程序设置",
                    Sub(窗) 所显示 = 框(窗, "CheckBox销售设置_允许负库存销售") & "|" & 框(窗, "TextBox销售设置_小数位数") & "|" & 框(窗, "TextBox金额转积分"))
                Assert.Equal("True|3|500", 所显示)
            Finally
                f.读取销售设置()
                ErrorLogger.权限控制 = 原权限
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub 员工中心打开角色页而无程序设置权限时被拒()
        安装到临时目录()
        Dim 原权限 As String = ErrorLogger.权限控制
        ErrorLogger.权限控制 = "员工中心"
        Try
            Using f As New Form1()
                Dim 所在页 As String = ""
                点项(f, "ToolStripButton1员工中心", "Form2_程序设置", Sub(窗) 所在页 = 页(窗).SelectedTab.Name)
                Assert.Equal("TabPage1员工角色及权限", 所在页)
                Dim 应答 = 点项(f, "ToolStripButton1程序设置", "Form2_程序设置", Sub(窗) 所在页 = "")
                Assert.Equal("TabPage1员工角色及权限", 所在页)
                Assert.Single(应答.已关闭)
            End Using
        Finally
            ErrorLogger.权限控制 = 原权限
        End Try
    End Sub

    <Fact>
    Public Sub SQL页测试连接后列出数据库并保存到全局参数文件()
        安装到临时目录()
        Dim 原权限 As String = ErrorLogger.权限控制
        ErrorLogger.权限控制 = "程序设置"
        Dim 端口 As String = 服务器端口
        Dim 坏端口可存 As Boolean = True, 可存 As Boolean = False, 库 As New List(Of String)
        Try
            Using f As New Form1()
                点项(f, "ToolStripButton1程序设置", "Form2_程序设置",
                    Sub(窗)
                        页(窗).SelectedIndex = 1
                        控件(窗, "TextBox1_sql_端口").Text = "1"
                        点(窗, "Button1_sql_测试连接")
                        坏端口可存 = 控件(窗, "Button1_sql_保存连接").Enabled
                        控件(窗, "TextBox1_sql_端口").Text = 端口
                        点(窗, "Button1_sql_测试连接")
                        可存 = 控件(窗, "Button1_sql_保存连接").Enabled
                        库.AddRange(CType(控件(窗, "ComboBox1_sql_数据库"), ComboBox).Items.Cast(Of Object).Select(Function(i) i.ToString))
                        控件(窗, "TextBox1_sql_服务器IP").Text = "localhost"
                        点(窗, "Button1_sql_保存连接")
                    End Sub)
            End Using
            Assert.False(坏端口可存)
            Assert.True(可存)
            Assert.NotEmpty(库)
            Assert.Equal("localhost", 服务器地址)
            Assert.Equal("localhost", 读取INI("数据库", "服务器地址", "", 全局参数文件))
            Assert.Equal(端口, 读取INI("数据库", "服务器端口", "", 全局参数文件))
        Finally
            服务器地址 = "127.0.0.1"
            ErrorLogger.权限控制 = 原权限
        End Try
    End Sub

    <Fact>
    Public Sub 修改采购进货编码前缀后新采购单号用新前缀()
        安装到临时目录()
        Dim 原权限 As String = ErrorLogger.权限控制
        ErrorLogger.权限控制 = "程序设置"
        Try
            Using f As New Form1()
                点项(f, "ToolStripButton1程序设置", "Form2_程序设置",
                    Sub(窗)
                        页(窗).SelectedIndex = 2
                        Dim 表 As DataGridView = CType(控件(窗, "DataGridView1单据订单编码"), DataGridView)
                        Dim 行 As Integer = 表.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString = "采购进货").Index
                        调用(表, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 行))
                        控件(窗, "TextBox1单据订单编码_单据前缀").Text = "QA"
                        控件(窗, "TextBox1单据订单编码_编码长度").Text = "4"
                        点(窗, "Button1单据订单编码_确定修改")
                    End Sub)
                f.生成采购进货单号()
                Assert.Matches("^QA\d{4}$", f.Controls.Find("TextBox1采购进货_单据编号", True)(0).Text)
            End Using
        Finally
            DataAccess.Database.参数查询("update 单据订单编码 set 编码前缀='CG', 编码长度=6 where 单据类型=@p0", "采购进货")
            ErrorLogger.权限控制 = 原权限
        End Try
    End Sub

    <Fact>
    Public Sub 切换用户后只能进入其角色的三项()
        安装到临时目录()
        Dim 名 As String = 唯一名("员")
        DataAccess.Database.参数查询("insert into 角色 (角色名称, 权限) values (@p0, '前台销售,公司资料,程序设置')", 名)
        DataAccess.Database.参数查询("insert into tUser (用户名, 密码, full_name, 角色ID) select @p0, '1', @p0, max(角色ID) from 角色", 名)
        Dim 原权限 As String = ErrorLogger.权限控制, 原用户 As String = 用户
        Try
            Using f As New Form1()
                点项(f, "ToolStripStatusLabel1登录", "Form_系统登录",
                    Sub(窗)
                        控件(窗, "TextBox1用户名").Text = 名
                        控件(窗, "TextBox1密码").Text = "1"
                        点(窗, "Button1登录")
                    End Sub)
                Assert.Equal(名, 项(f, "ToolStripStatusLabel1登录").Text)
                Assert.Equal("前台销售,公司资料,程序设置", ErrorLogger.权限控制)
                Dim 已开 As Boolean = False
                点项(f, "ToolStripButton1程序设置", "Form2_程序设置", Sub(窗) 已开 = True)
                Assert.True(已开)
                For Each 拒 In {"ToolStripButton1员工中心", "ToolStripButton1商品中心", "多仓库管理ToolStripMenuItem"}
                    Assert.Equal(1, 点项(f, 拒, "无", Sub(窗) Return).已关闭.Count)
                Next
            End Using
        Finally
            ErrorLogger.权限控制 = 原权限
            用户 = 原用户
        End Try
    End Sub

    <Fact>
    Public Sub 注册码不被接受()
        安装到临时目录()
        用户验证文件名称 = "ABCDEF0123"
        Using f As New Form1()
            Dim 机器码 As String = ""
            Dim 应答 = 点项(f, "输入注册码ToolStripMenuItem", "Form2_程序注册",
                Sub(窗)
                    机器码 = 控件(窗, "TextBox1机器码").Text
                    控件(窗, "TextBox1注册码").Text = "1234-5678"
                    点(窗, "Button1注册")
                End Sub)
            Assert.Equal("ABCDEF0123", 机器码)
            Assert.Contains(应答.已关闭, Function(s) s.EndsWith(":程序注册") AndAlso Not s.StartsWith("Form2_程序注册"))
            Assert.False(程序注册OK)
            Assert.False(ErrorLogger._已注册)
        End Using
    End Sub

    <Fact>
    Public Sub 关于系统显示版本而无网址时官网说明没有()
        安装到临时目录()
        ErrorLogger._明文网址 = ""
        Using f As New Form1()
            Assert.Contains(点项(f, "关于系统ToolStripMenuItem", "无", Sub(窗) Return).已关闭, Function(s) s.EndsWith(":关于系统"))
            Assert.Equal(1, 点项(f, "ToolStripStatusLabel1官网", "无", Sub(窗) Return).已关闭.Count)
        End Using
    End Sub
End Class
