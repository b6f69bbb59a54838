Imports ProcessMemory

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "库存调整单"
    '================================审核单据/删除本单据=============================================
    Private Sub ApproveBill(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_库存调整_审核单据.Click
        Try
            Dim 单据号码 As String = ""
            Dim 新单据id As Integer = 0

            If _actionType = "调整" Then
                Dim 当前时间 As DateTime = DateTime.Now
                单据号码 = 当前时间.ToString("yyyyMMdd")
                Dim 已有单据 As Data.DataTable = DataAccess.Database.GetDataTable(ProcessPatcher.LoadResourceString(65268))
                If 已有单据.Rows.Count > 0 Then
                    单据号码 = 单据号码 & "A" & (已有单据.Rows.Count + 1)
                Else
                    单据号码 = 单据号码 & "A1"
                End If

                Dim 新单据号码 As String = 单据号码

                当前时间 = DateTime.Now
                Dim 操作时间_str As String = 当前时间.ToString("yyyy-MM-dd HH:mm:ss")

                Dim 数量总计_str As String = Label_库存调整_数量合计.Text
                Dim 金额总计 As Double = CDbl(Label_库存调整_金额合计.Text.Replace(ProcessPatcher.LoadResourceString(65416), ""))

                Dim 开单时间1 As String = ProcessPatcher.LoadResourceString(65424) & TextBox_库存调整_单据编号.Text.Trim()
                If 开单时间1.Length > 250 Then
                    开单时间1 = 开单时间1.Substring(0, 250)
                End If

                Dim 备注 As String = TextBox_库存调整_备注.Text
                If 备注.Length > 250 Then
                    备注 = 备注.Substring(0, 250)
                End If

                Dim 申请人 As Integer = 1
                Dim 审核人 As String = CStr(AppGlobals.ErrorLogger.操作员编号)
                当前时间 = DateTime.Now
                Dim 审核时间_str As String = 当前时间.ToString("yyyy-MM-dd HH:mm:ss")

                新单据id = DataAccess.Database.SQL_ADD(ProcessPatcher.LoadResourceString(65486) & 新单据号码 & ProcessPatcher.LoadResourceString(65746) & 操作时间_str & ProcessPatcher.LoadResourceString(65756) & 数量总计_str & ProcessPatcher.LoadResourceString(65764) & 金额总计 & ProcessPatcher.LoadResourceString(65770) & SqlText(开单时间1) & ProcessPatcher.LoadResourceString(65778) & SqlText(备注) & ProcessPatcher.LoadResourceString(65788) & 申请人 & ProcessPatcher.LoadResourceString(65796) & 审核人 & ProcessPatcher.LoadResourceString(65802) & 审核时间_str & ProcessPatcher.LoadResourceString(65810) & ComboBox_库存调整_仓库.SelectedValue & ProcessPatcher.LoadResourceString(65828))

                If DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(65834) & 单据号码 & ProcessPatcher.LoadResourceString(65922) & _billId) Then
                    Dim k As Integer
                    For k = 0 To DataGridView1库存调整.RowCount - 1
                        If Not DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(65958)).Value Is Nothing Then
                            If DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(65996)).Value.ToString <> "" Then

                                Dim dg_shoudlnumber As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66034)).Value
                                Dim dg_realnumber1 As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66072)).Value
                                Dim dg_shangpingbianhao As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66110)).Value
                                Dim dg_haocai As Integer = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66144)).Value
                                Dim dg_danjia As Double = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66180)).Value
                                Dim dg_jiner As Double = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66216)).Value
                                If (dg_shangpingbianhao Is Nothing) Then
                                    dg_shangpingbianhao = ""
                                End If
                                Dim dg_cangku As Integer = ComboBox_库存调整_仓库.SelectedValue

                                If dg_shoudlnumber > 0 Then
                                    DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(66252) & dg_realnumber1 & ProcessPatcher.LoadResourceString(66308) & _billId & ProcessPatcher.LoadResourceString(66324) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(66354) & dg_cangku)
                                    DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(66378) & 新单据id & ProcessPatcher.LoadResourceString(66638) & ComboBox_库存调整_仓库.SelectedValue & ProcessPatcher.LoadResourceString(66644) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(66650) & dg_jiner & ProcessPatcher.LoadResourceString(66656) & CDbl(dg_realnumber1) & ProcessPatcher.LoadResourceString(66662) & dg_shangpingbianhao & ProcessPatcher.LoadResourceString(66670) & dg_haocai & ProcessPatcher.LoadResourceString(66678) & dg_danjia & ProcessPatcher.LoadResourceString(66684) & dg_jiner & ProcessPatcher.LoadResourceString(66690))
                                End If
                            End If
                        End If
                    Next
                Else
                    Exit Sub
                End If
            Else

                If DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(66696) & _billId) Then
                    Dim k As Integer
                    For k = 0 To DataGridView1库存调整.RowCount - 1
                        If Not DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66780)).Value Is Nothing Then
                            If DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66818)).Value.ToString <> "" Then
                                Dim dg_shoudlnumber As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66856)).Value
                                Dim dg_realnumber1 As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66894)).Value
                                Dim dg_shangpingbianhao As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66932)).Value
                                Dim dg_haocai As String = DataGridView1库存调整.Rows(k).Cells(ProcessPatcher.LoadResourceString(66970)).Value
                                If (dg_haocai Is Nothing) Then
                                    dg_haocai = ""
                                End If
                                Dim dg_cangku As Integer = ComboBox_库存调整_仓库.SelectedValue
                                Dim dg_cangku_ru As Integer = ComboBox_库存调整_入仓库.SelectedValue

                                If dg_shoudlnumber > 0 Then

                                    If _actionType = ProcessPatcher.LoadResourceString(67004) Then
                                        DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(67012) & dg_realnumber1 & ProcessPatcher.LoadResourceString(67068) & _billId & ProcessPatcher.LoadResourceString(67084) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(67114) & dg_cangku)
                                    End If

                                    If _actionType = ProcessPatcher.LoadResourceString(67138) Then
                                        DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(67146) & dg_realnumber1 & ProcessPatcher.LoadResourceString(67202) & _billId & ProcessPatcher.LoadResourceString(67218) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(67248) & dg_cangku)

                                        Dim 入仓库_dt As Data.DataTable = DataAccess.Database.GetDataTable(ProcessPatcher.LoadResourceString(67272) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(67336) & dg_cangku_ru)
                                        If 入仓库_dt.Rows.Count > 0 Then
                                            DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(67360) & dg_realnumber1 & ProcessPatcher.LoadResourceString(67416) & _billId & ProcessPatcher.LoadResourceString(67432) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(67462) & dg_cangku_ru)
                                        Else
                                            DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(67486) & dg_shoudlnumber & ProcessPatcher.LoadResourceString(67582) & dg_realnumber1 & ProcessPatcher.LoadResourceString(67588) & _billId & ProcessPatcher.LoadResourceString(67594) & dg_cangku_ru & ProcessPatcher.LoadResourceString(67600))
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    Next
                Else
                    Exit Sub
                End If
            End If

            _isLocked = True

            Me.DataGridView1库存调整.Columns(ProcessPatcher.LoadResourceString(67606)).Visible = False
            Me.Button_库存调整_选择商品.Enabled = False
            Me.TextBox_库存调整_扫描条码.Enabled = False

            Me.Button1_库存调整_审核单据.Enabled = False
            Me.Button1_库存调整_保存单据.Enabled = False
            Me.Button1_库存调整_删除本单据.Enabled = False
            MsgBox(ProcessPatcher.LoadResourceString(67640))

        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub
    Private Sub DeleteBill(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_库存调整_删除本单据.Click
        Try

            If _billId > 0 Then
                If MsgBox(ProcessPatcher.LoadResourceString(67998), MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "删除单据") = MsgBoxResult.Yes Then
                    If DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(68042) & _billId) Then
                        AppGlobals.ErrorLogger.ShowMessage(ProcessPatcher.LoadResourceString(68124), ProcessPatcher.LoadResourceString(68132), True)
                        _isLocked = True
                        NewBill(Me.Button1_库存调整_新建单据, Nothing)

                    End If
                End If
            Else
                MsgBox("请先选择单据再操作！")
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub NewBill(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_库存调整_新建单据.Click
        Try
            If _isLocked Then

                Me.DataGridView1库存调整.Rows.Clear()

            End If
            If Me.DataGridView1库存调整.Rows.Count > 1 Then

                If MsgBox(ProcessPatcher.LoadResourceString(67912), MsgBoxStyle.YesNo, "放弃") = MsgBoxResult.Yes Then

                    Me.DataGridView1库存调整.Rows.Clear()

                Else
                    Exit Sub
                End If

            End If


            _isLocked = False

            Me.DataGridView1库存调整.Columns(ProcessPatcher.LoadResourceString(67944)).Visible = True
            Me.Button1_库存调整_保存单据.Enabled = True
            Me.Button1_库存调整_审核单据.Enabled = False
            Me.Button1_库存调整_删除本单据.Enabled = False

            Me.ComboBox_库存调整_仓库.Enabled = True
            Me.ComboBox_库存调整_入仓库.Enabled = True
            Me.Button_库存调整_选择商品.Enabled = True
            Me.TextBox_库存调整_扫描条码.Enabled = True
            Me.Panel1_盘点_批量框.Enabled = True

            Me.Label_库存调整_数量合计.Text = "0"
            Me.Label_库存调整_金额合计.Text = ProcessPatcher.LoadResourceString(67984)


            _hasLoadedDocument = False
            _billId = 0
            设置调整库存单号()

        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

#End Region

#Region "库存调整单"

    Private Sub DeleteGridRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1库存调整.CellContentClick

        Try
            If Me.DataGridView1库存调整.Columns(e.ColumnIndex).Name = ProcessPatcher.LoadResourceString(67658) Then

                Try
                    If Not Me.DataGridView1库存调整.CurrentRow.Cells(ProcessPatcher.LoadResourceString(67692)).Value Is Nothing Then
                        If (Me.DataGridView1库存调整.CurrentRow.Cells(ProcessPatcher.LoadResourceString(67738)).Value.ToString = ProcessPatcher.LoadResourceString(67784)) Then
                        Else
                            Dim row_id As Integer = Me.DataGridView1库存调整.CurrentRow.Cells(ProcessPatcher.LoadResourceString(67790)).Value.ToString
                            If Not DataAccess.Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(67836) & row_id) Then Exit Sub
                        End If
                    End If

                Catch ex As Exception
                    AppGlobals.ErrorLogger.LogError(ex)
                    Exit Sub
                End Try

                '删除当前行
                Me.DataGridView1库存调整.Rows.RemoveAt(Me.DataGridView1库存调整.CurrentCell.RowIndex)
                库存调整合计()
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try

    End Sub

    Private Sub OnStockCellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1库存调整.CellEndEdit
        Try
            库存调整合计()
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
