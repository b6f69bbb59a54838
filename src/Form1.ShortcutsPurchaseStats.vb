Imports AppGlobals
Imports DataAccess

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub HandleSalesShortcutKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If Me.TabControl1.SelectedTab Is Me.TabPage1前台销售 Then
                Select Case e.KeyCode
                    Case Keys.F2
                        Checkout(Me.Button前台销售_挂单, Nothing)
                    Case Keys.F3
                        ResumeHeldOrder(Nothing, Nothing)
                    Case Keys.F4
                        OpenHistoryOrders(Me.Button前台销售_历史订单, Nothing)
                    Case Keys.F5
                        Checkout(Me.Button1前台销售_开始结算, Nothing)
                    Case Keys.F6
                        EditSaleItem(Nothing, Nothing)
                    Case Keys.F7
                        ToggleVipMember(Nothing, Nothing)
                    Case Keys.F8
                        ApplyOrderDiscount(Nothing, Nothing)
                    Case Keys.F9
                        ReturnOrder(Nothing, Nothing)
                    Case Keys.F10
                        PickProductForSale(Nothing, Nothing)
                    Case Keys.F11
                        Me.TextBox1前台销售_VIP会员.Focus()
                    Case Keys.F12
                        Checkout(Me.Button1前台销售_开始结算, Nothing)


                    Case Keys.Escape

                        ClearSale(Me.Button前台销售_清空, Nothing)

                    Case Keys.Delete
                        RemoveCurrentRow(Nothing, Nothing)

                End Select
            End If

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If ErrorLogger.xSql.Trim <> "" Then
                My.Computer.FileSystem.WriteAllText(_dataFilePath, ErrorLogger.xSql, False)
            End If

            If e.CloseReason = CloseReason.UserClosing Then
                If MsgBox("确定要退出？", MsgBoxStyle.YesNo, "财厨未来智慧餐饮系统") = MsgBoxResult.Yes Then
                    ErrorLogger.保存设置到数据库("系统设置", "当前Form1窗体状态", CStr(Me.WindowState), ErrorLogger.ini_文件路径)
                    Process.GetCurrentProcess().Kill()
                Else
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)

        End Try
    End Sub

    Private Sub RefreshForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            Me.Refresh()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UpdateClockLabel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1一秒刷新.Tick

        Try
            Me.Label1前台销售_日期时间.Text = DateTime.Now.ToString("yyyy年MM月dd日 HH时mm分ss秒")
            Me.Label1前台销售_日期时间.TextAlign = ContentAlignment.TopRight
        Catch ex As Exception

        End Try


    End Sub
    Private Sub OpenPurchaseStats(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 进货统计分析ToolStripMenuItem.Click
        Try
            If ErrorLogger.权限控制.Contains("122") = False Then
                MsgBox(ErrorLogger.无权限提示, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Me.TabControl1.SelectTab(Me.TabPage1进货统计分析)
            Me.ComboBox_进货统计明细_筛选条件.SelectedIndex = 0
            进货统计_读取仓库()

        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Public Sub 进货统计_读取仓库()
        Try
            Try
                Me.ComboBox_进货统计分析_仓库.DataSource = Nothing
            Catch ex As Exception

            End Try

            Dim dt As DataTable = Database.GetDataTable("select distinct 仓库名称 from 仓库")
            If dt.Rows.Count > 0 Then
                Me.ComboBox_进货统计分析_仓库.ValueMember = "仓库名称"
                Me.ComboBox_进货统计分析_仓库.DisplayMember = "仓库名称"
            End If
            Me.ComboBox_进货统计分析_仓库.DataSource = dt
            If dt.Rows.Count > 0 Then Me.ComboBox_进货统计分析_仓库.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub PurchaseStatsButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_进货统计分析_开始统计.Click
        Try
            进货统计()
        Catch ex As Exception
            ErrorLogger.LogError(ex)

        End Try
    End Sub
    ''' <summary>
    ''' 进货统计 
    ''' </summary>
    Public Sub 进货统计()
        Try
            Dim 日期条件 As String = ""
            Try
                If Me.DateTimePicker_进货统计分析_日期1.Value > Me.DateTimePicker_进货统计分析_日期2.Value Then
                    MsgBox("起始时间不能小于截至时间", MsgBoxStyle.OkOnly)
                    Me.DateTimePicker_进货统计分析_日期1.Value = Me.DateTimePicker_进货统计分析_日期2.Value.Date.ToString("yyyy-MM-dd 00:00:00")
                End If
            Catch ex As Exception

            End Try
            日期条件 = "'  and 单据日期  between '" & Me.DateTimePicker_进货统计分析_日期1.Value.Date.ToString("yyyy-MM-dd 00:00:00") & "' and '" & Me.DateTimePicker_进货统计分析_日期2.Value.Date.ToString("yyyy-MM-dd 23:59:59") & " '"
            Dim dt As DataTable = Database.GetDataTable("select 金额,最后操作员,备注,订单ID,订单单号,数量,供应商,最后更新日期 from 单据订单表 where 进货仓库='" & Convert.ToString(Me.ComboBox_进货统计分析_仓库.SelectedValue).Replace("'", "''") & 日期条件 & " order by 最后更新日期 desc ")

            Me.Column1_进货统计分析_成本金额.DataPropertyName = "金额"
            Me.Column1_进货统计分析_操作员工.DataPropertyName = "最后操作员"
            Me.Column1_进货统计分析_备注.DataPropertyName = "备注"
            Me.Column1_进货统计分析_采购id.DataPropertyName = "订单ID"
            Me.Column1_进货统计分析_单据编号.DataPropertyName = "订单单号"
            Me.Column1_进货统计分析_数量.DataPropertyName = "数量"
            Me.Column1_进货统计分析_供应商.DataPropertyName = "供应商"
            Me.Column1_进货统计分析_更新日期.DataPropertyName = "最后更新日期"
            Dim 单据编号列表 As String = ""
            Dim 订单数 As Integer = 0
            Dim 总数量 As Integer = 0
            Dim 总金额 As Double = 0
            For Each dr As DataRow In dt.Rows
                If 订单数 = 0 Then
                    单据编号列表 = dr("订单单号").ToString.Replace("'", "''")
                Else
                    单据编号列表 = 单据编号列表 & "','" & dr("订单单号").ToString.Replace("'", "''")

                End If
                总数量 = 总数量 + dr("数量")
                总金额 = 总金额 + dr("金额")
                订单数 = 订单数 + 1

            Next
            dt.Rows.Add(dt.NewRow)
            Me.DataGridView_进货统计分析_订单.DataSource = dt
            Dim row As DataGridViewRow
            row = Me.DataGridView_进货统计分析_订单.Rows(Me.DataGridView_进货统计分析_订单.Rows.Count - 1)
            row.Cells("Column1_进货统计分析_操作员工").Value = "合计："
            row.Cells("Column1_进货统计分析_数量").Value = 总数量
            row.Cells("Column1_进货统计分析_成本金额").Value = 总金额.ToString(ErrorLogger.NumberFormat)
            row.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            row.DefaultCellStyle.Font = New System.Drawing.Font("宋体", 9, FontStyle.Bold)
            row.DefaultCellStyle.ForeColor = Color.Coral
            读取进货统计明细("select * from 采购_副单 where 单据编号 in ('" & 单据编号列表 & "')")
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub PurchaseOrdersCellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_进货统计分析_订单.CellDoubleClick
        Try
            Dim 单据编号 As String = Me.DataGridView_进货统计分析_订单.CurrentRow.Cells("Column1_进货统计分析_单据编号").Value.ToString.Trim.Replace("'", "''")
            If 单据编号.Trim <> "" Then
                读取进货统计明细("select * from 采购_副单 where 单据编号 in ('" & 单据编号 & "')")
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try

    End Sub

    Public Sub 读取进货统计明细(ByVal sql As String)
        Try
            Try
                Me.DataGridView_进货统计分析_明细.DataSource = Nothing
            Catch ex As Exception

            End Try

            Dim dt As DataTable = Database.GetDataTable("select 商品名称,商品编码,数量,颜色,单位,规格型号,限价价格,合计,最后更新时间,单据编号 from (" & sql & ") as s")
            Me.Column1_进货统计明细_商品名称.DataPropertyName = "商品名称"
            Me.Column1_进货统计明细_商品编码.DataPropertyName = "商品编码"
            Me.Column1_进货统计明细_数量.DataPropertyName = "数量"
            Me.Column1_进货统计明细_颜色.DataPropertyName = "颜色"
            Me.Column1_进货统计明细_单位.DataPropertyName = "单位"
            Me.Column1_进货统计明细_规格型号.DataPropertyName = "规格型号"
            Me.Column1_进货统计明细_进货价.DataPropertyName = "限价价格"
            Me.Column1_进货统计明细_合计.DataPropertyName = "合计"
            Me.Column1_进货统计明细_最后更新时间.DataPropertyName = "最后更新时间"
            Me.Column1_进货统计明细_单据编号.DataPropertyName = "单据编号"

            Dim 总数量 As Integer = 0
            Dim 总金额 As Double = 0
            Dim 进货价合计 As Double = 0
            For Each dr As DataRow In dt.Rows

                总数量 = 总数量 + dr("数量")
                总金额 = 总金额 + dr("合计")
                进货价合计 = 进货价合计 + dr("限价价格")

            Next
            dt.Rows.Add(dt.NewRow)
            Me.DataGridView_进货统计分析_明细.DataSource = dt
            Dim row As DataGridViewRow
            row = Me.DataGridView_进货统计分析_明细.Rows(Me.DataGridView_进货统计分析_明细.Rows.Count - 1)
            row.Cells("Column1_进货统计明细_商品名称").Value = "合计："
            row.Cells("Column1_进货统计明细_数量").Value = 总数量
            row.Cells("Column1_进货统计明细_进货价").Value = 进货价合计.ToString(ErrorLogger.NumberFormat)
            row.Cells("Column1_进货统计明细_合计").Value = 总金额.ToString(ErrorLogger.NumberFormat)
            row.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            row.DefaultCellStyle.Font = New System.Drawing.Font("宋体", 9, FontStyle.Bold)
            row.DefaultCellStyle.ForeColor = Color.Coral
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try

    End Sub

    Private Sub SearchPurchaseDetails(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_进货统计明细_开始筛选.Click
        Try
            Dim 筛选条件 As String = Me.ComboBox_进货统计明细_筛选条件.Text.Trim
            Dim 条件 As String = ""
            Dim 筛选内容 As String = Me.TextBox_进货统计明细_筛选内容.Text.Trim.Replace("'", "''")
            If 筛选内容.Trim <> "" Then
                Select Case 筛选条件
                    Case "供应商"
                        条件 = "  供应商 like '%" & 筛选内容 & "%' "
                    Case "商品名称"
                        条件 = "  商品名称 like '%" & 筛选内容 & "%' "
                    Case "商品编码"
                        条件 = "  商品编码 like '%" & 筛选内容 & "%' "
                    Case "操作员"
                        条件 = "  操作员工 like '%" & 筛选内容 & "%' "
                    Case "采购ID"
                        条件 = "  采购ID like '%" & 筛选内容 & "%' "

                End Select
                Try
                    If Me.DateTimePicker_进货统计分析_日期1.Value > Me.DateTimePicker_进货统计分析_日期2.Value Then
                        Me.DateTimePicker_进货统计分析_日期1.Value = Me.DateTimePicker_进货统计分析_日期2.Value.Date.ToString("yyyy-MM-dd 00:00:00")
                    End If
                Catch ex As Exception

                End Try

                条件 = 条件 & " and  采购日期  between '" & Me.DateTimePicker_进货统计分析_日期1.Value.Date.ToString("yyyy-MM-dd 00:00:00") & "' and '" & Me.DateTimePicker_进货统计分析_日期2.Value.Date.ToString("yyyy-MM-dd 23:59:59") & " ' "
                读取进货统计明细("select * from 采购_副单 where " & 条件)
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub
End Class
