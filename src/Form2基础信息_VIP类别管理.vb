''' <summary>
''' VIP会员分组：vipgroup 的列表（分组名称、会员折扣），添加、改名（连同折扣）、删除。
''' 折扣是乘数：1 为不打折，0.9 为九折；前台销售选会员时按会员所在分组的折扣算价。
''' </summary>
Public Class Form2基础信息_VIP类别管理
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1名称 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1折扣 As System.Windows.Forms.TextBox
    Friend WithEvents Button1添加 As System.Windows.Forms.Button
    Friend WithEvents Button1修改 As System.Windows.Forms.Button
    Friend WithEvents Button1删除 As System.Windows.Forms.Button
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim 编辑栏 As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .Padding = New Padding(6)}
        Dim 按钮栏 As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
        Me.DataGridView1 = New System.Windows.Forms.DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Me.TextBox1名称 = New System.Windows.Forms.TextBox With {.Name = "TextBox1名称", .Width = 160}
        Me.TextBox1折扣 = New System.Windows.Forms.TextBox With {.Name = "TextBox1折扣", .Width = 60, .Text = "1"}
        Me.Button1添加 = New System.Windows.Forms.Button With {.Name = "Button1添加", .Text = "添加", .Height = 30}
        Me.Button1修改 = New System.Windows.Forms.Button With {.Name = "Button1修改", .Text = "修改", .Height = 30}
        Me.Button1删除 = New System.Windows.Forms.Button With {.Name = "Button1删除", .Text = "删除", .Height = 30}
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button With {.Name = "Button1关闭本窗口", .Text = "关闭", .Height = 30, .DialogResult = DialogResult.Cancel}
        Me.SuspendLayout()
        编辑栏.Controls.AddRange(New Control() {New System.Windows.Forms.Label With {.Text = "分组名称：", .AutoSize = True, .Margin = New Padding(3, 7, 0, 0)}, Me.TextBox1名称,
            New System.Windows.Forms.Label With {.Text = "会员折扣：", .AutoSize = True, .Margin = New Padding(3, 7, 0, 0)}, Me.TextBox1折扣})
        按钮栏.Controls.AddRange(New Control() {Me.Button1关闭本窗口, Me.Button1删除, Me.Button1修改, Me.Button1添加})
        Me.Controls.AddRange(New Control() {Me.DataGridView1, 编辑栏, 按钮栏})
        Me.Text = "VIP会员分组"
        Me.ClientSize = New Size(480, 400)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ShowInTaskbar = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.Button1关闭本窗口
        Me.ResumeLayout(False)
    End Sub

    Private Sub Form2基础信息_VIP类别管理_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        读取分组()
    End Sub

    Public Sub 读取分组()
        Dim dt As DataTable = DataAccess.Database.参数查询("select vipypeid,viptypename as 分组名称,会员折扣 from vipgroup order by vipypeid")
        If dt Is Nothing Then Exit Sub
        DataGridView1.DataSource = dt
        DataGridView1.Columns("vipypeid").Visible = False
    End Sub

    Private Function 当前分组() As DataRowView
        If DataGridView1.CurrentRow Is Nothing Then Return Nothing
        Return TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
    End Function

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        Dim dr As DataRowView = 当前分组()
        If dr Is Nothing Then Exit Sub
        TextBox1名称.Text = dr("分组名称").ToString
        TextBox1折扣.Text = dr("会员折扣").ToString
    End Sub

    Private Sub Button1添加_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1添加.Click
        保存(0)
    End Sub

    Private Sub Button1修改_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1修改.Click
        Dim dr As DataRowView = 当前分组()
        If dr Is Nothing Then MsgBox("请先选择要修改的分组.") : Exit Sub
        保存(CInt(dr("vipypeid")))
    End Sub

    ''' <summary>ID 为 0 时添加，否则改这一组；名称不能为空，折扣是 0 到 1 之间的数（空为 1）。</summary>
    Private Sub 保存(ByVal ID As Integer)
        Dim 名称 As String = TextBox1名称.Text.Trim
        Dim 折扣 As String = If(TextBox1折扣.Text.Trim = "", "1", TextBox1折扣.Text.Trim)
        If 名称 = "" Then
            MsgBox("分组名称不能为空.")
            TextBox1名称.Focus()
            Exit Sub
        End If
        If Not IsNumeric(折扣) OrElse CDbl(折扣) <= 0 OrElse CDbl(折扣) > 1 Then
            MsgBox("会员折扣只允许0到1之间的小数.")
            TextBox1折扣.Focus()
            Exit Sub
        End If
        If ID = 0 Then
            DataAccess.Database.参数查询("insert into vipgroup (viptypename,会员折扣) values (@p0,@p1)", 名称, CDbl(折扣))
        Else
            DataAccess.Database.参数查询("update vipgroup set viptypename=@p0,会员折扣=@p1 where vipypeid=@p2", 名称, CDbl(折扣), ID)
        End If
        读取分组()
    End Sub

    Private Sub Button1删除_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1删除.Click
        Dim dr As DataRowView = 当前分组()
        If dr Is Nothing Then MsgBox("请先选择要删除的分组.") : Exit Sub
        If MsgBox("确定删除分组 " & dr("分组名称").ToString & " 吗？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        DataAccess.Database.参数查询("delete from vipgroup where vipypeid=@p0", CInt(dr("vipypeid")))
        读取分组()
    End Sub
End Class
