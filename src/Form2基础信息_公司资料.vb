''' <summary>
''' A company-profile form that loads the first row of the [公司资料] table into its text boxes on open
''' and writes all fields back on save. Choosing a logo copies the image into the application
''' directory and stores only its file name, which the load step resolves against that same
''' directory to show the picture. Saving requires a non-blank company name, then closes the form.
''' </summary>
Public Class Form2基础信息_公司资料

    Private Sub Button1选择logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1选择logo.Click
        Try
            Dim 文件对话框 As New OpenFileDialog
            文件对话框.Title = "请选择图片"
            文件对话框.Filter = "图片文件(*.bmp,*.gif,*.jpg,*.jpeg,*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
            文件对话框.ShowDialog()
            ' Length is an Integer compared with False, which converts to 0, so this is true when
            ' no file was chosen, for example after the dialog is cancelled.
            If 文件对话框.FileName.Length = False Then
                Exit Sub
            Else
                Me.PictureBox1公司商标.ImageLocation = 文件对话框.FileName
                Dim NewName As String = System.IO.Path.GetFileName(文件对话框.FileName)
                Dim NewPath As String = AppGlobals.ErrorLogger.AppDir & "\" & NewName
                ' Full paths are compared case-insensitively so that a logo already in the
                ' application directory is not deleted and then copied onto itself.
                If Not String.Equals(System.IO.Path.GetFullPath(文件对话框.FileName), System.IO.Path.GetFullPath(NewPath), StringComparison.OrdinalIgnoreCase) Then
                    ' CopyFile is called without overwrite, so an existing file with the same name
                    ' is removed first to keep the copy from throwing.
                    If My.Computer.FileSystem.FileExists(NewPath) Then '如果已存在
                        System.IO.File.Delete(NewPath) '删除原文件
                    End If
                    My.Computer.FileSystem.CopyFile(文件对话框.FileName, NewPath)
                End If
                ' Only the bare file name is kept; the load step rebuilds the full path from the
                ' application directory.
                Me.TextBox1LOGO.Text = NewName
            End If
        Catch ex As Exception
            ' Failures such as a locked destination file are logged, not shown, and the text box
            ' keeps its previous value.
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Shared Function SQL转义(ByVal 值 As String) As String
        Return 值.Replace("'", "''")
    End Function

    Private Sub Button1确定保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定保存.Click
        Try
            ' A name made only of spaces trims to empty and is rejected here, before any database
            ' write.
            If Me.TextBox1公司名称.Text.Trim() = "" Then
                MsgBox("请添写公司名称")
                Me.TextBox1公司名称.Focus()
                Exit Sub
            End If

            Dim 备注, 公司QQ, 传真, 电话, 工厂地址, 公司简称, 联系人, 门面地址, 公司名称, 手机, 网址, 邮箱, LOGO As String
            备注 = "" : LOGO = "" : 公司QQ = "" : 传真 = "" : 电话 = "" : 工厂地址 = "" : 公司简称 = ""
            联系人 = "" : 门面地址 = "" : 公司名称 = "" : 手机 = "" : 网址 = "" : 邮箱 = ""

            备注 = Me.TextBox1备注.Text.Trim()
            公司QQ = Me.TextBox1公司QQ.Text.Trim()
            传真 = Me.TextBox1传真.Text.Trim()
            电话 = Me.TextBox1电话.Text.Trim()
            工厂地址 = Me.TextBox1工厂地址.Text.Trim()
            公司简称 = Me.TextBox1公司简称.Text.Trim()
            联系人 = Me.TextBox1联系人.Text.Trim()
            门面地址 = Me.TextBox1门面地址.Text.Trim()
            公司名称 = Me.TextBox1公司名称.Text.Trim()
            手机 = Me.TextBox1手机.Text.Trim()
            网址 = Me.TextBox1网址.Text.Trim()
            邮箱 = Me.TextBox1邮箱.Text.Trim()
            LOGO = Me.TextBox1LOGO.Text.Trim()
            ' The UPDATE has no WHERE clause, so it sets these values on every row of the table;
            ' the load step reads only row 0.
            DataAccess.Database.ExecuteNonQuery(
            "UPDATE [公司资料] SET 备注='" & SQL转义(备注) & _
            "',LOGO='" & SQL转义(LOGO) & _
            "',公司QQ='" & SQL转义(公司QQ) & _
            "',传真='" & SQL转义(传真) & _
            "',电话='" & SQL转义(电话) & _
            "',工厂地址='" & SQL转义(工厂地址) & _
            "',公司简称='" & SQL转义(公司简称) & _
            "',联系人='" & SQL转义(联系人) & _
            "',门面地址='" & SQL转义(门面地址) & _
            "',公司名称='" & SQL转义(公司名称) & _
            "',手机='" & SQL转义(手机) & _
            "',网址='" & SQL转义(网址) & _
            "',邮箱='" & SQL转义(邮箱) & "';")
            MsgBox("保存成功....")
            Me.Close()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Form2公司资料_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim dt_临时 As Data.DataTable
            dt_临时 = DataAccess.Database.GetDataTable("select * from [公司资料];")
            ' With an empty table the boxes stay blank, and a later save updates zero rows.
            If dt_临时.Rows.Count > 0 Then
                Me.TextBox1备注.Text = dt_临时.Rows(0).Item("备注").ToString()
                Me.TextBox1公司QQ.Text = dt_临时.Rows(0).Item("公司QQ").ToString()
                Me.TextBox1传真.Text = dt_临时.Rows(0).Item("传真").ToString()
                Me.TextBox1电话.Text = dt_临时.Rows(0).Item("电话").ToString()
                Me.TextBox1工厂地址.Text = dt_临时.Rows(0).Item("工厂地址").ToString()
                Me.TextBox1公司简称.Text = dt_临时.Rows(0).Item("公司简称").ToString()
                Me.TextBox1联系人.Text = dt_临时.Rows(0).Item("联系人").ToString()
                Me.TextBox1门面地址.Text = dt_临时.Rows(0).Item("门面地址").ToString()
                Me.TextBox1公司名称.Text = dt_临时.Rows(0).Item("公司名称").ToString()
                Me.TextBox1手机.Text = dt_临时.Rows(0).Item("手机").ToString()
                Me.TextBox1网址.Text = dt_临时.Rows(0).Item("网址").ToString()
                Me.TextBox1邮箱.Text = dt_临时.Rows(0).Item("邮箱").ToString()
                ' A database null is DBNull rather than Nothing, so it passes this test and
                ' ToString gives an empty name.
                If dt_临时.Rows(0).Item("LOGO") IsNot Nothing Then
                    Me.TextBox1LOGO.Text = dt_临时.Rows(0).Item("LOGO").ToString()
                    If My.Computer.FileSystem.FileExists(AppGlobals.ErrorLogger.AppDir & "\" & dt_临时.Rows(0).Item("LOGO").ToString()) Then
                        Me.PictureBox1公司商标.ImageLocation = AppGlobals.ErrorLogger.AppDir & "\" & dt_临时.Rows(0).Item("LOGO").ToString()
                    End If
                End If
                ' Puts the caret at the start of the company-name box once the fields are filled.
                Me.TextBox1公司名称.SelectionStart = 0
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Try
            Me.Close()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
End Class
