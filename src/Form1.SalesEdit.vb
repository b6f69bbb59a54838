' Keeps the sales grid, the attached member and the order totals in step as the cashier attaches
' or drops a member, edits a line, clears the sale or discounts the whole order. Each path that
' changes prices rewrites the 折扣, 合计金额 and 折后价 cells of the affected rows and then calls 前台销售合计 to
' rebuild the totals. The field _memberDiscount holds the attached member's rate and goes back to
' 1.0 whenever the member is dropped or the sale cleared. _originalTotal is the base for the
' fixed-amount order discount. Every method catches its exceptions and passes them to
' AppGlobals.ErrorLogger.LogError instead of letting them reach the user.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works as a toggle keyed on the member name label: when it is empty a member is picked and
    ''' applied, otherwise the member is removed and row prices restored. The button image switches
    ''' between ImageResource045 and ImageResource034 to show which state is active.
    ''' </summary>
    Private Sub ToggleVipMember(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1前台销售_VIP会员More.Click
        Try
            '这里是会员按钮	
            If Label前台销售_VIP姓名.Text = "" Then
                Dim frm会员 As New Form2_VIP会员管理
                ' The flag is set before ShowDialog so the form sees it when it opens; only a Yes
                ' result is taken as a choice, and any other result leaves the sale unchanged.
                frm会员.是否读取会员 = True

                If frm会员.ShowDialog() = DialogResult.Yes Then
                    TextBox1前台销售_VIP会员.Text = frm会员.所选会员卡号
                    ' The member ID is kept in the text box Tag while Text shows the card number.
                    TextBox1前台销售_VIP会员.Tag = frm会员.所选会员ID
                    ' Filling the name label is what sends the next click of this button to the
                    ' removal branch.
                    Label前台销售_VIP姓名.Text = "会员姓名:" & frm会员.所选会员名
                    Label前台销售_VIP积分.Text = "会员积分:" & frm会员.所选会员积分
                    ' The member rate replaces whatever per-row discount was set before, so
                    ' earlier line edits or an order discount are overwritten.
                    _memberDiscount = frm会员.会员折扣

                    Button1前台销售_VIP会员More.Image = Assets.ImageResources.ImageResource045()
                    Label前台销售_VIP姓名.Focus()
                    ' With an empty grid the totals are left as they were, since 前台销售合计 is called
                    ' only inside this check.
                    If DataGridView1前台销售.RowCount > 0 Then
                        For rowi = 0 To DataGridView1前台销售.RowCount - 1
                            ' Each row keeps the applied member discount in 折扣.
                            DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折扣").Value = _memberDiscount
                            ' The amount is quantity × price × member rate and the discounted unit
                            ' price is price × rate; for example, quantity 2, price 50 and rate
                            ' 0.9 give 90 and 45, formatted with NumberFormat.
                            DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_合计金额").Value = (CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_数量").Value) * CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_销售价").Value) * _memberDiscount).ToString(AppGlobals.ErrorLogger.NumberFormat)
                            DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折后价").Value = (CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_销售价").Value) * _memberDiscount).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        Next
                        前台销售合计()
                    End If
                End If
            Else
                ' Blanking the name label returns the button to attach mode on its next click.
                Label前台销售_VIP积分.Text = ""
                Label前台销售_VIP姓名.Text = ""
                TextBox1前台销售_VIP会员.Text = ""
                TextBox1前台销售_VIP会员.Tag = Nothing
                Button1前台销售_VIP会员More.Image = Assets.ImageResources.ImageResource034()
                Label前台销售_VIP姓名.Focus()
                ' Resetting to 1.0 means no member rate is in effect for code that reads
                ' _memberDiscount afterwards.
                _memberDiscount = 1.0#
                If DataGridView1前台销售.RowCount > 0 Then
                    For rowi = 0 To DataGridView1前台销售.RowCount - 1
                        ' Restoring reads the pre-member values back from the ToolTipText of
                        ' 折扣. If that text is not numeric, CDbl throws and the handler stops
                        ' with only the earlier rows restored.
                        DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折扣").Value = DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折扣").ToolTipText
                        ' Amounts are rebuilt from the restored rate in the same way as when
                        ' attaching, reading the tooltip value rather than the cell value just
                        ' written.
                        DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_合计金额").Value = (CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_数量").Value) * CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_销售价").Value) * CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折扣").ToolTipText)).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折后价").Value = (CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_销售价").Value) * CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折扣").ToolTipText)).ToString(AppGlobals.ErrorLogger.NumberFormat)
                    Next
                    前台销售合计()
                End If
            End If

        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Looks a member up on each text change, but only while _barcodeScanMode is on and the trimmed
    ''' text is not blank; only members whose 状态 is '启用' can match.
    ''' </summary>
    Private Sub SearchVipByCard(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1前台销售_VIP会员.TextChanged
        Try
            Dim 卡号 As String = TextBox1前台销售_VIP会员.Text.Trim
            If Not _barcodeScanMode OrElse (卡号.Trim = "") Then Exit Sub

            ' The subquery takes the group's 会员折扣 when the member's gooddata matches a vipgroup
            ' vipypeid, and isnull falls back to the member's own 会员折扣. Single quotes are doubled
            ' so the card text stays inside the SQL string literal.
            Dim dt As DataTable = DataAccess.Database.GetDataTable("select *, isnull((select 会员折扣 from vipgroup where vipypeid=vip.gooddata),会员折扣) as 分组折扣 from vip where id='" & 卡号.Replace("'", "''") & "' and 状态='启用'")
            ' With no match nothing changes, so a partly typed number leaves any earlier member in
            ' place.
            If dt.Rows.Count > 0 Then
                ' Writing Text inside its own TextChanged handler raises the event again when the
                ' value differs, for example when the typed text had spaces. The lookup then runs
                ' a second time with the stored id.
                TextBox1前台销售_VIP会员.Text = CStr(dt.Rows(0).Item("id"))
                TextBox1前台销售_VIP会员.Tag = dt.Rows(0).Item("carno")
                Label前台销售_VIP姓名.Text = "会员姓名:" & dt.Rows(0).Item("metedate")
                Label前台销售_VIP积分.Text = "会员积分:" & dt.Rows(0).Item("积分")
                _memberDiscount = CDbl(dt.Rows(0).Item("分组折扣"))

                Button1前台销售_VIP会员More.Image = Assets.ImageResources.ImageResource045()
                Label前台销售_VIP姓名.Focus()
                ' The rows are repriced with this rate exactly as in ToggleVipMember.
                If DataGridView1前台销售.RowCount > 0 Then
                    For rowi = 0 To DataGridView1前台销售.RowCount - 1
                        DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折扣").Value = _memberDiscount
                        DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_合计金额").Value = (CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_数量").Value) * CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_销售价").Value) * _memberDiscount).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_折后价").Value = (CDbl(DataGridView1前台销售.Rows(rowi).Cells("Column1前台销售_销售价").Value) * _memberDiscount).ToString(AppGlobals.ErrorLogger.NumberFormat)
                    Next
                    前台销售合计()
                End If
            End If

        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Opens the line-edit dialog for the current row and, on Yes, copies its quantity, discount,
    ''' amount, discounted price and note back. Rows with a missing or blank 商品编码 are skipped. If no
    ''' row is current, CurrentRow is Nothing and the access throws into the catch.
    ''' </summary>
    Private Sub EditSaleItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改数量折金额ToolStripMenuItem.Click
        Try
            '═══修改数量 ,价格 ,折扣
            If DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_商品编码").Value Is Nothing OrElse DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_商品编码").Value.ToString = "" Then Exit Sub

            Dim frm修改商品信息 As New Form_前台销售_修改商品信息


            frm修改商品信息.Label商品名称.Text = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_商品名称").Value.ToString
            frm修改商品信息.Label商品编码.Text = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_商品编码").Value.ToString
            frm修改商品信息.TextBox数量.Text = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_数量").Value.ToString
            ' The Tags pass extra row values to the dialog: the 数量 Tag carries the sale price, and
            ' the 折扣, 折后价 and 金额 Tags carry the current discount.
            frm修改商品信息.TextBox数量.Tag = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_销售价").Value.ToString
            frm修改商品信息.TextBox折扣.Text = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折扣").Value.ToString
            frm修改商品信息.TextBox折扣.Tag = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折扣").Value.ToString

            ' The CDbl-then-CStr round trip normalises the shown number, so a cell holding "45.00"
            ' appears as 45.
            frm修改商品信息.TextBox折后价.Text = CStr(CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折后价").Value.ToString))

            frm修改商品信息.TextBox折后价.Tag = CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折扣").Value.ToString)
            frm修改商品信息.TextBox金额.Text = CStr(CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_合计金额").Value.ToString))
            frm修改商品信息.TextBox金额.Tag = CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折扣").Value.ToString)

            ' Concatenating with an empty string turns a Nothing note into "" instead of failing
            ' on ToString.
            frm修改商品信息.TextBox备注.Text = DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_备注").Value & ""
            frm修改商品信息.单价 = CDbl(DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_销售价").Value.ToString)
            ' Values go back as the dialog's strings, not numbers, and the totals are recomputed
            ' after this If whether or not the result was Yes.
            If frm修改商品信息.ShowDialog = DialogResult.Yes Then
                DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_数量").Value = frm修改商品信息.TextBox数量.Text.Trim
                DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折扣").Value = frm修改商品信息.TextBox折扣.Text.Trim
                DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_合计金额").Value = frm修改商品信息.TextBox金额.Text
                DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_折后价").Value = frm修改商品信息.TextBox折后价.Text

                DataGridView1前台销售.CurrentRow.Cells("Column1前台销售_备注").Value = frm修改商品信息.TextBox备注.Text.Trim
            End If
            前台销售合计()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Empties the grid and resets the member, order number, note, held-order state and totals for
    ''' a fresh sale. Confirmation is asked only when the clicked button's text contains 清空并取消挂单 and
    ''' the grid has rows; answering No leaves everything untouched.
    ''' </summary>
    Private Sub ClearSale(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button前台销售_清空.Click
        Try
            If CType(sender, Button).Text.Trim.Contains("清空并取消挂单") AndAlso DataGridView1前台销售.Rows.Count > 0 Then
                If MsgBox("确定取消当前单?", MsgBoxStyle.YesNo, "取消订单") = MsgBoxResult.Yes Then
                Else
                    Exit Sub
                End If
            End If
            ' The inner Try swallows any error from Rows.Clear, so the reset below still runs.
            Try
                DataGridView1前台销售.Rows.Clear()
            Catch ex As Exception
            End Try

            ' Re-enabling 开始结算 lifts the block that ApplyOrderDiscount checks before it allows an
            ' order discount.
            Button1前台销售_开始结算.Enabled = True
            _heldOrderState = ""
            ' The sale date goes back to today, with no time part.
            DateTimePicker1前台销售_销售日期.Value = Now.Date

            '这里是会员按钮	
            Label前台销售_VIP积分.Text = ""
            Label前台销售_VIP姓名.Text = ""
            TextBox1前台销售_VIP会员.Text = ""
            TextBox1前台销售_VIP会员.Tag = Nothing
            ' This mirrors the removal branch of ToggleVipMember, but the grid is already empty,
            ' so no rows need restoring.
            Button1前台销售_VIP会员More.Image = Assets.ImageResources.ImageResource034()
            Label前台销售_VIP姓名.Focus()
            _memberDiscount = 1.0#

            前台销售_生成单号()
            TextBox1前台销售_备注.Text = ""

            ' Both totals are zeroed directly rather than through 前台销售合计, because the grid is now
            ' empty.
            _originalTotal = 0.0R
            _amountDue = 0.0R
            Label1前台销售_数量合计.Text = "合计:0.00"
            Label1前台销售_原价格.Text = "原价格:" & _originalTotal.ToString(AppGlobals.ErrorLogger.NumberFormat)
            Label1前台销售_销售金额合计.Text = "实收:" & _amountDue.ToString(AppGlobals.ErrorLogger.NumberFormat)
            Label_前台销售_历史订单ID.Text = ""

            ' Both totals were just set to zero, so this test is false here and the savings label
            ' is hidden.
            If _originalTotal > _amountDue Then
                Label1前台销售_优惠金额.Visible = True
                Label1前台销售_优惠金额.Text = "优惠额:" & (_originalTotal - _amountDue).ToString(AppGlobals.ErrorLogger.NumberFormat)
            Else
                Label1前台销售_优惠金额.Visible = False
            End If


        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Lets the cashier discount the whole order through a dialog. It refuses while 开始结算 is
    ''' disabled and asks for the previous order to be saved first; an empty grid does nothing.
    ''' </summary>
    Private Sub ApplyOrderDiscount(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button前台销售_整单打折.Click
        Try

            If Button1前台销售_开始结算.Enabled = False Then
                MsgBox("请先保存前面的订单,再来下一单", MsgBoxStyle.OkOnly, Nothing)
                Exit Sub
            End If
            If DataGridView1前台销售.RowCount > 0 Then
                Dim frm整单打折 As New Form_前台销售_整单打折
                ' The dialog is given _originalTotal as 旧金额; only an OK result applies its mode,
                ' rate and amount through 整单打折.
                frm整单打折.旧金额 = _originalTotal


                If frm整单打折.ShowDialog = DialogResult.OK Then
                    整单打折(frm整单打折.整单打折方式, frm整单打折.新折扣, frm整单打折.新金额)
                    Button1前台销售_开始结算.Focus()
                End If
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Applies one rate to every row. The rate is taken directly from 新折扣 when the mode is 折扣百分比,
    ''' or derived from 新金额 when the mode is 固定金额. A blank mode does nothing; any other nonblank
    ''' mode leaves the rows unchanged but still recalculates the totals.
    ''' </summary>
    Public Sub 整单打折(ByVal 整单打折方式 As String, ByVal 新折扣 As Double, ByVal 新金额 As Double)
        Try
            If 整单打折方式.Trim <> "" Then
                If DataGridView1前台销售.RowCount > 0 Then
                    For ii = 0 To DataGridView1前台销售.RowCount - 1
                        If 整单打折方式 = "折扣百分比" Then
                            ' The 折扣 cell is rounded to 4 places but the amounts use the unrounded
                            ' rate; for example, a rate of 1/3 shows as 0.3333, while a row with
                            ' price 30 and quantity 1 is computed at 10.
                            DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_折扣").Value = Math.Round(新折扣, 4)
                            DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_合计金额").Value = (CDbl(DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_销售价").Value) * CDbl(DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_数量").Value) * 新折扣).ToString(AppGlobals.ErrorLogger.NumberFormat)
                            DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_折后价").Value = (CDbl(DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_销售价").Value) * 新折扣).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        ElseIf 整单打折方式 = "固定金额" Then
                            ' The ratio is the target amount divided by the original total, since
                            ' it is applied to the original prices. For example, a target of 180
                            ' against 200 gives 0.9. _originalTotal does not change inside this
                            ' loop, so every row gets the same ratio. If it is 0, the Double
                            ' division gives Infinity or NaN rather than throwing.
                            Dim 折扣率 As Double = 新金额 / _originalTotal
                            ' The same rounding split applies here: a target of 100 against 300
                            ' stores 0.3333, while a single item priced 300 is computed with the
                            ' full ratio, at about 100 rather than 99.99.
                            DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_折扣").Value = Math.Round(折扣率, 4)
                            DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_合计金额").Value = (CDbl(DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_销售价").Value) * CDbl(DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_数量").Value) * 折扣率).ToString(AppGlobals.ErrorLogger.NumberFormat)
                            DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_折后价").Value = (CDbl(DataGridView1前台销售.Rows(ii).Cells("Column1前台销售_销售价").Value) * 折扣率).ToString(AppGlobals.ErrorLogger.NumberFormat)
                        End If


                    Next
                End If
                前台销售合计()

            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

End Class
