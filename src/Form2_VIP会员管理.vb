''' <summary>
''' VIP会员管理：会员列表（按卡号、姓名、手机、电话、条码查找），新增、修改、积分调整、VIP分组。
''' 是否读取会员=True 时是前台销售选会员的窗口：双击或 Enter 把所选会员交回（DialogResult.Yes），
''' 会员折扣取其分组的折扣（没有分组时取会员自己的 会员折扣）。
''' </summary>
Public Class Form2_VIP会员管理
    Inherits System.Windows.Forms.Form

    Public 是否读取会员 As Boolean = False
    Public 所选会员卡号 As String = ""
    Public 所选会员ID As Integer = 0
    Public 所选会员名 As String = ""
    Public 所选会员积分 As Integer = 0
    Public 会员折扣 As Double = 1

    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents TextBox1查找 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1新增 As System.Windows.Forms.Button
    Friend WithEvents Button1修改 As System.Windows.Forms.Button
    Friend WithEvents Button1积分调整 As System.Windows.Forms.Button
    Friend WithEvents Button1VIP分组 As System.Windows.Forms.Button
    Friend WithEvents Button1选择 As System.Windows.Forms.Button
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim 查找栏 As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(6)}
        Dim 按钮栏 As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 42, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(4)}
        Me.Label1头 = New System.Windows.Forms.Label With {.Name = "Label1头", .Text = "VIP会员管理", .Dock = DockStyle.Top, .Height = 36, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font(Me.Font.FontFamily, 14.0F, FontStyle.Bold)}
        Me.TextBox1查找 = New System.Windows.Forms.TextBox With {.Name = "TextBox1查找", .Width = 220}
        Me.DataGridView1 = New System.Windows.Forms.DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        Me.Button1新增 = New System.Windows.Forms.Button With {.Name = "Button1新增", .Text = "新增", .Height = 30}
        Me.Button1修改 = New System.Windows.Forms.Button With {.Name = "Button1修改", .Text = "修改", .Height = 30}
        Me.Button1积分调整 = New System.Windows.Forms.Button With {.Name = "Button1积分调整", .Text = "积分调整", .Height = 30}
        Me.Button1VIP分组 = New System.Windows.Forms.Button With {.Name = "Button1VIP分组", .Text = "VIP分组", .Height = 30}
        Me.Button1选择 = New System.Windows.Forms.Button With {.Name = "Button1选择", .Text = "选择[Enter]", .Height = 30, .AutoSize = True}
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button With {.Name = "Button1关闭本窗口", .Text = "关闭", .Height = 30, .DialogResult = DialogResult.Cancel}
        Me.SuspendLayout()
        查找栏.Controls.AddRange(New Control() {New System.Windows.Forms.Label With {.Text = "查找(卡号/姓名/手机/电话/条码)：", .AutoSize = True, .Margin = New Padding(3, 7, 0, 0)}, Me.TextBox1查找})
        按钮栏.Controls.AddRange(New Control() {Me.Button1关闭本窗口, Me.Button1选择, Me.Button1VIP分组, Me.Button1积分调整, Me.Button1修改, Me.Button1新增})
        Me.Controls.AddRange(New Control() {Me.DataGridView1, 查找栏, Me.Label1头, 按钮栏})
        Me.Text = "VIP会员管理"
        Me.ClientSize = New Size(820, 520)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ShowInTaskbar = False
        Me.CancelButton = Me.Button1关闭本窗口
        Me.ResumeLayout(False)
    End Sub

    Private Sub Form2_VIP会员管理_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1选择.Visible = 是否读取会员
        Button1新增.Visible = Not 是否读取会员
        Button1修改.Visible = Not 是否读取会员
        Button1积分调整.Visible = Not 是否读取会员
        Button1VIP分组.Visible = Not 是否读取会员
        If 是否读取会员 Then
            Text = "选择VIP会员"
            Label1头.Text = "选择VIP会员"
            AcceptButton = Button1选择
        End If
        读取会员()
        TextBox1查找.Focus()
    End Sub

    ''' <summary>读出未删除的会员（TBao=1），查找框不空时只要卡号、姓名、手机、电话或条码含有它的。</summary>
    Public Sub 读取会员()
        Try
            Dim 查找 As String = TextBox1查找.Text.Trim
            Dim sql As String = "select v.carno,v.id as 卡号,v.metedate as 姓名,v.地址 as 性别,v.companyPhoneNumber as 手机,v.Accounter as 电话," &
                "isnull(g.viptypename,'') as 分组,isnull(g.会员折扣,v.会员折扣) as 折扣,v.积分,v.SinaBlog as 消费金额,v.homepage as 办卡日期,v.HuiyuanBH as 最近消费日期,v.menberlevel as 备注 " &
                "from vip v left join vipgroup g on g.vipypeid=v.gooddata where v.TBao=1"
            If 查找 <> "" Then sql &= " and (v.id like @p0 or v.metedate like @p0 or v.companyPhoneNumber like @p0 or v.Accounter like @p0 or v.faxnumber like @p0)"
            Dim dt As DataTable = DataAccess.Database.参数查询(sql & " order by v.carno", "%" & 查找 & "%")
            If dt Is Nothing Then Exit Sub
            DataGridView1.DataSource = dt
            DataGridView1.Columns("carno").Visible = False
            DataGridView1.AutoResizeColumns()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub TextBox1查找_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1查找.TextChanged
        读取会员()
    End Sub

    ''' <summary>当前行（没有则 Nothing）。</summary>
    Private Function 当前会员() As DataRowView
        If DataGridView1.CurrentRow Is Nothing Then Return Nothing
        Return TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
    End Function

    Private Sub Button1选择_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1选择.Click
        Dim dr As DataRowView = 当前会员()
        If dr Is Nothing Then MsgBox("请先选择会员.") : Exit Sub
        所选会员ID = CInt(dr("carno"))
        所选会员卡号 = dr("卡号").ToString
        所选会员名 = dr("姓名").ToString
        所选会员积分 = CInt(Val(dr("积分").ToString))
        会员折扣 = CDbl(dr("折扣"))
        DialogResult = DialogResult.Yes
    End Sub

    Private Sub Button1新增_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1新增.Click
        Dim f As New Form2_VIP会员管理_add
        If f.ShowDialog() = DialogResult.OK Then 读取会员()
    End Sub

    Private Sub Button1修改_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1修改.Click
        Dim dr As DataRowView = 当前会员()
        If dr Is Nothing Then MsgBox("请先选择要修改的会员.") : Exit Sub
        Dim f As New Form2_VIP会员管理_add
        f.修改 = True
        f.修改id = CInt(dr("carno"))
        If f.ShowDialog() = DialogResult.OK Then 读取会员()
    End Sub

    Private Sub Button1积分调整_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1积分调整.Click
        Dim dr As DataRowView = 当前会员()
        If dr Is Nothing Then MsgBox("请先选择要调整积分的会员.") : Exit Sub
        Dim f As New Form2_VIP会员积分调整
        f.调整积分VIPID = CInt(dr("carno"))
        f.VIP编号 = dr("卡号").ToString
        f.VIP姓名 = dr("姓名").ToString
        f.目前积分 = CInt(Val(dr("积分").ToString))
        If f.ShowDialog() = DialogResult.OK Then 读取会员()
    End Sub

    Private Sub Button1VIP分组_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1VIP分组.Click
        Dim f As New Form2基础信息_VIP类别管理
        f.ShowDialog()
        读取会员()
    End Sub

    ''' <summary>双击或 Enter：选会员时交回所选会员，管理时修改它。</summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        If 是否读取会员 Then Button1选择.PerformClick() Else Button1修改.PerformClick()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.Handled = True
        If 是否读取会员 Then Button1选择.PerformClick() Else Button1修改.PerformClick()
    End Sub
End Class
