Imports AppGlobals
Imports DataAccess
Imports ProcessMemory

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private _orderAudited As Boolean

    Private Sub SaveOrder(ByVal sender As Object, ByVal e As EventArgs) Handles Button1采购进货_保存订单.Click
        Try
            If DataGridView1采购进货.Rows.Count <= 0 Then
                MsgBox(ProcessPatcher.LoadResourceString(37722))
                TextBox1_采购进货_商品编码.Focus()
                Return
            End If
            If _currentOrderId > 0 Then
                Dim 修改语句 As String = ProcessPatcher.LoadResourceString(37754) & ComboBox1采购进货_收货仓库.SelectedValue & ProcessPatcher.LoadResourceString(37818) & DateTimePicker1采购进货_单据日期.Value & ProcessPatcher.LoadResourceString(37846) & SqlText(TextBox1采购进货_单据编号.Text.Trim()) & ProcessPatcher.LoadResourceString(37876) & ComboBox1采购进货_供应商.SelectedValue & ProcessPatcher.LoadResourceString(37906) & SqlText(TextBox1采购进货_备注.Text.Trim()) & ProcessPatcher.LoadResourceString(37930)
                Dim 时间 As Date = Date.Now()

                Dim 明细失败 As Boolean = False
                Database.ExecuteNonQuery(修改语句 & 时间.ToString(ProcessPatcher.LoadResourceString(37964)) & ProcessPatcher.LoadResourceString(38006) & ErrorLogger.当前用户名 & ProcessPatcher.LoadResourceString(38034) & Label11_采购进货_进货合计金额.Text.Replace(ProcessPatcher.LoadResourceString(38060), "") & ProcessPatcher.LoadResourceString(38066) & Label11_采购进货_金额合计.Text.Replace(ProcessPatcher.LoadResourceString(38092), "") & ProcessPatcher.LoadResourceString(38098) & Label11_采购进货_数量合计.Text & ProcessPatcher.LoadResourceString(38120) & _currentOrderId)
                For 行号 As Integer = 0 To DataGridView1采购进货.Rows.Count - 1
                    Try
                        Dim 商品_id As Integer = CInt(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(38152)).Value)
                        Dim 次数_id As Integer = CInt(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(38180)).Value)
                        Dim 批次_double As Double = CDbl(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(38204)).Value)
                        Dim 采购进货详细表_dt As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(38230) & _currentOrderId & ProcessPatcher.LoadResourceString(38316) & 商品_id)
                        If 采购进货详细表_dt.Rows.Count > 0 Then

                            If Not Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(38354) & 次数_id & ProcessPatcher.LoadResourceString(38418) & 批次_double & ProcessPatcher.LoadResourceString(38446) & _currentOrderId & ProcessPatcher.LoadResourceString(38494) & 商品_id) Then 明细失败 = True
                        Else
                            If Not Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(38532) & _currentOrderId & ProcessPatcher.LoadResourceString(38690) & 商品_id & ProcessPatcher.LoadResourceString(38696) & 次数_id & ProcessPatcher.LoadResourceString(38702) & 批次_double & ProcessPatcher.LoadResourceString(38708)) Then 明细失败 = True
                        End If
                    Catch ex As Exception
                        明细失败 = True
                        ErrorLogger.LogError(ex)
                    End Try
                Next
                If 明细失败 Then MsgBox("部分商品明细保存失败！", MsgBoxStyle.Exclamation) : Return
                DataGridView1采购进货.Columns(ProcessPatcher.LoadResourceString(38714)).Visible = False
                采购进货撤消()
                ErrorLogger.ShowMessage(ProcessPatcher.LoadResourceString(38738), ProcessPatcher.LoadResourceString(38746), True)
            Else

                '新建订单，保存
                Dim 新建语句 As String = ProcessPatcher.LoadResourceString(38758) & ComboBox1采购进货_收货仓库.SelectedValue & ProcessPatcher.LoadResourceString(39052) & DateTimePicker1采购进货_单据日期.Value & ProcessPatcher.LoadResourceString(39060)
                Dim 时间 As Date = Date.Now()
                Dim 新建语句_完整 As String = 新建语句 & 时间.ToString(ProcessPatcher.LoadResourceString(39066)) & ProcessPatcher.LoadResourceString(39086) & SqlText(TextBox1采购进货_单据编号.Text.Trim()) & ProcessPatcher.LoadResourceString(39096) & ComboBox1采购进货_供应商.SelectedValue & ProcessPatcher.LoadResourceString(39104) & SqlText(TextBox1采购进货_备注.Text.Trim()) & ProcessPatcher.LoadResourceString(39112)
                Dim 提交时间 As Date = Date.Now()

                _currentOrderId = Database.SQL_ADD(新建语句_完整 & 提交时间.ToString(ProcessPatcher.LoadResourceString(39126)) & ProcessPatcher.LoadResourceString(39168) & ErrorLogger.当前用户名 & ProcessPatcher.LoadResourceString(39176) & Label11_采购进货_进货合计金额.Text.Replace(ProcessPatcher.LoadResourceString(39182), "") & ProcessPatcher.LoadResourceString(39188) & Label11_采购进货_金额合计.Text.Replace(ProcessPatcher.LoadResourceString(39194), "") & ProcessPatcher.LoadResourceString(39200) & Label11_采购进货_数量合计.Text & ProcessPatcher.LoadResourceString(39206))
                If _currentOrderId > 0 Then
                    '新建成功，
                    Dim 明细失败 As Boolean = False
                    For 行号 As Integer = 0 To DataGridView1采购进货.Rows.Count - 1
                        Try
                            Dim 商品_id As Integer = CInt(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(39222)).Value)
                            Dim 次数_id As Integer = CInt(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(39250)).Value)
                            Dim 批次_double As Double = CDbl(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(39274)).Value)


                            If Not Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(39300) & _currentOrderId & ProcessPatcher.LoadResourceString(39458) & 商品_id & ProcessPatcher.LoadResourceString(39464) & 次数_id & ProcessPatcher.LoadResourceString(39470) & 批次_double & ProcessPatcher.LoadResourceString(39476)) Then 明细失败 = True

                        Catch ex As Exception
                            明细失败 = True
                            ErrorLogger.LogError(ex)
                        End Try
                    Next
                    If 明细失败 Then MsgBox("部分商品明细保存失败！", MsgBoxStyle.Exclamation) : Return
                    DataGridView1采购进货.Columns(ProcessPatcher.LoadResourceString(39482)).Visible = False
                    采购进货撤消()
                    ErrorLogger.ShowMessage(ProcessPatcher.LoadResourceString(39506), ProcessPatcher.LoadResourceString(39514), True)

                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub LoadHistoryOrder(ByVal sender As Object, ByVal e As EventArgs) Handles Button1采购进货_历史订单.Click
        Try
            Dim 历史单据 As New Form2_采购进货_历史单据
            历史单据.审核单据 = True

            If 历史单据.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim 采购进货历史单据_id As Integer = 历史单据.采购进货历史单据id
                _orderAudited = 历史单据.订单是否审核
                If _orderAudited = False Then
                    Button1_采购进货_添加商品.Enabled = True
                    Button1采购进货_审核订单.Enabled = True
                Else
                    Button1采购进货_审核订单.Enabled = False
                    Button1_采购进货_添加商品.Enabled = False
                    DataGridView1采购进货.Columns(ProcessPatcher.LoadResourceString(39540)).Visible = False

                End If
                _currentOrderId = 采购进货历史单据_id

                Dim 采购进货历史单据 As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(39564) & _currentOrderId)
                If 采购进货历史单据.Rows.Count > 0 Then
                    ComboBox1采购进货_收货仓库.SelectedValue = 采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39636))
                    ComboBox1采购进货_供应商.SelectedValue = 采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39662))
                    DateTimePicker1采购进货_单据日期.Value = CDate(采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39686)))
                    TextBox1采购进货_单据编号.Text = CStr(采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39708)))
                    TextBox1采购进货_备注.Text = CStr(采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39730)))
                    Label11_采购进货_进货合计金额.Text = CStr(采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39748)))
                    Label11_采购进货_金额合计.Text = CStr(采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39770)))
                    Label11_采购进货_数量合计.Text = CStr(采购进货历史单据.Rows(0)(ProcessPatcher.LoadResourceString(39792)))

                    Dim 采购进货历史详细单据 As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(39810) & _currentOrderId)

                    Try
                        DataGridView1采购进货.Rows.Clear()
                    Catch ex As Exception
                    End Try
                    For Each 行 As DataRow In 采购进货历史详细单据.Rows
                        Dim row_number As Integer = DataGridView1采购进货.Rows.Add()
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40680)).Value = 行(ProcessPatcher.LoadResourceString(40708))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40720)).Value = 行(ProcessPatcher.LoadResourceString(40748))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40760)).Value = 行(ProcessPatcher.LoadResourceString(40788))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40800)).Value = 行(ProcessPatcher.LoadResourceString(40824))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40836)).Value = 行(ProcessPatcher.LoadResourceString(40860))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40872)).Value = 行(ProcessPatcher.LoadResourceString(40898))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40908)).Value = 行(ProcessPatcher.LoadResourceString(40932))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(40954)).Value = 行(ProcessPatcher.LoadResourceString(40980))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(41004)).Value = 行(ProcessPatcher.LoadResourceString(41034))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(41046)).Value = 行(ProcessPatcher.LoadResourceString(41074))
                        DataGridView1采购进货.Rows(row_number).Cells(ProcessPatcher.LoadResourceString(41086)).Value = 行(ProcessPatcher.LoadResourceString(41114))
                    Next
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub


    Private Sub AuditOrder(ByVal sender As Object, ByVal e As EventArgs) Handles Button1采购进货_审核订单.Click
        Try

            If DataGridView1采购进货.RowCount <= 0 Then
                MsgBox(ProcessPatcher.LoadResourceString(41140))
                Return
            End If

            If _currentOrderId > 0 Then
                Dim 收货仓库 As String = CStr(ComboBox1采购进货_收货仓库.SelectedValue)
                Dim 备注 As String = SqlText(TextBox1采购进货_备注.Text.Trim)
                Dim 供应商_id As String = CStr(ComboBox1采购进货_供应商.SelectedValue)
                Dim 库存失败 As Boolean = False
                If Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(41168) & 收货仓库 & ProcessPatcher.LoadResourceString(41248) & 备注 & ProcessPatcher.LoadResourceString(41272) & 供应商_id & ProcessPatcher.LoadResourceString(41302) & _currentOrderId) Then

                    For 行号 As Integer = 0 To DataGridView1采购进货.Rows.Count - 1
                        Try
                            Dim 商品_id As Integer = CInt(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(41334)).Value)
                            Dim 次数_id As Integer = CInt(DataGridView1采购进货.Rows(行号).Cells(ProcessPatcher.LoadResourceString(41362)).Value)
                            Dim 库存_dt As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(41386) & 收货仓库 & ProcessPatcher.LoadResourceString(41466) & 商品_id)
                            If 库存_dt.Rows.Count > 0 Then
                                If Not Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(41490) & 次数_id & ProcessPatcher.LoadResourceString(41546) & 收货仓库 & ProcessPatcher.LoadResourceString(41574) & 商品_id) Then 库存失败 = True

                            Else
                                If Not Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(41598) & 收货仓库 & ProcessPatcher.LoadResourceString(41696) & 商品_id & ProcessPatcher.LoadResourceString(41702) & 次数_id & ProcessPatcher.LoadResourceString(41708) & _currentOrderId & ProcessPatcher.LoadResourceString(41714)) Then 库存失败 = True
                            End If
                        Catch ex As Exception
                            库存失败 = True
                            ErrorLogger.LogError(ex)
                        End Try
                    Next

                    _orderAudited = True
                    _currentOrderId = 0
                    采购进货撤消()
                    Button1_采购进货_添加商品.Enabled = False
                    Button1采购进货_审核订单.Enabled = False

                    DataGridView1采购进货.Rows.Clear()
                    刷新采购进货单据(Nothing, Nothing)
                    If 库存失败 Then MsgBox("订单已审核，但部分商品的库存没有更新。", MsgBoxStyle.Exclamation) Else ErrorLogger.ShowMessage(ProcessPatcher.LoadResourceString(41720), ProcessPatcher.LoadResourceString(41728), True)

                End If
            Else
                MsgBox(ProcessPatcher.LoadResourceString(41740))

            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

End Class
