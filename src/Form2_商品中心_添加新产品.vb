Imports System.IO

''' <summary>
''' Serves both adding and editing a product. The caller sets 修改 and 修改ID before showing the form.
''' Load fills the lookup lists and, in edit mode, copies the stored row into the controls. Save
''' then inserts a new row or updates row 修改ID. 是否读取编号 keeps the code-generation and price-sync
''' handlers quiet until loading is done.
''' </summary>
Public Class Form2_商品中心_添加新产品
    ''' <summary>
    ''' Load reads this flag, so it must be set before the form is shown. When True, Load copies row
    ''' 修改ID into the controls and save issues an UPDATE instead of an INSERT.
    ''' </summary>
    Public 修改 As Boolean = False
    Public 修改ID As Integer = 0
    ''' <summary>
    ''' Set to True only after a successful insert. The close button and FormClosing turn it into
    ''' DialogResult.OK, so a caller using ShowDialog can tell that at least one product was added.
    ''' </summary>
    Public 是否有数据 As Boolean = False '其它窗口专用

    Private Sub Button1关闭本窗口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1关闭本窗口.Click
        ' On a modally shown form, assigning DialogResult closes it and reports OK to the caller.
        ' Otherwise the form is simply closed, with the default result.
        If 是否有数据 = True Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs one query for the whole category table and adds each row whose father is 0 as a
    ''' ComboItem, with the name shown and the ID as value. After each top-level item it calls
    ''' AddSubCategories with that row's ID and father, the full table and this combo. It then
    ''' selects the first entry. Errors in the outer block are swallowed, including the one thrown
    ''' when no items were added.
    ''' </summary>
    Sub 读取类别()
        Try


            Try
                ComboBox1商品类别.Items.Clear()
            Catch ex As Exception
                Call AppGlobals.ErrorLogger.LogError(ex)
            End Try
            Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select ID,类别名称,father from 商品类别表 order by father ")
            Dim dr() As DataRow
            ' DataTable.Select filters the table already in memory, so the rows passed on to
            ' AddSubCategories come from the same query result.
            dr = 数据.Select("father=0")

            For 计数 As Integer = 0 To dr.Length - 1

                ComboBox1商品类别.Items.Add(New AppGlobals.ErrorLogger.ComboItem(dr(计数)("类别名称").ToString, dr(计数)("ID").ToString))
                AppGlobals.ErrorLogger.AddSubCategories(CInt(dr(计数)("ID").ToString), CInt(dr(计数)("father").ToString), 0, 数据, ComboBox1商品类别, 0, CStr(类别层级))

            Next
            ' This raises SelectedIndexChanged. During Load 是否读取编号 is still False, so no product
            ' code is generated here.
            ComboBox1商品类别.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DataSource is cleared before rebinding so that a reload after the supplier dialog picks up
    ''' new rows. DisplayMember and ValueMember are set only when rows exist, but the table is bound
    ''' either way.
    ''' </summary>
    Sub 读取供应商()
        Try



            Try
                ComboBox1供应商.DataSource = Nothing

            Catch ex As Exception

            End Try
            Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from 公司_客户供应商表 order by ID ")
            If 数据.Rows.Count > 0 Then
                ComboBox1供应商.DisplayMember = "gysmc"
                ComboBox1供应商.ValueMember = "ID"
            End If
            ComboBox1供应商.DataSource = 数据
        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each management button opens its dialog modally and, once it closes, reloads the matching
    ''' list so new entries can be chosen at once.
    ''' </summary>
    Private Sub Button1供应商管理_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1供应商管理.Click
        Try
            Dim f As New Form2基础信息_供应商管理
            f.ShowDialog()
            Call 读取供应商()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1商品类别_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1商品类别.Click
        Try
            Dim f As New Form2基础信息_类别管理
            f.ShowDialog()
            Call 读取类别()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1颜色管理_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1颜色管理.Click
        Try
            Dim f As New Form2基础信息_颜色管理
            f.ShowDialog()
            Call 读取颜色数据()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same binding pattern as the supplier list: clear, query ordered by ID, set members when rows
    ''' exist, then rebind. The selected value is a row ID.
    ''' </summary>
    Sub 读取颜色数据()
        Try



            Try
                ComboBox1颜色.DataSource = Nothing

            Catch ex As Exception

            End Try
            Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from 颜色 order by ID ")
            If 数据.Rows.Count > 0 Then
                ComboBox1颜色.DisplayMember = "颜色"
                ComboBox1颜色.ValueMember = "ID"
            End If
            ComboBox1颜色.DataSource = 数据
        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the unit list the same way. Save reads ComboBox1单位.SelectedValue, which is the row's
    ''' ID column.
    ''' </summary>
    Sub 读取单位数据()
        Try



            Try
                ComboBox1单位.DataSource = Nothing

            Catch ex As Exception

            End Try
            Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from 单位表 order by ID ")
            If 数据.Rows.Count > 0 Then
                ComboBox1单位.DisplayMember = "单位"
                ComboBox1单位.ValueMember = "ID"
            End If
            ComboBox1单位.DataSource = 数据
        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub Button1单位管理_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1单位管理.Click
        Try
            Dim f As New Form2基础信息_仓库管理
            f.ShowDialog()
            Call 读取单位数据()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the list box with only the raw ID of every row in 仓库. Save reads these IDs back to
    ''' create cangku rows for a newly inserted product. Failures are swallowed and leave the list
    ''' empty.
    ''' </summary>
    Public Sub 读取仓库()
        Try


            Try
                ListBox仓库.Items.Clear()

            Catch ex As Exception

            End Try
            Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from 仓库 ")
            If 数据.Rows.Count > 0 Then

                For Each dr As DataRow In 数据.Rows
                    ListBox仓库.Items.Add(dr("ID"))

                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The lists are loaded first so that the SelectedValue and category-index assignments in edit
    ''' mode can find their items. 是否读取编号 is switched on only after all controls are filled, so
    ''' filling them does not regenerate the code or recompute prices.
    ''' </summary>
    Private Sub Form2_商品中心_添加新产品_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Call 读取类别()
            Call 读取供应商()
            Call 读取颜色数据()
            Call 读取单位数据()
            Call 读取仓库()
            If 修改 = True Then
                Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from 商品表 where ID=" & 修改ID)

                If 数据.Rows.Count > 0 Then
                    TextBox1商品名称.Text = 数据.Rows(0)("商品名称").ToString
                    TextBox1备注.Text = 数据.Rows(0)("备注").ToString
                    TextBox1规格型号.Text = 数据.Rows(0)("规格型号").ToString
                    TextBox1会员价.Text = 数据.Rows(0)("会员价").ToString
                    TextBox1预设进货价.Text = 数据.Rows(0)("预设进货价").ToString
                    TextBox1库存上限.Text = 数据.Rows(0)("库存上限").ToString
                    TextBox1库存下限.Text = 数据.Rows(0)("库存下限").ToString


                    TextBox1商品编码.Text = 数据.Rows(0)("商品编码").ToString
                    TextBox1商品条码.Text = 数据.Rows(0)("商品条码").ToString
                    ' Formatting with "0.##" drops trailing zeros and keeps at most two decimals,
                    ' e.g. 12 becomes "12" and 12.456 becomes "12.46".
                    TextBox1销售价.Text = Convert.ToDouble(数据.Rows(0)("销售价").ToString).ToString("0.##")
                    NumericUpDown1销售折扣.Value = 数据.Rows(0)("销售折扣")
                    ' VB late binding multiplies the text by the stored discount, e.g. sale price
                    ' "20" and discount 0.8 give 16.
                    TextBox1折后价.Text = TextBox1销售价.Text * 数据.Rows(0)("销售折扣")

                    TextBox1产品图片.Text = 数据.Rows(0)("产品图片").ToString

                    ' The picture is shown only when a file name is stored and that file exists
                    ' under AppPath\商品图片. Otherwise the picture box stays empty, but the name is
                    ' still kept in the text box.
                    If TextBox1产品图片.Text.Trim = "" OrElse My.Computer.FileSystem.FileExists(AppGlobals.ErrorLogger.AppPath & "商品图片" & Path.DirectorySeparatorChar & TextBox1产品图片.Text.Trim) = False Then

                    Else
                        PictureBox1产品图片.SizeMode = PictureBoxSizeMode.StretchImage
                        PictureBox1产品图片.ImageLocation = AppGlobals.ErrorLogger.AppPath & "商品图片" & Path.DirectorySeparatorChar & TextBox1产品图片.Text.Trim
                    End If


                    CheckBox1上架.Checked = 数据.Rows(0)("是否上架")
                    If 数据.Rows(0)("积分").ToString = "" Then '为了兼容以前的 积分是为1 ，不积分的话，不选择
                        CheckBox积分.Checked = False
                    Else
                        ' A non-blank value goes through VB's string-to-Boolean conversion. Text
                        ' that is neither numeric nor True/False throws and ends up in the Catch,
                        ' which disables saving.
                        CheckBox积分.Checked = 数据.Rows(0)("积分").ToString
                    End If

                    CheckBox1特价商品.Checked = 数据.Rows(0)("是否特价")
                    ComboBox1颜色.SelectedValue = 数据.Rows(0)("颜色")
                    ComboBox1供应商.SelectedValue = 数据.Rows(0)("供应商")
                    ComboBox1单位.SelectedValue = 数据.Rows(0)("单位")
                    ' The category combo holds ComboItems and is not data-bound, so the stored 类别
                    ' is matched by scanning GetValue. If nothing matches, the first item chosen
                    ' by 读取类别 stays selected.
                    For 计数 As Integer = 0 To ComboBox1商品类别.Items.Count - 1
                        If CType(ComboBox1商品类别.Items(计数), AppGlobals.ErrorLogger.ComboItem).GetValue() = 数据.Rows(0)("类别") Then
                            ComboBox1商品类别.SelectedIndex = 计数
                            Exit For
                        End If
                    Next

                End If



            End If
            是否读取编号 = True
        Catch ex As Exception
            Button1确定保存.Enabled = False '商品没有读全，不能保存，免得覆盖原有数据
            AppGlobals.ErrorLogger.ShowErrorBox(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen picture into AppPath\商品图片 under a new name. It first tries to write a copy
    ''' reduced to fit 100x100. If that throws, it copies the original file as it is. Only the file
    ''' name goes into TextBox1产品图片, and save stores that name.
    ''' </summary>
    Private Sub Button1浏览图片_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1浏览图片.Click
        Try
            Dim 文件对话框 As OpenFileDialog
            文件对话框 = New OpenFileDialog()
            文件对话框.Title = "请选择产品图片"
            文件对话框.Filter = "JPEG图片|*.jpg|GIF图片|*.gif|位图文件|*.bmp|所有文件(*.*)|*.*"
            文件对话框.ShowDialog()

            ' A cancelled dialog leaves FileName empty, so nothing is copied and the current
            ' picture is kept.
            If 文件对话框.FileName.Length <> 0 Then
                PictureBox1产品图片.SizeMode = PictureBoxSizeMode.StretchImage

                PictureBox1产品图片.ImageLocation = 文件对话框.FileName
                ' The date-time prefix makes the stored name differ from the source name. Any
                ' existing file with the same resulting name is deleted first, so the write or
                ' copy does not collide with it.
                Dim 图片文件名 As String = Date.Now.ToString("yyyyMMddhhmmss") & Path.GetFileName(文件对话框.FileName)
                Dim 服务器文件路径 As String = AppGlobals.ErrorLogger.AppPath & "商品图片" & Path.DirectorySeparatorChar & 图片文件名
                Directory.CreateDirectory(AppGlobals.ErrorLogger.AppPath & "商品图片")
                If My.Computer.FileSystem.FileExists(服务器文件路径) Then File.Delete(服务器文件路径)
                Try
                    ' Using disposes the image after saving. This covers both a new thumbnail and
                    ' the original image, which ReduceImage returns unchanged when it is already
                    ' small enough.
                    Using ima As Image = ReduceImage(文件对话框.FileName, 100, 100)
                        ima.Save(服务器文件路径)
                    End Using
                Catch ex As Exception
                    My.Computer.FileSystem.CopyFile(文件对话框.FileName, 服务器文件路径)
                End Try

                TextBox1产品图片.Text = 图片文件名
            End If

        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the file and decides the output size. With both sizes 0 or less, the original is
    ''' returned. With both positive, the original is returned only if it is smaller in both
    ''' dimensions; otherwise it is stretched to exactly toWidth x toHeight, without keeping the
    ''' aspect ratio. With one side 0 or less, that side is scaled in proportion, e.g. 400x300 with
    ''' toWidth 100 gives toHeight 300*100/400 = 75.
    ''' </summary>
    Public Function ReduceImage(ByVal imageFile As String, ByVal toWidth As Integer, ByVal toHeight As Integer) As Image
        Dim img As Image = Image.FromFile(imageFile)
        If (toWidth <= 0 AndAlso toHeight <= 0) Then
            Return img
        ElseIf (toWidth > 0 AndAlso toHeight > 0) Then
            If (img.Width < toWidth AndAlso img.Height < toHeight) Then
                Return img
            End If
        ElseIf (toWidth <= 0 AndAlso toHeight > 0) Then
            If (img.Height < toHeight) Then
                Return img
            End If
            toWidth = CInt(((img.Width * toHeight) / img.Height))
        ElseIf (toHeight <= 0 AndAlso toWidth > 0) Then
            If (img.Width < toWidth) Then
                Return img
            End If
            toHeight = CInt(((img.Height * toWidth) / img.Width))
        End If
        ' From here the original is drawn onto a new bitmap and then disposed, which releases the
        ' file lock Image.FromFile holds. The caller owns the returned bitmap.
        Dim 缩略图 As Bitmap = New Bitmap(toWidth, toHeight)
        Dim g As Graphics = Graphics.FromImage(缩略图)
        Try
            g.InterpolationMode = Drawing2D.InterpolationMode.High
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.Clear(Color.Transparent)
            g.DrawImage(img, New Rectangle(0, 0, toWidth, toHeight), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
            img.Dispose()
            Return 缩略图
        Finally
            If Not (g Is Nothing) Then
                DirectCast(g, IDisposable).Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so that text placed inside '...' literals keeps its apostrophes,
    ''' e.g. O'Neil becomes O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Function SQL转义(ByVal 值 As String) As String
        If 值 Is Nothing Then Return 值
        Return 值.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reads every field, replaces blank or placeholder values with defaults, and rejects an empty
    ''' name. It then either inserts the product and its per-warehouse rows, or updates row 修改ID.
    ''' Any exception is only logged.
    ''' </summary>
    Private Sub Button1确定保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1确定保存.Click


        Try

            Dim 备注 As String = TextBox1备注.Text.Trim
            Dim 类别 As String = CType(ComboBox1商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue().ToString.Trim

            Dim 商品名称 As String = TextBox1商品名称.Text.Trim
            Dim 产品图片 As String = TextBox1产品图片.Text.Trim
            If 产品图片.ToString.Trim = "" Then 产品图片 = "无图片"
            Dim 单位 As String = ComboBox1单位.SelectedValue
            Dim 供应商 As String = ComboBox1供应商.SelectedValue
            Dim 规格型号 As String = TextBox1规格型号.Text.Trim
            Dim 会员价 As String = TextBox1会员价.Text.Trim
            Dim 预设进货价 As String = TextBox1预设进货价.Text.Trim
            ' Text starting with "[" is the placeholder written by 离开文本框时, so it counts as blank.
            ' Purchase price and lower limit become "0", and the upper limit becomes
            ' Int32.MaxValue, i.e. "2147483647".
            If 预设进货价.Trim = "" OrElse 预设进货价.StartsWith("[") Then 预设进货价 = "0"
            Dim 库存上限 As String = TextBox1库存上限.Text.Trim
            If 库存上限.Trim = "" OrElse 库存上限.StartsWith("[") Then 库存上限 = Int32.MaxValue
            Dim 库存下限 As String = TextBox1库存下限.Text.Trim
            If 库存下限.Trim = "" OrElse 库存下限.StartsWith("[") Then 库存下限 = "0"
            Dim 商品编码 As String = TextBox1商品编码.Text.Trim
            Dim 商品条码 As String = TextBox1商品条码.Text.Trim
            ' Assigning a Boolean to a String gives "True" or "False". The comparison below
            ' converts it back, and the flag is then replaced by 1 or 0, stored as "1" or "0".
            Dim 是否上架 As String = CheckBox1上架.Checked
            Dim 积分 As String = CheckBox积分.Checked
            If 积分 = True Then
                积分 = 1
            Else
                积分 = 0
            End If
            If 是否上架 = True Then
                是否上架 = 1

            Else
                是否上架 = 0
            End If
            Dim 是否特价 As String = CheckBox1特价商品.Checked
            If 是否特价 = True Then
                是否特价 = 1

            Else
                是否特价 = 0
            End If

            Dim 销售价 As String = TextBox1销售价.Text.Trim
            If 销售价 = "" OrElse 销售价.StartsWith("[") Then 销售价 = "0"
            ' The member price falls back to the sale price after the sale price's own default has
            ' been applied. For example, both left blank end up as "0".
            If 会员价 = "" OrElse 会员价.StartsWith("[") Then 会员价 = 销售价
            Dim 颜色 As String = ComboBox1颜色.SelectedValue
            Dim 销售折扣 As String = NumericUpDown1销售折扣.Text.Trim
            ' An empty name stops before any database call. Otherwise ASCII square brackets in the
            ' name are replaced with fullwidth 【】, so a stored name never starts with "[".
            If 商品名称.Trim = "" Then
                AppGlobals.ErrorLogger.ShowMessage("提示", " 商品名称不能为空", False)
                Exit Sub
            Else
                商品名称 = 商品名称.Replace("[", "【").Replace("]", "】")
            End If




            If 修改 = False Then
                ' The value returned by SQL_ADD is used as the new product's ID, and the follow-up
                ' steps run only when it is positive. 制单时间 is written as 24-hour yyyyMMddHHmmss
                ' digits.
                Dim 新产品ID As Integer = DataAccess.Database.SQL_ADD("insert into 商品表 (备注,类别,商品名称,产品图片,单位,供应商,规格型号,会员价," &
                        "预设进货价,库存上限,库存下限,商品编码,商品条码,是否上架,是否特价," &
                        "销售价,颜色,销售折扣,积分,制单时间) " &
                        "values ('" &
                            SQL转义(备注) & "','" &
                        类别 & "','" & SQL转义(商品名称) & "','" & SQL转义(产品图片) & "','" & 单位 & "','" & 供应商 & "','" & SQL转义(规格型号) & "','" & SQL转义(会员价) & "','" & SQL转义(预设进货价) & "','" &
                        SQL转义(库存上限) & "','" & SQL转义(库存下限) & "','" &
                        SQL转义(商品编码) & "','" & SQL转义(商品条码) & "','" & 是否上架 & "','" &
                        是否特价 & "','" & SQL转义(销售价) & "','" & 颜色 & "','" & 销售折扣 & "','" & 积分 & "','" & Date.Now.ToString("yyyyMMddHHmmss") & "')")
                If 新产品ID > 0 Then
                    ' Adds one cangku row for each warehouse ID in the list box. The existence
                    ' check first means a pair that is already there is not inserted twice.
                    For 计数 As Integer = 0 To ListBox仓库.Items.Count - 1
                        Dim 仓库ID As Integer = ListBox仓库.Items(计数).ToString
                        Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from cangku where 仓库=" & 仓库ID & " and 商品ID=" & 新产品ID)
                        If 数据.Rows.Count = 0 Then
                            DataAccess.Database.ExecuteNonQuery("insert into cangku (仓库,商品ID) values (" & 仓库ID & "," & 新产品ID & ")")
                        End If
                    Next

                    是否有数据 = True
                    ' The form stays open for the next entry. Remark, name and picture are
                    ' cleared, the two price boxes get the placeholder, and a fresh code is
                    ' generated for the still-selected category. Other fields keep their values.
                    TextBox1备注.Text = ""
                    TextBox1商品名称.Text = ""
                    TextBox1会员价.Text = "[默认零售价]"
                    TextBox1预设进货价.Text = "[默认零售价]"
                    TextBox1产品图片.Text = ""
                    PictureBox1产品图片.Image = Nothing
                    Call 获取编号()
                    Call AppGlobals.ErrorLogger.ShowMessage("商品保存", "保存成功", True)
                End If
            Else

                ' The result of ExecuteNonQuery is used as the condition. When it is true, a
                ' message is shown and DialogResult.OK closes a modal form. This update does not
                ' touch 制单时间.
                If DataAccess.Database.ExecuteNonQuery("update 商品表 set 备注='" & SQL转义(备注) & "',类别='" & 类别 & "',商品名称='" & SQL转义(商品名称) & "',产品图片='" & SQL转义(产品图片) & "',单位='" & 单位 & "',供应商='" &
                    供应商 & "',规格型号='" & SQL转义(规格型号) & "',会员价='" & SQL转义(会员价) & "',预设进货价='" &
                    SQL转义(预设进货价) & "',库存上限='" & SQL转义(库存上限) & "',库存下限='" &
                    SQL转义(库存下限) & "',商品编码='" & SQL转义(商品编码) & "',商品条码='" & SQL转义(商品条码) & "',是否上架='" & 是否上架 & "',是否特价='" & 是否特价 & "',销售价='" & SQL转义(销售价) & "',颜色='" & 颜色 & "',销售折扣='" &
                    销售折扣 & "',积分='" & 积分 & "' where ID=" & 修改ID) Then
                    Call AppGlobals.ErrorLogger.ShowMessage("商品更新", "更新成功", True)
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Stays False until Load completes. It gates code generation, barcode mirroring and price
    ''' syncing so that values set by code do not trigger them.
    ''' </summary>
    Dim 是否读取编号 As Boolean = False

    ''' <summary>
    ''' Once loading has finished, choosing another category regenerates the code, replacing
    ''' whatever is in TextBox1商品编码. This also happens in edit mode.
    ''' </summary>
    Private Sub ComboBox1商品类别_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1商品类别.SelectedIndexChanged
        Try
            If 是否读取编号 Then
                Call 获取编号()
            End If

        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The prefix is the category's 编号. If that is blank, the first three letters from 获取汉语拼音首写 of
    ''' the category name are used and saved back as 编号 for later calls. The number part is
    ''' max(ID+1) over products in the category, at least 1, padded to 8 digits, e.g. prefix "ABC"
    ''' with highest ID 41 gives "ABC00000042".
    ''' </summary>
    Public Sub 获取编号()
        Try
            ' The ComboItem value string is converted to Integer. A value of 0 or less produces no
            ' code and leaves the box unchanged.
            Dim 当前类别 As Integer = CType(ComboBox1商品类别.SelectedItem, AppGlobals.ErrorLogger.ComboItem).GetValue().ToString.Trim
            If 当前类别 > 0 Then
                Dim 前几位 As String = ""
                Dim 数字 As String
                Dim 数据 As DataTable = DataAccess.Database.GetDataTable("select * from 商品类别表 where ID=" & 当前类别)
                If 数据.Rows.Count > 0 Then
                    If 数据.Rows(0)("编号").ToString <> "" Then
                        前几位 = 数据.Rows(0)("编号")
                    Else

                        前几位 = AppGlobals.ErrorLogger.获取汉语拼音首写(数据.Rows(0)("类别名称"))

                        If 前几位 <> "" AndAlso 前几位.Length > 3 Then 前几位 = 前几位.Substring(0, 3)
                        DataAccess.Database.ExecuteNonQuery("update 商品类别表 set 编号='" & 前几位 & "' where ID=" & 当前类别)

                    End If
                End If
                数据 = DataAccess.Database.GetDataTable("select max(ID+1) from 商品表 where 类别=" & 当前类别)
                数字 = "00000000"
                Do While 数字.Length < 8
                    数字 = 数字 & "0"
                Loop
                ' An empty category makes max() return NULL. Val of "" is 0, and Math.Max lifts
                ' that to 1, giving "00000001".
                If 数据.Rows.Count > 0 Then

                    数字 = Math.Max(1, Val(数据.Rows(0).Item(0).ToString)).ToString.PadLeft(8, "0"c)
                End If

                TextBox1商品编码.Text = 前几位 & 数字
            End If

        Catch ex As Exception
            Call AppGlobals.ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After loading, the barcode copies every change to the code, whether generated or typed. A
    ''' barcode entered by hand is therefore replaced whenever the code changes.
    ''' </summary>
    Private Sub TextBox1商品编码_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1商品编码.TextChanged
        Try
            If 是否读取编号 Then
                TextBox1商品条码.Text = TextBox1商品编码.Text

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only while the user is typing in the discounted-price box. A value above the sale price
    ''' is reset to the sale price. Setting it re-raises this event, which then takes the else
    ''' branch, setting the discount to 1 and the member price to the sale price. Otherwise discount
    ''' = discounted / sale, e.g. 40 / 50 = 0.8. Non-numeric text throws and is ignored.
    ''' </summary>
    Private Sub TextBox1折后价_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1折后价.TextChanged
        Try
            If 是否读取编号 AndAlso TextBox1折后价.Text.Trim <> "" AndAlso TextBox1折后价.Focused Then
                If CDbl(TextBox1折后价.Text) > CDbl(TextBox1销售价.Text) Then
                    TextBox1折后价.Text = TextBox1销售价.Text
                Else
                    ' The spinner is not focused, so its ValueChanged handler does nothing and the
                    ' two handlers do not loop.
                    NumericUpDown1销售折扣.Value = TextBox1折后价.Text / TextBox1销售价.Text
                    TextBox1会员价.Text = TextBox1折后价.Text
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Typing a sale price recomputes the discounted price as sale × discount, e.g. 100 × 0.9 = 90,
    ''' and copies it to the member price. The discounted-price handler ignores this change because
    ''' that box is not focused.
    ''' </summary>
    Private Sub TextBox1销售价_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1销售价.TextChanged
        Try
            If 是否读取编号 Then
                If TextBox1销售价.Focused Then
                    TextBox1折后价.Text = TextBox1销售价.Text * NumericUpDown1销售折扣.Text
                    TextBox1会员价.Text = TextBox1折后价.Text
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the sale-price handler, but starts from a user change to the discount spinner. It
    ''' uses Value, whereas the sale-price handler reads the spinner's Text.
    ''' </summary>
    Private Sub NumericUpDown1销售折扣_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1销售折扣.ValueChanged
        Try

            If 是否读取编号 Then
                If NumericUpDown1销售折扣.Focused Then
                    TextBox1折后价.Text = TextBox1销售价.Text * NumericUpDown1销售折扣.Value
                    TextBox1会员价.Text = TextBox1折后价.Text
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closing by any route still reports OK if a product was added, so the caller refreshes even
    ''' when the window's close box is used.
    ''' </summary>
    Private Sub 窗口关闭时(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If 是否有数据 = True Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Passed as text to AddSubCategories in 读取类别. Nothing in this class assigns it again, so it
    ''' stays 0.
    ''' </summary>
    Dim 类别层级 As Integer = 0
    ''' <summary>
    ''' A numeric field left empty shows the "[默认零售价]" placeholder. Save treats any value starting
    ''' with "[" as blank and substitutes its default.
    ''' </summary>
    Private Sub 离开文本框时(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1预设进货价.Leave, TextBox1销售价.Leave, TextBox1折后价.Leave, TextBox1库存下限.Leave, _
        TextBox1库存上限.Leave, TextBox1会员价.Leave
        Try
            If CType(sender, TextBox).Text.Trim = "" Then
                CType(sender, TextBox).Text = "[默认零售价]"
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Generates a code when the user leaves the name box only if the code box is still empty, so
    ''' it never overwrites an existing code.
    ''' </summary>
    Private Sub TextBox1商品名称_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1商品名称.Leave
        Try
            If TextBox1商品编码.Text.Trim = "" Then
                Call 获取编号()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
