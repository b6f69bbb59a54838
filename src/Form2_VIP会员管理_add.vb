''' <summary>
''' A dialog that adds a new VIP member or edits an existing one in the vip table, and also lets the
''' user manage VIP groups. The caller sets 修改 and 修改id before showing the form. Load either
''' proposes the next card number or copies the row whose carno is 修改id into the controls. One save
''' handler then validates the input, doubles single quotes in the text values, and either updates
''' that row or checks for duplicates and inserts a new one. Setting DialogResult to OK is how the
''' calling form learns that data changed.
''' </summary>
Public Class Form2_VIP会员管理_add
    ''' <summary>
    ''' Read only in Load and in the save handler, so it must be set before the form is shown; True
    ''' selects the UPDATE path.
    ''' </summary>
    Public 修改 As Boolean = False '辨别是否是修改数据
    ''' <summary>
    ''' The carno of the row to load and update; it is used only when 修改 is True.
    ''' </summary>
    Public 修改id As Integer = 0
    ''' <summary>
    ''' Set after a save-and-new insert, because the form stays open then and closing it must still
    ''' report that a record was added.
    ''' </summary>
    Private 已保存并新建 As Boolean = False
    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        ' Setting DialogResult on a modal form closes it with OK, so the caller refreshes even
        ' though the last action was not a save.
        If 已保存并新建 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Both save buttons run this handler. Nothing is written until the name is non-blank and the
    ''' spending amount is blank (0) or converts to Double.
    ''' </summary>
    Private Sub Button1确定保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定保存.Click, Button1确定保存并新建.Click
        Try
            If TextBox1VIP姓名.Text.Trim = "" Then
                MsgBox("VIP姓名不能为空.")
                TextBox1VIP姓名.Focus()
                Exit Sub
            End If
            Dim 消费金额 As Double
            Try
                If TextBox1VIP消费金额.Text.Trim = "" Then
                    消费金额 = 0
                Else
                    消费金额 = TextBox1VIP消费金额.Text.Trim
                End If
            Catch ex As Exception
                MsgBox("消费金额只允许小数.")
                TextBox1VIP消费金额.SelectAll()
                TextBox1VIP消费金额.Focus()
                Exit Sub
            End Try
            Dim 积分 As String
            Dim 办卡日期 As String
            Dim VIPQQ As String
            Dim 备注 As String
            Dim 电话 As String
            Dim 卡号 As String
            Dim 类别 As String
            Dim 身份证号 As String
            Dim 手机 As String
            Dim 条码 As String
            Dim 姓名 As String
            Dim 最近消费日期 As String
            Dim sex As String = "男"


            VIPQQ = TextBox1VIPQQ.Text.Trim
            办卡日期 = DateTimePicker1VIP办卡日期.Value.ToString("yyyy-MM-dd")
            备注 = TextBox1vip备注.Text.Trim
            电话 = TextBox1VIP电话.Text.Trim
            积分 = TextBox1VIP积分.Text.Trim
            卡号 = TextBox1VIP卡号.Text.Trim
            类别 = ComboBox1VIP类别.SelectedValue
            身份证号 = TextBox1VIP身份证号.Text.Trim
            手机 = TextBox1VIP手机.Text.Trim
            条码 = TextBox1VIP条码.Text.Trim
            姓名 = TextBox1VIP姓名.Text.Trim
            最近消费日期 = DateTimePicker1VIP最近消费日期.Value.ToString("yyyy-MM-dd")
            If RadioButton1女.Checked Then
                sex = "女"
            End If
            ' TBao is written only by the UPDATE; the INSERT column list leaves TBao out.
            Dim 有效 As Integer = 1
            If CheckBox1已删除.Checked = True Then
                有效 = 0
            End If

            If 修改 Then
                ' Each quote-doubled value stays inside its literal, so a name like O'Neil is
                ' stored as typed. The UPDATE also rewrites the card number (id) and clears 我们的网店.
                If DataAccess.Database.ExecuteNonQuery("UPDATE vip SET metedate=N'" & 姓名.Replace("'", "''") & "',blog='" & VIPQQ.Replace("'", "''") & "',homepage='" & 办卡日期 & "',menberlevel='" & 备注.Replace("'", "''") & "',Accounter='" & 电话.Replace("'", "''") & "',积分='" & 积分.Replace("'", "''") & "',id=N'" & 卡号.Replace("'", "''") & "',gooddata='" & 类别 & "' ,postalcode='" & 身份证号.Replace("'", "''") & "',companyPhoneNumber='" & 手机.Replace("'", "''") & "',faxnumber='" & 条码.Replace("'", "''") & "',SinaBlog='" & 消费金额 & "',地址='" & sex & "',HuiyuanBH='" & 最近消费日期 & "',TBao='" & 有效 & "',我们的网店='' WHERE         carno=" & 修改id) Then
                    MsgBox(姓名 & ",恭喜你，修改成功。")
                    Me.DialogResult = Windows.Forms.DialogResult.OK '1.让上级窗口知道我们关闭的原因
                    Me.Close() '2.关闭窗口
                Else
                    MsgBox("保存失败.")
                End If
            Else
                ' A new member is rejected if any row shares the name or any of the three number
                ' fields (a blank number field matches nothing).
                Dim 会员表 As DataTable = DataAccess.Database.GetDataTable("SELECT * FROM vip WHERE   metedate='" & 姓名.Replace("'", "''") & "' OR (postalcode = '" & 身份证号.Replace("'", "''") & "' AND postalcode<>'') OR (Accounter = '" & 电话.Replace("'", "''") & "' AND Accounter<>'') OR (companyPhoneNumber = '" & 手机.Replace("'", "''") & "' AND companyPhoneNumber<>'')")
                If 会员表.Rows.Count > 0 Then
                    MsgBox("该VIP会员已经存在,不能创建,请重新输入.")
                    TextBox1VIP姓名.Focus()
                    Exit Sub
                End If
                If DataAccess.Database.ExecuteNonQuery("INSERT INTO vip ( blog,  homepage,menberlevel,Accounter,积分,id,gooddata,postalcode ,companyPhoneNumber,faxnumber,SinaBlog,metedate,HuiyuanBH,地址,我们的网店 ) VALUES (        '" & VIPQQ.Replace("'", "''") & "',  N'" & 办卡日期 & "', N'" & 备注.Replace("'", "''") & "', N'" & 电话.Replace("'", "''") & "', N'" & 积分.Replace("'", "''") & "', N'" & 卡号.Replace("'", "''") & "'  , '" & 类别 & "', N'" & 身份证号.Replace("'", "''") & "', N'" & 手机.Replace("'", "''") & "', N'" & 条码.Replace("'", "''") & "', '" & 消费金额 & "', N'" & 姓名.Replace("'", "''") & "', N'" & 最近消费日期 & "', N'" & sex & "', '' )") Then
                    ' Both buttons share this handler, so the button's caption decides whether the
                    ' form stays open. Group, dates and sex are kept for the next entry, and the
                    ' amount and points reset to 0.00 and 0.
                    If CType(sender, Button).Text.Trim = "确定保存并新建" Then
                        TextBox1VIP条码.Text = ""
                        TextBox1VIP姓名.Text = ""
                        TextBox1VIP手机.Text = ""
                        TextBox1VIP电话.Text = ""
                        TextBox1VIP身份证号.Text = ""
                        TextBox1VIPQQ.Text = ""
                        TextBox1VIP消费金额.Text = "0.00"
                        TextBox1VIP积分.Text = "0"
                        TextBox1vip备注.Text = ""
                        已保存并新建 = True
                        设置卡号()
                        Exit Sub
                    End If
                    Me.DialogResult = Windows.Forms.DialogResult.OK '1.让上级窗口知道我们关闭的原因
                Else
                    MsgBox("保存失败.")
                End If
            End If
        Catch ex As Exception
            ' Errors are shown as well as logged, so a failed save does not pass for a saved one.
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    Private Sub Form2_VIP会员管理_add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The checkbox appears only when the logger's developer field matches this fixed
            ' value. The next check hides it again in add mode, so it shows only when editing.
            If AppGlobals.ErrorLogger.软件开发者 = "garvivan" Then
                CheckBox1已删除.Visible = True
            End If
            If Me.修改 = False Then
                CheckBox1已删除.Visible = False
            End If

            TextBox1VIP姓名.Focus()

            读取vip分组()
            If 修改 = False Then
                设置卡号()
            Else

                Label1头.Text = "VIP会员管理-修改"
                Dim 会员表 As DataTable = DataAccess.Database.GetDataTable("select * from vip where " & _
 " carno = " & 修改id)
                If 会员表.Rows.Count > 0 Then
                    TextBox1VIP姓名.Text = 会员表.Rows(0).Item("metedate")
                    TextBox1VIP卡号.Text = 会员表.Rows(0).Item("id")
                    Dim 是男 As Boolean
                    ' A blank 地址 value counts as male, as does 男; any other value selects 女.
                    If 会员表.Rows(0).Item("地址").ToString.Trim = "" OrElse 会员表.Rows(0).Item("地址").ToString = "男" Then
                        是男 = True
                    Else
                        是男 = False '女
                    End If
                    If 是男 Then
                        RadioButton1男.Checked = True
                    Else
                        RadioButton1女.Checked = True
                    End If

                    TextBox1VIP条码.Text = 会员表.Rows(0).Item("faxnumber")
                    TextBox1VIP手机.Text = 会员表.Rows(0).Item("companyPhoneNumber")
                    TextBox1VIP身份证号.Text = 会员表.Rows(0).Item("postalcode")
                    DateTimePicker1VIP办卡日期.Value = 会员表.Rows(0).Item("homepage")
                    DateTimePicker1VIP最近消费日期.Value = 会员表.Rows(0).Item("HuiyuanBH")
                    TextBox1VIP积分.Text = 会员表.Rows(0).Item("积分")
                    TextBox1VIP电话.Text = 会员表.Rows(0).Item("Accounter")
                    TextBox1VIPQQ.Text = 会员表.Rows(0).Item("blog")
                    TextBox1vip备注.Text = 会员表.Rows(0).Item("menberlevel")
                    ComboBox1VIP类别.SelectedValue = 会员表.Rows(0).Item("gooddata")
                    Button1确定保存并新建.Visible = False
                    ' The save-and-new button is hidden in edit mode, so the save button moves 80
                    ' pixels left to fill the gap.
                    Me.Button1确定保存.Location = New Point(Me.Button1确定保存.Location.X - 80, Me.Button1确定保存.Location.Y)
                    Dim 消费金额 As Double = 会员表.Rows(0).Item("SinaBlog")
                    TextBox1VIP消费金额.Text = 消费金额
                    TextBox1VIP姓名.SelectionStart = TextBox1VIP姓名.Text.Length
                    ' TBao false marks a deleted member, which is the reverse of the save handler
                    ' writing 0 when the box is checked.
                    If 会员表.Rows(0).Item("TBao") = False Then
                        CheckBox1已删除.Checked = True
                    End If
                Else
                    MsgBox("会员信息不存在.")
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            ' Load errors are only logged, so a failure part-way leaves the fields that were
            ' already filled.
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

    Public Sub 设置卡号()
        Try
            ' The next number is the highest carno plus 1, or 1 if the table is empty.
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from vip")
            Dim 编号 As String = "1"

            If dt.Rows.Count > 0 Then
                编号 = dt.Compute("max(carno)", "") + 1
            End If

            ' Zeros are added one at a time up to 8 digits: 42 becomes 00000042.
            While 编号.Length < 8
                编号 = "0" & 编号
            End While

            ' Any error is swallowed here, so the card box keeps whatever text it had before.
            TextBox1VIP卡号.Text = "VIP" & 编号
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' 读取VIP分组数据
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub 读取vip分组()
        Try
            Try
                ' Unbinding first makes the rebind below load a fresh table after the groups have
                ' been edited.
                ComboBox1VIP类别.DataSource = Nothing
            Catch ex As Exception
            End Try
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select * from vipgroup")
            ComboBox1VIP类别.DisplayMember = "viptypename"
            ComboBox1VIP类别.ValueMember = "vipypeid"
            ComboBox1VIP类别.DataSource = dt
            ' If vipgroup is empty, this throws and the Catch leaves the combo with nothing
            ' selected.
            ComboBox1VIP类别.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1VIP分组管理_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1VIP分组管理.Click
        Try
            Dim VIP分组编辑 As New Form2基础信息_VIP类别管理
            ' Runs after the group dialog closes, so added or renamed groups appear; the selection
            ' goes back to the first group.
            VIP分组编辑.ShowDialog()
            读取vip分组()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox1VIP积分_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1VIP积分.KeyPress
        Try
            ' Every key outside 0–9 is blocked first, including backspace and the dot.
            If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
                e.Handled = True
            End If


            ' Backspace and the dot are then allowed again, so the points box accepts digits, one
            ' or more dots, and deletion.
            If e.KeyChar = ChrW(Keys.Back) OrElse e.KeyChar = "."c Then
                e.Handled = False
            End If


            If e.KeyChar = ChrW(Keys.Back) Then
                e.Handled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox1VIP消费金额_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1VIP消费金额.KeyPress
        Try
            ' Char.IsDigit already covers 0 and 9; any other character except the dot is blocked
            ' here.
            If Not (e.KeyChar = "0" OrElse e.KeyChar = "9" OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ".") Then
                e.Handled = True
            End If
            '如果是小数点，并且小数点已经存在，则不接受键入的小数点
            Dim 小数点位置 As Integer = TextBox1VIP消费金额.Text.IndexOf("."c)
            If e.KeyChar = "." AndAlso 小数点位置 > 0 Then
                e.Handled = True
            End If

            ' Backspace fails the digit test above, so it is allowed again last to keep deletion
            ' working.
            If e.KeyChar = ChrW(Keys.Back) Then
                e.Handled = False
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
