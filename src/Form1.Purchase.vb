' 采购进货: the lists, the order number, the product input area and the tab's handlers.
Partial Public Class Form1

    Sub 读取供应商()
        Try
            ComboBox1采购进货_供应商.DataSource = Nothing
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID, gysmc from 公司_客户供应商表 where fl=1 order by ID")
            ComboBox1采购进货_供应商.DisplayMember = "gysmc"
            ComboBox1采购进货_供应商.ValueMember = "ID"
            ComboBox1采购进货_供应商.DataSource = dt
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>The receiving warehouse list, and ListBox仓库 with every warehouse id (new products are stocked in each).</summary>
    Sub 读取仓库()
        Try
            ComboBox1采购进货_收货仓库.DataSource = Nothing
            ListBox仓库.Items.Clear()
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID, 仓库名称 from 仓库 order by ID")
            ComboBox1采购进货_收货仓库.DisplayMember = "仓库名称"
            ComboBox1采购进货_收货仓库.ValueMember = "ID"
            ComboBox1采购进货_收货仓库.DataSource = dt
            For Each dr As DataRow In dt.Rows
                ListBox仓库.Items.Add(dr("ID").ToString)
            Next
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Sub 读取商品类别()
        Try
            ComboBox1_采购进货_商品类别.Items.Clear()
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID, 类别名称, father from 商品类别表 order by ID")
            For Each dr As DataRow In dt.Select("father=0")
                ComboBox1_采购进货_商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem(dr("类别名称").ToString, dr("ID").ToString))
                AppGlobals.ErrorLogger.AddSubCategories(CInt(dr("ID")), 0, 0, dt, ComboBox1_采购进货_商品类别, 0, "0")
            Next
            If ComboBox1_采购进货_商品类别.Items.Count > 0 Then ComboBox1_采购进货_商品类别.SelectedIndex = 0
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Sub 读取颜色数据()
        Try
            ComboBox1_采购进货_颜色.DataSource = Nothing
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID, 颜色 from 颜色 order by ID")
            ComboBox1_采购进货_颜色.DisplayMember = "颜色"
            ComboBox1_采购进货_颜色.ValueMember = "ID"
            ComboBox1_采购进货_颜色.DataSource = dt
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Sub 读取单位数据()
        Try
            ComboBox1_采购进货_单位.DataSource = Nothing
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID, 单位 from 单位表 order by ID")
            ComboBox1_采购进货_单位.DisplayMember = "单位"
            ComboBox1_采购进货_单位.ValueMember = "ID"
            ComboBox1_采购进货_单位.DataSource = dt
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>Prefix and running number from 单据订单编码 (单据类型 采购进货): the highest number so far of that prefix and length, plus one, zero-padded to 编码长度.</summary>
    Sub 生成采购进货单号()
        Try
            Dim 编码 As DataTable = DataAccess.Database.参数查询("select 编码前缀, 编码长度 from 单据订单编码 where 单据类型=@p0", "采购进货")
            Dim 前缀 As String = 编码.Rows(0)("编码前缀").ToString
            Dim 长度 As Integer = CInt(编码.Rows(0)("编码长度"))
            Dim 最大 As DataTable = DataAccess.Database.参数查询("select max(订单单号) from 单据订单表 where 订单单号 like @p0", 前缀 & New String("_"c, 长度))
            Dim 序号 As Long = 1
            If 最大.Rows.Count > 0 AndAlso Not IsDBNull(最大.Rows(0)(0)) Then 序号 = CLng(Val(最大.Rows(0)(0).ToString.Substring(前缀.Length))) + 1
            TextBox1采购进货_单据编号.Text = 前缀 & 序号.ToString(New String("0"c, 长度))
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>Clears the product input area only; the grid stays.</summary>
    Sub 采购进货撤消()
        TextBox1_采购进货_商品编码.Text = ""
        TextBox1_采购进货_商品名称.Text = ""
        TextBox1_采购进货_规格型号.Text = ""
        TextBox1_采购进货_进货数量.Text = ""
        TextBox1_采购进货_进货价.Text = ""
        TextBox1_采购进货_销售价.Text = ""
        TextBox1_采购进货_会员价.Text = ""
        _currentPurchaseId = 0
        Label1_采购进货_状态.Text = ""
        TextBox1_采购进货_商品编码.Focus()
    End Sub

    Private Sub OnUndoPurchaseInputClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1_采购进货_撤消.Click
        采购进货撤消()
    End Sub

    ''' <summary>A new, empty order.</summary>
    Sub 刷新采购进货单据(ByVal sender As Object, ByVal e As EventArgs) Handles Button1采购进货_新建订单.Click
        Try
            DataGridView1采购进货.Rows.Clear()
            _currentOrderId = 0
            _orderAudited = False
            生成采购进货单号()
            DateTimePicker1采购进货_单据日期.Value = DateTime.Now
            TextBox1采购进货_备注.Text = ""
            采购进货DGV合计(DataGridView1采购进货)
            Button1_采购进货_添加商品.Enabled = True
            DGV采购进货_删除.Visible = True
            采购进货撤消()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>Fills the input area from the first product the query finds and makes it the current one; none found means a new product.</summary>
    Private Function 采购进货读取商品(ByVal sql As String, ByVal 值 As Object) As DataRow
        Dim dt As DataTable = DataAccess.Database.参数查询(sql, 值)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            _currentPurchaseId = 0
            Label1_采购进货_状态.Text = "新商品"
            Return Nothing
        End If
        Dim dr As DataRow = dt.Rows(0)
        _currentPurchaseId = CInt(dr("ID"))
        TextBox1_采购进货_商品名称.Text = dr("商品名称").ToString
        TextBox1_采购进货_规格型号.Text = dr("规格型号").ToString
        TextBox1_采购进货_进货价.Text = CDbl(dr("预设进货价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
        TextBox1_采购进货_销售价.Text = CDbl(dr("销售价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
        TextBox1_采购进货_会员价.Text = CDbl(dr("会员价")).ToString(AppGlobals.ErrorLogger.NumberFormat)
        ComboBox1_采购进货_单位.SelectedValue = CInt(dr("单位"))
        ComboBox1_采购进货_颜色.SelectedValue = CInt(dr("颜色"))
        For Each item As AppGlobals.ErrorLogger.ComboItem In ComboBox1_采购进货_商品类别.Items
            If item.GetValue() = dr("类别").ToString Then ComboBox1_采购进货_商品类别.SelectedItem = item
        Next
        Label1_采购进货_状态.Text = "已有商品"
        Return dr
    End Function

    Private Sub OnPurchaseCodeEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1_采购进货_商品编码.Enter
        TextBox1_采购进货_商品编码.SelectAll()
    End Sub

    ''' <summary>Enter (a scanner ends with it) looks the code up and moves on to the quantity.</summary>
    Private Sub OnPurchaseCodeKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_采购进货_商品编码.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        TextBox1_采购进货_进货数量.Focus()
    End Sub

    Private Sub OnPurchaseCodeLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1_采购进货_商品编码.Leave
        Try
            Dim 编码 As String = TextBox1_采购进货_商品编码.Text.Trim
            If 编码 = "" Then Exit Sub
            采购进货读取商品("select * from 商品表 where 商品编码=@p0 or 商品条码=@p0", 编码)
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>Digits only; Enter adds the line.</summary>
    Private Sub OnPurchaseQtyKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_采购进货_进货数量.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Button1_采购进货_添加商品.PerformClick()
        ElseIf Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>A quantity left blank becomes 0, which adding a line refuses, as the price boxes fill their own default.</summary>
    Private Sub FillDefaultPurchaseQty(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1_采购进货_进货数量.Leave
        If TextBox1_采购进货_进货数量.Text.Trim = "" Then TextBox1_采购进货_进货数量.Text = "0"
    End Sub

    Private Sub PickPurchaseProduct(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1_采购进货_查找商品.Click
        Try
            Dim dg As New Form2_商品中心
            dg.Text = "选择商品"
            dg.Label1头.Text = "选择商品"
            dg.Button1条形码打印.Visible = False
            dg.Button1添加新产品.Visible = False
            dg.Button1批量导入产品.Visible = False
            dg.Button1批量操作.Text = "选择"
            dg.DataGridView1.Columns("商品删除").Visible = False
            dg.选择商品模式 = True
            dg.仓库选择id = ComboBox1采购进货_收货仓库.SelectedValue
            If dg.ShowDialog = DialogResult.OK AndAlso dg.选择商品id <> "" Then
                Dim dr As DataRow = 采购进货读取商品("select * from 商品表 where ID=@p0", CInt(dg.选择商品id))
                If dr IsNot Nothing Then
                    TextBox1_采购进货_商品编码.Text = If(dr("商品编码").ToString <> "", dr("商品编码").ToString, dr("商品条码").ToString)
                    TextBox1_采购进货_进货数量.Focus()
                End If
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub TogglePurchaseInput(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1采购进货_隐藏输入产品.Click
        Panel1采购进货_添加产品框架2.Visible = Not Panel1采购进货_添加产品框架2.Visible
    End Sub

    Private Sub OnPurchaseUnitManageClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1_采购进货_单位管理.Click
        OpenUnitManagement(sender, e)
        读取单位数据()
    End Sub

    Private Sub OnPurchaseCategoryManageClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1_采购进货_商品类别管理.Click
        OpenCategoryManagement(sender, e)
        读取商品类别()
    End Sub

    Private Sub OnPurchaseColorManageClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1_采购进货_颜色管理.Click
        OpenColorManagement(sender, e)
        读取颜色数据()
    End Sub

    Private Sub PaintPurchaseRowNumber(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1采购进货.RowPostPaint
        Try
            Dim rect As New Rectangle(e.RowBounds.Location.X, e.RowBounds.Location.Y, DataGridView1采购进货.RowHeadersWidth - 4, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), DataGridView1采购进货.RowHeadersDefaultCellStyle.Font, rect,
                                  DataGridView1采购进货.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
        Catch ex As Exception
        End Try
    End Sub

End Class
