''' <summary>
''' Shows unsettled historical sales orders so one can be picked or deleted. Load fills the grid
''' with orders whose 正常1删除2 is 1 and 已结算1未结算2 is 2, and starts a short timer that moves focus to
''' the grid. Double-clicking a row, or pressing Enter, stores that row's 订单id in 历史订单ID and returns
''' DialogResult.Yes to the caller. The delete column asks for confirmation, then removes the
''' order's 销售明细 rows and its history row.
''' </summary>
Public Class Form_前台销售_解单
    ''' <summary>
    ''' Stays 0 until a row is chosen. The cell text is converted to Integer implicitly.
    ''' </summary>
    Public 历史订单ID As Integer = 0

    Private Sub Form_前台销售_解单_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DataGridView1.AutoGenerateColumns = False
            ' Sorting by 订单id descending puts the highest id first.
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from 前台销售_历史订单 where 正常1删除2=1 and 已结算1未结算2=2 order by 订单id desc")
            ' With no matching rows the columns are never bound and the grid stays empty; because
            ' AutoGenerateColumns is off, only the designer columns are ever shown.
            If dt.Rows.Count > 0 Then
                '设置显示列 
                Column1单号.DataPropertyName = "单号"
                Column1操作员.DataPropertyName = "操作员"
                Column1备注.DataPropertyName = "备注"
                Column1订单id.DataPropertyName = "订单id"
                Column1金额.DataPropertyName = "金额"
                Column1日期.DataPropertyName = "归档日期"
                Column1数量.DataPropertyName = "数量"

                DataGridView1.DataSource = dt
            End If
            ' Focus is set from the timer, 100 ms after Load, rather than during Load itself.
            Timer1.Interval = 100
            Timer1.Enabled = True
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        Try
            ' Rows with an empty 单号 are ignored, so nothing is returned for them.
            If DataGridView1.CurrentRow.Cells("Column1单号").Value Is Nothing Then Exit Sub
            If DataGridView1.CurrentRow.Cells("Column1单号").Value.ToString = "" Then Exit Sub

            历史订单ID = DataGridView1.CurrentRow.Cells("Column1订单id").Value.ToString
            ' Setting DialogResult on a modal form closes it; the caller then reads 历史订单ID.
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If DataGridView1.Columns(e.ColumnIndex).Name = "Column1删除" Then
            Try
                If DataGridView1.CurrentRow.Cells("Column1单号").Value Is Nothing Then Exit Sub
                If DataGridView1.CurrentRow.Cells("Column1单号").Value.ToString = "" Then Exit Sub

                If MsgBox("要解冻此单的资金吗？", MsgBoxStyle.YesNo, "询问") = MsgBoxResult.Yes Then
                    ' The 订单id column is hidden; its text is converted to Integer
                    ' implicitly, so a non-numeric value throws and the empty Catch leaves the row
                    ' unchanged.
                    Dim 订单id As Integer = DataGridView1.CurrentRow.Cells("Column1订单id").Value.ToString
                    ' Detail rows go first. AndAlso skips the history delete when the detail
                    ' delete returns False.
                    If DataAccess.Database.ExecuteNonQuery("delete from 销售明细 where 订单id=" & 订单id) _
                        AndAlso DataAccess.Database.ExecuteNonQuery("delete from 前台销售_历史订单 where 订单id=" & 订单id) Then
                        ' The grid row is removed only after both deletes succeed; otherwise it
                        ' stays visible and the cashier is told.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentCell.RowIndex)
                    Else
                        MsgBox("删除失败！")
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Form_前台销售_解单_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' The handler reads CurrentRow and never its arguments, so passing Nothing
                    ' works.
                    DataGridView1_CellContentDoubleClick(Nothing, Nothing)
                Case Keys.Escape
                    Me.Close()
            End Select
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Disabling the timer first makes this tick run only once.
            Timer1.Enabled = False
            DataGridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub
End Class
