''' <summary>
''' Lets the user browse archived front-desk sales orders and pick one. Load turns off column
''' auto-generation, calls 读取数据 with no extra filter, and starts a 100 ms timer that moves focus to
''' the grid once. Each filter button builds a SQL fragment beginning with "and" and passes it to
''' 读取数据, which adds the returns filter when that box is checked, fetches the newest 50 matching
''' rows and binds them. A double-click on cell content, or Enter on the form, copies the current
''' row's order id into 历史订单ID and sets DialogResult to Yes, which closes the form when it was
''' opened with ShowDialog.
''' </summary>
Public Class Form_前台销售_历史订单
    ''' <summary>
    ''' Set from the hidden 订单ID column when a row is picked, otherwise it stays 0.
    ''' </summary>
    Public 历史订单ID As Integer = 0
    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub
    Private Sub Form_前台销售_历史订单_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                ' With auto-generation off, the grid shows only its designer columns, each filled
                ' through the DataPropertyName that 读取数据 assigns.
                DataGridView1.AutoGenerateColumns = False

                读取数据("")

                ' The timer acts once, because Tick disables it before setting focus, so the grid
                ' gets focus after the form has finished showing.
                Me.Timer1.Interval = 100
                Timer1.Enabled = True
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(ex)
            End Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The sql argument is appended after "where 1=1", so it must be empty or start with "and". The
    ''' returns clause is joined with vbCr, which SQL reads as whitespace.
    ''' </summary>
    Public Sub 读取数据(ByVal sql As String)
        Try
            If Me.CheckBox退货.Checked Then
                sql += vbCr + "and danjutype='退货'"
            End If
            ' At most 50 rows come back. 天数 counts day boundaries from 归档日期 to the server clock,
            ' so an order from three days back gives 3.
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select top 50 *,datediff(day,归档日期,getdate()) as 天数 from 前台销售_历史订单 where 1=1 " + sql + " order by 订单id desc")
            '读取当前表数据到表格中
            If dt.Rows.Count > 0 Then
                ' The column mapping is set only when rows come back, but an empty table is still
                ' bound below.
                Column1单号.DataPropertyName = "单号"
                Column1操作员.DataPropertyName = "操作员"
                Column1备注.DataPropertyName = "备注"
                Column1订单id.DataPropertyName = "订单id"
                Column1金额.DataPropertyName = "金额"
                Column1日期.DataPropertyName = "归档日期"

                Column1数量.DataPropertyName = "数量"

            End If
            Me.DataGridView1.DataSource = dt

            Me.DataGridView1.Focus()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        Try
            ' A missing or empty id leaves 历史订单ID at its earlier value and DialogResult unchanged,
            ' so the form stays open.
            If DataGridView1.CurrentRow.Cells("Column1订单ID").Value Is Nothing OrElse DataGridView1.CurrentRow.Cells("Column1订单ID").Value.ToString = "" Then

            Else
                历史订单ID = DataGridView1.CurrentRow.Cells("Column1订单ID").Value.ToString
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button查询_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button查询.Click
        Try
            Dim sql As String = ""
            ' With both pickers checked the range is inclusive through BETWEEN. With only one
            ' checked, that side becomes a strict bound.
            If Me.DateTimePicker1.Checked And Me.DateTimePicker2.Checked Then
                sql = sql + " and 归档日期 between '" + Me.DateTimePicker1.Value.ToString("yyyy-MM-dd HH:mm:ss") + "' and '" + Me.DateTimePicker2.Value.ToString("yyyy-MM-dd HH:mm:ss") + "' "
            ElseIf Me.DateTimePicker1.Checked Then
                sql = sql + "and 归档日期>'" + Me.DateTimePicker1.Value.ToString("yyyy-MM-dd HH:mm:ss") + "' "
            ElseIf Me.DateTimePicker2.Checked Then
                sql = sql + "and 归档日期<'" + Me.DateTimePicker2.Value.ToString("yyyy-MM-dd HH:mm:ss") + "' "
            End If
            读取数据(sql)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button昨天_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button昨天.Click

        Try
            ' The window rolls back from the server clock rather than following calendar days. A
            ' row archived 20 hours ago matches, and one archived 30 hours ago does not. The week,
            ' month, quarter and year buttons use the same test with 7, 30, 120 and 360 days.
            Dim sql As String = " and dateadd(day,+1,归档日期) > getdate() and 归档日期< getdate() "
            读取数据(sql)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button本周_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button本周.Click

        Try
            Dim sql As String = " and dateadd(day,+7,归档日期) > getdate() and 归档日期< getdate() "
            读取数据(sql)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button本月_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button本月.Click

        Try
            Dim sql As String = " and dateadd(day,+30,归档日期) > getdate() and 归档日期< getdate() "
            读取数据(sql)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button本季_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button本季.Click

        Try
            Dim sql As String = " and dateadd(day,+120,归档日期) > getdate() and 归档日期< getdate() "
            读取数据(sql)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button1本年_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1本年.Click

        Try
            Dim sql As String = " and dateadd(day,+360,归档日期) > getdate() and 归档日期< getdate() "
            读取数据(sql)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form_前台销售_历史订单_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' Enter reuses the double-click handler with Nothing arguments, which works
                    ' because that handler reads only CurrentRow.
                    Me.DataGridView1_CellContentDoubleClick(Nothing, Nothing)
                Case Keys.Escape
                    Me.Close()
            End Select
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The timer is disabled first, so focus is set on the first tick only.
            Me.Timer1.Enabled = False

            Me.DataGridView1.Focus()

        Catch ex As Exception

        End Try
    End Sub

End Class
