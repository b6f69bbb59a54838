' Shows and edits program settings across tab pages. On load it fills the general page from fields
' of AppGlobals.ErrorLogger and two INI flags, and the SQL page from the connection globals. It
' then reads the document-code grid and the roles, and selects the tab named by 跳转选项. On the SQL
' page, saving stays disabled until a test connection succeeds. The document-code grid fills the
' edit boxes below it and keeps the row's 编码id in the type box's Tag, which the confirm button
' needs before it updates and reloads the grid.
Partial Class Form2_程序设置
    Inherits System.Windows.Forms.Form

    Private Sub CloseSettingsForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' 各页填入现有设置：常规设置取 读取销售设置 自 系统参数 读入（或上次保存设下）的全局参数和两个 INI 标志，
    ''' SQL 页取连接全局参数，再读单据编码和角色，最后转到 跳转选项 所指的页。
    ''' </summary>
    Private Sub Form2_程序设置_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' These assignments share one Try, so an exception skips the remaining general and SQL
            ' fields. The document-code and role reads after the Try still run.
            CheckBox销售设置_允许负库存销售.Checked = AppGlobals.ErrorLogger.允许负库存销货
            TextBox销售设置_小数位数.Text = AppGlobals.ErrorLogger.销售小数位数
            TextBox金额转积分.Text = CStr(AppGlobals.ErrorLogger.金额转积分)
            TextBox积分转金额.Text = CStr(AppGlobals.ErrorLogger.积分转金额)
            ' 与 SaveSettings 用同样的隐藏值判断升级方式
            RadioButtonVIP根据消费金额自动升级.Checked = (AppGlobals.ErrorLogger.VIP升级方式 = ProcessMemory.ProcessPatcher.LoadResourceString(135062))
            RadioButtonVIP根据消费积分自动升级.Checked = (AppGlobals.ErrorLogger.VIP升级方式 = ProcessMemory.ProcessPatcher.LoadResourceString(135074))
            ' Neither stored value matching means no auto-upgrade, so exactly one radio button
            ' ends up checked.
            RadioButtonVIP不自动升级.Checked = Not (RadioButtonVIP根据消费金额自动升级.Checked Or RadioButtonVIP根据消费积分自动升级.Checked)
            ' SaveSettings 写这两个标志的节和键
            CheckBox不自动检测最新版本.Checked = (读取INI(ProcessMemory.ProcessPatcher.LoadResourceString(135086), ProcessMemory.ProcessPatcher.LoadResourceString(135102), "False", AppGlobals.ErrorLogger.ini_文件路径) = "True")
            CheckBox1使用自带SQL数据库.Checked = (读取INI(ProcessMemory.ProcessPatcher.LoadResourceString(135126), ProcessMemory.ProcessPatcher.LoadResourceString(135142), "False", AppGlobals.ErrorLogger.数据库_文件路径) = "True")

            TextBox1_sql_服务器IP.Text = 服务器地址
            TextBox1_sql_端口.Text = 服务器端口
            TextBox1_sql_用户名.Text = 用户ID
            TextBox1_sql_密码.Text = 密码是
            ' Clearing Items drops any database list from an earlier test. Text is set afterwards
            ' so the saved database name still shows.
            ComboBox1_sql_数据库.Items.Clear()
            ComboBox1_sql_数据库.Text = 数据库名
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
        读取单据编码()
        读取角色()
        For Each 页 As TabPage In TabControl1.TabPages
            ' A page matches by its caption or by the name "TabPage1" plus the option. An empty
            ' option selects nothing, and if several pages match, the last one wins.
            If 跳转选项 <> "" AndAlso (页.Text = 跳转选项 OrElse 页.Name = "TabPage1" & 跳转选项) Then TabControl1.SelectedTab = 页
        Next
    End Sub

    ''' <summary>转到单据编码页或角色页时重读该页。</summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Reloading on every switch picks up changes made since the page was last shown.
        If TabControl1.SelectedTab Is TabPage1单据订单编码 Then 读取单据编码()
        If TabControl1.SelectedTab Is TabPage1员工角色及权限 Then 读取角色()
    End Sub

#Region "SQL数据库连接"
    ''' <summary>试连所填的服务器；连上时列出其数据库并允许保存。</summary>
    Private Sub Button1_sql_测试连接_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_sql_测试连接.Click
        ' Saving is disabled first so a failed test leaves it off. It is re-enabled below only
        ' when the test succeeds.
        Button1_sql_保存连接.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim 数据库 As String = ComboBox1_sql_数据库.Text.Trim
        ' With no database typed, the test connects to master, so the server can be checked before
        ' any database has been chosen.
        Dim 连接 As String = Form2_SQLServer设置.连接字符串(TextBox1_sql_服务器IP.Text.Trim, TextBox1_sql_端口.Text.Trim, TextBox1_sql_用户名.Text.Trim, TextBox1_sql_密码.Text, If(数据库 = "", "master", 数据库))
        Dim 成功 As Boolean = Form2_SQLServer设置.测试连接(连接)
        If 成功 Then
            Try
                Dim 表 As New DataTable
                ' The list reuses the tested connection string. If listing fails, the error is
                ' only logged and the test still counts as successful.
                Using da As New System.Data.SqlClient.SqlDataAdapter("select name from sys.databases", 连接)
                    da.Fill(表)
                End Using
                ComboBox1_sql_数据库.Items.Clear()
                For Each r As DataRow In 表.Rows
                    ComboBox1_sql_数据库.Items.Add(r("name").ToString)
                Next
                ComboBox1_sql_数据库.Text = 数据库
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(ex)
            End Try
        End If
        Me.Cursor = Cursors.Default
        Button1_sql_保存连接.Enabled = 成功
        If 成功 Then
            MsgBox("数据库连接成功！", MsgBoxStyle.Information)
        Else
            MsgBox("数据库连接失败，请检查设置！", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>存入 全局参数文件 [数据库] 和连接全局参数（与 Form2_SQLServer设置 同一代码）；下次启动时使用。</summary>
    Private Sub Button1_sql_保存连接_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_sql_保存连接.Click
        Try
            Form2_SQLServer设置.保存连接(TextBox1_sql_服务器IP.Text.Trim, TextBox1_sql_端口.Text.Trim, TextBox1_sql_用户名.Text.Trim, TextBox1_sql_密码.Text, ComboBox1_sql_数据库.Text.Trim)
            MsgBox("SQL连接已保存，重新启动程序后生效。", MsgBoxStyle.Information)
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    Private Sub PictureBox1显示密码_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1显示密码.Click
        ' ChrW(0) means no mask character, so each click toggles between plain text and asterisks.
        TextBox1_sql_密码.PasswordChar = If(TextBox1_sql_密码.PasswordChar = "*"c, ChrW(0), "*"c)
    End Sub
#End Region

#Region "单据订单编码"
    Sub 读取单据编码()
        Try
            Dim dt As DataTable = DataAccess.Database.参数查询("select 编码id, 单据类型, 编码前缀, 编码长度 from 单据订单编码 order by 编码id")
            ' A Nothing result is treated as failure and leaves the grid's current rows unchanged.
            If dt Is Nothing Then Exit Sub
            ' With AutoGenerateColumns off and DataPropertyName set, the four query columns bind
            ' only to the designed columns.
            DataGridView1单据订单编码.AutoGenerateColumns = False
            Column1_单据订单编码_编码id.DataPropertyName = "编码id"
            Column1_单据订单编码_单据类型.DataPropertyName = "单据类型"
            Column1_单据订单编码_编码前缀.DataPropertyName = "编码前缀"
            Column1_单据订单编码_编码长度.DataPropertyName = "编码长度"
            DataGridView1单据订单编码.DataSource = dt
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>点 修改 或双击一行：把该行放进下面的编辑框。</summary>
    Private Sub DataGridView1单据订单编码_选行(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1单据订单编码.CellContentClick, DataGridView1单据订单编码.CellDoubleClick
        ' Header cells report RowIndex -1 and carry no data row.
        If e.RowIndex < 0 Then Exit Sub
        Dim 行 As DataGridViewRow = DataGridView1单据订单编码.Rows(e.RowIndex)
        ' The id is kept in Tag, not shown. The confirm button uses it as the key of the row to
        ' update and refuses to run while it is Nothing.
        TextBox1单据订单编码_单据类型.Tag = 行.Cells(Column1_单据订单编码_编码id.Index).Value
        TextBox1单据订单编码_单据类型.Text = 行.Cells(Column1_单据订单编码_单据类型.Index).Value.ToString
        TextBox1单据订单编码_单据前缀.Text = 行.Cells(Column1_单据订单编码_编码前缀.Index).Value.ToString
        TextBox1单据订单编码_编码长度.Text = 行.Cells(Column1_单据订单编码_编码长度.Index).Value.ToString
    End Sub

    Private Sub Button1单据订单编码_确定修改_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1单据订单编码_确定修改.Click
        Try
            If TextBox1单据订单编码_单据类型.Tag Is Nothing Then
                MsgBox("请先在列表中选择要修改的单据类型。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The parameters @p0 to @p2 are the prefix, the length and the id, in that order. CInt
            ' throws on non-numeric length text, and the Catch shows that error. A Nothing result
            ' is reported as failure.
            If DataAccess.Database.参数查询("update 单据订单编码 set 编码前缀=@p0, 编码长度=@p1 where 编码id=@p2", TextBox1单据订单编码_单据前缀.Text.Trim, CInt(TextBox1单据订单编码_编码长度.Text.Trim), TextBox1单据订单编码_单据类型.Tag) Is Nothing Then
                MsgBox("修改失败！", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            读取单据编码()
            MsgBox("修改成功！", MsgBoxStyle.Information)
        Catch ex As Exception
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
#End Region
End Class
