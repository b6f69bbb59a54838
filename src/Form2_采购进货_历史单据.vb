''' <summary>
''' Lists purchase orders from 单据订单表 in a grid so the user can pick one, print or export the list,
''' delete one order or, with the admin password, empty the order tables. Load, the find button and
''' each quick-date button all end in 读取历史订单. That method builds the query from the status filter,
''' the two date pickers and 标识, binds the result and fills the two total labels. The query text is
''' kept in 打印SQL语句 for the print and export items. Double-clicking a row or pressing the select
''' button stores its ID and 审核 flag in public fields and sets DialogResult.OK, so the caller reads
''' those fields after ShowDialog.
''' </summary>
Public Class Form2_采购进货_历史单据
    ''' <summary>
    ''' Output: the 订单ID of the confirmed row. It stays 0 until a row is confirmed.
    ''' </summary>
    Public 采购进货历史单据id As Integer = 0
    ''' <summary>
    ''' Input set by the caller before the form loads. True starts the filter combo at its first
    ''' item and False at its second.
    ''' </summary>
    Public 审核单据 As Boolean = False
    ''' <summary>
    ''' Output: the confirmed row's 订单是否审核 value, set together with the ID.
    ''' </summary>
    Public 订单是否审核 As Boolean = False
    ''' <summary>
    ''' Matched against 订单标识 in every query. Single quotes are doubled before it is put into the SQL
    ''' text.
    ''' </summary>
    Public 标识 As String = "采购进货订单"
    ''' <summary>
    ''' Last query built by 读取历史订单. It is handed to the template form for printing and export.
    ''' </summary>
    Dim 打印SQL语句 As String = ""
    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The filter index is set before the first query because 读取历史订单 reads the combo's text, not
    ''' its index.
    ''' </summary>
    Private Sub Form2_采购进货_历史单据_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Me.审核单据 = True Then
                Me.ComboBox1筛选.SelectedIndex = 0
            Else
                Me.ComboBox1筛选.SelectedIndex = 1
            End If
            Me.DataGridView1.AutoGenerateColumns = False
            ' The default range runs from three days ago through today. Date strings convert to
            ' midnight values.
            Me.DateTimePicker1从.Value = DateTime.Now.AddDays(-3).ToString("yyyy-MM-dd")
            Me.DateTimePicker1到.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            读取历史订单("")
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' sqlstr is appended inside the WHERE parentheses right after the date clause, so a non-empty
    ''' value must bring its own leading connector such as " and ". Every caller here passes an
    ''' empty string.
    ''' </summary>
    Public Sub 读取历史订单(ByVal sqlstr As String)
        Try
            Dim 审核语句 As String = "1=1"
            ' The upper bound is exclusive and one day past the 到 date. For 从 = day D and 到 = day
            ' E the clause is 单据日期>='D' and 单据日期<'E+1', so records timed at any moment on day E
            ' are kept.
            Dim 时间语句 As String = ""
            Dim 类型语句 As String = " and 1=1 "
            ' Any other filter text keeps 1=1, so only 标识 and the dates restrict rows. Clearing
            ' 类型语句 for 未过账订单 changes nothing, because that clause only adds " and 1=1 ".
            If ComboBox1筛选.Text = "已过账订单" Then
                审核语句 = "单据状态>30"
            ElseIf ComboBox1筛选.Text = "未过账订单" Then
                审核语句 = "单据状态>20"
                类型语句 = ""
            ElseIf ComboBox1筛选.Text = "审核未通过订单" Then
                审核语句 = "单据状态=21"
            End If
            ' A date bound applies only when its picker's box is ticked. Load and the quick-date
            ' buttons tick both boxes, so their dates limit the query.
            If Me.DateTimePicker1从.Checked = True And Me.DateTimePicker1到.Checked = True Then
                时间语句 = " and 单据日期>='" & Me.DateTimePicker1从.Value.ToString("yyyy-MM-dd") & "' and 单据日期<'" & Me.DateTimePicker1到.Value.AddDays(1).ToString("yyyy-MM-dd") & "'"
            ElseIf Me.DateTimePicker1从.Checked = True Then
                时间语句 = " and 单据日期>='" & Me.DateTimePicker1从.Value.ToString("yyyy-MM-dd") & "'"
            ElseIf Me.DateTimePicker1到.Checked = True Then
                时间语句 = " and 单据日期<'" & Me.DateTimePicker1到.Value.AddDays(1).ToString("yyyy-MM-dd") & "'"
            End If
            Try
                ' Unbinds the old table before requerying. A failure here is ignored so the query
                ' still runs.
                Me.DataGridView1.DataSource = Nothing
            Catch ex As Exception

            End Try
            打印SQL语句 = ""
            ' The WHERE reads 订单标识 and (status, optional " and 1=1 ", date clauses, sqlstr),
            ' sorted by date ascending. The aliases 单号 and 仓库 are the names the grid columns bind
            ' to.
            Dim sql As String = "select 订单是否审核,订单单号 as 单号,单据日期,进货仓库 as 仓库,数量,金额,供应商,最后操作员,最后更新日期,备注 ,订单ID " & _
                "from 单据订单表 where 订单标识='" & Replace(标识, "'", "''") & "' and (" & 审核语句 & 类型语句 & 时间语句 & sqlstr & ") order by 单据日期 asc;"
            打印SQL语句 = sql
            Dim dt As DataTable = DataAccess.Database.GetDataTable(sql)
            ' Column bindings are set only when rows come back. With AutoGenerateColumns off, only
            ' these designer columns are shown.
            If dt.Rows.Count > 0 Then
                Me.Column1单号.DataPropertyName = "单号"
                Me.Column1单据日期.DataPropertyName = "单据日期"
                Me.Column1订单ID.DataPropertyName = "订单id"
                Me.Column1供应商.DataPropertyName = "供应商"
                Me.Column1金额.DataPropertyName = "金额"
                Me.Column1进货仓库.DataPropertyName = "仓库"
                Me.Column1数量.DataPropertyName = "数量"
                Me.Column1最后操作员.DataPropertyName = "最后操作员"
                Me.Column1最后更新日期.DataPropertyName = "最后更新日期"
                Me.Column1备注.DataPropertyName = "备注"
                Me.Column1订单是否审核.DataPropertyName = "订单是否审核"
            End If
            Me.DataGridView1.DataSource = dt
            ' Totals are summed from the grid rows, not from the table. For rows with 金额 12.5 and
            ' 7.5 and 数量 2 and 3, the labels show 20 and 5. A value that cannot convert throws;
            ' the error is logged and both labels keep their old text.
            Try
                Dim 金额总和 As Double = 0
                Dim 商品数量总和 As Integer = 0
                For i = 0 To Me.DataGridView1.Rows.Count - 1
                    金额总和 += Convert.ToDouble(Me.DataGridView1.Rows(i).Cells("Column1金额").Value)
                    商品数量总和 += CInt(Me.DataGridView1.Rows(i).Cells("Column1数量").Value)
                Next
                ' Concatenating with an empty string turns the Double into text.
                Me.Label1金额合计.Text = "" & 金额总和
                Me.Label1数量.Text = 商品数量总和
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(ex)
            End Try
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1查找_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1查找.Click
        Try
            读取历史订单("")
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both pickers are set to today, so the query covers today's midnight up to tomorrow's
    ''' midnight.
    ''' </summary>
    Private Sub Button1当天_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1当天.Click
        Try
            Me.DateTimePicker1从.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1到.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            ' Reuses the find button's handler, so the current status filter still applies.
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1昨天_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1昨天.Click
        Try
            ' Both bounds are set to yesterday, giving exactly one day.
            Me.DateTimePicker1从.Value = DateTime.Now.AddDays(-1).ToString("yyyy-MM-dd")
            Me.DateTimePicker1到.Value = DateTime.Now.AddDays(-1).ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1本周_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本周.Click
        Try
            ' The week's start is whatever DateWeekMin returns for today's date string.
            Dim starttime As DateTime = AppGlobals.ErrorLogger.DateWeekMin(DateTime.Now.ToString("yyyy-MM-dd"))
            Me.DateTimePicker1从.Value = starttime
            Me.DateTimePicker1到.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1本月_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本月.Click
        Try
            ' Runs from the first day of the current month through today.
            Me.DateTimePicker1从.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, 1)
            Me.DateTimePicker1到.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1本季_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本季.Click
        Try
            ' Mod binds tighter than subtraction, so the first of this month moves back ((month −
            ' 1) Mod 3) months. For month 8, 7 Mod 3 = 1, which gives the first of month 7, the
            ' start of that quarter.
            Me.DateTimePicker1从.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, 1).AddMonths(0 - (DateTime.Now.Month - 1) Mod 3)
            Me.DateTimePicker1到.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1本年_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本年.Click
        Try
            ' Runs from January 1 of the current year through today.
            Me.DateTimePicker1从.Value = New DateTime(DateTime.Now.Year, 1, 1)
            Me.DateTimePicker1到.Value = DateTime.Now.ToString("yyyy-MM-dd")
            Me.DateTimePicker1从.Checked = True
            Me.DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Confirms the grid's current row, which need not be the row at e.RowIndex.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Button1确定选择订单_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1确定选择订单_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定选择订单.Click
        Try
            采购进货历史单据id = Me.DataGridView1.CurrentRow.Cells("Column1订单ID").Value
            订单是否审核 = Me.DataGridView1.CurrentRow.Cells("Column1订单是否审核").Value
            ' Setting DialogResult closes a form shown with ShowDialog. If there is no current
            ' row, the cell read throws, the error is swallowed and the form stays open.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 导出ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出ExcelToolStripMenuItem.Click
        Try
            ' Uses the same template form as print preview, but with 导出Excel on and the print
            ' button hidden.
            Dim form As New Form2_商品条码_模板设计
            form.导出Excel = True
            form.模板路径 = AppGlobals.ErrorLogger.TemplateFolder & "采购进货_历史单据.grf"
            ' Passes the last query built, so the output matches the last filter that was run,
            ' even if the pickers have since changed.
            form.模板SQL语句 = 打印SQL语句
            form.Label1头.Text = "采购进货_历史单据"
            form.Text = "采购进货_历史单据"
            form.Button1开始打印.Visible = False
            form.ShowDialog()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub 打印预览ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印预览ToolStripMenuItem.Click
        Try
            Dim form As New Form2_商品条码_模板设计
            form.模板路径 = AppGlobals.ErrorLogger.TemplateFolder & "采购进货_历史单据.grf"
            form.模板SQL语句 = 打印SQL语句
            form.Label1头.Text = "采购进货_历史单据"
            form.Text = "采购进货_历史单据"
            form.ShowDialog()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub 删除选中订单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除选中订单ToolStripMenuItem.Click
        Try
            ' The cell value is turned into text and then into an Integer. An ID of 0 or less asks
            ' the user to pick an order instead.
            Dim id As Integer = Me.DataGridView1.CurrentRow.Cells("Column1订单ID").Value.ToString()
            If id > 0 Then
                If MsgBox("删除订单后不能再恢复,真的要删除该订单吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "请确定是否删除?") = MsgBoxResult.Yes Then
                    ' Deletes the 单据订单表 row with that ID. ShowMessage runs only when
                    ' ExecuteNonQuery reports success, and this handler does not reload the grid.
                    If DataAccess.Database.ExecuteNonQuery("delete from 单据订单表 where 订单id=" & id) Then
                        AppGlobals.ErrorLogger.ShowMessage("显示单据订单表", "读取历史订单HTML", True)
                    End If
                End If
            Else
                MsgBox("请先选择一张订单", MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub 清空所有订单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空所有订单ToolStripMenuItem.Click
        Try
            ' Both tables are truncated and the grid unbound only when the typed text equals
            ' AdminPassword. Any other input does nothing.
            If InputBox("请输入密码", "请输入恒源科技密码") = AppGlobals.ErrorLogger.AdminPassword Then
                DataAccess.Database.ExecuteNonQuery("truncate table 单据订单表;")
                DataAccess.Database.ExecuteNonQuery("truncate table 采购_副单;")
                Me.DataGridView1.DataSource = Nothing
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

End Class
