Public Class Form2_商品中心

    '*******************************************************************************

    '商品中心：商品列表（带所选仓库的库存），也作前台销售/库存调整/来往帐的选择商品窗口

    '*******************************************************************************

    Public 选择商品模式 As Boolean = False '为 True 时窗口用来选一件商品
    Public 选择商品id As String = ""   '选中商品的 ID
    Public 仓库选择id As Object = Nothing      '调用者的仓库 ID
    Public 不按仓库 As Boolean = False       'True：全部仓库

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form2_商品中心_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If 选择商品模式 Then
                Button1修改产品.Visible = False
                商品删除.Visible = False
            End If
            读取仓库()
            读取商品()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Sub 读取仓库()
        Dim dt As DataTable = DataAccess.Database.GetDataTable("select ID,仓库名称 from 仓库 order by ID")
        Dim dr As DataRow = dt.NewRow
        dr("ID") = 0
        dr("仓库名称") = "全部仓库"
        dt.Rows.InsertAt(dr, 0)
        ComboBox1仓库.DisplayMember = "仓库名称"
        ComboBox1仓库.ValueMember = "ID"
        ComboBox1仓库.DataSource = dt
        If Not 不按仓库 AndAlso 仓库选择id IsNot Nothing AndAlso Val(仓库选择id.ToString) > 0 Then
            ComboBox1仓库.SelectedValue = CInt(Val(仓库选择id.ToString))
        End If
    End Sub

    Public Sub 读取商品()
        Try
            Dim 参数 As New List(Of Object)
            Dim 仓库 As Integer = 0
            If ComboBox1仓库.SelectedValue IsNot Nothing Then 仓库 = CInt(Val(ComboBox1仓库.SelectedValue.ToString))
            Dim 库存 As String = "p.库存" '全部仓库：商品表的库存
            If 仓库 > 0 Then
                库存 = "(select isnull(sum(s.库存量),0) from cangku s where s.商品ID=p.ID and s.仓库=@p0)"
                参数.Add(仓库)
            End If
            Dim sql As String = "select p.ID,p.商品编码,p.商品条码,p.商品名称,p.规格型号,u.单位 as 单位名称,p.销售价,p.会员价," &
                库存 & " as 库存 from 商品表 p left join 单位表 u on u.ID=p.单位"
            Dim 查找 As String = TextBox1查找.Text.Trim
            If 查找 <> "" Then
                Dim 参数名 As String = "@p" & 参数.Count
                sql &= " where p.商品名称 like " & 参数名 & " or p.商品编码 like " & 参数名 & " or p.商品条码 like " & 参数名
                参数.Add("%" & 查找 & "%")
            End If
            Dim dt As DataTable = DataAccess.Database.参数查询(sql & " order by p.ID", 参数.ToArray)
            DataGridView1.DataSource = dt
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1查询_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1查询.Click, ComboBox1仓库.SelectionChangeCommitted
        读取商品()
    End Sub

    Private Sub TextBox1查找_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1查找.KeyDown
        If e.KeyCode = Keys.Enter Then 读取商品()
    End Sub

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub

    '勾选了的行的商品 ID
    Function 选中的商品() As List(Of Integer)
        Dim ids As New List(Of Integer)
        DataGridView1.EndEdit()
        For Each row As DataGridViewRow In DataGridView1.Rows
            If CBool(If(row.Cells("选择列").Value, False)) Then ids.Add(CInt(row.Cells("编号列").Value))
        Next
        Return ids
    End Function

    Private Sub Button1添加新产品_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1添加新产品.Click
        Try
            Dim f As New Form2_商品中心_添加新产品
            If f.ShowDialog() = DialogResult.OK OrElse f.是否有数据 Then 读取商品()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1修改产品_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1修改产品.Click
        Try
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            Dim f As New Form2_商品中心_添加新产品
            f.修改 = True
            f.修改ID = CInt(DataGridView1.CurrentRow.Cells("编号列").Value)
            f.Text = "修改产品"
            If f.ShowDialog() = DialogResult.OK Then 读取商品()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1批量导入产品_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1批量导入产品.Click
        Try
            Dim f As New Form2_商品批量导入
            f.ShowDialog()
            If f.是否有数据导入成功 Then 读取商品()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1条形码打印_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1条形码打印.Click
        Try
            Dim ids As List(Of Integer) = 选中的商品()
            If ids.Count = 0 Then
                MsgBox("请先勾选要打印条码的商品！")
                Exit Sub
            End If
            Dim frm As New Form2_商品条码_模板设计
            frm.模板路径 = AppGlobals.ErrorLogger.TemplateFolder & "\模板1.txt" '模板文件
            frm.模板SQL语句 = "SELECT ID,商品名称,规格型号,商品条码,单位,商品条码 FROM 商品表 WHERE ID in ( " & String.Join(", ", ids) & " )"
            frm.Label1头.Text = "商品条码打印"
            frm.Text = "条码打印模板设计"
            frm.ShowDialog()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    '选择商品模式：返回选中的商品；否则打开批量操作
    Private Sub Button1批量操作_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1批量操作.Click
        Try
            If 选择商品模式 Then
                Dim ids As List(Of Integer) = 选中的商品()
                If ids.Count > 0 Then
                    选择商品id = ids(0).ToString
                ElseIf DataGridView1.CurrentRow IsNot Nothing Then
                    选择商品id = DataGridView1.CurrentRow.Cells("编号列").Value.ToString
                Else
                    Exit Sub
                End If
                DialogResult = DialogResult.OK
            Else
                Dim f As New Form2_商品中心_批量操作
                If f.ShowDialog() = DialogResult.OK Then 读取商品()
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 OrElse DataGridView1.Columns(e.ColumnIndex).Name = "商品删除" OrElse DataGridView1.Columns(e.ColumnIndex).Name = "选择列" Then Exit Sub
        If 选择商品模式 Then
            选择商品id = DataGridView1.Rows(e.RowIndex).Cells("编号列").Value.ToString
            DialogResult = DialogResult.OK
        Else
            Button1修改产品_Click(sender, e)
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Try
            If e.RowIndex < 0 OrElse DataGridView1.Columns(e.ColumnIndex).Name <> "商品删除" Then Exit Sub
            Dim row As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            If MsgBox("确定删除商品 " & row.Cells("名称列").Value.ToString & " 吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "删除商品") <> MsgBoxResult.Yes Then Exit Sub
            Dim id As Integer = CInt(row.Cells("编号列").Value)
            If DataAccess.Database.参数查询("delete from 商品表 where ID=@p0", id) IsNot Nothing Then
                DataAccess.Database.参数查询("delete from cangku where 商品ID=@p0", id)
                读取商品()
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
End Class
