''' <summary>
''' 修改一行销售商品的数量、折扣、折后价、金额和备注。调用者填入各框和 单价（原销售价），
''' 改动一项时按 单价 重算其余各项；确定返回 Yes，Esc 或取消返回 Cancel。
''' </summary>
Public Class Form_前台销售_修改商品信息
    Inherits System.Windows.Forms.Form

    Public 单价 As Double = 0

    Friend WithEvents Label商品名称 As System.Windows.Forms.Label
    Friend WithEvents Label商品编码 As System.Windows.Forms.Label
    Friend WithEvents TextBox数量 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox折扣 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox折后价 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox金额 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox备注 As System.Windows.Forms.TextBox
    Friend WithEvents Button确定 As System.Windows.Forms.Button
    Friend WithEvents Button取消 As System.Windows.Forms.Button
    Private 正在计算 As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim 布局 As New System.Windows.Forms.TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(8)}
        Me.Label商品名称 = New System.Windows.Forms.Label With {.Name = "Label商品名称", .AutoSize = True}
        Me.Label商品编码 = New System.Windows.Forms.Label With {.Name = "Label商品编码", .AutoSize = True}
        Me.TextBox数量 = New System.Windows.Forms.TextBox With {.Name = "TextBox数量", .Width = 160}
        Me.TextBox折扣 = New System.Windows.Forms.TextBox With {.Name = "TextBox折扣", .Width = 160}
        Me.TextBox折后价 = New System.Windows.Forms.TextBox With {.Name = "TextBox折后价", .Width = 160}
        Me.TextBox金额 = New System.Windows.Forms.TextBox With {.Name = "TextBox金额", .Width = 160}
        Me.TextBox备注 = New System.Windows.Forms.TextBox With {.Name = "TextBox备注", .Width = 160}
        Me.Button确定 = New System.Windows.Forms.Button With {.Name = "Button确定", .Text = "确定[Enter]", .AutoSize = True}
        Me.Button取消 = New System.Windows.Forms.Button With {.Name = "Button取消", .Text = "取消[Esc]", .AutoSize = True, .DialogResult = DialogResult.Cancel}
        Me.SuspendLayout()
        For Each 行 As Object() In New Object()() {
                New Object() {"商品名称", Label商品名称}, New Object() {"商品编码", Label商品编码},
                New Object() {"数量", TextBox数量}, New Object() {"折扣", TextBox折扣},
                New Object() {"折后价", TextBox折后价}, New Object() {"金额", TextBox金额},
                New Object() {"备注", TextBox备注}, New Object() {Button确定, Button取消}}
            If TypeOf 行(0) Is Control Then
                布局.Controls.Add(CType(行(0), Control))
            Else
                布局.Controls.Add(New System.Windows.Forms.Label With {.Text = CStr(行(0)), .AutoSize = True, .Margin = New Padding(3, 6, 3, 0)})
            End If
            布局.Controls.Add(CType(行(1), Control))
        Next
        Me.Controls.Add(布局)
        Me.AcceptButton = Me.Button确定
        Me.CancelButton = Me.Button取消
        Me.ClientSize = New System.Drawing.Size(300, 250)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_前台销售_修改商品信息"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "修改数量折金额"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>改一项，按 单价 重算其余：折后价 = 单价 × 折扣，金额 = 折后价 × 数量。</summary>
    Private Sub 重算(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox数量.TextChanged, TextBox折扣.TextChanged, TextBox折后价.TextChanged, TextBox金额.TextChanged
        If 正在计算 OrElse Not Me.Visible Then Exit Sub
        Dim 数量, 折扣, 折后价, 金额 As Double
        If Not (Double.TryParse(TextBox数量.Text, 数量) And Double.TryParse(TextBox折扣.Text, 折扣) And Double.TryParse(TextBox折后价.Text, 折后价) And Double.TryParse(TextBox金额.Text, 金额)) Then Exit Sub
        If sender Is TextBox折扣 Then
            折后价 = 单价 * 折扣
        ElseIf sender Is TextBox折后价 AndAlso 单价 <> 0 Then
            折扣 = 折后价 / 单价
        ElseIf sender Is TextBox金额 AndAlso 数量 <> 0 Then
            折后价 = 金额 / 数量
            If 单价 <> 0 Then 折扣 = 折后价 / 单价
        End If
        正在计算 = True
        If sender IsNot TextBox折扣 Then TextBox折扣.Text = Math.Round(折扣, 4).ToString()
        If sender IsNot TextBox折后价 Then TextBox折后价.Text = 折后价.ToString(AppGlobals.ErrorLogger.NumberFormat)
        If sender IsNot TextBox金额 Then TextBox金额.Text = (折后价 * 数量).ToString(AppGlobals.ErrorLogger.NumberFormat)
        正在计算 = False
    End Sub

    Private Sub Button确定_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button确定.Click
        For Each t As TextBox In New TextBox() {TextBox数量, TextBox折扣, TextBox折后价, TextBox金额}
            If Not IsNumeric(t.Text) Then
                MsgBox("请输入数字", MsgBoxStyle.OkOnly, "提示")
                t.Focus()
                Exit Sub
            End If
        Next
        Me.DialogResult = DialogResult.Yes
    End Sub
End Class
