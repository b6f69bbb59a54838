' Runs the purchase-order and front-sales screens of Form1. On the purchase side it deletes the
' current order, fills empty price boxes on leave, mirrors the sale price into the member price
' while scanning, and opens a template designer fed with an ID list built from the grid. On the
' sales side, a scanned barcode or a picked product is passed as a SQL condition to 前台销售读取商品数据.
' That method adds a priced grid row and then calls 前台销售合计, which rebuilds _originalTotal,
' _amountDue and the total labels. _currentOrderId, _barcodeScanMode and _memberDiscount are form
' state that these handlers read but never set.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "采购进货"
    ''' <summary>
    ''' Works only when _currentOrderId is above zero; zero or a negative id shows the warning
    ''' instead. After the Yes answer, the row in 单据订单表 with that 订单ID is removed and the order list
    ''' is reloaded.
    ''' </summary>
    Private Sub DeletePurchaseOrder(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1采购进货_删除订单.Click
        Try
            If _currentOrderId > 0 Then
                If MsgBox("确定要删除选中的进货单吗？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "删除确认") = MsgBoxResult.Yes Then
                    ' TOP (1) deletes at most one row. The log entry and the refresh happen only
                    ' when ExecuteNonQuery returns True.
                    If DataAccess.Database.ExecuteNonQuery("DELETE TOP (1) FROM 单据订单表 WHERE 订单ID= " & _currentOrderId) Then
                        AppGlobals.ErrorLogger.ShowMessage("删除进货单", "删除采购进货单", True)
                        刷新采购进货单据(Nothing, Nothing)
                    End If
                End If
            Else
                MsgBox("未选择要删除的采购进货单！", MsgBoxStyle.OkOnly, Nothing)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A blank or whitespace-only entry is replaced when focus leaves; anything else typed stays as
    ''' is, and exceptions are dropped silently.
    ''' </summary>
    Private Sub FillDefaultPurchasePrice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_采购进货_进货价.Leave
        Try
            If TextBox1_采购进货_进货价.Text.Trim = "" Then TextBox1_采购进货_进货价.Text = AppGlobals.ErrorLogger.NumberFormat
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same blank-entry rule as the purchase price box, applied to the sale price.
    ''' </summary>
    Private Sub FillDefaultSalePrice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_采购进货_销售价.Leave
        Try
            If TextBox1_采购进货_销售价.Text.Trim = "" Then TextBox1_采购进货_销售价.Text = AppGlobals.ErrorLogger.NumberFormat
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SyncMemberPriceFromSalePrice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_采购进货_销售价.TextChanged
        Try
            ' Focus is required, so the member price follows only what the user types. Code that
            ' sets the sale price while the box is unfocused leaves the member price alone.
            If _barcodeScanMode = True AndAlso TextBox1_采购进货_销售价.Focused Then
                TextBox1_采购进货_会员价.Text = TextBox1_采购进货_销售价.Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PrintBarcodeLabels(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1采购进货_条码打印.Click
        Try
            ' An empty grid stops here, before the designer form is created.
            If DataGridView1采购进货.Rows.Count <= 0 Then
                MsgBox("该订单中没有数据！", MsgBoxStyle.OkOnly, Nothing)
                Exit Sub
            End If
            Dim frm As New Form2_商品条码_模板设计
            frm.模板路径 = AppGlobals.ErrorLogger.TemplateFolder & "\模板1.txt" '模板文件
            Dim idList As String = ""
            ' Builds a comma list from each row's 产品ID, with no separator before the first. For
            ' example, IDs 5, 8 and 13 give "5, 8, 13". A row whose cell read throws is logged and
            ' the loop goes on.
            For i As Integer = 0 To DataGridView1采购进货.Rows.Count - 1
                Try
                    Dim separator As String = ", "
                    If i = 0 Then separator = ""
                    idList = idList & (separator & DataGridView1采购进货.Rows(i).Cells("DGV采购进货_产品ID").Value)
                Catch ex As Exception
                    AppGlobals.ErrorLogger.LogError(ex)
                End Try
            Next
            ' IDs are inserted unquoted, so 产品ID must hold numeric values.
            frm.模板SQL语句 = "SELECT ID,商品名称,规格型号,商品条码,单位,商品条码 FROM 商品表 WHERE ID in ( " & idList & " )" '数据源SQL语句
            frm.Label1头.Text = "采购进货订单"          '标题
            frm.Text = "条码打印模板设计"               '标题
            ' The path, SQL and captions must all be set before ShowDialog, which blocks until the
            ' designer closes.
            frm.ShowDialog()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the label print but uses the 采购订货单 template, and its query leaves
    ''' out 单位.
    ''' </summary>
    Private Sub PrintPurchaseOrder(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1采购进货_打印进货单.Click
        Try
            If DataGridView1采购进货.Rows.Count <= 0 Then
                MsgBox("该订单中没有数据！", MsgBoxStyle.OkOnly, Nothing)
                Exit Sub
            End If
            Dim frm As New Form2_商品条码_模板设计
            frm.模板路径 = AppGlobals.ErrorLogger.TemplateFolder & "\采购订货单.txt" '模板文件
            Dim idList As String = ""
            For i As Integer = 0 To DataGridView1采购进货.Rows.Count - 1
                Try
                    Dim separator As String = ", "
                    If i = 0 Then separator = ""
                    ' Like the labels, the order print takes its IDs from the 产品ID column.
                    idList = idList & (separator & DataGridView1采购进货.Rows(i).Cells("DGV采购进货_产品ID").Value)
                Catch ex As Exception
                    AppGlobals.ErrorLogger.LogError(ex)
                End Try
            Next
            ' Unlike the label query, this one does not select 单位 or a second copy of 商品条码.
            frm.模板SQL语句 = "SELECT ID,商品名称,规格型号,商品条码 FROM 商品表 WHERE ID in ( " & idList & " )" '数据源SQL语句
            frm.Label1头.Text = "采购进货订单"          '标题
            frm.Text = "采购进货打印模板设计"               '标题
            frm.ShowDialog()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
#End Region

#Region "前台销售"
    ''' <summary>
    ''' Fires on every text change, so it bails out while settlement is disabled, scan mode is off
    ''' or the box is blank. Otherwise the trimmed text, with single quotes doubled, becomes the
    ''' 商品条码 condition for 前台销售读取商品数据.
    ''' </summary>
    Private Sub OnBarcodeScanned(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1前台销售_扫描条码.TextChanged
        Try
            If Button1前台销售_开始结算.Enabled = False Then Exit Sub
            If Not _barcodeScanMode OrElse TextBox1前台销售_扫描条码.Text.Trim = "" Then Exit Sub
            Dim str_len As Integer = TextBox1前台销售_扫描条码.Text.Length  '文字长度 
            ' Shrinks the font as the text gets longer. Lengths of exactly 14, 17 or 47 match no
            ' case and keep the current font.
            Select Case True
                Case str_len < 14
                    TextBox1前台销售_扫描条码.Font = New Font("Arial", 36, TextBox1前台销售_扫描条码.Font.Style)
                Case str_len > 14 And str_len < 17
                    TextBox1前台销售_扫描条码.Font = New Font("Arial", 30, TextBox1前台销售_扫描条码.Font.Style)
                Case str_len > 17 And str_len < 47
                    TextBox1前台销售_扫描条码.Font = New Font("Arial", 20, TextBox1前台销售_扫描条码.Font.Style)
                Case str_len > 47
                    TextBox1前台销售_扫描条码.Font = New Font("Arial", 10, TextBox1前台销售_扫描条码.Font.Style)
            End Select
            前台销售读取商品数据(" ( [商品条码] = '" & Replace(CType(sender, TextBox).Text.Trim, "'", "''") & "')")
            ' On a match, the lookup moves focus to the settlement button; this puts it back in
            ' the scan box for the next scan.
            TextBox1前台销售_扫描条码.Focus()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 条件 is added after AND exactly as given, so callers must quote or escape it. The query keeps
    ''' only listed products (是否上架 = 1) whose 仓库ID is null, empty or the selected warehouse. TOP 1
    ''' means each call adds at most one row. With no match, the grid, scan box and totals stay
    ''' unchanged.
    ''' </summary>
    Public Sub 前台销售读取商品数据(ByVal 条件 As String)
        Try
            Dim 仓库ID As String = ComboBox1前台_出货仓库.SelectedValue '选择仓库的id
            Dim dt1 As DataTable = DataAccess.Database.GetDataTable(" SELECT top 1 *  FROM 商品表 WHERE [是否上架] = 1 and ([仓库ID] is null or [仓库ID]='' or [仓库ID]='" & Replace(仓库ID, "'", "''") & "' ) and " & 条件)
            If dt1.Rows.Count > 0 Then
                For Each dr As DataRow In dt1.Rows
                    ' The stock check runs only when negative stock is not allowed. When stock is
                    ' 0 or less, the row is added only when the cashier answers Yes.
                    If AppGlobals.ErrorLogger.允许负库存销货 = False AndAlso CInt(dr("库存")) <= 0 Then
                        If MsgBox("该商品已在库存中销售完！" & vbNewLine & "是否继续销售？任意键继续！", MsgBoxStyle.YesNo, "警告") <> MsgBoxResult.Yes Then
                            Continue For
                        End If
                    End If
                    ' Each match adds a new row, so scanning the same barcode twice gives two rows
                    ' of quantity 1 rather than one row of quantity 2.
                    Dim rowIndex As Integer = DataGridView1前台销售.Rows.Add()
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_商品ID").Value = dr("ID")
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_商品名称").Value = dr("商品名称")
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_规格型号").Value = dr("规格型号")
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_商品编码").Value = dr("商品编码")
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_数量").Value = "1"
                    ' The price cell always holds the undiscounted unit price, which 前台销售合计 later
                    ' multiplies by 数量 to get 合计售价.
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_销售价").Value = CDbl(dr("销售价")).ToString(AppGlobals.ErrorLogger.NumberFormat) '单价----用于计算，显示是需要*折扣率
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折扣").ToolTipText = If(CBool(dr("是否特价")), dr("销售折扣").ToString, "1") '商品自身折扣，解除会员时恢复
                    ' A discount of 1 means no member rate. The price stays as is, and only a
                    ' product-level rate changes 折后价 and 合计金额. For example, 20.00 × 0.9 gives 18.00.
                    If _memberDiscount = 1 Then
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折扣").Value = "1"
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_销售价").ToolTipText = "销售价= 原价 * 会员折扣"
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折后价").Value = CDbl(dr("销售价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_合计金额").Value = CDbl(dr("销售价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        ' A special-price product uses its own 销售折扣 as the rate and shows 会员名称 as
                        ' the price tooltip.
                        If CBool(dr("是否特价")) Then
                            DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折扣").Value = dr("销售折扣")
                            DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_销售价").ToolTipText = CStr(dr("会员名称"))
                            ' 合计金额 equals 折后价 here because the quantity is always 1 at this point.
                            DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_合计金额").Value = (CDbl(dr("销售价")) * CDbl(dr("销售折扣"))).ToString(AppGlobals.ErrorLogger.NumberFormat)
                            DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折后价").Value = (CDbl(dr("销售价")) * CDbl(dr("销售折扣"))).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        End If

                    Else
                        ' With a member rate, 折扣 holds the rate itself and 折后价 is the price
                        ' times that rate. For example, 20.00 × 0.85 gives 17.00.
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折扣").Value = _memberDiscount
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_销售价").ToolTipText = dr("会员名称")
                        ' Both totals use the member rate alone; any product 销售折扣 stays only in
                        ' the 折扣 tooltip.
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_合计金额").Value = (CDbl(dr("销售价")) * _memberDiscount).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_折后价").Value = CDbl(dr("销售价") * _memberDiscount).ToString(AppGlobals.ErrorLogger.NumberFormat)
                    End If
                    DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_积分").Value = dr("积分")
                    ' 单位 and 颜色 hold ids; the grid shows their names.
                    Dim 名称 As DataTable = DataAccess.Database.参数查询("select (select 单位 from 单位表 where ID = @p0) as 单位, (select 颜色 from 颜色 where ID = @p1) as 颜色", dr("单位"), dr("颜色"))
                    ' If the name lookup returns nothing, the 单位 and 颜色 cells stay empty.
                    If 名称 IsNot Nothing AndAlso 名称.Rows.Count > 0 Then
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_单位").Value = 名称.Rows(0)("单位")
                        DataGridView1前台销售.Rows(rowIndex).Cells("Column1前台销售_颜色").Value = 名称.Rows(0)("颜色")
                    End If
                Next

                ' Clearing the box fires TextChanged again, and that handler exits at once because
                ' the text is now blank.
                If TextBox1前台销售_扫描条码.Text <> "" Then TextBox1前台销售_扫描条码.Text = ""
                前台销售合计()
                Button1前台销售_开始结算.Focus()
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds all totals from the grid on each call, resetting both fields first, so it must run
    ''' again after any row or quantity change. _amountDue adds 合计金额 as stored, with no
    ''' multiplication by 数量.
    ''' </summary>
    Public Sub 前台销售合计()
        Try
            Dim 合计数量 As Integer = 0
            _originalTotal = 0    '合计售价
            _amountDue = 0     '会员价合计
            For i As Integer = 0 To DataGridView1前台销售.RowCount - 1
                ' Rows with an empty 商品ID are left out of all three totals.
                If DataGridView1前台销售.Rows(i).Cells("Column1前台销售_商品ID").Value & "" <> "" Then
                    合计数量 = 合计数量 + CInt(DataGridView1前台销售.Rows(i).Cells("Column1前台销售_数量").Value)
                    ' 合计售价 adds 销售价 × 数量 for each row. For example, 12.50 × 3 adds 37.50.
                    _originalTotal = _originalTotal + CDbl(DataGridView1前台销售.Rows(i).Cells("Column1前台销售_销售价").Value) * CDbl(DataGridView1前台销售.Rows(i).Cells("Column1前台销售_数量").Value)
                    _amountDue = _amountDue + CDbl(DataGridView1前台销售.Rows(i).Cells("Column1前台销售_合计金额").Value) '合计会员价
                End If
            Next
            Label1前台销售_数量合计.Text = "总数量: " & 合计数量
            Label1前台销售_原价格.Text = "合计售价: " & _originalTotal.ToString(AppGlobals.ErrorLogger.NumberFormat)
            Label1前台销售_销售金额合计.Text = "会员价金额: " & _amountDue.ToString(AppGlobals.ErrorLogger.NumberFormat)
            ' The saving is shown only when the member total is lower. For example, 37.50 against
            ' 33.75 shows 3.75, while equal totals hide the label.
            If _originalTotal > _amountDue Then
                Label1前台销售_优惠金额.Visible = True
                Label1前台销售_优惠金额.Text = "优惠金额： " & (_originalTotal - _amountDue).ToString(AppGlobals.ErrorLogger.NumberFormat)
            Else
                Label1前台销售_优惠金额.Visible = False
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product center in pick mode, restricted to the selected warehouse, with the
    ''' creation, import, print and delete controls hidden.
    ''' </summary>
    Private Sub PickProductForSale(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1前台销售_预览商品.Click
        Try
            If Button1前台销售_开始结算.Enabled = False Then Exit Sub
            Dim frm As New Form2_商品中心
            frm.Text = "选择商品"
            frm.Label1头.Text = "选择商品"
            ' Hiding these buttons and columns leaves the renamed 选择 button as the only action in
            ' the dialog.
            frm.Button1条形码打印.Visible = False
            frm.Button1添加新产品.Visible = False
            frm.Button1批量导入产品.Visible = False
            frm.Button1批量操作.Text = "选择"
            frm.Button1批量操作.Width += 50
            frm.DataGridView1.Columns("编码列").Visible = False
            frm.DataGridView1.Columns("商品删除").Visible = False
            frm.选择商品模式 = True
            frm.仓库选择id = ComboBox1前台_出货仓库.SelectedValue  '传送仓库 id 到 Form2_商品中心
            ' Only an OK result with a non-empty 选择商品id loads the product; the id goes into an
            ' unquoted [ID] condition, so it must be numeric.
            If frm.ShowDialog = DialogResult.OK Then
                If frm.选择商品id <> "" Then
                    前台销售读取商品数据(" ( [ID] = " & frm.选择商品id & ")")
                End If
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
#End Region

End Class
