''' <summary>
''' 结算：显示应收款、原价、优惠，收款后显示找零。付款方式为 综合支付 时由现金、银行卡和积分
''' （会员才有，积分 × 积分转金额 抵现，不超过会员积分）组成收款。Enter 确定（返回 OK），Esc 取消。
''' </summary>
Public Class Form_前台销售_结算
    Inherits System.Windows.Forms.Form

    Public 应收款 As Double = 0
    Public 原价 As Double = 0
    Public 销售订单号 As String = ""
    Public VIP会员id As Integer = 0
    ''' <summary>会员可用积分（调用者从标签取来的文字）。</summary>
    Public 积分 As String = ""
    Public 付款方式 As String = "现金"

    Friend WithEvents ComboBox付款方式 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox收款 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox综合_现金 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox综合_银行卡 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox综合_积分 As System.Windows.Forms.TextBox
    Friend WithEvents Label单号 As System.Windows.Forms.Label
    Friend WithEvents Label应收款 As System.Windows.Forms.Label
    Friend WithEvents Label原价 As System.Windows.Forms.Label
    Friend WithEvents Label会员积分 As System.Windows.Forms.Label
    Friend WithEvents Label找零 As System.Windows.Forms.Label
    Friend WithEvents Button确定 As System.Windows.Forms.Button
    Friend WithEvents Button取消 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim big As New System.Drawing.Font(Me.Font.FontFamily, 14.0F, System.Drawing.FontStyle.Bold)
        Dim 布局 As New System.Windows.Forms.TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(8)}
        Me.Label单号 = New System.Windows.Forms.Label With {.Name = "Label单号", .AutoSize = True}
        Me.Label应收款 = New System.Windows.Forms.Label With {.Name = "Label应收款", .AutoSize = True, .Font = big, .ForeColor = System.Drawing.Color.Red}
        Me.Label原价 = New System.Windows.Forms.Label With {.Name = "Label原价", .AutoSize = True}
        Me.ComboBox付款方式 = New System.Windows.Forms.ComboBox With {.Name = "ComboBox付款方式", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
        Me.ComboBox付款方式.Items.AddRange(New Object() {"现金", "银行卡", "综合支付"})
        Me.TextBox收款 = New System.Windows.Forms.TextBox With {.Name = "TextBox收款", .Width = 160, .Font = big}
        Me.TextBox综合_现金 = New System.Windows.Forms.TextBox With {.Name = "TextBox综合_现金", .Width = 160, .Text = "0"}
        Me.TextBox综合_银行卡 = New System.Windows.Forms.TextBox With {.Name = "TextBox综合_银行卡", .Width = 160, .Text = "0"}
        Me.TextBox综合_积分 = New System.Windows.Forms.TextBox With {.Name = "TextBox综合_积分", .Width = 160, .Text = "0"}
        Me.Label会员积分 = New System.Windows.Forms.Label With {.Name = "Label会员积分", .AutoSize = True}
        Me.Label找零 = New System.Windows.Forms.Label With {.Name = "Label找零", .AutoSize = True, .Font = big}
        Me.Button确定 = New System.Windows.Forms.Button With {.Name = "Button确定", .Text = "确定[Enter]", .AutoSize = True}
        Me.Button取消 = New System.Windows.Forms.Button With {.Name = "Button取消", .Text = "取消[Esc]", .AutoSize = True, .DialogResult = DialogResult.Cancel}
        Me.SuspendLayout()
        For Each 行 As Object() In New Object()() {
                New Object() {"单号", Label单号}, New Object() {"应收款", Label应收款}, New Object() {"原价", Label原价},
                New Object() {"付款方式", ComboBox付款方式}, New Object() {"收款", TextBox收款},
                New Object() {"现金", TextBox综合_现金}, New Object() {"银行卡", TextBox综合_银行卡},
                New Object() {"积分抵现", TextBox综合_积分}, New Object() {"会员积分", Label会员积分},
                New Object() {"找零", Label找零}, New Object() {Button确定, Button取消}}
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
        Me.ClientSize = New System.Drawing.Size(340, 380)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_前台销售_结算"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "结算"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Form_前台销售_结算_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim f As String = AppGlobals.ErrorLogger.NumberFormat
        Label单号.Text = 销售订单号
        Label应收款.Text = 应收款.ToString(f)
        Label原价.Text = 原价.ToString(f) & "   优惠 " & (原价 - 应收款).ToString(f)
        Label会员积分.Text = If(VIP会员id > 0, 可用积分().ToString(), "")
        TextBox收款.Text = 应收款.ToString(f)
        ComboBox付款方式.SelectedIndex = 0
        Me.ActiveControl = TextBox收款
        TextBox收款.SelectAll()
    End Sub

    Private Function 可用积分() As Double
        Dim n As Double = 0
        Double.TryParse(积分, n)
        Return n
    End Function

    Private Sub 付款方式改变(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox付款方式.SelectedIndexChanged
        付款方式 = ComboBox付款方式.Text
        Dim 综合 As Boolean = (付款方式 = "综合支付")
        TextBox收款.ReadOnly = 综合
        TextBox综合_现金.Enabled = 综合
        TextBox综合_银行卡.Enabled = 综合
        TextBox综合_积分.Enabled = 综合 AndAlso VIP会员id > 0
        计算找零(sender, e)
    End Sub

    ''' <summary>综合支付时 收款 = 现金 + 银行卡 + 积分 × 积分转金额；找零 = 收款 − 应收款。</summary>
    Private Sub 计算找零(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox收款.TextChanged, TextBox综合_现金.TextChanged, TextBox综合_银行卡.TextChanged, TextBox综合_积分.TextChanged
        If TextBox收款.ReadOnly AndAlso sender IsNot TextBox收款 Then
            TextBox收款.Text = (Val(TextBox综合_现金.Text) + Val(TextBox综合_银行卡.Text) + Val(TextBox综合_积分.Text) * AppGlobals.ErrorLogger.积分转金额).ToString(AppGlobals.ErrorLogger.NumberFormat)
        End If
        Label找零.Text = (Val(TextBox收款.Text) - 应收款).ToString(AppGlobals.ErrorLogger.NumberFormat)
    End Sub

    Private Sub Button确定_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button确定.Click
        If Not IsNumeric(TextBox收款.Text) OrElse CDbl(TextBox收款.Text) < 应收款 Then
            MsgBox("收款金额不足", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If Val(TextBox综合_积分.Text) > 可用积分() Then
            MsgBox("会员积分不足", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        For Each f As Form1 In Application.OpenForms.OfType(Of Form1)()
            f.正在处理()
        Next
    End Sub
End Class
