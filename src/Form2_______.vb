Partial Public Class Form2_商品批量导入
    Inherits System.Windows.Forms.Form

    Sub 开始导出数据()
        Try
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "商品名称", ComboBox商品名称.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "商品编码", ComboBox商品编码.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "商品条码", ComboBox商品条码.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "规格型号", ComboBox规格型号.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "预设进货价", ComboBox预设进货价.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "最小库存", ComboBox库存下限.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "最大库存", ComboBox库存上限.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "销售价", ComboBox销售价.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "备注", ComboBox备注.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "会员价", ComboBox会员价.Text, LastFilePath)


            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "积分", CheckBox积分.Checked, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "特价商品", CheckBox特价商品.Checked, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "上架", CheckBox1上架.Checked, LastFilePath)

            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "单位", ComboBox单位.Text, LastFilePath)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "颜色", ComboBox颜色.Text, LastFilePath)


            Dim 行数 As Integer = DataGridView1.RowCount - 1
            ProgressBar1状态窗口.Maximum = 行数
            Dim 导入成功商品数 As Integer = 0
            For 行 As Integer = 0 To 行数
                Try
                    ProgressBar1.Value = 行

                Catch ex11 As Exception

                End Try


                Dim 商品备注 As String = ""
                Dim 商品条码 As String = ""
                Dim 商品编码 As String = ""
                Dim 商品名称 As String = ""
                Dim 单位 As String = "个"
                Dim 颜色 As String = ""
                Dim 规格型号 As String = ""
                Dim 会员价 As String = 0
                Dim 预设进货价 As String = 0
                Dim 最小存量 As String = 0

                Dim 最大存量 As String = 0
                Dim 商品类别 As String = "其他"
                Dim 供应商 As String = "00000"
                Dim isJF As Integer = 0
                Dim iSTJ As Integer = 0
                Dim isTrendingGD As Integer = 0

                Dim 折扣数 As Integer = 0
                Dim 零售价 As String = 0
                Dim 拼音代码 As String = 0

                If CheckBox积分.Checked = True Then isJF = 1
                If CheckBox特价商品.Checked = True Then iSTJ = 1
                If CheckBox1上架.Checked = True Then isTrendingGD = 1

                If ComboBox商品编码.Text.ToString.Trim <> "" Then
                    Try
                        商品编码 = DataGridView1.Rows(行).Cells(ComboBox商品编码.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 商品编码.Trim = "" Then 商品编码 = ""
                    Catch
                    End Try
                End If
                If ComboBox商品条码.Text.ToString.Trim <> "" Then
                    Try
                        商品条码 = DataGridView1.Rows(行).Cells(ComboBox商品条码.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 商品条码.Trim = "" Then 商品条码 = ""
                    Catch
                    End Try
                End If
                If ComboBox备注.Text.ToString.Trim <> "" Then
                    Try
                        商品备注 = DataGridView1.Rows(行).Cells(ComboBox备注.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 商品备注.Trim = "" Then 商品备注 = ""
                    Catch
                    End Try
                End If
                If ComboBox商品名称.Text.ToString.Trim <> "" Then
                    Try
                        商品名称 = DataGridView1.Rows(行).Cells(ComboBox商品名称.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 商品名称.Trim = "" Then 商品名称 = ""
                    Catch
                    End Try
                End If
                商品类别 = CType(ComboBox商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).Text.ToString.Trim
                供应商 = ComboBox供应商.SelectedValue
                If ComboBox颜色.Text.ToString.Trim <> "" Then
                    Try
                        Dim 字段 As String = DataGridView1.Rows(行).Cells(ComboBox颜色.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 字段.Trim <> "" Then
                            Dim 判断字段是否存在于列表 As Boolean = False
                            For c As Integer = 0 To ListBox颜色.Items.Count - 1
                                If ListBox颜色.Items(c).ToString.Contains(字段.Trim & "/") = True Then
                                    Dim ss() As String = ListBox颜色.Items(c).ToString.Split("/")
                                    If ss(1).Trim <> "" Then
                                        颜色 = ss(1).Trim
                                        判断字段是否存在于列表 = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If 判断字段是否存在于列表 = False Then
                                Dim ss2 As Integer = DataAccess.Database.SQL_ADD("INSERT INTO 颜色 (颜色) VALUES ('" & 字段 & "')")
                                ListBox颜色.Items.Add(字段 & "/" & ss2)
                                颜色 = ss2
                            End If
                        End If
                    Catch
                        颜色 = 0
                    End Try

                End If
                If ComboBox单位.Text.ToString.Trim <> "" Then
                    Try
                        Dim 字段 As String = DataGridView1.Rows(行).Cells(ComboBox单位.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 字段.Trim <> "" Then
                            Dim 判断字段是否存在于列表 As Boolean = False
                            For c As Integer = 0 To ListBox单位.Items.Count - 1
                                If ListBox单位.Items(c).ToString.Contains(字段.Trim & "/") = True Then
                                    Dim ss() As String = ListBox单位.Items(c).ToString.Split("/")
                                    If ss(1).Trim <> "" Then
                                        单位 = ss(1).Trim
                                        判断字段是否存在于列表 = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If 判断字段是否存在于列表 = False Then
                                Dim ssss2 As Integer = DataAccess.Database.SQL_ADD("INSERT INTO 单位表 (单位) VALUES ('" & 字段 & "')")
                                ListBox单位.Items.Add(字段 & "/" & ssss2)
                                单位 = ssss2
                            End If
                        End If
                    Catch
                        单位 = 0
                    End Try

                End If
                If ComboBox规格型号.Text.ToString.Trim <> "" Then
                    Try
                        规格型号 = DataGridView1.Rows(行).Cells(ComboBox规格型号.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 规格型号.Trim = "" Then 规格型号 = ""
                    Catch
                    End Try

                End If
                If ComboBox会员价.Text.ToString.Trim <> "" Then
                    Try
                        会员价 = DataGridView1.Rows(行).Cells(ComboBox会员价.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                    Catch
                    End Try
                End If
                If ComboBox预设进货价.Text.ToString.Trim <> "" Then
                    Try
                        预设进货价 = DataGridView1.Rows(行).Cells(ComboBox预设进货价.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                    Catch
                    End Try
                End If
                If ComboBox库存下限.Text.Trim.ToString.Trim <> "" Then
                    Try
                        最小存量 = DataGridView1.Rows(行).Cells(ComboBox库存下限.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                    Catch
                    End Try
                End If
                If ComboBox库存上限.Text.ToString.Trim <> "" Then
                    Try
                        最大存量 = DataGridView1.Rows(行).Cells(ComboBox库存上限.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                    Catch
                    End Try
                End If
                If ComboBox销售价.Text.ToString.Trim <> "" Then
                    Try
                        零售价 = DataGridView1.Rows(行).Cells(ComboBox销售价.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 零售价.Trim <> "" Then
                            零售价 = CDbl(零售价)
                        End If
                    Catch
                    End Try
                End If

                If 商品条码.Trim <> "" Then
                    If CheckBox1跳过相同的条码.Checked = True Then
                        If ListBox现在商品条码.Items.Contains(商品条码.Trim) Then
                            Try
                                Label1状态窗口.Text = 行 & "行，加载成功" & 行数 + 1
                                Label122222.Text = "商品名称：" & 商品名称.Trim
                                ProgressBar1状态窗口.Value = 行

                            Catch ex As Exception
                                AppGlobals.ErrorLogger.处理窗体错误日志(ex)
                            End Try

                            GoTo 跳过本行
                        End If
                    End If

                    导入成功商品数 += 1
                    Dim shangp商品编号 As Integer = DataAccess.Database.SQL_ADD("INSERT INTO 商品表 (" _
                             & "备注,类别,商品名称,单位,供应商,规格型号,会员价,预设进货价,库存上限,库存下限," _
                             & "商品编码,商品条码,是否上架,是否特价,销售价,颜色,拼音助记,积分) " _
                                                      & "VALUES ('" & 商品备注 & "','" & 商品类别 & "','" & 商品名称 & "','" & 单位 & "','" & 供应商 & "','" & 规格型号 & "','" & 会员价 _
                                                      & "','" & 预设进货价 & "','" & 最大存量 & "','" & 最小存量 & "','" & 商品编码 & "','" & 商品条码 & "','" & isTrendingGD & "','" & iSTJ & "','" & 零售价 _
                                                      & "','" & 颜色 & "','" & 拼音代码 & "','" & isJF & "')")

                    If shangp商品编号 > 0 Then
                        '///添加商品仓库//

                        For c As Integer = 0 To ListBox仓库.Items.Count - 1
                            Dim 获取仓库ID As Integer = ListBox仓库.Items(c).ToString
                            Dim dt As DataTable = DataAccess.Database.SQL_SELECT_DataTable("select id from cangku where 仓库=" & 获取仓库ID & " and 商品ID=" & shangp商品编号)
                            If dt.Rows.Count = 0 Then

                                DataAccess.Database.SQL_EXEC("INSERT INTO cangku (" _
                             & "仓库,商品ID,库存量" _
                             & ") " _
                                                      & "VALUES ('" & 获取仓库ID & "','" & shangp商品编号 & "','0')")

                            End If

                        Next


                        ListBox现在商品条码.Items.Add(商品条码.Trim)
                        IsRadarRunning = True
                        Try
                            Label1状态窗口.Text = 行 & "行，加载成功" & 行数 + 1
                            Label122222.Text = "商品名称：" & 商品名称.Trim
                            ProgressBar1状态窗口.Value = 行
                        Catch ex As Exception
                            AppGlobals.ErrorLogger.处理窗体错误日志(ex)
                        End Try

                    End If
跳过本行:
                Else

                    Try
                        Label1状态窗口.Text = "警告：此行条码为空，系统跳过此行添加"
                        Label122222.Text = 行 & "行空行，跳过ابپ" & 行数 + 1
                        ProgressBar1状态窗口.Value = 行
                    Catch ex As Exception
                        AppGlobals.ErrorLogger.处理窗体错误日志(ex)
                    End Try
                End If

                Try
                    If 商品条码.Trim <> "" Then
                        System.Threading.Thread.Sleep(200)
                    End If
                Catch ex As Exception

                End Try
                If IsImporting = True Then GoTo 结束导入
            Next
            MsgBox("成功导入了" & 导入成功商品数 & "个商品。")
结束导入:
            PictureBox1雷达效果.Visible = False
            Me.Close()
        Catch ex1 As Exception
            AppGlobals.ErrorLogger.处理窗体错误日志(ex1)
        End Try
    End Sub


End Class
