''' <summary>
''' Shows a pick list of stock bills of one type from 库存调整order, filtered by review status, an
''' optional date range and an optional extra SQL fragment, and hands the chosen bill back to the
''' caller. On load it picks the last three days and runs 读取历史订单. The quick-range buttons and the
''' status radio buttons all go through the search handler, which reloads with no extra fragment.
''' 读取历史订单 builds the where clause, rebinds the grid and recomputes the amount and quantity totals
''' from the bound rows. Double-clicking a row or pressing confirm copies that row's id and
''' IsChecked into public fields and returns DialogResult.OK, so a caller sets 单据类型 before the form
''' loads and reads the fields after it closes.
''' </summary>
Public Class Form2_库存调整历史记录
    ''' <summary>
    ''' The bill type whose bills are listed (调整, 调拨 or 盘点: the caller's _actionType).
    ''' </summary>
    Public 单据类型 As String = ""
    ''' <summary>
    ''' Set from the chosen row's IsChecked, using the status codes listed in 读取历史订单.
    ''' </summary>
    Public 订单是否审核 As Integer
    ''' <summary>
    ''' Id of the chosen bill; stays 0 unless a row has been confirmed.
    ''' </summary>
    Public 调整历史单据id As Integer = 0
    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub

    Private Sub Form2_库存调整历史记录_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Off so that only the designer columns show, each bound by the DataPropertyName set
            ' in 读取历史订单.
            DataGridView1.AutoGenerateColumns = False
            '默认显示最近三天的记录
            DateTimePicker1从.Value = Date.Now.AddDays(-3).ToString("yyyy-MM-dd")
            DateTimePicker1到.Value = Date.Now.ToString("yyyy-MM-dd")
            ' Both pickers ticked, so the first load filters on both date bounds.
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            读取历史订单("")
        Catch ex As Exception
        End Try
    End Sub
    'Dim SQLStr这里格式化为  and so.customer_id='" &  & "' 使用时候一定要用()隔开，并且使用and前后空格
    Public Sub 读取历史订单(ByVal sqlstr As String)
        Try
            ' If no status radio is checked, this stays empty and the query has no status filter.
            Dim 审核条件 As String = ""
            Dim 日期条件 As String = ""
            ' The status, date and sqlstr clauses follow the type condition, each with "and". Status codes follow the radio names: 1 reviewed, 0 not reviewed, 2 deleted.
            If RadioButton1全部.Checked = True Then
                审核条件 = " and (S.调整历史单据_id>0) "
            ElseIf RadioButton1已审核.Checked = True Then
                审核条件 = " and (S.IsChecked =1) "
            ElseIf RadioButton1未审核.Checked = True Then
                审核条件 = " and (S.IsChecked =0) and not S.调整历史单据_id is null "
            ElseIf RadioButton1已删除.Checked = True Then
                审核条件 = " and (S.IsChecked =2) "
            End If
            ' Only ticked pickers filter: both give an inclusive range of days, one gives an
            ' open-ended bound, none gives no date filter.
            If DateTimePicker1从.Checked = True And DateTimePicker1到.Checked = True Then
                日期条件 = " and (S.调整日期 >= @p1 and S.调整日期 < @p2) "
            ElseIf DateTimePicker1从.Checked = True Then
                日期条件 = " and S.调整日期 >= @p1 "
            ElseIf DateTimePicker1到.Checked = True Then
                日期条件 = " and S.调整日期 < @p2 "
            End If
            Try
                ' Clears the old binding before the new query result is bound.
                DataGridView1.DataSource = Nothing
            Catch ex As Exception
            End Try
            ' Bills of the caller's kind (单据类型: 调整, 调拨 or 盘点), with their warehouses' names.
            Dim sql As String = "select S.*, c1.仓库名称 as 调整仓, c2.仓库名称 as 调入仓, u.full_name 经办人" & _
                    " from 库存调整order S left join 仓库 c1 on c1.ID=S.仓库_id left join 仓库 c2 on c2.ID=S.调入仓库id left join tUser u on S.Operator = u.id" & _
                    " where S.单据类型=@p0" & 审核条件 & 日期条件 & sqlstr & " Order By S.[调整日期] desc"
            ' The three values fill @p0, @p1 and @p2 in that order. The end date gets one day
            ' added so that "< @p2" takes in the whole last day: a "to" of day 5 gives @p2 as
            ' midnight at the start of day 6. Both dates are passed even when a picker is unticked
            ' and its clause is left out.
            Dim Dt As DataTable = Global.DataAccess.Database.参数查询(sql, 单据类型, DateTimePicker1从.Value.Date, DateTimePicker1到.Value.Date.AddDays(1))
            ' Bindings are set only when rows came back. 调入仓 is bound only for 调拨 bills, the only
            ' kind with a receiving warehouse.
            If Dt.Rows.Count > 0 Then
                Column1单号.DataPropertyName = "调整单据编号"
                Column1单据日期.DataPropertyName = "调整日期"
                Column1订单ID.DataPropertyName = "调整历史单据_id"
                If 单据类型 = "调拨" Then
                    Column1调入仓.DataPropertyName = "调入仓"
                End If
                Column1金额.DataPropertyName = "单据金额"
                Column1调整仓.DataPropertyName = "调整仓"
                Column1数量.DataPropertyName = "单据数量"
                Column1最后操作员.DataPropertyName = "经办人"
                Column1最后更新日期.DataPropertyName = "最后更新时间"
                Column1备注.DataPropertyName = "单据备注"
                Column1调整原因.DataPropertyName = "调整原因"
                Column1订单是否审核.DataPropertyName = "IsChecked"
            End If

            ' Bound even when empty, so the grid is cleared when nothing matches.
            DataGridView1.DataSource = Dt
            Try
                Dim 金额合计 As Double = 0.0
                Dim 数量合计 As Integer = 0
                ' Totals are summed from the grid cells rather than the DataTable. A null amount
                ' or quantity throws here; the error is logged and the labels keep their previous
                ' text.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    金额合计 += Convert.ToDouble(DataGridView1.Rows(i).Cells("Column1金额").Value)
                    数量合计 += CInt(DataGridView1.Rows(i).Cells("Column1数量").Value)
                Next
                Me.Label1金额合计.Text = "合计 " & 金额合计
                Me.Label1数量.Text = 数量合计
            Catch ex As Exception
                Global.AppGlobals.ErrorLogger.LogError(ex)
            End Try
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every search in this form passes an empty extra condition, so only the status and date
    ''' filters apply.
    ''' </summary>
    Private Sub Button1查找_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1查找.Click
        Try
            读取历史订单("")
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both bounds are today; with the one-day step on the end date, every time of day is covered.
    ''' </summary>
    Private Sub Button1当天_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1当天.Click
        Try
            DateTimePicker1从.Value = Date.Now.ToString("yyyy-MM-dd")
            DateTimePicker1到.Value = Date.Now.ToString("yyyy-MM-dd")
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            ' The handler is called directly rather than through the button, so the radio and
            ' picker state read by 读取历史订单 is the state just set.
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern as today, with both bounds on yesterday.
    ''' </summary>
    Private Sub Button1昨天_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1昨天.Click
        Try
            DateTimePicker1从.Value = Date.Now.AddDays(-1).ToString("yyyy-MM-dd")
            DateTimePicker1到.Value = Date.Now.AddDays(-1).ToString("yyyy-MM-dd")
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1本周_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本周.Click
        Try
            ' The start date is DateWeekMin applied to today's date with the time dropped.
            Dim firstday As DateTime = Global.AppGlobals.ErrorLogger.DateWeekMin(CDate(Date.Now.ToString("yyyy-MM-dd")))
            DateTimePicker1从.Value = firstday
            DateTimePicker1到.Value = Date.Now.ToString("yyyy-MM-dd")
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1本月_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本月.Click
        Try
            ' Adding 1 - Day steps back to the first of the month: on day 17 it adds -16, giving
            ' day 1.
            DateTimePicker1从.Value = Date.Now.AddDays(1 - Date.Now.Day).ToString("yyyy-MM-dd")
            DateTimePicker1到.Value = Date.Now.ToString("yyyy-MM-dd")
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1本季_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本季.Click
        Try
            ' Mod binds tighter than the minus, so this steps back (Month - 1) Mod 3 months to the
            ' first day of the quarter: on 15 May, (5 - 1) Mod 3 = 1, giving 1 April.
            DateTimePicker1从.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month - (DateTime.Now.Month - 1) Mod 3, 1)
            DateTimePicker1到.Value = Date.Now.ToString("yyyy-MM-dd")
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1本年_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本年.Click
        Try
            ' The start is the first of January of the current year; the end is today.
            DateTimePicker1从.Value = New DateTime(DateTime.Now.Year, 1, 1)
            DateTimePicker1到.Value = DateTime.Now.ToString(("yyyy-MM-dd"))
            DateTimePicker1从.Checked = True
            DateTimePicker1到.Checked = True
            Button1查找_Click(Nothing, Nothing)
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click does the same as the confirm button, acting on the current row.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Button1确定选择订单_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When no row is current, the error is swallowed, DialogResult stays unset and the form stays
    ''' open.
    ''' </summary>
    Private Sub Button1确定选择订单_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定选择订单.Click
        Try
            调整历史单据id = DataGridView1.CurrentRow.Cells("Column1订单ID").Value '订单号
            订单是否审核 = DataGridView1.CurrentRow.Cells("Column1订单是否审核").Value
            ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A status change reloads at once with the current date pickers, so the user does not need to
    ''' press search.
    ''' </summary>
    Private Sub 审核状态RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1全部.Click, RadioButton1未审核.Click, RadioButton1已审核.Click, RadioButton1已删除.Click
        Try
            Button1查找_Click(Button1查找, Nothing)
        Catch ex As Exception
        End Try
    End Sub
End Class
