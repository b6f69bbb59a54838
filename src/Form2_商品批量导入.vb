Partial Public Class Form2_商品批量导入
    Inherits System.Windows.Forms.Form

    Sub 开始导入数据()
        Try
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "商品名称", ComboBox商品名称.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "商品编码", ComboBox商品编码.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "商品条码", ComboBox商品条码.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "规格型号", ComboBox规格型号.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "预设进货价", ComboBox预设进货价.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "最小库存", ComboBox库存下限.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "最大库存", ComboBox库存上限.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "销售价", ComboBox销售价.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "备注", ComboBox备注.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "会员价", ComboBox会员价.Text, 设置文件夹)


            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "积分", CheckBox积分.Checked, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "特价商品", CheckBox特价商品.Checked, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "上架", CheckBox1上架.Checked, 设置文件夹)

            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "单位", ComboBox单位.Text, 设置文件夹)
            AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "颜色", ComboBox颜色.Text, 设置文件夹)


            ' 行数 is the index of the last grid row, not a count: a grid showing 5 rows gives 4,
            ' and the loop below runs rows 0 through 4. If the grid keeps its blank new-row
            ' placeholder, that row is included too; its empty cells make the barcode read fail,
            ' so the row ends up on the empty-barcode branch.
            Dim 行数 As Integer = DataGridView1.RowCount - 1
            ' Math.Max keeps Maximum at 0 for an empty grid, where RowCount - 1 is -1; in that
            ' case the For loop runs zero times and only the final message appears.
            ProgressBar1状态窗口.Maximum = Math.Max(0, 行数)
            Dim 导入成功商品数 As Integer = 0
            For 行 As Integer = 0 To 行数
                Try
                    ' ProgressBar1 rejects values outside its range, so this update sits in its
                    ' own empty Try to stop a bad value from aborting the row.
                    ProgressBar1.Value = 行

                Catch

                End Try


                Dim 商品备注 As String = ""
                Dim 商品条码 As String = ""
                Dim 商品编码 As String = ""
                Dim 商品名称 As String = ""
                ' Several fields are String but start with 0, so they hold "0". That text is what
                ' goes into the INSERT when a column is unmapped or its cell fails to read.
                Dim 单位 As String = 0
                Dim 颜色 As String = ""
                Dim 规格型号 As String = ""
                Dim 会员价 As String = 0
                Dim 预设进货价 As String = 0
                Dim 最小存量 As String = 0

                Dim 最大存量 As String = 0
                ' These defaults are replaced on every row by the category and supplier combo
                ' selections read below.
                Dim 商品类别 As String = "其他"
                Dim 供应商 As String = "00000"
                Dim 是否积分 As Integer = 0
                Dim 是否特价 As Integer = 0
                Dim 是否上架 As Integer = 0

                Dim 折扣数 As Integer = 0
                Dim 零售价 As String = 0
                ' 拼音代码 is never reassigned, so the INSERT always writes "0" into 拼音助记.
                Dim 拼音代码 As String = 0

                ' The three flags come from the check boxes, so every imported row gets the same
                ' 0/1 values.
                If CheckBox积分.Checked = True Then 是否积分 = 1
                If CheckBox特价商品.Checked = True Then 是否特价 = 1
                If CheckBox1上架.Checked = True Then 是否上架 = 1

                ' A blank mapping combo means the column is not imported and the default stays.
                ' Otherwise the cell is trimmed and backslash, pipe, single quote and hyphen are
                ' removed, so "AB-12'3" becomes "AB123". A missing column name or an empty
                ' (Nothing) cell throws, is caught, and the field keeps its default.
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
                商品类别 = CType(ComboBox商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue().ToString.Trim
                供应商 = ComboBox供应商.SelectedValue
                ' Color text is turned into an ID through the ListBox颜色 cache of "name/ID" items
                ' filled in Load. If "红/3" is cached and the cell says "红", then 颜色 becomes "3".
                ' An unknown name is inserted into 颜色, and "name/newID" is added to the cache, so
                ' later rows with the same name reuse it without another insert.
                If ComboBox颜色.Text.ToString.Trim <> "" Then
                    Try
                        Dim 字段 As String = DataGridView1.Rows(行).Cells(ComboBox颜色.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 字段.Trim <> "" Then
                            Dim 判断字段是否存在于列表 As Boolean = False
                            For c As Integer = 0 To ListBox颜色.Items.Count - 1
                                If ListBox颜色.Items(c).ToString.StartsWith(字段.Trim & "/") = True Then
                                    Dim ss() As String = ListBox颜色.Items(c).ToString.Split("/")
                                    If ss(1).Trim <> "" Then
                                        颜色 = ss(1).Trim
                                        判断字段是否存在于列表 = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If 判断字段是否存在于列表 = False Then
                                ' The value returned by SQL_ADD is used as the new ID, both for
                                ' this row and in the cache entry added next.
                                Dim 新颜色ID As Integer = DataAccess.Database.SQL_ADD("INSERT INTO 颜色 (颜色) VALUES ('" & 字段 & "')")
                                ListBox颜色.Items.Add(字段 & "/" & 新颜色ID)
                                颜色 = 新颜色ID
                            End If
                        End If
                    Catch
                        颜色 = 0
                    End Try

                End If
                ' 单位 follows the same name-to-ID lookup as 颜色, using ListBox单位 and inserting
                ' unknown names into 单位表. Any error resets 单位 to 0.
                If ComboBox单位.Text.ToString.Trim <> "" Then
                    Try
                        Dim 字段 As String = DataGridView1.Rows(行).Cells(ComboBox单位.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 字段.Trim <> "" Then
                            Dim 判断字段是否存在于列表 As Boolean = False
                            For c As Integer = 0 To ListBox单位.Items.Count - 1
                                If ListBox单位.Items(c).ToString.StartsWith(字段.Trim & "/") = True Then
                                    Dim ss() As String = ListBox单位.Items(c).ToString.Split("/")
                                    If ss(1).Trim <> "" Then
                                        单位 = ss(1).Trim
                                        判断字段是否存在于列表 = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If 判断字段是否存在于列表 = False Then
                                Dim 新单位ID As Integer = DataAccess.Database.SQL_ADD("INSERT INTO 单位表 (单位) VALUES ('" & 字段 & "')")
                                ListBox单位.Items.Add(字段 & "/" & 新单位ID)
                                单位 = 新单位ID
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
                ' Prices stay as cleaned text, and a blank cell becomes 0. Because hyphens are
                ' stripped, "-5" arrives here as "5".
                If ComboBox会员价.Text.ToString.Trim <> "" Then
                    Try
                        会员价 = DataGridView1.Rows(行).Cells(ComboBox会员价.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 会员价.Trim = "" Then 会员价 = 0
                    Catch
                    End Try
                End If
                If ComboBox预设进货价.Text.ToString.Trim <> "" Then
                    Try
                        预设进货价 = DataGridView1.Rows(行).Cells(ComboBox预设进货价.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 预设进货价.Trim = "" Then 预设进货价 = 0
                    Catch
                    End Try
                End If
                ' Unlike the prices, the stock limits get no blank-to-zero step, so a blank cell
                ' puts an empty string into the INSERT.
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
                ' 零售价 is run through CDbl and stored back as text. If the text is not numeric,
                ' CDbl throws, and 零售价 keeps the cleaned cell text assigned just before.
                If ComboBox销售价.Text.ToString.Trim <> "" Then
                    Try
                        零售价 = DataGridView1.Rows(行).Cells(ComboBox销售价.Text.ToString.Trim).Value.ToString.Trim.Replace("\", "").Replace("|", "").Replace("'", "").Replace("-", "")
                        If 零售价.Trim <> "" Then
                            零售价 = CDbl(零售价)
                        Else
                            零售价 = 0
                        End If
                    Catch
                    End Try
                End If

                ' A non-blank barcode is required for a row to be inserted; rows without one go to
                ' the Else branch and only update the status labels.
                If 商品条码.Trim <> "" Then
                    ' The duplicate check only applies when the check box is ticked. ListBox现在商品条码
                    ' is seeded from 商品表 in Load and extended after each insert, so repeats inside
                    ' the same sheet are also skipped.
                    If CheckBox1跳过相同的条码.Checked = True Then
                        If ListBox现在商品条码.Items.Contains(商品条码.Trim) Then
                            Try
                                Label1状态窗口.Text = 行 & "行，加载成功" & 行数 + 1
                                Label1状态明细.Text = "商品名称：" & 商品名称.Trim
                                ProgressBar1状态窗口.Value = 行

                            Catch ex As Exception
                                AppGlobals.ErrorLogger.LogError(ex)
                            End Try

                            ' The jump lands on 跳过本行 at the end of this branch, so it skips the
                            ' insert but still reaches the pause and the stop check below.
                            GoTo 跳过本行
                        End If
                    End If

                    ' Each value is written as a quoted literal. 库存上限 receives 最大存量 and 库存下限
                    ' receives 最小存量, matching the 最大库存/最小库存 mapping keys.
                    Dim 新商品编号 As Integer = DataAccess.Database.SQL_ADD("INSERT INTO 商品表 (" _
                             & "备注,类别,商品名称,单位,供应商,规格型号,会员价,预设进货价,库存上限,库存下限," _
                             & "商品编码,商品条码,是否上架,是否特价,销售价,颜色,拼音助记,积分) " _
                                                      & "VALUES ('" & 商品备注 & "','" & 商品类别 & "','" & 商品名称 & "','" & 单位 & "','" & 供应商 & "','" & 规格型号 & "','" & 会员价 _
                                                      & "','" & 预设进货价 & "','" & 最大存量 & "','" & 最小存量 & "','" & 商品编码 & "','" & 商品条码 & "','" & 是否上架 & "','" & 是否特价 & "','" & 零售价 _
                                                      & "','" & 颜色 & "','" & 拼音代码 & "','" & 是否积分 & "')")

                    ' Only a positive result counts as a success; a success increments the total
                    ' and creates the warehouse stock rows.
                    If 新商品编号 > 0 Then
                        导入成功商品数 += 1
                        '///添加商品仓库//

                        For c As Integer = 0 To ListBox仓库.Items.Count - 1
                            ' The items are warehouse IDs loaded from 仓库 in Load, converted here
                            ' from text to Integer.
                            Dim 仓库ID As Integer = ListBox仓库.Items(c).ToString
                            ' The lookup runs before the insert, so this loop adds at most one
                            ' zero-stock cangku row per warehouse and product pair.
                            Dim dt As DataTable = DataAccess.Database.GetDataTable("select id from cangku where 仓库=" & 仓库ID & " and 商品ID=" & 新商品编号)
                            If dt.Rows.Count = 0 Then

                                DataAccess.Database.ExecuteNonQuery("INSERT INTO cangku (" _
                             & "仓库,商品ID,库存量" _
                             & ") " _
                                                      & "VALUES ('" & 仓库ID & "','" & 新商品编号 & "','0')")

                            End If

                        Next


                        ' The barcode is recorded only after a successful insert, so a failed
                        ' insert does not block a later row with the same code.
                        ListBox现在商品条码.Items.Add(商品条码.Trim)
                        是否有数据导入成功 = True
                        Try
                            ' Setting this label raises Label1状态窗口_TextChanged, which calls
                            ' Application.DoEvents while IsBusy is set. That is the point where a
                            ' click on the stop button or a close request gets handled during the
                            ' loop.
                            Label1状态窗口.Text = 行 & "行，加载成功" & 行数 + 1
                            Label1状态明细.Text = "商品名称：" & 商品名称.Trim
                            ProgressBar1状态窗口.Value = 行
                        Catch ex As Exception
                            AppGlobals.ErrorLogger.LogError(ex)
                        End Try

                    End If
跳过本行:
                Else

                    Try
                        ' Rows without a barcode only report the skip; nothing is written for
                        ' them.
                        Label1状态窗口.Text = "警告：此行条码为空，系统跳过此行添加"
                        Label1状态明细.Text = 行 & "行空行，跳过ابپ" & 行数 + 1
                        ProgressBar1状态窗口.Value = 行
                    Catch ex As Exception
                        AppGlobals.ErrorLogger.LogError(ex)
                    End Try
                End If

                Try
                    If 商品条码.Trim <> "" Then
                        ' Each row with a barcode, including skipped duplicates, waits 200 ms, so
                        ' 100 such rows take at least 20 seconds.
                        System.Threading.Thread.Sleep(200)
                    End If
                Catch ex As Exception

                End Try
                ' StopRequested is set by Button1_Click or FormClosing during DoEvents. The jump
                ' skips the remaining rows and the success message, but the animation is still
                ' hidden and the form still closes.
                If StopRequested = True Then GoTo 结束导入
            Next
            ' The message appears only when every row has been processed.
            MsgBox("成功导入了" & 导入成功商品数 & "个商品。")
结束导入:
            PictureBox1雷达效果.Visible = False
            ' IsBusy is still True here, because Timer1_Tick clears it only after this method
            ' returns. As a result, FormClosing sets StopRequested while the form closes.
            Me.Close()
        Catch ex1 As Exception
            ' An error outside the per-field Try blocks ends the import without closing the form;
            ' Timer1_Tick then clears IsBusy and re-enables the import button.
            AppGlobals.ErrorLogger.LogError(ex1)
        End Try
    End Sub


    '*******************************************************************************

    '读取 Excel 表（ExcelDataReader）、预览、匹配列、读取上次文件和开始导入

    '*******************************************************************************

    Private Sub Form2_商品批量导入_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills every lookup the import depends on: categories, suppliers, warehouse IDs, the
        ' color and unit "name/ID" caches, and the existing barcodes used for duplicate checks.
        Try
            Dim 类别 As DataTable = DataAccess.Database.GetDataTable("select ID,类别名称,father from 商品类别表 order by father")
            ' Top-level categories have father=0. Each one is added, then AddSubCategories
            ' receives the whole table to add entries under it.
            For Each dr As DataRow In 类别.Select("father=0")
                ComboBox商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem(dr("类别名称").ToString, dr("ID").ToString))
                AppGlobals.ErrorLogger.AddSubCategories(CInt(dr("ID")), 0, 0, 类别, ComboBox商品类别, 0, "0")
            Next
            ' Preselecting the first category lets Button1确定导入_Click pass its category check and
            ' lets the import read SelectedItem as a ComboItem.
            If ComboBox商品类别.Items.Count > 0 Then ComboBox商品类别.SelectedIndex = 0
            ComboBox供应商.DisplayMember = "gysmc"
            ComboBox供应商.ValueMember = "ID"
            ' DisplayMember and ValueMember are set before DataSource, so SelectedValue yields the
            ' supplier ID that the import writes to 供应商.
            ComboBox供应商.DataSource = DataAccess.Database.GetDataTable("select ID,gysmc from 公司_客户供应商表 where fl=1 order by ID")
            For Each dr As DataRow In DataAccess.Database.GetDataTable("select ID from 仓库").Rows
                ListBox仓库.Items.Add(dr("ID"))
            Next
            For Each dr As DataRow In DataAccess.Database.GetDataTable("select ID,颜色 from 颜色").Rows
                ' The "颜色/ID" format (for example "蓝/7") must stay in step with the
                ' StartsWith(name & "/") and Split("/") lookup in 开始导入数据; units use the same
                ' format.
                ListBox颜色.Items.Add(dr("颜色").ToString & "/" & dr("ID").ToString)
            Next
            For Each dr As DataRow In DataAccess.Database.GetDataTable("select ID,单位 from 单位表").Rows
                ListBox单位.Items.Add(dr("单位").ToString & "/" & dr("ID").ToString)
            Next
            For Each dr As DataRow In DataAccess.Database.GetDataTable("select 商品条码 from 商品表").Rows
                ' Barcodes are trimmed so they match the trimmed cell values compared during
                ' import.
                ListBox现在商品条码.Items.Add(dr("商品条码").ToString.Trim)
            Next
        Catch ex As Exception
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    '保存的设置名 和 对应的匹配列
    Function 匹配列() As Dictionary(Of String, ComboBox)
        ' The keys are the same setting names that 开始导入数据 saves. 显示表 refills these combos, and
        ' Button1读取上次文件_Click restores their selections by key. Check boxes, category and supplier
        ' are not part of this map.
        Return New Dictionary(Of String, ComboBox) From {{"商品名称", ComboBox商品名称}, {"商品编码", ComboBox商品编码}, {"商品条码", ComboBox商品条码},
            {"规格型号", ComboBox规格型号}, {"预设进货价", ComboBox预设进货价}, {"最小库存", ComboBox库存下限}, {"最大库存", ComboBox库存上限},
            {"销售价", ComboBox销售价}, {"备注", ComboBox备注}, {"会员价", ComboBox会员价}, {"单位", ComboBox单位}, {"颜色", ComboBox颜色}}
    End Function

    '把 Excel 文件的每个表读入 ImportDataSet（列名 F1、F2 …），表名列入 ComboBox1表名
    Sub 读取Excel(ByVal 文件 As String)
        Try
            Dim ds As New DataSet
            ' FileShare.ReadWrite lets the file open even while another program has it open for
            ' writing.
            Using fs As IO.FileStream = IO.File.Open(文件, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                ' ExcelDataReader's CreateReader detects the workbook format from the stream
                ' itself, so both .xls and .xlsx go through the same path.
                Using reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(fs)
                    ' Each pass reads one worksheet into a DataTable named after the sheet, and
                    ' NextResult moves to the next sheet.
                    Do
                        Dim dt As New DataTable(reader.Name)
                        ' Columns are named F1..Fn from FieldCount and typed Object; header rows
                        ' are not treated specially here, 显示表 handles them.
                        For i As Integer = 1 To reader.FieldCount
                            dt.Columns.Add("F" & i, GetType(Object))
                        Next
                        While reader.Read()
                            ' A VB array bound is the last index, so FieldCount 3 gives slots 0 to
                            ' 2.
                            Dim 值(reader.FieldCount - 1) As Object
                            reader.GetValues(值)
                            dt.Rows.Add(值)
                        End While
                        ds.Tables.Add(dt)
                    Loop While reader.NextResult()
                End Using
            End Using
            ' ImportDataSet is replaced only after the whole file is read, so a failed read leaves
            ' the previous data in place.
            ImportDataSet = ds
            TextBox1Excel文件路径.Text = 文件
            Button1重新读取.Visible = True
            Button1重新读取.Enabled = True
            ' Clearing resets the selection to -1, so selecting index 0 below raises
            ' SelectedIndexChanged and runs 显示表.
            ComboBox1表名.Items.Clear()
            For Each dt As DataTable In ds.Tables
                ComboBox1表名.Items.Add(dt.TableName)
            Next
            If ComboBox1表名.Items.Count > 0 Then ComboBox1表名.SelectedIndex = 0
        Catch ex As Exception
            MsgBox("读取 Excel 表失败：" & ex.Message)
            AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    '选中的表显示在 DataGridView1；第一行为标题时，第一行作列名
    Sub 显示表()
        ' Nothing is shown until a file has been read and a sheet is selected.
        If ImportDataSet Is Nothing OrElse ComboBox1表名.SelectedIndex < 0 Then Exit Sub
        Dim 原表 As DataTable = ImportDataSet.Tables(ComboBox1表名.SelectedIndex)
        ' Clone copies only the schema, so renaming columns never touches ImportDataSet; unticking
        ' the header box brings back the F names.
        Dim 表 As DataTable = 原表.Clone
        Dim 起始行 As Integer = 0
        If CheckBox1第一行为标题.Checked AndAlso 原表.Rows.Count > 0 Then
            For c As Integer = 0 To 原表.Columns.Count - 1
                Dim 标题 As String = 原表.Rows(0)(c).ToString.Trim
                ' A blank or repeated header keeps its F name: headers "名称","名称" give columns 名称
                ' and F2.
                If 标题 <> "" AndAlso Not 表.Columns.Contains(标题) Then 表.Columns(c).ColumnName = 标题
            Next
            起始行 = 1
        End If
        ' When the first row is a header, copying starts at row 1 so the header is not imported as
        ' a product.
        For r As Integer = 起始行 To 原表.Rows.Count - 1
            表.Rows.Add(原表.Rows(r).ItemArray)
        Next
        DataGridView1.DataSource = 表
        ' The sheet position shown is zero-based.
        Label11.Text = "表单位置" & ComboBox1表名.SelectedIndex & ":"
        ' Each mapping combo is rebuilt as a blank entry plus the current column names. The
        ' previous choice is kept if that column still exists; otherwise FindStringExact gives -1
        ' and Math.Max selects the blank, which leaves the field unmapped.
        For Each cb As ComboBox In 匹配列().Values
            Dim 原值 As String = cb.Text
            cb.Items.Clear()
            cb.Items.Add("")
            For Each col As DataColumn In 表.Columns
                cb.Items.Add(col.ColumnName)
            Next
            cb.SelectedIndex = Math.Max(0, cb.FindStringExact(原值))
        Next
    End Sub

    ''' <summary>
    ''' Clicking Label1 also opens the file picker.
    ''' </summary>
    Private Sub Button1打开Excel文件路径_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1打开Excel文件路径.Click, Label1.Click
        Dim f As New OpenFileDialog
        f.Title = "请选择要导入的 Excel 表"
        f.Filter = "Excel 表|*.xlsx;*.xls|所有文件(*.*)|*.*"
        If f.ShowDialog() = DialogResult.OK Then 读取Excel(f.FileName)
    End Sub

    ''' <summary>
    ''' The header check box also re-runs 显示表, so toggling it renames the columns and refreshes the
    ''' mappings.
    ''' </summary>
    Private Sub ComboBox1表名_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1表名.SelectedIndexChanged, CheckBox1第一行为标题.Click
        显示表()
    End Sub

    Private Sub ComboBox1表名_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1表名.Enter
        ToolTip1.Show("选择要导入的表（表单位置从 0 开始）", ComboBox1表名, 0, ComboBox1表名.Height)
    End Sub

    Private Sub ComboBox1表名_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1表名.Leave
        ToolTip1.Hide(ComboBox1表名)
    End Sub

    Private Sub Button1重新读取_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1重新读取.Click
        ' The sheet index is remembered across the re-read and restored only if it still exists.
        Dim 表序号 As Integer = ComboBox1表名.SelectedIndex
        读取Excel(TextBox1Excel文件路径.Text)
        If 表序号 >= 0 AndAlso 表序号 < ComboBox1表名.Items.Count Then ComboBox1表名.SelectedIndex = 表序号
    End Sub

    '读取 开始导入数据 保存的文件、表名和匹配
    Private Sub Button1读取上次文件_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1读取上次文件.Click
        ' Reads back the file, sheet, header flag, mappings and flags saved by Button1确定导入_Click
        ' and 开始导入数据.
        Dim 文件 As String = AppGlobals.ErrorLogger.读取注册表("导入商品", "文件", "", "")
        If 文件 = "" OrElse Not IO.File.Exists(文件) Then
            MsgBox("没有找到上次导入的 Excel 表！")
            Exit Sub
        End If
        ' The header flag is set before the file is read, so 显示表 builds header-named columns that
        ' the restored mappings can match. Setting Checked from code does not raise Click.
        CheckBox1第一行为标题.Checked = AppGlobals.ErrorLogger.读取注册表("导入商品", "第一行为标题", "True", "") = "True"
        读取Excel(文件)
        ' The sheet is restored before the mappings so the combos already list that sheet's
        ' columns.
        Dim 表序号 As Integer = ComboBox1表名.FindStringExact(AppGlobals.ErrorLogger.读取注册表("导入商品", "表名", "", ""))
        If 表序号 >= 0 Then ComboBox1表名.SelectedIndex = 表序号
        For Each 项 As KeyValuePair(Of String, ComboBox) In 匹配列()
            项.Value.SelectedIndex = Math.Max(0, 项.Value.FindStringExact(AppGlobals.ErrorLogger.读取注册表("导入商品", 项.Key, "", "")))
        Next
        ' If a flag was never saved, the default text decides it: "False" for points and special
        ' price, "True" for listed.
        CheckBox积分.Checked = AppGlobals.ErrorLogger.读取注册表("导入商品", "积分", "False", "") = "True"
        CheckBox特价商品.Checked = AppGlobals.ErrorLogger.读取注册表("导入商品", "特价商品", "False", "") = "True"
        CheckBox1上架.Checked = AppGlobals.ErrorLogger.读取注册表("导入商品", "上架", "True", "") = "True"
    End Sub

    Private Sub 删除选中行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除选中行ToolStripMenuItem.Click
        For Each row As DataGridViewRow In DataGridView1.SelectedRows
            ' The grid's new-row placeholder cannot be removed, so it is skipped.
            If Not row.IsNewRow Then DataGridView1.Rows.Remove(row)
        Next
    End Sub

    ''' <summary>
    ''' Checks input, saves file and sheet settings, resets the stop flag, shows the status panel,
    ''' and starts Timer1 so the import runs on a later tick after the panel has been drawn.
    ''' </summary>
    Private Sub Button1确定导入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定导入.Click
        If DataGridView1.DataSource Is Nothing Then
            MsgBox("请先打开要导入的 Excel 表！")
            Exit Sub
        End If
        If ComboBox商品类别.SelectedItem Is Nothing Then
            MsgBox("请先选择商品类别！")
            Exit Sub
        End If
        AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "文件", TextBox1Excel文件路径.Text, 设置文件夹)
        AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "表名", ComboBox1表名.Text, 设置文件夹)
        AppGlobals.ErrorLogger.保存设置到数据库("导入商品", "第一行为标题", CheckBox1第一行为标题.Checked, 设置文件夹)
        StopRequested = False
        IsBusy = True
        Button1确定导入.Enabled = False
        Panel4状态窗口.Visible = True
        Panel4状态窗口.BringToFront()
        PictureBox1雷达效果.Visible = True
        Timer1.Enabled = True
    End Sub

    '状态窗口显示出来后开始导入
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so the import runs once per click.
        Timer1.Enabled = False
        开始导入数据()
        IsBusy = False
        Button1确定导入.Enabled = True
    End Sub

    '导入时每行更新状态，同时让窗口响应（停止按钮）
    Private Sub Label1状态窗口_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1状态窗口.TextChanged
        ' DoEvents runs only during an import; this is how stop and close clicks are handled
        ' inside the loop.
        If IsBusy Then Application.DoEvents()
    End Sub

    '状态窗口的 X：导入时停止导入，否则关闭状态窗口
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The same X button stops a running import or hides the finished status panel.
        If IsBusy Then
            StopRequested = True
        Else
            Panel4状态窗口.Visible = False
        End If
    End Sub

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        Me.Close()
    End Sub

    Private Sub Form2_商品批量导入_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing during an import only sets the flag; the loop checks it after each row.
        If IsBusy Then StopRequested = True
    End Sub

    Private Sub Form2_商品批量导入_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Centers the panel across GroupBox3's width, so widths 800 and 300 give Left 250;
        ' Math.Max keeps Left from going negative.
        Panel4状态窗口.Left = Math.Max(0, (GroupBox3.Width - Panel4状态窗口.Width) \ 2)
    End Sub

End Class
