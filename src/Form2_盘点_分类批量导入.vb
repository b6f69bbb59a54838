Public Class Form2_盘点_分类批量导入
    '此窗体被调用时，设置返回sql条件属性为自己的条件
    Public 返回sql条件 As String = ""
    Private str产品类别 As String = ""

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub 读取产品类别()
        Try
            Try
                Me.TreeView1类别.Nodes.Clear()
            Catch ex As Exception
                Global.AppGlobals.ErrorLogger.ShowErrorBox(ex)
            End Try
            Dim dtb As DataTable = Global.DataAccess.Database.GetDataTable("select * from 商品类别表 where father=0")
            treeview填充(0, TreeView1类别.Nodes, dtb)
            TreeView1类别.ExpandAll()
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
    Private Sub treeview填充(ByVal father As Integer, ByVal 节点集合 As TreeNodeCollection, ByVal 数据表 As DataTable)
        Dim 子类别行() As DataRow = 数据表.Select("father=" & father)
        Dim 节点 As TreeNode = Nothing
        For Each row As DataRow In 子类别行
            节点 = New TreeNode
            节点.Text = row("类别名称").ToString
            节点.Tag = row("id").ToString & "/" & row("类别名称").ToString
            treeview填充(Convert.ToInt32(row("id").ToString), 节点.Nodes, 数据表) '由于是一个表装了所有数据,下面一个节点直接接第一个.
            节点集合.Add(节点)
        Next
    End Sub

    Private Sub Form2_盘点_分类批量导入_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            读取产品类别()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeView1类别_AfterSelect(ByVal sender As System.Object, ByVal e As TreeViewEventArgs) Handles TreeView1类别.AfterSelect
        Try
            Dim 当前分类 As String = TreeView1类别.SelectedNode.Tag.ToString
            Dim 当前分类数据() As String = 当前分类.Split("/"c)
            Dim dtb As DataTable = Global.DataAccess.Database.GetDataTable("select * from 商品类别表")
            If dtb.Rows.Count > 0 Then
                str产品类别 = ""
                查询子分类(当前分类数据(0), dtb)
                str产品类别 = str产品类别 & 当前分类数据(0)
            Else
                If 当前分类数据(0) IsNot Nothing AndAlso 当前分类数据(0).Trim <> "" Then
                    str产品类别 = str产品类别 & 当前分类数据(0)
                End If
            End If
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
    Private Sub 查询子分类(ByVal father As Integer, ByVal dtb As DataTable)
        Try
            Dim 子类别行() As DataRow = dtb.Select("father=" & father)
            For Each row As DataRow In 子类别行
                str产品类别 = str产品类别 & row("id") & "/"
                查询子分类(Convert.ToInt32(row("id").ToString), dtb)
            Next
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
    Private Sub Button1确定导入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定导入.Click
        Try
            返回sql条件 = " and 类别 in (" & str产品类别.Replace("/", ",") & ")"
            If Me.RadioButton1全部分类商品.Checked = True Then
                返回sql条件 = ""
            End If
            If Me.RadioButton1本月未盘点商品.Checked = True Then
                返回sql条件 = ""
                Dim dtb As DataTable = Global.DataAccess.Database.GetDataTable("select * from (select 库存调整明细.* from 库存调整明细 left join 库存调整order on 库存调整明细.调整历史单据_id=库存调整order.调整历史单据_id where 库存调整order.单据类型='盘点' and 库存调整order.IsChecked=1 and year(库存调整order.okTime)*100+MONTH(库存调整order.okTime)=" & DateTime.Now.ToString("yyyyMM") & ") as s") '找出本月已经盘点了的商品.
                Dim 已盘点条码 As String = ""
                If dtb.Rows.Count > 0 Then
                    Dim n As Integer = 0
                    For Each row As DataRow In dtb.Rows
                        If n = 0 Then
                            已盘点条码 = row("条码").ToString.Replace("'", "''")
                            n = 1
                        Else
                            已盘点条码 = 已盘点条码 & "','" & row("条码").ToString.Replace("'", "''")
                        End If
                    Next
                    返回sql条件 = " and 商品条码 not in ('" & 已盘点条码 & "')"
                End If
            End If
            If Me.RadioButton1只选择上架商品.Checked = True Then
                返回sql条件 = 返回sql条件 & " and 是否上架=1"
            ElseIf Me.RadioButton1只选择下架商品.Checked = True Then
                返回sql条件 = 返回sql条件 & " and 是否上架=0"
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
        End Try
    End Sub
End Class
