''' <summary>
''' A form that applies bulk updates to 商品表: putting products on or off the shelf, setting their
''' sale discount, and setting their special-price flag. Each action has its own pair of category
''' and supplier combo boxes. On load, categories and suppliers are read into all three pairs, each
''' with a "主目录" entry first whose value means "no filter". Each button builds a WHERE clause from
''' "1=1" plus AND conditions, runs one UPDATE, and on success sets 需要刷新的. On closing, that flag
''' becomes DialogResult.OK so the caller can tell data changed.
''' </summary>
Public Class Form2_商品中心_批量操作

    '*******************************************************************************

    '商品中心 -- 批量操作

    '*******************************************************************************

    Private 需要刷新的 As Boolean = False
    ''' <summary>
    ''' Only read in this class, so it always reaches AddSubCategories as the text "0".
    ''' </summary>
    Private 刷新数据类型 As Integer = 0

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    ''' <summary>
    ''' Puts an empty-valued "主目录" item in each category box, then adds each top-level row with its
    ''' subtree under it. The top-level rows come from a filter expression loaded from resources.
    ''' </summary>
    Public Sub 读取类别()
        Try
            ' The inner Try lets a failed Clear be logged without stopping the load.
            Try
                ComboBox1商品类别.Items.Clear()
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(ex)
            End Try
            ComboBox1商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem("主目录", ""))
            ComboBox1批量折扣_商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem("主目录", ""))
            ComboBox1批量特价_商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem("主目录", ""))
            ' The whole table is passed to AddSubCategories together with each root's ID and
            ' father.
            Dim dt As DataTable = DataAccess.Database.GetDataTable("SELECT ID,类别名称,father,ID,father FROM 商品类别表 ORDER BY father ASC")
            Dim rows As DataRow() = dt.Select(ProcessMemory.ProcessPatcher.LoadResourceString(105184))

            For i As Integer = 0 To rows.Length - 1
                ComboBox1商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem(rows(i)("类别名称").ToString(), rows(i)("ID").ToString()))
                AppGlobals.ErrorLogger.AddSubCategories(CInt(rows(i)("ID").ToString()), CInt(rows(i)("father").ToString()), 0, dt, ComboBox1商品类别, 0, CStr(刷新数据类型))

                ComboBox1批量折扣_商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem(rows(i)("类别名称").ToString(), rows(i)("ID").ToString()))
                AppGlobals.ErrorLogger.AddSubCategories(CInt(rows(i)("ID").ToString()), CInt(rows(i)("father").ToString()), 0, dt, ComboBox1批量折扣_商品类别, 0, CStr(刷新数据类型))

                ComboBox1批量特价_商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem(rows(i)("类别名称").ToString(), rows(i)("ID").ToString()))
                AppGlobals.ErrorLogger.AddSubCategories(CInt(rows(i)("ID").ToString()), CInt(rows(i)("father").ToString()), 0, dt, ComboBox1批量特价_商品类别, 0, CStr(刷新数据类型))
            Next
            ' Index 0 is "主目录", whose empty value makes the click handlers skip the category
            ' filter.
            ComboBox1商品类别.SelectedIndex = 0
            ComboBox1批量折扣_商品类别.SelectedIndex = 0
            ComboBox1批量特价_商品类别.SelectedIndex = 0
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads suppliers with fl=1 into the three supplier boxes.
    ''' </summary>
    Public Sub 读取供应商()
        Try
            Try
                ComboBox1供应商.DataSource = Nothing
                ComboBox1批量折扣_供应商.DataSource = Nothing
                ComboBox1批量特价_供应商.DataSource = Nothing
            Catch ex As Exception
            End Try
            Dim dt As DataTable
            dt = DataAccess.Database.GetDataTable("SELECT ID,gysmc FROM 公司_客户供应商表 WHERE fl=1")
            If dt.Rows.Count > 0 Then
                ComboBox1供应商.DisplayMember = "gysmc"
                ComboBox1供应商.ValueMember = "ID"
                ComboBox1批量折扣_供应商.DisplayMember = "gysmc"
                ComboBox1批量折扣_供应商.ValueMember = "ID"
                ComboBox1批量特价_供应商.DisplayMember = "gysmc"
                ComboBox1批量特价_供应商.ValueMember = "ID"
            End If
            ' The "主目录" row has ID 0 and is inserted at the top, so it is the first item after
            ' binding. The handlers only filter on IDs above 0, so this row means "all suppliers".
            Dim dr As DataRow = dt.NewRow
            dr("ID") = 0
            dr("gysmc") = "主目录"
            dt.Rows.InsertAt(dr, 0)
            ' Each box binds its own copy of the table, so each keeps its own selection.
            ComboBox1供应商.DataSource = dt
            ComboBox1批量折扣_供应商.DataSource = dt.Copy()
            ComboBox1批量特价_供应商.DataSource = dt.Copy()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Categories and suppliers must be loaded before the stock comparator default is set. Any
    ''' exception here is swallowed.
    ''' </summary>
    Private Sub Form2_商品中心_批量操作_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            读取类别()
            读取供应商()
            ComboBox1库存数.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1批量上下架_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1批量上下架.Click
        '1、批量上下架
        Try
            ' This is empty when "主目录" is selected.
            Dim 商品类别ID As String = CType(ComboBox1商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue().ToString().Trim() '取得选中的类别ID
            Dim 供应商ID As String = CStr(ComboBox1供应商.SelectedValue)
            Dim 库存类别 As String = ComboBox1库存数.Text
            Dim 库存数 As String = TextBox1库存数.Text.Trim()
            Dim 库存数值 As Double
            ' Non-numeric input exits silently. Re-formatting with InvariantCulture keeps "." as
            ' the decimal point in the SQL on any locale.
            If Not Double.TryParse(库存数, 库存数值) Then Exit Sub
            库存数 = 库存数值.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Dim 条件 As String = ""
            ' The comparator text chooses the stock test: "库存数" means equality, and ">" or "<"
            ' compare. Any other text adds no stock condition; for example, ">" with 10 gives "AND
            ' 库存>10".
            Select Case 库存类别
                Case "库存数"
                    条件 = "AND 库存=" & 库存数 '现有库存数
                Case ">"
                    条件 = "AND 库存>" & 库存数 '大于某个值
                Case "<"
                    条件 = "AND 库存<" & 库存数 '小于某个值
            End Select
            ' Supplier 0 ("主目录") adds no filter. For example, supplier 3, category 7 and ">" 10
            ' give "WHERE 1=1 AND 库存>10 AND 供应商=3 AND 类别=7".
            If 供应商ID.Trim() <> "" AndAlso CDbl(供应商ID) > 0 Then
                条件 = 条件 & " AND 供应商=" & 供应商ID
            End If
            If 商品类别ID.Trim() <> "" AndAlso CDbl(商品类别ID) > 0 Then
                条件 = 条件 & " AND 类别=" & 商品类别ID
            End If
            ' 上架 is the default; only the 下架处理 radio switches to 0.
            Dim 处理方式 As Integer = 1
            If RadioButton1下架处理.Checked Then 处理方式 = 0
            ' WHERE 1=1 lets every filter start with AND. With no filters chosen, every product
            ' row is updated. 是否上架 becomes 0 for 下架处理 and 1 otherwise.
            If DataAccess.Database.ExecuteNonQuery("UPDATE 商品表 SET 是否上架=" & CStr(处理方式) & " WHERE 1=1 " & 条件) Then
                需要刷新的 = True
                AppGlobals.ErrorLogger.ShowMessage("提示", "恭喜，批量操作完成！", True)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only digits and backspace (Chr(8)) get through, so a minus sign or decimal point cannot be
    ''' typed.
    ''' </summary>
    Private Sub TextBox1库存数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1库存数.KeyPress
        Try
            e.Handled = Not ((e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c))
            If e.KeyChar = Chr(8) Then
                e.Handled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DialogResult is set to OK only if at least one bulk update succeeded; otherwise it is left
    ''' unchanged.
    ''' </summary>
    Private Sub Form2_商品中心_批量操作_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.需要刷新的 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the shelf action, this one has no stock filter; only supplier and category narrow the
    ''' update.
    ''' </summary>
    Private Sub Button1批量折扣_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1批量折扣.Click
        '2、批量设置折扣
        Try
            Dim 商品类别ID As String = CType(ComboBox1批量折扣_商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue().ToString().Trim() '取得选中的类别ID
            Dim 供应商ID As String = CStr(ComboBox1批量折扣_供应商.SelectedValue)
            Dim 销售折扣 As String = TextBox1销售折扣.Text.Trim()
            Dim 折扣值 As Double
            ' The label shows a 1–10 scale with 10 as the default. The parsed value is divided by
            ' 10 and written to 销售折扣.
            If Not Double.TryParse(销售折扣, 折扣值) Then Exit Sub
            销售折扣 = (折扣值 / 10).ToString(System.Globalization.CultureInfo.InvariantCulture)

            ' For example, entering 8 stores 0.8 and entering 10 stores 1. A supplier of 5 then
            ' adds "AND 供应商=5".
            Dim 条件 As String = ""
            If 供应商ID.Trim() <> "" AndAlso CDbl(供应商ID) > 0 Then
                条件 = 条件 & " AND 供应商=" & 供应商ID
            End If
            If 商品类别ID.Trim() <> "" AndAlso CDbl(商品类别ID) > 0 Then
                条件 = 条件 & " AND 类别=" & 商品类别ID
            End If
            If DataAccess.Database.ExecuteNonQuery("UPDATE 商品表 SET 销售折扣=" & 销售折扣 & " WHERE 1=1 " & 条件) Then
                需要刷新的 = True
                AppGlobals.ErrorLogger.ShowMessage("提示", "恭喜，批量设置折扣完成！", True)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Needs no typed value: the radio buttons alone choose the flag, and supplier and category
    ''' filter the rows.
    ''' </summary>
    Private Sub Button1批量特价_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1批量特价.Click
        '3、批量设置特价
        Try
            Dim 商品类别ID As String = CType(ComboBox1批量特价_商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue().ToString().Trim() '取得选中的类别ID
            Dim 供应商ID As String = CStr(ComboBox1批量特价_供应商.SelectedValue)
            Dim 处理方式 As Integer = 1
            ' 正常商品 sets 是否特价 to 0; any other choice sets it to 1.
            If RadioButton1批量特价_正常商品.Checked Then 处理方式 = 0

            Dim 条件 As String = ""
            If 供应商ID.Trim() <> "" AndAlso CDbl(供应商ID) > 0 Then
                条件 = 条件 & " AND 供应商=" & 供应商ID
            End If
            If 商品类别ID.Trim() <> "" AndAlso CDbl(商品类别ID) > 0 Then
                条件 = 条件 & " AND 类别=" & 商品类别ID
            End If
            ' When both boxes are on "主目录", the WHERE clause is just "1=1", so every product gets
            ' the flag.
            If DataAccess.Database.ExecuteNonQuery("UPDATE 商品表 SET 是否特价=" & CStr(处理方式) & " WHERE 1=1 " & 条件) Then
                需要刷新的 = True
                AppGlobals.ErrorLogger.ShowMessage("提示", "恭喜，批量设置特价商品完成！", True)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

End Class
