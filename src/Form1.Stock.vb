' 库存调整 / 库存调拨 / 库存盘点 and 商品来往帐: the members and handlers that Form1.StockAdjustment, Form1.StockBill and Form1.StockHistoryLedger call
' or that their controls need.
Partial Public Class Form1

    ''' <summary>
    ''' Totals of the stock grid. In a count (盘点) the difference 实盘数 − 账面数 is the adjusted
    ''' quantity (a reopened count has no 实盘数 and keeps its saved quantity); each line's amount is
    ''' quantity × price. Rows without a product are skipped.
    ''' </summary>
    Sub 库存调整合计()
        Try
            Dim 数量 As Double = 0
            Dim 金额 As Double = 0
            For Each r As DataGridViewRow In DataGridView1库存调整.Rows
                If CStr(r.Cells("Column1_库存调整_商品ID").Value) = "" Then Continue For
                If _actionType = "盘点" Then
                    If CStr(r.Cells("Column1_库存调整_实盘数").Value) <> "" Then
                        r.Cells("Column1_库存调整_调整数量").Value = Val(r.Cells("Column1_库存调整_实盘数").Value) - Val(r.Cells("Column1_库存调整_账面数").Value)
                    End If
                    r.Cells("Column1_库存调整_差异数").Value = r.Cells("Column1_库存调整_调整数量").Value
                End If
                Dim 行金额 As Double = Val(r.Cells("Column1_库存调整_调整数量").Value) * Val(r.Cells("Column1_库存调整_销售价").Value)
                r.Cells("Column1_库存调整_金额合计").Value = 行金额.ToString(AppGlobals.ErrorLogger.NumberFormat)
                数量 += Val(r.Cells("Column1_库存调整_调整数量").Value)
                金额 += 行金额
            Next
            Label_库存调整_数量合计.Text = 数量.ToString()
            Label_库存调整_金额合计.Text = "金额合计：" & 金额.ToString(AppGlobals.ErrorLogger.NumberFormat)
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>Writes the bill (header and lines) so that it can be approved, deleted or reopened.</summary>
    Private Sub SaveStockBill(ByVal sender As Object, ByVal e As EventArgs) Handles Button1_库存调整_保存单据.Click
        Try
            库存调整合计()
            Dim 行 As New List(Of DataGridViewRow)
            For Each r As DataGridViewRow In DataGridView1库存调整.Rows
                If CStr(r.Cells("Column1_库存调整_商品ID").Value) <> "" Then 行.Add(r)
            Next
            If 行.Count = 0 Then
                MsgBox(Language.弹出对话框_请选择商品)
                Exit Sub
            End If

            ' The bill is the one of this kind with this number (a new number makes a new bill).
            Dim 已有 As DataTable = DataAccess.Database.参数查询("select 调整历史单据_id from 库存调整order where 调整单据编号=@p0 and 单据类型=@p1", TextBox_库存调整_单据编号.Text, _actionType)
            If 已有 Is Nothing Then Exit Sub
            _billId = If(已有.Rows.Count > 0, CInt(已有.Rows(0)(0)), 0)
            Dim 入仓库 As Object = If(_actionType = "调拨", ComboBox_库存调整_入仓库.SelectedValue, Nothing)
            Dim 金额 As Double = Val(Label_库存调整_金额合计.Text.Replace("金额合计：", ""))
            Dim 头 As Object() = {_actionType, TextBox_库存调整_单据编号.Text, DateTimePicker_库存调整_日期.Value, ComboBox_库存调整_仓库.SelectedValue, 入仓库,
                                 TextBox_库存调整_调整原因.Text, TextBox_库存调整_备注.Text, Val(Label_库存调整_数量合计.Text), 金额, AppGlobals.ErrorLogger.操作员编号, _billId}
            If _billId > 0 Then
                If DataAccess.Database.参数查询("update 库存调整order set 调整日期=@p2,仓库_id=@p3,调入仓库id=@p4,调整原因=@p5,单据备注=@p6,单据数量=@p7,单据金额=@p8,Operator=@p9,最后更新时间=getdate() where 调整历史单据_id=@p10; " &
                                                "delete from 库存调整明细 where 调整历史单据_id=@p10", 头) Is Nothing Then Exit Sub
            Else
                Dim dt As DataTable = DataAccess.Database.参数查询("insert into 库存调整order (单据类型,调整单据编号,调整日期,仓库_id,调入仓库id,调整原因,单据备注,单据数量,单据金额,Operator,IsChecked) " &
                                                                  "values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,0); select SCOPE_IDENTITY()", 头)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
                _billId = CInt(dt.Rows(0)(0))
            End If

            For Each r As DataGridViewRow In 行
                If DataAccess.Database.参数查询("insert into 库存调整明细 (调整历史单据_id,单据类型,商品id,标签,商品名,品名规格,单据原价格,单据数量,单据金额,单据备注,调整单据编号,调整日期,仓库名,条码) " &
                                             "values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,(select 商品条码 from 商品表 where ID=@p2))",
                                             _billId, _actionType, CInt(Val(r.Cells("Column1_库存调整_商品ID").Value)), "" & r.Cells("Column1_库存调整_商品编码").Value,
                                             "" & r.Cells("Column1_库存调整_商品名称").Value, "" & r.Cells("Column1_库存调整_规格型号").Value,
                                             Val(r.Cells("Column1_库存调整_销售价").Value), Val(r.Cells("Column1_库存调整_调整数量").Value), Val(r.Cells("Column1_库存调整_金额合计").Value),
                                             "" & r.Cells("Column1_库存调整_备注").Value, TextBox_库存调整_单据编号.Text, DateTimePicker_库存调整_日期.Value, ComboBox_库存调整_仓库.Text) Is Nothing Then Exit Sub
            Next

            _hasLoadedDocument = True
            Button1_库存调整_审核单据.Enabled = True
            Button1_库存调整_删除本单据.Enabled = True
            AppGlobals.ErrorLogger.ShowMessage("保存单据", "单据已保存！", True)
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>A scanned or typed barcode adds its product once it names one.</summary>
    Private Sub TextBox_库存调整_扫描条码_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_库存调整_扫描条码.TextChanged
        Try
            If TextBox_库存调整_扫描条码.Text.Trim() = "" Then Exit Sub
            Dim dt As DataTable = DataAccess.Database.参数查询("select ID from 商品表 where 商品条码=@p0", TextBox_库存调整_扫描条码.Text.Trim())
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                库存调整读取商品数据(" and ID=" & CInt(dt.Rows(0)("ID")))
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub CheckBox1库存调整_扫描枪录入_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1库存调整_扫描枪录入.Click
        AppGlobals.ErrorLogger.保存设置到数据库("系统设置", "启用SN扫描器", CheckBox1库存调整_扫描枪录入.Checked, 本地配置文件)
    End Sub

    ''' <summary>Transfers of one product, with a total row.</summary>
    Public Sub 来往帐调拨明细(ByVal id As Integer)
        Try
            Dim dt As DataTable = DataAccess.Database.参数查询("select d.*, w.仓库名称 as 入仓库名 from 库存调整明细 d left join 库存调整order o on o.调整历史单据_id=d.调整历史单据_id " &
                                                              "left join 仓库 w on w.ID=o.调入仓库id where d.单据类型 ='调拨' and d.商品id=@p0", id)

            Column1_来往帐_调拨明细_单号.DataPropertyName = "调整单据编号"
            Column1_来往帐_调拨明细_日期.DataPropertyName = "调整日期"
            Column1_来往帐_调拨明细_出仓库.DataPropertyName = "仓库名"
            Column1_来往帐_调拨明细_入仓库.DataPropertyName = "入仓库名"
            Column1_来往帐_调拨明细_数量.DataPropertyName = "单据数量"
            Column1_来往帐_调拨明细_备注.DataPropertyName = "单据备注"
            Dim 数量 As Integer = 0
            For Each dr As DataRow In dt.Rows
                数量 = 数量 + dr("单据数量")
            Next
            dt.Rows.Add(dt.NewRow)

            DataGridView1_来往帐_调拨明细.DataSource = dt
            Dim dgr As DataGridViewRow = DataGridView1_来往帐_调拨明细.Rows(DataGridView1_来往帐_调拨明细.Rows.Count - 1)
            dgr.Cells("Column1_来往帐_调拨明细_备注").Value = "合计数量："
            dgr.Cells("Column1_来往帐_调拨明细_数量").Value = 数量
            dgr.DefaultCellStyle.BackColor = Color.FromArgb(227, 244, 255)
            dgr.DefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 9, FontStyle.Bold)
            dgr.DefaultCellStyle.ForeColor = Color.Coral
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>Shows the product the ledger is about: its barcode and its name and spec.</summary>
    Public Sub 来往帐商品信息(ByVal id As Integer)
        Try
            Dim dt As DataTable = DataAccess.Database.参数查询("select 商品条码, 商品名称, 规格型号 from 商品表 where ID=@p0", id)
            If dt.Rows.Count > 0 Then
                Label_来往帐_商品标题.Tag = id
                Label_来往帐_商品标题.Text = dt.Rows(0)("商品名称") & "  " & dt.Rows(0)("规格型号")
                TextBox1_来往帐_商品条码.Text = dt.Rows(0)("商品条码")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>A typed or scanned barcode shows that product's ledger, once it names another product.</summary>
    Private Sub TextBox1_来往帐_商品条码_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1_来往帐_商品条码.TextChanged
        Try
            If TextBox1_来往帐_商品条码.Text.Trim() = "" Then Exit Sub
            Dim dt As DataTable = DataAccess.Database.参数查询("select ID from 商品表 where 商品条码=@p0", TextBox1_来往帐_商品条码.Text.Trim())
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso Not Equals(Label_来往帐_商品标题.Tag, CInt(dt.Rows(0)("ID"))) Then
                Dim id As Integer = dt.Rows(0)("ID")
                来往帐仓库(id)
                来往帐销售明细(id)
                来往帐进货明细(id)
                来往帐调整明细(id)
                来往帐调拨明细(id)
                来往帐商品信息(id)
            End If
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

End Class
