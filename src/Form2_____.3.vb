Partial Class Form2_程序设置
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles only binds to a field declared WithEvents, so renaming or removing that button field
    ''' also breaks this handler.
    ''' </summary>
    Private Sub CloseSettingsForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Try
            ' Close raises FormClosing first, and a handler there can cancel it. A form shown with
            ' Show is disposed here, while one shown with ShowDialog is only hidden and returns
            ' DialogResult.Cancel.
            Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
