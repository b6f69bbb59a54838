Imports AppGlobals

''' <summary>
''' 基础信息的列表窗口共用的底子：一张表（主键 ID）的名称列表，名称框，添加/修改/删除/关闭。
''' 子类在 New 里给出标题、表名、名称列和它的标签；给了 上级列 的表显示成树。
''' </summary>
Public Class Form2基础信息_列表
    Inherits System.Windows.Forms.Form

    Protected 表名, 名称列 As String
    ''' <summary>上级的 ID 所在的列；空则列表不分层。</summary>
    Protected 上级列 As String = ""
    Friend WithEvents TreeView1 As New TreeView With {.Name = "TreeView1", .Dock = DockStyle.Fill, .HideSelection = False}
    Friend 编辑栏 As New FlowLayoutPanel With {.Name = "编辑栏", .Dock = DockStyle.Bottom, .AutoSize = True, .Padding = New Padding(6)}
    Friend 按钮栏 As New FlowLayoutPanel With {.Name = "按钮栏", .Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
    Friend Label1名称 As New Label With {.Name = "Label1名称", .AutoSize = True, .Margin = New Padding(3, 7, 0, 0)}
    Friend TextBox1名称 As New TextBox With {.Name = "TextBox1名称", .Width = 160}
    Friend WithEvents Button1添加 As New Button With {.Name = "Button1添加", .Text = "添加", .Height = 30}
    Friend WithEvents Button1修改 As New Button With {.Name = "Button1修改", .Text = "修改", .Height = 30}
    Friend WithEvents Button1删除 As New Button With {.Name = "Button1删除", .Text = "删除", .Height = 30}
    Friend WithEvents Button1关闭本窗口 As New Button With {.Name = "Button1关闭本窗口", .Text = "关闭", .Height = 30, .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal 标题 As String, ByVal 表名 As String, ByVal 名称列 As String, ByVal 标签 As String)
        Me.表名 = 表名 : Me.名称列 = 名称列
        Text = 标题
        Label1名称.Text = 标签 & "："
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(600, 460)
        ShowInTaskbar = False
        MinimizeBox = False
        CancelButton = Button1关闭本窗口
        编辑栏.Controls.AddRange({Label1名称, TextBox1名称})
        按钮栏.Controls.AddRange({Button1关闭本窗口, Button1删除, Button1修改, Button1添加})
        Controls.AddRange({TreeView1, 编辑栏, 按钮栏})
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        读取列表()
    End Sub

    ''' <summary>读出整张表；有上级列时挂到上级下面，上级找不到的放在顶层。节点的 Tag 是它的行。读完后不选中任何行，编辑框清空。</summary>
    Protected Overridable Sub 读取列表()
        Try
            TreeView1.Nodes.Clear()
            Dim 数据 As DataTable = DataAccess.Database.参数查询("select * from " & 表名 & " order by ID")
            Dim 节点 As New Dictionary(Of String, TreeNode)
            For Each dr As DataRow In 数据.Rows
                节点(dr("ID").ToString) = New TreeNode(dr(名称列).ToString) With {.Tag = dr}
            Next
            For Each dr As DataRow In 数据.Rows
                Dim 上级 As TreeNode = Nothing
                If 上级列 <> "" AndAlso dr(上级列).ToString <> dr("ID").ToString Then 节点.TryGetValue(dr(上级列).ToString, 上级)
                If 上级 Is Nothing Then TreeView1.Nodes.Add(节点(dr("ID").ToString)) Else 上级.Nodes.Add(节点(dr("ID").ToString))
            Next
            TreeView1.ExpandAll()
            TreeView1.SelectedNode = Nothing
            TextBox1名称.Clear()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>名称列以外要一起保存的列和它们的值（同样顺序）。</summary>
    Protected Overridable Function 附加列() As String()
        Return {}
    End Function
    Protected Overridable Function 附加值() As Object()
        Return {}
    End Function

    ''' <summary>选中一行时把它放进编辑框。</summary>
    Protected Overridable Sub 显示(ByVal dr As DataRow)
        TextBox1名称.Text = dr(名称列).ToString
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        显示(CType(e.Node.Tag, DataRow))
    End Sub

    Private Sub Button1添加_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1添加.Click
        保存(0)
    End Sub

    Private Sub Button1修改_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1修改.Click
        If TreeView1.SelectedNode Is Nothing Then MsgBox("请先选择要修改的" & Label1名称.Text.TrimEnd("："c)) : Exit Sub
        保存(CInt(CType(TreeView1.SelectedNode.Tag, DataRow)("ID")))
    End Sub

    ''' <summary>ID 为 0 时插入一行，否则改这一行；名称不能为空。</summary>
    Private Sub 保存(ByVal ID As Integer)
        Try
            Dim 名称 As String = TextBox1名称.Text.Trim
            If 名称 = "" Then
                MsgBox(Label1名称.Text.TrimEnd("："c) & "不能为空")
                TextBox1名称.Focus()
                Exit Sub
            End If
            Dim 列 As New List(Of String) From {名称列}
            列.AddRange(附加列())
            Dim 值 As New List(Of Object) From {名称}
            值.AddRange(附加值())
            Dim sql As String
            If ID = 0 Then
                sql = "insert into " & 表名 & " (" & String.Join(",", 列) & ") values (" & String.Join(",", 列.Select(Function(c, i) "@p" & i)) & ")"
            Else
                sql = "update " & 表名 & " set " & String.Join(",", 列.Select(Function(c, i) c & "=@p" & i)) & " where ID=@p" & 列.Count
                值.Add(ID)
            End If
            If DataAccess.Database.参数查询(sql, 值.ToArray()) IsNot Nothing Then 读取列表()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1删除_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1删除.Click
        Try
            If TreeView1.SelectedNode Is Nothing Then MsgBox("请先选择要删除的" & Label1名称.Text.TrimEnd("："c)) : Exit Sub
            If MsgBox("确定删除 " & TreeView1.SelectedNode.Text & " 吗？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            DataAccess.Database.参数查询("delete from " & 表名 & " where ID=@p0", CInt(CType(TreeView1.SelectedNode.Tag, DataRow)("ID")))
            读取列表()
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub
End Class
