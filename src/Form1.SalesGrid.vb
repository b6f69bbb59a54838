' Drives the front-sales grid: it recalculates a line after an edit, puts back a cell's earlier
' value when an edit leaves it blank, deletes rows, and reloads a held order from the history
' tables. BackupCellValue fills _cellValueBackup when a cell is double-clicked, and
' SalesGridCellEndEdit reads it when the edit ends. ResumeHeldOrder sets _heldOrderState, which
' stops both delete handlers from removing rows. Each change to the grid then calls 前台销售合计 to
' refresh the totals. Exceptions are passed to ErrorLogger.LogError and are not rethrown.
Imports AppGlobals
Imports DataAccess

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If the discounted-price or quantity cell is left empty, the value saved on double-click is
    ''' restored first. The amount and discount are then recomputed from the current row. A
    ''' non-numeric cell makes CDbl throw, so the exception is logged and the later steps do not
    ''' run.
    ''' </summary>
    Private Sub SalesGridCellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1前台销售.CellEndEdit
        Try
            If DataGridView1前台销售.Columns(e.ColumnIndex).Name = "Column1前台销售_折后价" Then
                If DataGridView1前台销售.CurrentRow.Cells(e.ColumnIndex).Value.ToString = "" Then
                    DataGridView1前台销售.CurrentRow.Cells(e.ColumnIndex).Value = _cellValueBackup
                    ' The backup is reset so a later edit cannot restore the same stale value.
                    _cellValueBackup = ""
                End If
            End If
            If DataGridView1前台销售.Columns(e.ColumnIndex).Name = "Column1前台销售_数量" Then
                If DataGridView1前台销售.CurrentRow.Cells(e.ColumnIndex).Value.ToString = "" Then
                    DataGridView1前台销售.CurrentRow.Cells(e.ColumnIndex).Value = _cellValueBackup
                    _cellValueBackup = ""
                End If
            End If

            ' For example, quantity 3 and discounted price 8.5 give an amount of 25.5, formatted
            ' with ErrorLogger.NumberFormat.
            DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_合计金额").Value = (CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_数量").Value) * CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折后价").Value)).ToString(ErrorLogger.NumberFormat)
            ' The discount is the ratio of discounted price to sale price, rounded to 4 places, so
            ' 8.5 / 10 gives 0.85. A sale price of 0 gives an infinite or NaN Double, not an
            ' exception.
            DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折扣").Value = Math.Round(CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折后价").Value) / CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_销售价").Value), 4)
            前台销售合计()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a content double-click, before editing starts, so that SalesGridCellEndEdit can
    ''' restore the value if the edit leaves the cell blank.
    ''' </summary>
    Private Sub BackupCellValue(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1前台销售.CellContentDoubleClick
        Try
            _cellValueBackup = DataGridView1前台销售.CurrentRow.Cells(e.ColumnIndex).Value
            DataGridView1前台销售.CurrentRow.Cells(e.ColumnIndex).Selected = True
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Set to "文件" once a held order has been reloaded (ClearSale clears it). While it has that value, both delete paths
    ''' do nothing.
    ''' </summary>
    Dim _heldOrderState As String
    Private Sub RemoveSelectedRow(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1前台销售.CellContentClick
        Try
            ' The row removed is the one at CurrentCell, not e.RowIndex.
            If DataGridView1前台销售.Columns(e.ColumnIndex).Name = "Column1前台销售_删除" And _heldOrderState <> "文件" Then

                DataGridView1前台销售.Rows.RemoveAt(DataGridView1前台销售.CurrentCell.RowIndex)
                前台销售合计()
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Context-menu delete: unlike the grid's delete column, it has no column check.
    ''' </summary>
    Private Sub RemoveCurrentRow(sender As Object, e As EventArgs) Handles 删除选中行ToolStripMenuItem.Click
        Try
            If _heldOrderState <> "文件" Then
                DataGridView1前台销售.Rows.RemoveAt(DataGridView1前台销售.CurrentCell.RowIndex)
                前台销售合计()
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub ResumeHeldOrder(sender As Object, e As EventArgs) Handles Button前台销售_解挂.Click
        Try
            Dim frm As New Form_前台销售_解单
            ' The grid is reloaded only when the picker dialog returns DialogResult.Yes.
            If frm.ShowDialog = DialogResult.Yes Then
                Try
                    ' Any exception from clearing the rows is swallowed, so loading continues.
                    DataGridView1前台销售.Rows.Clear()
                Catch innerEx As Exception
                End Try

                ' The state is set before loading, so rows from the held order cannot be deleted.
                _heldOrderState = "文件"
                Label_前台销售_历史订单ID.Text = frm.历史订单ID
                Dim 订单表 As DataTable = Database.GetDataTable("select * from 前台销售_历史订单 where 订单ID =" & frm.历史订单ID)
                If 订单表.Rows.Count > 0 Then
                    TextBox1前台销售_单据编号.Text = 订单表.Rows(0).Item("单号")
                    TextBox1前台销售_备注.Text = 订单表.Rows(0).Item("备注").ToString
                    DateTimePicker1前台销售_销售日期.Value = 订单表.Rows(0).Item("归档日期")
                    ' Val followed by CInt turns a blank or non-numeric warehouse value into 0.
                    ComboBox1前台_出货仓库.SelectedValue = CInt(Val(订单表.Rows(0).Item("出货仓库").ToString))
                    ' The order's VIPID is matched against carno. The text box shows the member's
                    ' id, and its Tag keeps carno.
                    Dim 会员表 As DataTable = Database.GetDataTable("select * from vip where carno = " & CInt(Val(订单表.Rows(0).Item("VIPID").ToString)))
                    If 会员表.Rows.Count > 0 Then
                        TextBox1前台销售_VIP会员.Text = 会员表.Rows(0).Item("id")
                        TextBox1前台销售_VIP会员.Tag = 会员表.Rows(0).Item("carno")
                        Label前台销售_VIP姓名.Text = "姓名：" & 会员表.Rows(0).Item("metedate")
                        Label前台销售_VIP积分.Text = "积分：" & 会员表.Rows(0).Item("积分")
                    End If

                    ' INNER JOIN drops any order line whose 条码 has no 商品表 row.
                    Dim 明细表 As DataTable = Database.GetDataTable("select 销售明细.* ,商品表.商品编码,商品表.单位 from 销售明细 " _
                        & " INNER JOIN 商品表 ON 销售明细.条码 = 商品表.商品条码 " _
                        & " where 销售明细.订单ID =" & frm.历史订单ID)
                    ' If no lines join to 商品表, the grid stays empty and the totals are not
                    ' refreshed.
                    If 明细表.Rows.Count > 0 Then
                        For Each 明细行 As DataRow In 明细表.Rows
                            Dim RowNo As Integer = DataGridView1前台销售.Rows.Add()
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_商品编码").Value = 明细行("商品编码")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_商品ID").Value = 明细行("商品id")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_商品名称").Value = 明细行("商品名称")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_规格型号").Value = 明细行("型号")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_单位").Value = 明细行("单位")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_颜色").Value = 明细行("颜色")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_销售价").Value = CDbl(明细行("单价")).ToString(ErrorLogger.NumberFormat)
                            ' The quantity shown is the stored number multiplied by 换算.
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_数量").Value = CDbl(明细行("number")) * 明细行("换算")
                            ' Amount is the line's stored 合计.
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_合计金额").Value = CDbl(明细行("合计")).ToString(ErrorLogger.NumberFormat)
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_折扣").Value = 明细行("折扣")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_折扣").ToolTipText = 明细行("折扣")
                            ' The discounted price comes from the stored 成交价, not from the sale
                            ' price times the discount.
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_折后价").Value = CDbl(明细行("成交价")).ToString(ErrorLogger.NumberFormat)
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_销售单ID").Value = 明细行("id")
                            DataGridView1前台销售.Rows(RowNo).Cells("Column1前台销售_备注").Value = 明细行("备注")
                        Next
                        ' The scan box is cleared so a leftover barcode does not stay with the
                        ' reloaded order.
                        If TextBox1前台销售_扫描条码.Text <> "" Then
                            TextBox1前台销售_扫描条码.Text = ""
                        End If
                        前台销售合计()
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Invoke runs ShowProcessingState on the form's UI thread and blocks until it returns, so
    ''' other threads can call this method.
    ''' </summary>
    Public Sub 正在处理()
        Try
            Me.Invoke(New MethodInvoker(AddressOf ShowProcessingState))
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

End Class
