' Shows one VIP member's number, name and current points, takes a signed points adjustment, then
' writes the new total to the vip table and records the change with a note and date. The caller
' sets the four public fields before showing the form, and Load copies them into the boxes. Save
' reads the current total back from its box rather than from the field.
Imports AppGlobals
Imports DataAccess

Public Class Form2_VIP会员积分调整
    ''' <summary>
    ''' Zero means no member, so Load leaves the display boxes empty.
    ''' </summary>
    Public 调整积分VIPID As Integer = 0
    Public VIP编号 As String = ""
    Public VIP姓名 As String = ""
    Public 目前积分 As Integer = 0

    Private Sub Form2_VIP会员积分调整_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If 调整积分VIPID > 0 Then
                TextBox1VIP编号.Text = VIP编号
                TextBox1姓名.Text = VIP姓名
                TextBox1目前积分.Text = 目前积分
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox1本次调整积分_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1本次调整积分.KeyPress
        Try
            ' Every key outside 0-9 is swallowed first, then Backspace and the minus sign are let
            ' through again so a deduction such as -50 can be typed.
            If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) Then
                e.Handled = True
            End If
            If e.KeyChar = ControlChars.Back OrElse e.KeyChar = "-"c Then
                e.Handled = False
            End If
            If e.KeyChar = ControlChars.Back Then
                e.Handled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1确定保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定保存.Click
        Try
            If TextBox1本次调整积分.Text.Trim = "" Then
                MsgBox("本次调整积分不能为空！")
                TextBox1本次调整积分.Focus()
                Exit Sub
            End If

            ' For example, a current total of 120 and an entry of -50 give 70.
            Dim 新积分 As Integer = CInt(TextBox1目前积分.Text) + CInt(TextBox1本次调整积分.Text.Trim)
            ' The history row is written only after the balance update succeeds, and OK is returned
            ' only when both succeed; a failed history row puts the balance back.
            If Database.ExecuteNonQuery("update vip set 积分=" & 新积分 & " where carno=" & 调整积分VIPID) Then
                If Database.ExecuteNonQuery("insert into 积分调整 (VIP编号,备注,操作时间,调整积分) values(" & 调整积分VIPID & ",'" & TextBox1备注.Text.Replace("'", "''") & "','" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "'," & CInt(TextBox1本次调整积分.Text.Trim) & ")") Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    ' Restores the total the form showed, passed as parameters.
                    Database.参数查询("update vip set 积分=@p0 where carno=@p1", CInt(TextBox1目前积分.Text), 调整积分VIPID)
                End If
            End If

        Catch ex As Exception
            ' A non-numeric entry such as a lone "-" makes CInt throw and lands here, and the
            ' dialog stays open.
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub
End Class
