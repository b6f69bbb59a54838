''' <summary>
''' Collects a whole-order discount as either a fixed new total or a rate out of 10. The caller sets
''' 旧金额 before showing the form, and Load displays it and starts the timer that focuses the amount
''' box. The two boxes exclude each other: entering one resets the other to its neutral value,
''' "0.00" or "10". Confirm picks the mode from the amount text and fills the public result fields.
''' It then sets DialogResult to OK so the caller can read them.
''' </summary>
Public Class Form_前台销售_整单打折
    '当设置的是整个单要打多少折时
    Public 新金额 As Double = 0
    ''' <summary>
    ''' Stays 1, meaning no change, when the fixed-amount mode is chosen.
    ''' </summary>
    Public 新折扣 As Double = 1
    ''' <summary>
    ''' Empty until confirm; the caller uses it to know whether 新金额 or 新折扣 holds the result.
    ''' </summary>
    Public 整单打折方式 As String = ""

    '自动注入 旧金额
    Public 旧金额 As Double = 0

    '窗口关闭按钮
    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub
    '进入折扣时恢复总金额
    Private Sub TextBox总折扣_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox总折扣.Enter
        Try
            TextBox总金额.Text = "0.00"
            TextBox总金额.BackColor = System.Drawing.Color.WhiteSmoke
            TextBox总折扣.BackColor = System.Drawing.Color.White
        Catch ex As Exception
        End Try
    End Sub
    '进入总金额时恢复折扣
    Private Sub TextBox总金额_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox总金额.Enter
        Try
            TextBox总折扣.Text = "10"
            TextBox总折扣.BackColor = System.Drawing.Color.WhiteSmoke
            TextBox总金额.BackColor = System.Drawing.Color.White
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button确定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button确定.Click
        Try
            ' The check is textual, so "0" or "0.0" still counts as a fixed amount. Example: "88"
            ' sets 新金额 to 88 in mode "固定金额". Otherwise a rate of "8" gives 8 / 10 = 0.8. Text that
            ' is not a number throws, which shows the error box and leaves DialogResult unset.
            If TextBox总金额.Text.Trim <> "0.00" Then
                新金额 = TextBox总金额.Text.Trim
                整单打折方式 = "固定金额"
            Else
                新折扣 = TextBox总折扣.Text.Trim / 10 '打几折 → 乘数
                整单打折方式 = "折扣百分比"
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub
    '金额
    Private Sub TextBox总金额_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox总金额.Leave
        Try
            With CType(sender, TextBox)
                ' Restores "0.00", the value Confirm reads as no fixed amount.
                If .Text.Trim = "" Then .Text = "0.00"
            End With
        Catch ex As Exception

        End Try
    End Sub

    '折扣
    Private Sub TextBox总折扣_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox总折扣.Leave
        Try
            With CType(sender, TextBox)
                ' Restores "10", which becomes a multiplier of 1.0.
                If .Text.Trim = "" Then .Text = "10"
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox总折扣_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox总金额.MouseDown, TextBox总折扣.MouseDown
        Try
            With CType(sender, TextBox)
                ' Selects the whole text so that typing replaces the old value.
                .SelectAll()
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_前台销售_整单打折_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, TextBox总金额.KeyDown, TextBox总折扣.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                Case Keys.Enter
                    ' Passes Nothing because the confirm handler does not use sender or e.
                    Button确定_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception
            Global.AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    '加载时自动生效
    Private Sub Form_前台销售_整单打折_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If the value is zero or negative, the label keeps its designer text.
            If 旧金额 > 0 Then Label旧金额.Text = 旧金额 & "元"
            Me.Timer1.Interval = 100
            Me.Timer1.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    '让焦点在总金额上面
    Private Sub 设置焦点到总金额(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Focus only takes once the form is shown, so it waits 100 ms after Load; entering the
        ' amount box also resets the rate to "10" (no discount).
        Me.Timer1.Enabled = False
        Me.TextBox总金额.Focus()
    End Sub

End Class
