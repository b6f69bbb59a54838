Imports AppGlobals
Imports DataAccess
Imports ProcessMemory

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '开始结算
    Private Sub Checkout(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1前台销售_开始结算.Click, Button前台销售_挂单.Click
        Try
            If Me.DataGridView1前台销售.RowCount = 0 Then
                MsgBox(ProcessPatcher.LoadResourceString(46532))
                Exit Sub
            End If
            If Me.Button1前台销售_开始结算.Enabled = False Then
                MsgBox(ProcessPatcher.LoadResourceString(46568))
                Exit Sub
            End If
            Dim VIPid As Integer = 0
            If Me.TextBox1前台销售_VIP会员.Tag Is Nothing = False Then
                VIPid = Me.TextBox1前台销售_VIP会员.Tag
            End If
            Dim dj_现金 As Double = 0
            Dim dj_银行卡 As Double = 0
            Dim dj_积分 As Double = 0
            Dim 收款_实收 As Double = 0
            Dim 收款_找零 As Double = 0
            Dim 付款方式 As String = ProcessPatcher.LoadResourceString(46600)
            If CType(sender, Button).Name.Trim.Contains(ProcessPatcher.LoadResourceString(46608)) = True Then
                If MsgBox(ProcessPatcher.LoadResourceString(46616), MsgBoxStyle.YesNo, ProcessPatcher.LoadResourceString(46638)) = MsgBoxResult.Yes Then
                    GoTo 不要查询
                Else
                    Exit Sub
                End If
            End If

            Dim 结算 As New Form_前台销售_结算
            结算.应收款 = _amountDue
            结算.原价 = _originalTotal
            结算.销售订单号 = Me.TextBox1前台销售_单据编号.Text.Trim
            If Me.TextBox1前台销售_VIP会员.Tag Is Nothing = False Then
                VIPid = Me.TextBox1前台销售_VIP会员.Tag
                结算.VIP会员id = VIPid
            End If

            If Me.Label前台销售_VIP积分.Text.Trim <> "" Then
                结算.积分 = Me.Label前台销售_VIP积分.Text.Trim.Replace(ProcessPatcher.LoadResourceString(46646), "")
            End If
            If 结算.ShowDialog = Windows.Forms.DialogResult.OK Then
                If ErrorLogger.BarCodeUnlaw = True And ErrorLogger.BarCodeFilse = ErrorLogger.CombineCode(ProcessPatcher.LoadResourceString(46656), ErrorLogger.B64Encrypt(ProcessPatcher.LoadResourceString(46684))) Then

                Else
                    Dim TwoCell_TabelDS As DataTable
                    TwoCell_TabelDS = Database.GetDataTable(ProcessPatcher.LoadResourceString(46704))
                    If TwoCell_TabelDS.Rows.Count > 100 Then
                        MsgBox(ErrorLogger.CombineCode(ProcessPatcher.LoadResourceString(46766), ErrorLogger.B64Encrypt(ProcessPatcher.LoadResourceString(46882))), MsgBoxStyle.OkOnly)
                        Dim frm As Form2_程序注册 = New Form2_程序注册
                        frm.ShowDialog()
                        Exit Sub
                    End If
                End If


                付款方式 = 结算.付款方式

                dj_现金 = 结算.TextBox收款.Text.Trim
                收款_实收 = 结算.TextBox收款.Text.Trim

                If 付款方式 = ProcessPatcher.LoadResourceString(46902) Then
                    dj_现金 = 结算.TextBox综合_现金.Text.Trim
                    dj_银行卡 = 结算.TextBox综合_银行卡.Text.Trim
                    dj_积分 = CInt(结算.TextBox综合_积分.Text.Trim) * ErrorLogger.积分转金额
                    收款_实收 = dj_现金 + dj_银行卡 + dj_积分

                End If
            Else
                Exit Sub
            End If
不要查询:
            Dim 是否挂单 As Integer = 0
            If CType(sender, Button).Name.Trim.Contains(ProcessPatcher.LoadResourceString(46910)) Then
                是否挂单 = 1 '挂起1   正常下单0
                付款方式 = ProcessPatcher.LoadResourceString(46918)
                dj_现金 = 0
                收款_实收 = 0
                收款_找零 = 0
                dj_银行卡 = 0
                dj_积分 = 0

            End If
            Dim 操作历史订单 As Integer = 0
            If Me.Label_前台销售_历史订单ID.Text = ProcessPatcher.LoadResourceString(46926) Or Me.Label_前台销售_历史订单ID.Text = "" Then

                Dim 订单SQL As String = ProcessPatcher.LoadResourceString(46932) & Me.TextBox1前台销售_单据编号.Text.Trim.Replace("'", "''") & ProcessPatcher.LoadResourceString(47186) & ErrorLogger.操作员编号 _
                    & ProcessPatcher.LoadResourceString(47194) & VIPid & ProcessPatcher.LoadResourceString(47200) & _amountDue & ProcessPatcher.LoadResourceString(47206) _
                    & Me.DateTimePicker1前台销售_销售日期.Value.ToString(ProcessPatcher.LoadResourceString(47214)) & ProcessPatcher.LoadResourceString(47256) & Me.TextBox1前台销售_备注.Text.Trim.Replace("'", "''") & ProcessPatcher.LoadResourceString(47266) _
                    & Me.ComboBox1前台_出货仓库.SelectedValue & ProcessPatcher.LoadResourceString(47274) & _originalTotal & ProcessPatcher.LoadResourceString(47280) & 是否挂单 _
                    & ProcessPatcher.LoadResourceString(47286) & dj_现金 & ProcessPatcher.LoadResourceString(47292) & dj_银行卡 & ProcessPatcher.LoadResourceString(47298) & dj_积分 _
                    & ProcessPatcher.LoadResourceString(47304) & 收款_找零 & ProcessPatcher.LoadResourceString(47310) & 付款方式 & ProcessPatcher.LoadResourceString(47318) _
                    & Date.Now.ToString(ProcessPatcher.LoadResourceString(47328)) & ProcessPatcher.LoadResourceString(47370)
                操作历史订单 = Database.SQL_ADD(订单SQL)
            Else
                操作历史订单 = Me.Label_前台销售_历史订单ID.Text
                Dim 订单SQL As String = ProcessPatcher.LoadResourceString(47378) & Me.TextBox1前台销售_单据编号.Text.Trim.Replace("'", "''") & ProcessPatcher.LoadResourceString(47426) & ErrorLogger.操作员编号 _
                    & ProcessPatcher.LoadResourceString(47448) & VIPid & ProcessPatcher.LoadResourceString(47474) & _amountDue & ProcessPatcher.LoadResourceString(47494) _
                    & Me.DateTimePicker1前台销售_销售日期.Value.ToString(ProcessPatcher.LoadResourceString(47512)) & ProcessPatcher.LoadResourceString(47554) & Me.TextBox1前台销售_备注.Text.Trim.Replace("'", "''") & ProcessPatcher.LoadResourceString(47574) _
                    & Me.ComboBox1前台_出货仓库.SelectedValue & ProcessPatcher.LoadResourceString(47600) & _originalTotal & ProcessPatcher.LoadResourceString(47616) & 是否挂单 _
                    & ProcessPatcher.LoadResourceString(47632) & dj_现金 & ProcessPatcher.LoadResourceString(47648) & dj_银行卡 & ProcessPatcher.LoadResourceString(47666) & dj_积分 _
                    & ProcessPatcher.LoadResourceString(47694) & 收款_找零 & ProcessPatcher.LoadResourceString(47712) & 付款方式 & ProcessPatcher.LoadResourceString(47734) _
                    & Date.Now.ToString(ProcessPatcher.LoadResourceString(47754)) & ProcessPatcher.LoadResourceString(47796) & 操作历史订单
                Database.ExecuteNonQuery(订单SQL)


            End If
            Me.Label_前台销售_历史订单ID.Text = 操作历史订单
            If 操作历史订单 > 0 Then
                '保存订单详情表
                Dim 点数合计 As Integer = 0
                Dim 仓库ID = CType(Me.ComboBox1前台_出货仓库.SelectedValue, String)
                '下面的for循环   一个一个保存入数据库
                Dim I As Integer
                For I = 0 To Me.DataGridView1前台销售.RowCount - 1 Step 1
                    Dim i_id As Integer
                    Dim I_数量 As String
                    Dim I_字段3 As String
                    Dim I_字段4 As String
                    Dim I_字段5 As String
                    Dim I_总金额 As String
                    Dim I_字段7 As String
                    Dim I_点数 As String '会员点数
                    If Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(47828)).Value Is Nothing = False Then
                        i_id = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(47864)).Value
                        I_数量 = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(47900)).Value
                        I_字段3 = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(47932)).Value
                        I_字段4 = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(47966)).Value
                        I_字段5 = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(47998)).Value
                        I_总金额 = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(48032)).Value
                        I_字段7 = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(48068)).Value
                        I_点数 = 0
                        If CBool(Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(48100)).EditedFormattedValue) Then
                            I_点数 = I_总金额 / ErrorLogger.金额转积分
                            点数合计 = 点数合计 + I_点数
                        End If

                        Dim 赠送数量 As Integer = Me.DataGridView1前台销售.Rows(I).Cells(ProcessPatcher.LoadResourceString(48132)).Value
                        If 赠送数量 > 0 Then
                            Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(48170) & I_数量 & ProcessPatcher.LoadResourceString(48224) & I_字段3 _
                        & ProcessPatcher.LoadResourceString(48246) & I_字段4 & ProcessPatcher.LoadResourceString(48266) & I_字段5 _
                        & ProcessPatcher.LoadResourceString(48288) & I_总金额 & ProcessPatcher.LoadResourceString(48312) & I_字段7 _
                        & ProcessPatcher.LoadResourceString(48334) & I_点数 & ProcessPatcher.LoadResourceString(48356) & 赠送数量)
                        Else
                            Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(48388) & 操作历史订单 & ProcessPatcher.LoadResourceString(48590) & i_id _
                        & ProcessPatcher.LoadResourceString(48596) & I_数量 & ProcessPatcher.LoadResourceString(48602) & I_字段3 _
                        & ProcessPatcher.LoadResourceString(48608) & I_字段4 & ProcessPatcher.LoadResourceString(48614) & I_字段5 _
                        & ProcessPatcher.LoadResourceString(48620) & I_总金额 & ProcessPatcher.LoadResourceString(48626) & I_字段7 _
                        & ProcessPatcher.LoadResourceString(48634) & I_点数 & ProcessPatcher.LoadResourceString(48642))
                        End If


                        If Not CType(sender, Button).Name.Trim.Contains(ProcessPatcher.LoadResourceString(48648)) Then

                            Dim 库存查询 As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(48656) & 仓库ID & ProcessPatcher.LoadResourceString(48736) & i_id)
                            If 库存查询.Rows.Count > 0 Then

                                Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(48760) & I_数量 & ProcessPatcher.LoadResourceString(48816) & 仓库ID & ProcessPatcher.LoadResourceString(48844) & i_id)
                            Else
                                Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(48868) & 仓库ID & ProcessPatcher.LoadResourceString(48956) & i_id _
                                           & ProcessPatcher.LoadResourceString(48962) & I_数量 & ProcessPatcher.LoadResourceString(48970))
                            End If

                        Else
                            Continue For
                        End If
                    End If
                Next
                If CType(sender, Button).Name.Trim.Contains(ProcessPatcher.LoadResourceString(48648)) Then GoTo 2

                If VIPid > 0 Then
                    If Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(48976) & 点数合计 & ProcessPatcher.LoadResourceString(49046) & Date.Now.ToString(ProcessPatcher.LoadResourceString(49074)) _
                                            & ProcessPatcher.LoadResourceString(49116) & 收款_实收 & ProcessPatcher.LoadResourceString(49156) & 点数合计 & ProcessPatcher.LoadResourceString(49178) & VIPid) Then
                        Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(49214) & VIPid & ProcessPatcher.LoadResourceString(49344) & TextBox1前台销售_单据编号.Text.Trim.Replace("'", "''") _
                                            & ProcessPatcher.LoadResourceString(49352) & 操作历史订单 & ProcessPatcher.LoadResourceString(49382) & Date.Now.ToString(ProcessPatcher.LoadResourceString(49392)) _
                                            & ProcessPatcher.LoadResourceString(49434) & 点数合计 & ProcessPatcher.LoadResourceString(49446))
                    End If

                    If ErrorLogger.VIP升级方式 <> ProcessPatcher.LoadResourceString(49452) Then
                        Dim 会员表 As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(49462) & VIPid)
                        If 会员表.Rows.Count > 0 Then
                            Dim 积分 As Double = 会员表.Rows(0)(ProcessPatcher.LoadResourceString(49538))
                            Dim 累计金额 As Double = 会员表.Rows(0)(ProcessPatcher.LoadResourceString(49556))
                            If ErrorLogger.VIP升级方式 = ProcessPatcher.LoadResourceString(49574) Then
                                Dim 积分表 As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(49586) & 积分 & ProcessPatcher.LoadResourceString(49658))
                                If 积分表.Rows.Count > 0 Then

                                    Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(49702) & 积分表.Rows(0)(ProcessPatcher.LoadResourceString(49758)) & ProcessPatcher.LoadResourceString(49776) & VIPid)
                                End If


                            End If
                            If ErrorLogger.VIP升级方式 = ProcessPatcher.LoadResourceString(49810) Then
                                Dim 金额表 As DataTable = Database.GetDataTable(ProcessPatcher.LoadResourceString(49822) & 累计金额 & ProcessPatcher.LoadResourceString(49896))
                                If 金额表.Rows.Count > 0 Then

                                    Database.ExecuteNonQuery(ProcessPatcher.LoadResourceString(49940) & 金额表.Rows(0)(ProcessPatcher.LoadResourceString(49996)) & ProcessPatcher.LoadResourceString(50014) & VIPid)
                                End If
                            End If


                        End If
                    End If
                End If

                If CheckBox_前台销售_打印小票.Checked = True Then
                    Me._autoPrintReceipt = True
                    Button_前台销售_打印小票_Click(Button_前台销售_打印小票, Nothing)
                End If

2:              Panel_前台销售_正在处理订单.Visible = False
                ClearSale(Button1前台销售_开始结算, Nothing)
            Else
                MsgBox(ProcessPatcher.LoadResourceString(50048))
            End If
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private _autoPrintReceipt As Boolean

End Class
