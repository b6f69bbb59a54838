' Saves the form's general sales and VIP settings, and manages roles and their permission
' checkboxes. SaveSettings copies controls into fields on AppGlobals.ErrorLogger, writes two of
' those fields through 保存设置到数据库, and then runs one SQL statement built from resource-string
' fragments and the fields. On the role side, 读取角色 fills the grid, a cell click either loads a
' role into the checkboxes or deletes it, and SaveRole adds or updates a role. _isEditingRole and
' _editingRoleId carry the edit state from the grid click to the next SaveRole, which resets them
' after a successful update.
Imports ProcessMemory
Partial Public Class Form2_程序设置
    Inherits System.Windows.Forms.Form

#Region "常规设置"
    ''' <summary>
    ''' Persists in three stages in a fixed order: the ini value, then the database-file value, then
    ''' the SQL statement. An exception in a later stage is logged by the outer Catch, and whatever
    ''' the earlier stages wrote stays written.
    ''' </summary>
    Private Sub SaveSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_常规设置_确定保存.Click
        Try
            ' If neither radio button is checked, VIP升级方式 keeps whatever value it held before and
            ' that value is written by the SQL below.
            If RadioButtonVIP根据消费金额自动升级.Checked = True Then
                AppGlobals.ErrorLogger.VIP升级方式 = ProcessPatcher.LoadResourceString(135062)
            ElseIf RadioButtonVIP根据消费积分自动升级.Checked = True Then
                AppGlobals.ErrorLogger.VIP升级方式 = ProcessPatcher.LoadResourceString(135074)
            End If

            ' Blank text leaves the previous value in place, while text that CDbl cannot parse
            ' is refused with a message and nothing is saved. For example, "abc" saves nothing
            ' and "" saves the old value.
            If TextBox积分转金额.Text.Trim() <> "" Then
                Try
                    ' For example, "2.5" stores 2.5. On success the in-memory field changes at
                    ' once, before anything is written.
                    AppGlobals.ErrorLogger.积分转金额 = CDbl(TextBox积分转金额.Text.Trim())
                Catch ex As Exception
                    ' Exit Sub runs before any persistence, but VIP升级方式 has already been changed
                    ' in memory by the radio-button step, so the in-memory setting can differ from
                    ' what is stored.
                    MsgBox("请输入数字！") : Exit Sub
                End Try

            End If

            If TextBox金额转积分.Text.Trim() <> "" Then
                Try
                    ' If 积分转金额 parsed but this value fails, 积分转金额 keeps its new in-memory value
                    ' while nothing is saved.
                    AppGlobals.ErrorLogger.金额转积分 = CDbl(TextBox金额转积分.Text.Trim())
                Catch ex As Exception
                    MsgBox("请输入数字！") : Exit Sub
                End Try

            End If

            If CheckBox销售设置_允许负库存销售.Checked = True Then
                AppGlobals.ErrorLogger.允许负库存销货 = True
            End If

            Try
                ' The checkbox state becomes "True" or "False" through CStr and is written to the
                ' ini path. A failure here is logged and the save continues with the next step.
                AppGlobals.ErrorLogger.检测不自动升级 = CheckBox不自动检测最新版本.Checked
                AppGlobals.ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(135086), ProcessPatcher.LoadResourceString(135102), CStr(AppGlobals.ErrorLogger.检测不自动升级), AppGlobals.ErrorLogger.ini_文件路径)

            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(ex)
            End Try
            '如果数据库文件存在的时候才可以写

            If My.Computer.FileSystem.FileExists(AppGlobals.ErrorLogger.数据库_文件路径) = True Then
                ' When the database file is absent, 使用自带数据库 keeps its previous in-memory value and
                ' nothing is written for it.
                AppGlobals.ErrorLogger.使用自带数据库 = CheckBox1使用自带SQL数据库.Checked
                AppGlobals.ErrorLogger.保存设置到数据库(ProcessPatcher.LoadResourceString(135126), ProcessPatcher.LoadResourceString(135142), CStr(AppGlobals.ErrorLogger.使用自带数据库),
                                                                 AppGlobals.ErrorLogger.数据库_文件路径)
            End If

            AppGlobals.ErrorLogger.允许负库存销货 = CheckBox销售设置_允许负库存销售.Checked
            ' The decimal-places text is stored as trimmed text with no numeric check, so "" or
            ' "x" is kept as is.
            AppGlobals.ErrorLogger.销售小数位数 = TextBox销售设置_小数位数.Text.Trim()


            ' The statement is assembled by concatenation: the decimal-places text with each
            ' single quote doubled, the Boolean as "True"/"False", the upgrade-mode text, then
            ' both doubles through CStr, which formats them with the current culture.
            DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(135164) + TextBox销售设置_小数位数.Text.Trim().Replace("'", "''") + ProcessPatcher.LoadResourceString(135216) +
                                                               CStr(AppGlobals.ErrorLogger.允许负库存销货) + ProcessPatcher.LoadResourceString(135236) +
                                                               AppGlobals.ErrorLogger.VIP升级方式 + ProcessPatcher.LoadResourceString(135256) + CStr(AppGlobals.ErrorLogger.金额转积分) + ProcessPatcher.LoadResourceString(135276) +
                                                               CStr(AppGlobals.ErrorLogger.积分转金额))
            ' The confirmation appears only when the statement returns without an exception. Any
            ' failure jumps to the Catch and is logged instead.
            AppGlobals.ErrorLogger.ShowMessage(ProcessPatcher.LoadResourceString(135294), ProcessPatcher.LoadResourceString(135302), True)
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
#End Region

#Region "角色列表"

    ''' <summary>
    ''' Draws a 1-based row number right-aligned and vertically centred in the row header, so
    ''' RowIndex 0 shows "1". The rectangle is 4 pixels narrower than the header, which leaves a gap
    ''' on the right. Exceptions are swallowed, so a paint failure just leaves the header blank.
    ''' </summary>
    Private Sub PaintRowNumber(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1角色列表.RowPostPaint

        Try
            Dim loc As Integer = e.RowBounds.Location.X
            Dim rect As New Rectangle(loc, e.RowBounds.Location.Y, DataGridView1角色列表.RowHeadersWidth - 4, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), DataGridView1角色列表.RowHeadersDefaultCellStyle.Font, rect, _
                                  DataGridView1角色列表.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
        Catch ex As Exception
        End Try
    End Sub

    '读取角色列表
    Public Sub 读取角色()
        Try
            ' When the query returns no rows the grid's DataSource is left untouched, so the grid
            ' keeps whatever it showed before.
            Dim dt As DataTable = DataAccess.Database.GetDataTable(ProcessPatcher.LoadResourceString(135314))
            If dt.Rows.Count > 0 Then
                ' The two columns get their DataPropertyName before the table is attached, so they
                ' bind to those named table columns.
                Column1角色列表_角色名称.DataPropertyName = ProcessPatcher.LoadResourceString(135390)
                Column1角色列表_角色ID.DataPropertyName = ProcessPatcher.LoadResourceString(135402)
                Me.DataGridView1角色列表.DataSource = dt
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    '添加 角色
    Private Sub ToggleAddRolePanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox隐藏添加角色.Click
        Try
            ' Each click flips _isAddRolePanelHidden and moves 140 pixels between the two group
            ' boxes. Hiding shrinks the add-role box by 140, moves its top down by 140 and grows
            ' the list by 140, and showing reverses all three. Two clicks therefore restore the
            ' original layout.
            Dim height As Integer = 140
            If _isAddRolePanelHidden = False Then
                PictureBox隐藏添加角色.Image = Assets.ImageResources.ImageResource079()
                _isAddRolePanelHidden = True
                GroupBox添加角色.Height -= height
                GroupBox添加角色.Top += height
                GroupBox角色列表.Height += height

            Else
                PictureBox隐藏添加角色.Image = Assets.ImageResources.ImageResource080()
                _isAddRolePanelHidden = False
                GroupBox添加角色.Height += height
                GroupBox添加角色.Top -= height
                GroupBox角色列表.Height -= height

            End If
        Catch ex As Exception

        End Try
    End Sub

    '点击 修改保存
    Private Sub OnRoleGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1角色列表.CellContentClick

        Try
            ' Clearing every checkbox before loading matters because 读取修改角色 only ever sets boxes
            ' to True. Setting _isEditingRole makes the next SaveRole take the edit path with
            ' _editingRoleId as the role id.
            If DataGridView1角色列表.CurrentRow.Cells(e.ColumnIndex).Value = ProcessPatcher.LoadResourceString(135414) Or DataGridView1角色列表.CurrentRow.Cells(e.ColumnIndex).Value = ProcessPatcher.LoadResourceString(135426) Then
                设置权限默认值()
                _isEditingRole = True
                ' _isEditingRole is already True before this conversion, so a non-numeric id
                ' throws to the Catch with the checkboxes cleared and the previous _editingRoleId
                ' still in place.
                _editingRoleId = CInt(DataGridView1角色列表.CurrentRow.Cells(ProcessPatcher.LoadResourceString(135434)).Value.ToString())
                读取修改角色(_editingRoleId)
            End If

            ' A third resource string selects the delete action, and it runs only after a Yes
            ' answer to the Yes/No prompt.
            If DataGridView1角色列表.CurrentRow.Cells(e.ColumnIndex).Value = ProcessPatcher.LoadResourceString(135470) Then
                Dim 确认 As MsgBoxResult
                确认 = MsgBox(ProcessPatcher.LoadResourceString(135478), MsgBoxStyle.Information + MsgBoxStyle.YesNo, ProcessPatcher.LoadResourceString(135498))

                If 确认 = MsgBoxResult.Yes Then

                    Dim 角色id = DataGridView1角色列表.CurrentRow.Cells(ProcessPatcher.LoadResourceString(135510)).Value
                    ' Ids that are zero or negative, and id 1, are never deleted. For example, id
                    ' 1 passes the > 0 test but fails <> 1, so its row stays. SaveRole also treats
                    ' id 1 as the system administrator role.
                    If 角色id > 0 AndAlso 角色id <> 1 Then
                        ' The id is appended to the statement text. The grid row is removed only
                        ' after the statement returns, so a failed delete leaves the row visible.
                        DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(135546) & 角色id)
                        DataGridView1角色列表.Rows.RemoveAt(DataGridView1角色列表.CurrentRow.Index)
                    End If


                End If
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

    '修改角色
    Sub 读取修改角色(角色id As Integer)
        Try
            ' Only the first returned row is read. If none is found, the name box and the
            ' checkboxes keep what the caller left in them.
            Dim dt As DataTable = DataAccess.Database.GetDataTable(ProcessPatcher.LoadResourceString(135606) & 角色id)
            If dt.Rows.Count > 0 Then
                TextBox1角色名称.Text = CStr(dt.Rows(0)(ProcessPatcher.LoadResourceString(135684)))
                ' 去除首尾 strips the character produced by 解析字符 from both ends of the stored
                ' permissions. Each permission is then found by a substring Contains test rather
                ' than by splitting on that character.
                Dim 权限合集 As String = AppGlobals.ErrorLogger.去除首尾(CStr(dt.Rows(0)(ProcessPatcher.LoadResourceString(135696))), AppGlobals.ErrorLogger.解析字符(ProcessPatcher.LoadResourceString(135704)))
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135724)) Then
                    CheckBox1_权限_前台销售.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135738)) Then
                    CheckBox1_权限_商品中心.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135752)) Then
                    CheckBox1_权限_采购进库.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135766)) Then
                    CheckBox1_权限_日销售明细.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135782)) Then
                    CheckBox1_权限_销售统计分析.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135800)) Then
                    CheckBox1_权限_进货统计分析.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135818)) Then
                    CheckBox1_权限_调整库存.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135832)) Then
                    CheckBox1_权限_库存调拨.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135846)) Then
                    CheckBox1_权限_库存盘点.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135860)) Then
                    CheckBox1_权限_公司资料.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135874)) Then
                    CheckBox1_权限_供应商管理.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135890)) Then
                    CheckBox1_权限_商品类别管理.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135908)) Then
                    CheckBox1_权限_商品颜色管理.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135926)) Then
                    CheckBox1_权限_商品单位管理.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135944)) Then
                    CheckBox1_权限_VIP会员分组.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135964)) Then
                    CheckBox1_权限_多仓库管理.Checked = True
                End If
                If 权限合集.Contains(ProcessPatcher.LoadResourceString(135980)) Then
                    CheckBox1_权限_VIP会员管理.Checked = True
                End If

                If 权限合集.Contains(ProcessPatcher.LoadResourceString(136000)) Then
                    CheckBox1_权限_员工中心.Checked = True
                End If

                If 权限合集.Contains(ProcessPatcher.LoadResourceString(136014)) Then
                    CheckBox1_权限_程序设置.Checked = True
                End If

            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    '把角色的权限全部设置为false
    Public Sub 设置权限默认值()
        ' Clears all nineteen permission checkboxes. The caller runs this before loading a role,
        ' because loading only sets boxes to True, and again after each save.
        Try
            CheckBox1_权限_前台销售.Checked = False
            CheckBox1_权限_商品中心.Checked = False
            CheckBox1_权限_采购进库.Checked = False
            CheckBox1_权限_日销售明细.Checked = False
            CheckBox1_权限_销售统计分析.Checked = False
            CheckBox1_权限_进货统计分析.Checked = False
            CheckBox1_权限_调整库存.Checked = False
            CheckBox1_权限_库存调拨.Checked = False
            CheckBox1_权限_库存盘点.Checked = False
            CheckBox1_权限_公司资料.Checked = False
            CheckBox1_权限_供应商管理.Checked = False
            CheckBox1_权限_商品类别管理.Checked = False
            CheckBox1_权限_商品颜色管理.Checked = False
            CheckBox1_权限_商品单位管理.Checked = False
            CheckBox1_权限_VIP会员分组.Checked = False
            CheckBox1_权限_多仓库管理.Checked = False
            CheckBox1_权限_VIP会员管理.Checked = False
            CheckBox1_权限_员工中心.Checked = False
            CheckBox1_权限_程序设置.Checked = False
        Catch ex As Exception

        End Try
    End Sub

    '添加   保存
    Private Sub SaveRole(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1角色权限保存.Click
        Try
            ' The role name is trimmed but not checked for being empty, so a blank name is saved
            ' as-is.
            Dim 角色名称 As String = TextBox1角色名称.Text.ToString().Trim()
            Dim 权限合集 As String = ""

            ' Each checked box appends its resource fragment in the same order that 读取修改角色 tests
            ' them. With no box checked, 权限合集 stays "".
            If CheckBox1_权限_前台销售.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136028)
            End If
            If CheckBox1_权限_商品中心.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136042)
            End If
            If CheckBox1_权限_采购进库.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136056)
            End If
            If CheckBox1_权限_日销售明细.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136070)
            End If
            If CheckBox1_权限_销售统计分析.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136086)
            End If
            If CheckBox1_权限_进货统计分析.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136104)
            End If
            If CheckBox1_权限_调整库存.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136122)
            End If
            If CheckBox1_权限_库存调拨.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136136)
            End If
            If CheckBox1_权限_库存盘点.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136150)
            End If
            If CheckBox1_权限_公司资料.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136164)
            End If
            If CheckBox1_权限_供应商管理.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136178)
            End If
            If CheckBox1_权限_商品类别管理.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136194)
            End If
            If CheckBox1_权限_商品颜色管理.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136212)
            End If
            If CheckBox1_权限_商品单位管理.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136230)
            End If

            If CheckBox1_权限_VIP会员分组.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136248)
            End If
            If CheckBox1_权限_多仓库管理.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136268)
            End If

            If CheckBox1_权限_VIP会员管理.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136284)

            End If


            If CheckBox1_权限_员工中心.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136304)

            End If
            If CheckBox1_权限_程序设置.Checked = True Then
                权限合集 += ProcessPatcher.LoadResourceString(136318)
            End If
            权限合集 = AppGlobals.ErrorLogger.去除末尾(权限合集, AppGlobals.ErrorLogger.解析字符(ProcessPatcher.LoadResourceString(136332)))

            ' When _isEditingRole is False, the statement carries no role id. When editing,
            ' the statement has _editingRoleId appended.
            If _isEditingRole = False Then
                ' Single quotes in the name are doubled, so O'Neil is sent as O''Neil, and 权限合集 is
                ' inserted as built. The grid is not reloaded here.
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136352) + 角色名称.Replace("'", "''") + ProcessPatcher.LoadResourceString(136428) + 权限合集 + ProcessPatcher.LoadResourceString(136438))
                MsgBox(ProcessPatcher.LoadResourceString(136446))


            Else
                '判断是否是系统管理员，如果是系统管理员则不可以修改权限
                If _editingRoleId = 1 Then
                    ' Return skips the reset and the clearing below, so the edit state, the name
                    ' and the checkboxes stay as they are, and another save lands here again.
                    MsgBox(ProcessPatcher.LoadResourceString(136458))
                    Return
                Else
                    DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136488) + 角色名称.Replace("'", "''") + ProcessPatcher.LoadResourceString(136536) + 权限合集 + ProcessPatcher.LoadResourceString(136552) & _editingRoleId)
                    MsgBox(ProcessPatcher.LoadResourceString(136582))
                    ' Resetting both fields makes the next SaveRole take the add path unless a
                    ' grid click sets them again.
                    _editingRoleId = 0   '设置为默认值
                    _isEditingRole = False
                End If

            End If

            ' Reached after an add or a successful update, leaving the form empty for the next
            ' role.
            TextBox1角色名称.Text = ""
            设置权限默认值()
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Asks for text with InputBox and acts only when it equals a resource string. Cancel returns
    ''' "", which then goes through the same comparison.
    ''' </summary>
    Private Sub RunPromptedMaintenance(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Dim 口令 As String = InputBox(ProcessPatcher.LoadResourceString(136594), ProcessPatcher.LoadResourceString(136712), "")
            If 口令 = ProcessPatcher.LoadResourceString(136728) Then

                ' Fourteen statements run one after another, each as its own call. An exception
                ' stops the remaining ones, skips the completion message, and is logged by the
                ' Catch.
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136744))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136776))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136808))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136840))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136872))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136904))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136936))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(136968))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(137000))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(137032))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(137064))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(137096))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(137128))
                DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(137160))

                MsgBox(ProcessPatcher.LoadResourceString(137192))

            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

End Class
