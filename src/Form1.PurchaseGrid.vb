' Drives the form's purchase-entry grid. The add handler validates the input boxes and then either
' merges the quantity into the row already holding _currentPurchaseId, or adds a row and updates
' 商品表. When there is no current id, it inserts a new product into 商品表 and links that product to
' each warehouse in ListBox仓库. Columns 0-5 hold product details and the sale price, 6 the
' quantity, 7 the purchase price, 8 and 9 the quantity times the purchase and sale prices, 10 the
' product id and 11 the delete target. Every path that changes quantities or rows ends by calling
' 采购进货DGV合计 to refresh the total labels. Each handler catches any exception and passes it to
' ErrorLogger.LogError, and steps already done before the failure stay done.
Partial Public Class Form1
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Doubles each single quote so the value can sit inside a '...' SQL literal, so a'b becomes
  ''' a''b; Nothing gives empty text.
  ''' </summary>
  Private Shared Function SqlText(ByVal value As String) As String
    If value Is Nothing Then Return ""
    Return value.Replace("'", "''")
  End Function

  Private Sub OnAddPurchaseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_采购进货_添加商品.Click
    '加入按钮
    Try

      ' The checks run in order, and the first one that fails shows its message, focuses its box
      ' and leaves without touching the grid.
      If Me.TextBox1_采购进货_商品编码.Text.Trim = "" Then
        MsgBox(Language.弹出对话框_请选择商品)
        Me.TextBox1_采购进货_商品编码.Focus()
        Exit Sub
      End If

      If Me.TextBox1_采购进货_商品名称.Text.Trim = "" Then
        MsgBox(Language.弹出对话框_请选择商品)
        Me.TextBox1_采购进货_商品名称.Focus()
        Exit Sub
      End If

      ' Empty text, a literal "0" and text that is no number (CInt below needs one) are rejected
      ' here, before a grid row is added.
      If Me.TextBox1_采购进货_进货数量.Text.Trim = "" OrElse Me.TextBox1_采购进货_进货数量.Text.Trim = "0" OrElse Not IsNumeric(Me.TextBox1_采购进货_进货数量.Text.Trim) Then
        MsgBox(Language.弹出对话框_数量不能为空)
        Me.TextBox1_采购进货_进货数量.Focus()
        Exit Sub
      End If

      ' A category must be chosen because both add paths cast SelectedItem to ComboItem to read
      ' its id.
      If Me.ComboBox1_采购进货_商品类别.SelectedItem Is Nothing Then
        MsgBox("请选择商品类别！")
        Me.ComboBox1_采购进货_商品类别.Focus()
        Exit Sub
      End If

      ' The literal code 无 is replaced by empty text, so both the grid row and the insert store an
      ' empty code.
      If Me.TextBox1_采购进货_商品编码.Text = "无" Then Me.TextBox1_采购进货_商品编码.Text = ""

      Dim k As Integer

      ' _currentPurchaseId is the product found by code or picked (采购进货撤消 resets it to 0). A row
      ' whose column 10 (产品ID) already holds that id is merged into; otherwise a new grid row is
      ' added and the product updated from the input boxes.
      If _currentPurchaseId > 0 Then
        Dim 已有该行 As Boolean = False
        For i As Integer = 0 To Me.DataGridView1采购进货.Rows.Count - 1
          If Me.DataGridView1采购进货.Rows(i).Cells(10).Value.ToString = _currentPurchaseId.ToString Then
            ' The entered quantity is added to the row's quantity. For example, 3 in the row plus
            ' 2 entered gives 5.
            Me.DataGridView1采购进货.Rows(i).Cells(6).Value = CInt(Me.DataGridView1采购进货.Rows(i).Cells(6).Value) + CInt(Me.TextBox1_采购进货_进货数量.Text.Trim)
            '保存进货总金额
            Me.DataGridView1采购进货.Rows(i).Cells(8).Value = CInt(Me.DataGridView1采购进货.Rows(i).Cells(6).Value.ToString.Trim) * Convert.ToDouble(Me.TextBox1_采购进货_进货价.Text.Trim)
            Me.DataGridView1采购进货.Rows(i).Cells(9).Value = CInt(Me.DataGridView1采购进货.Rows(i).Cells(6).Value.ToString.Trim) * Convert.ToDouble(Me.TextBox1_采购进货_销售价.Text.Trim)
            已有该行 = True
            Exit For
          End If
        Next i
        If 已有该行 = False Then
          ' Rows.Add returns the index of the new row, which every following cell write uses.
          k = Me.DataGridView1采购进货.Rows.Add()
          Me.DataGridView1采购进货.Rows(k).Cells(0).Value = Me.TextBox1_采购进货_商品编码.Text.Trim
          Me.DataGridView1采购进货.Rows(k).Cells(1).Value = Me.TextBox1_采购进货_商品名称.Text.Trim
          Me.DataGridView1采购进货.Rows(k).Cells(2).Value = Me.TextBox1_采购进货_规格型号.Text.Trim
          ' The selected category's id is what gets written to 类别 (a selection is checked above).
          Dim 类别id As Integer = CInt(CType(Me.ComboBox1_采购进货_商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue())
          Me.DataGridView1采购进货.Rows(k).Cells(3).Value = Me.ComboBox1_采购进货_颜色.Text
          Me.DataGridView1采购进货.Rows(k).Cells(4).Value = Me.ComboBox1_采购进货_单位.Text
          Me.DataGridView1采购进货.Rows(k).Cells(5).Value = Me.TextBox1_采购进货_销售价.Text.Trim
          Me.DataGridView1采购进货.Rows(k).Cells(6).Value = Me.TextBox1_采购进货_进货数量.Text.Trim
          Me.DataGridView1采购进货.Rows(k).Cells(7).Value = Me.TextBox1_采购进货_进货价.Text.Trim
          '保存进货总金额
          Me.DataGridView1采购进货.Rows(k).Cells(8).Value = CInt(Me.TextBox1_采购进货_进货数量.Text.Trim) * Convert.ToDouble(Me.TextBox1_采购进货_进货价.Text.Trim)
          Me.DataGridView1采购进货.Rows(k).Cells(9).Value = CInt(Me.TextBox1_采购进货_进货数量.Text.Trim) * Convert.ToDouble(Me.TextBox1_采购进货_销售价.Text.Trim)

          Me.DataGridView1采购进货.Rows(k).Cells(10).Value = _currentPurchaseId
          ' Writes the current inputs back to the product's 商品表 record. Text fields pass through
          ' SqlText, while unit and colour use the combo boxes' SelectedValue.
          DataAccess.Database.ExecuteNonQuery("update 商品表 set 类别='" & 类别id & "', 商品名称='" & SqlText(Me.TextBox1_采购进货_商品名称.Text.Trim) & "', 单位='" & Me.ComboBox1_采购进货_单位.SelectedValue & "', 规格型号='" & SqlText(Me.TextBox1_采购进货_规格型号.Text.Trim) & "', 预设进货价='" & SqlText(Me.TextBox1_采购进货_进货价.Text.Trim) & "', 销售价='" & SqlText(Me.TextBox1_采购进货_销售价.Text.Trim) & "', 颜色='" & Me.ComboBox1_采购进货_颜色.SelectedValue & "' where ID=" & _currentPurchaseId)
          Me.DGV采购进货_删除.Visible = True
        End If
        ' Totals are refreshed before 采购进货撤消 clears the inputs and resets _currentPurchaseId, so
        ' the next add starts with no product chosen.
        Me.采购进货DGV合计(Me.DataGridView1采购进货)
        Me.采购进货撤消()
      Else
        ' With no current id, the entry is treated as a new product: it is inserted and its new id
        ' is stored in column 10.
        k = Me.DataGridView1采购进货.Rows.Add()
        Me.DataGridView1采购进货.Rows(k).Cells(0).Value = Me.TextBox1_采购进货_商品编码.Text.Trim
        Me.DataGridView1采购进货.Rows(k).Cells(1).Value = Me.TextBox1_采购进货_商品名称.Text.Trim
        Me.DataGridView1采购进货.Rows(k).Cells(2).Value = Me.TextBox1_采购进货_规格型号.Text.Trim
        Dim 类别id As Integer = CInt(CType(Me.ComboBox1_采购进货_商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue())
        Me.DataGridView1采购进货.Rows(k).Cells(3).Value = Me.ComboBox1_采购进货_颜色.Text
        Me.DataGridView1采购进货.Rows(k).Cells(4).Value = Me.ComboBox1_采购进货_单位.Text
        Me.DataGridView1采购进货.Rows(k).Cells(5).Value = Me.TextBox1_采购进货_销售价.Text.Trim
        Me.DataGridView1采购进货.Rows(k).Cells(6).Value = Me.TextBox1_采购进货_进货数量.Text.Trim
        Me.DataGridView1采购进货.Rows(k).Cells(7).Value = Me.TextBox1_采购进货_进货价.Text.Trim
        Me.DataGridView1采购进货.Rows(k).Cells(8).Value = CInt(Me.TextBox1_采购进货_进货数量.Text.Trim) * Convert.ToDouble(Me.TextBox1_采购进货_进货价.Text.Trim)
        Me.DataGridView1采购进货.Rows(k).Cells(9).Value = CInt(Me.TextBox1_采购进货_进货数量.Text.Trim) * Convert.ToDouble(Me.TextBox1_采购进货_销售价.Text.Trim)

        ' 商品条码 receives the same text as 商品编码, and 会员价 receives the sale price. Quotes are
        ' stripped from the name before SqlText, and 制单时间 is the local time as yyyy-MM-dd
        ' HH:mm:ss.
        Dim 新增商品语句 As String = "insert into 商品表  (商品编码, 商品条码, 类别,  商品名称, 单位, 规格型号,  预设进货价, 销售价, 会员价, 颜色, 制单时间, 供应商) values ('" & SqlText(Me.TextBox1_采购进货_商品编码.Text.Trim) & "' , '" & SqlText(Me.TextBox1_采购进货_商品编码.Text.Trim) & "' ,'" & 类别id & "','" & SqlText(Me.TextBox1_采购进货_商品名称.Text.Trim.Replace("'", "")) & "', '" & Me.ComboBox1_采购进货_单位.SelectedValue & "','" & SqlText(Me.TextBox1_采购进货_规格型号.Text.Trim) & "', '" & SqlText(Me.TextBox1_采购进货_进货价.Text.Trim) & "', '" & SqlText(Me.TextBox1_采购进货_销售价.Text.Trim) & "', '" & SqlText(Me.TextBox1_采购进货_销售价.Text.Trim) & "', '" & Me.ComboBox1_采购进货_颜色.SelectedValue & "', '" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "', '" & Me.ComboBox1采购进货_供应商.SelectedValue & "' )"
        ' The value returned by SQL_ADD becomes the product id. Warehouse links are made only when
        ' it is above zero.
        _currentPurchaseId = DataAccess.Database.SQL_ADD(新增商品语句)

        If _currentPurchaseId > 0 Then
          ' Each ListBox仓库 item is parsed as a warehouse id. A cangku link is inserted only when
          ' that warehouse and product pair has no row yet, so repeated items add no duplicates.
          For j As Integer = 0 To Me.ListBox仓库.Items.Count - 1
            Dim 仓库id As Integer = CInt(Me.ListBox仓库.Items(j).ToString)
            Dim 已有关联 As DataTable = DataAccess.Database.GetDataTable("select * From cangku where 仓库=" & 仓库id & " And 商品ID =" & _currentPurchaseId)
            If (已有关联.Rows.Count = 0) Then
              DataAccess.Database.ExecuteNonQuery("insert into cangku (仓库, 商品ID ) values ('" & 仓库id & "', '" & _currentPurchaseId & "')")
            End If
          Next j
        End If
        ' Column 10 is set even when SQL_ADD returned zero or less.
        Me.DataGridView1采购进货.Rows(k).Cells(10).Value = _currentPurchaseId
        Me.DGV采购进货_删除.Visible = True
        Me.采购进货DGV合计(Me.DataGridView1采购进货)
        Me.采购进货撤消()
      End If


      ' Enabled only when one of the two paths above finished without an exception.
      Me.Button1采购进货_审核订单.Enabled = True

    Catch ex As Exception
      AppGlobals.ErrorLogger.LogError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Sums columns 8, 9 and 6 over every row. Empty cells convert to 0, and an empty grid shows
  ''' zeros.
  ''' </summary>
  Public Sub 采购进货DGV合计(ByVal dg As DataGridView)
    ' The sums are kept as Double, while the quantity is summed through CInt.
    Try
      Dim 进货金额合计 As Double = 0.0
      Dim 销售金额合计 As Double = 0.0

      Dim Num As Integer = 0
      For i As Integer = 0 To dg.Rows.Count - 1
        进货金额合计 = 进货金额合计 + Convert.ToDouble(dg.Rows(i).Cells(8).Value)
        销售金额合计 = 销售金额合计 + Convert.ToDouble(dg.Rows(i).Cells(9).Value)
        Num = Num + CInt(dg.Rows(i).Cells(6).Value)
      Next i
      ' Each amount label is Language.counter_label_mon followed by the sum. Rows with 22.5 and 10
      ' show that prefix then 32.5.
      Me.Label11_采购进货_进货合计金额.Text = Language.counter_label_mon & 进货金额合计
      Me.Label11_采购进货_金额合计.Text = Language.counter_label_mon & 销售金额合计
      Me.Label11_采购进货_数量合计.Text = CStr(Num)
    Catch ex As Exception
      AppGlobals.ErrorLogger.LogError(ex)
    End Try
  End Sub

  Private Sub OnPurchaseCellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1采购进货.CellEnter
    Try
      ' Entering the quantity or purchase-price cell clears it and starts editing, so the typed
      ' value replaces the old one instead of being appended.
      If (e.ColumnIndex = 6) Or (e.ColumnIndex = 7) Then
        Me.DataGridView1采购进货.CurrentCell.Value = ""
        Me.DataGridView1采购进货.BeginEdit(True)
      End If
    Catch ex As Exception
      AppGlobals.ErrorLogger.LogError(ex)
    End Try
  End Sub


  Private Sub OnPurchaseCellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1采购进货.CellEndEdit
    '单元格改变时，触发此函数，可在编辑DGV的过程中同时编辑总额
    Try
      If (e.ColumnIndex = 6) Or (e.ColumnIndex = 7) Then
        ' Blank quantity or price cells are refilled with Language.counter_datagridview_value
        ' before the multiplication below converts them.
        If (Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(6).Value.ToString.Trim = "") Then
          Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(6).Value = (Language.counter_datagridview_value)
        End If
        If (Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(7).Value.ToString.Trim = "") Then
          Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(7).Value = (Language.counter_datagridview_value)
        End If
        ' Column 8 is the quantity times column 7, and column 9 is the quantity times the sale
        ' price in column 5. For example, 4 units at 2.5 gives 10.
        Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(8).Value = CInt(Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(6).Value) * Convert.ToDouble(Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(7).Value)
        Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(9).Value = CInt(Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(6).Value) * Convert.ToDouble(Me.DataGridView1采购进货.Rows(e.RowIndex).Cells(5).Value)
        Me.采购进货DGV合计(Me.DataGridView1采购进货)
      End If
    Catch ex As Exception
      AppGlobals.ErrorLogger.LogError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Removing a row first deletes the open order's saved line for that product (采购_副单) when both the
  ''' order id and the row's column-10 id are above zero. The product and its stock rows are left in place.
  ''' </summary>
  Private Sub OnDeleteRowClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1采购进货.CellContentClick
    Try
      ' Column 11 (删除) is the click target that removes a row.
      If e.ColumnIndex = 11 Then
        Dim 商品id As Integer
        ' With no open order (_currentOrderId zero or less), nothing is deleted from the database
        ' and only the grid row goes.
        If _currentOrderId > 0 Then
          商品id = CInt(Me.DataGridView1采购进货.CurrentRow.Cells(10).Value)
          If 商品id > 0 Then
            DataAccess.Database.ExecuteNonQuery("delete From 采购_副单 Where 采购ID=" & _currentOrderId & " And 商品id =" & 商品id)
          End If
        End If
        ' The grid row is removed whether or not a database row was deleted, and the totals are
        ' then recomputed over the remaining rows.
        Me.DataGridView1采购进货.Rows.RemoveAt(e.RowIndex)
        Me.采购进货DGV合计(Me.DataGridView1采购进货)
      End If
    Catch ex As Exception
      AppGlobals.ErrorLogger.LogError(ex)
    End Try
  End Sub


End Class
