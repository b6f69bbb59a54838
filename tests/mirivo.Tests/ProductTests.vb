Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports DataAccess

''' <summary>商品中心和它的对话框：每个操作经由窗口自己的处理程序。</summary>
Public Class ProductTests
    Public Sub New()
        安装到临时目录()
    End Sub



    Private Shared Function 查(ByVal sql As String, ByVal ParamArray 值() As Object) As DataTable
        Return Database.参数查询(sql, 值)
    End Function

    ''' <summary>以模态打开 窗；它显示后交给 操作 一次，其余弹窗（消息框）以 回答 关闭。返回 ShowDialog 的结果。</summary>
    Private Shared Function 打开(ByVal 窗 As Form, ByVal 操作 As Action, Optional ByVal 回答 As DialogResult = DialogResult.OK, Optional ByVal 记录 As List(Of String) = Nothing, Optional ByVal 其它 As Action(Of Form) = Nothing) As DialogResult
        Dim 已操作 As Boolean = False
        Using 应答 As New 弹窗应答(Function(w)
                                     If 其它 IsNot Nothing Then 其它(w)
                                     If w IsNot 窗 Then
                                         w.DialogResult = 回答
                                     ElseIf Not 已操作 Then
                                         已操作 = True
                                         窗.BeginInvoke(操作) '计时器处理完后再做，操作中弹出的消息框才能被应答
                                     End If
                                     Return True
                                 End Function)
            Dim 结果 As DialogResult = 窗.ShowDialog()
            If 记录 IsNot Nothing Then 记录.AddRange(应答.已关闭)
            Return 结果
        End Using
    End Function

    <Fact>
    Public Sub 选择商品模式返回所选商品的ID并显示该仓库的库存()
        Dim 名称 As String = 唯一名("选")
        Dim id As Integer = 新编号("insert into 商品表 (商品名称, 商品条码, 库存) values (@p0, @p1, 9)", 名称, 唯一名("69"))
        查("insert into cangku (仓库, 商品ID, 库存量) values (1, @p0, 5)", id)
        Dim f As New Form2_商品中心
        f.选择商品模式 = True
        f.仓库选择id = 1
        Dim 库存 As Object = Nothing
        Dim 结果 As DialogResult = 打开(f, Sub()
                                             控件(f, "TextBox1查找").Text = 名称
                                             控件(f, "Button1查询").PerformClick()
                                             库存 = CType(控件(f, "DataGridView1"), DataGridView).Rows(0).Cells("库存").Value
                                             控件(f, "Button1批量操作").PerformClick()
                                         End Sub)
        Assert.Equal(DialogResult.OK, 结果)
        Assert.Equal(id.ToString, f.选择商品id)
        Assert.Equal(5D, CDec(库存))
    End Sub

    <Fact>
    Public Sub 商品删除列确认后删除商品()
        Dim 名称 As String = 唯一名("删")
        Dim id As Integer = 新编号("insert into 商品表 (商品名称) values (@p0)", 名称)
        Dim f As New Form2_商品中心
        打开(f, Sub()
                  控件(f, "TextBox1查找").Text = 名称
                  控件(f, "Button1查询").PerformClick()
                  Dim 表 As DataGridView = 控件(f, "DataGridView1")
                  f.GetType().GetMethod("DataGridView1_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {表, New DataGridViewCellEventArgs(表.Columns("商品删除").Index, 0)})
                  f.Close()
              End Sub, DialogResult.Yes)
        Assert.Equal(0, 查("select ID from 商品表 where ID=@p0", id).Rows.Count)
    End Sub

    <Fact>
    Public Sub 条形码打印以勾选商品的ID打开条码模板()
        Dim 名称 As String = 唯一名("码")
        Dim 甲 As Integer = 新编号("insert into 商品表 (商品名称) values (@p0)", 名称)
        Dim 乙 As Integer = 新编号("insert into 商品表 (商品名称) values (@p0)", 名称 & "乙")
        Dim f As New Form2_商品中心
        Dim 模板 As Form2_商品条码_模板设计 = Nothing
        打开(f, Sub()
                  控件(f, "TextBox1查找").Text = 名称
                  控件(f, "Button1查询").PerformClick()
                  Dim 表 As DataGridView = 控件(f, "DataGridView1")
                  For Each r As DataGridViewRow In 表.Rows
                      r.Cells("选择列").Value = True
                  Next
                  控件(f, "Button1条形码打印").PerformClick()
                  f.Close()
              End Sub, , , Sub(w) 模板 = If(Application.OpenForms.OfType(Of Form2_商品条码_模板设计)().FirstOrDefault(), 模板))
        Assert.EndsWith("模板1.txt", 模板.模板路径)
        Assert.EndsWith("FROM 商品表 WHERE ID in ( " & 甲 & ", " & 乙 & " )", 模板.模板SQL语句)
    End Sub

    <Fact>
    Public Sub 添加新产品_生成编码并存入各仓库_修改后更新()
        Dim 类别 As Integer = CInt(查("select ID from 商品类别表 where 类别名称=N'默认类别'").Rows(0)(0)) '数据库装好时就有的类别
        Dim 仓库 As Integer = 新编号("insert into 仓库 (仓库名称) values (@p0)", 唯一名("库"))
        Dim 名称 As String = 唯一名("新"), 名称2 As String = 唯一名("新")
        Dim f As New Form2_商品中心_添加新产品
        Dim 结果 As DialogResult = 打开(f, Sub()
                                             Dim 类别框 As ComboBox = 控件(f, "ComboBox1商品类别")
                                             类别框.SelectedItem = 类别框.Items.Cast(Of AppGlobals.ErrorLogger.ComboItem).First(Function(i) i.GetValue = 类别.ToString)
                                             For Each n As String In {名称, 名称2}
                                                 控件(f, "TextBox1商品名称").Text = n
                                                 调用(控件(f, "TextBox1商品名称"), "OnLeave", EventArgs.Empty)
                                                 控件(f, "TextBox1销售价").Text = "12.5"
                                                 控件(f, "Button1确定保存").PerformClick()
                                             Next
                                             f.Close()
                                         End Sub)
        Assert.Equal(DialogResult.OK, 结果)
        Dim dt As DataTable = 查("select ID,商品编码,商品条码,会员价,预设进货价,库存上限,类别 from 商品表 where 商品名称 in (@p0, @p1) order by ID", 名称, 名称2)
        Assert.Equal(2, dt.Rows.Count)
        Dim 编码 As String = dt.Rows(0)("商品编码").ToString
        Assert.Matches("^\w{3}[0-9]{8}$", 编码)
        Assert.Equal(编码, dt.Rows(0)("商品条码").ToString)
        Assert.NotEqual(编码, dt.Rows(1)("商品编码").ToString)
        Assert.Equal(12.5D, CDec(dt.Rows(0)("会员价")))
        Assert.Equal(0D, CDec(dt.Rows(0)("预设进货价")))
        Assert.Equal(Integer.MaxValue, CInt(dt.Rows(0)("库存上限")))
        Assert.Equal(1, 查("select id from cangku where 仓库=@p0 and 商品ID=@p1", 仓库, dt.Rows(0)("ID")).Rows.Count)

        Dim 改 As New Form2_商品中心_添加新产品 With {.修改 = True, .修改ID = CInt(dt.Rows(0)("ID"))}
        结果 = 打开(改, Sub()
                         Assert.Equal(名称, 控件(改, "TextBox1商品名称").Text)
                         控件(改, "TextBox1商品名称").Text = 名称 & "改"
                         控件(改, "Button1确定保存").PerformClick()
                     End Sub)
        Assert.Equal(DialogResult.OK, 结果)
        Assert.Equal(1, 查("select ID from 商品表 where 商品名称=@p0 and 类别=@p1 and 销售价=12.5", 名称 & "改", 类别).Rows.Count)

        '折扣 0 放不进折扣框，商品读不全：提示出错，保存不会用没读到的值覆盖它
        Dim 类别2 As Integer = 新编号("insert into 商品类别表 (类别名称, father) values (@p0, 0)", 唯一名("类"))
        Dim 零折 As Integer = 新编号("insert into 商品表 (商品名称, 类别, 销售价, 销售折扣) values (@p0, @p1, 5, 0)", 唯一名("零"), 类别2)
        Dim 改2 As New Form2_商品中心_添加新产品 With {.修改 = True, .修改ID = 零折}
        Dim 记录 As New List(Of String)
        打开(改2, Sub()
                      控件(改2, "Button1确定保存").PerformClick()
                      改2.Close()
                  End Sub, , 记录)
        Assert.Contains(记录, Function(t) t.EndsWith(":提示"))
        Assert.Equal(1, 查("select ID from 商品表 where ID=@p0 and 类别=@p1 and 销售折扣=0", 零折, 类别2).Rows.Count)
    End Sub

    <Fact>
    Public Sub 添加新产品_没有商品名称时不保存并提示()
        新编号("insert into 商品类别表 (类别名称, father) values (@p0, 0)", 唯一名("类"))
        Dim 前 As Integer = CInt(查("select count(*) from 商品表").Rows(0)(0))
        Dim f As New Form2_商品中心_添加新产品
        Dim 记录 As New List(Of String)
        打开(f, Sub()
                  控件(f, "Button1确定保存").PerformClick()
                  f.Close()
              End Sub, , 记录)
        Assert.Contains(记录, Function(t) t.EndsWith(":提示"))
        Assert.Equal(前, CInt(查("select count(*) from 商品表").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub 批量操作按供应商上下架并设置折扣()
        Dim 供应商 As Integer = 新编号("insert into 公司_客户供应商表 (gysmc, fl) values (@p0, 1)", 唯一名("供"))
        Dim 甲 As Integer = 新编号("insert into 商品表 (商品名称, 供应商, 库存, 是否上架) values ('甲', @p0, 0, 0)", 供应商)
        Dim 乙 As Integer = 新编号("insert into 商品表 (商品名称, 供应商, 库存, 是否上架) values ('乙', @p0, 3, 0)", 供应商)
        Dim 丙 As Integer = 新编号("insert into 商品表 (商品名称, 供应商, 库存, 是否上架) values ('丙', 0, 0, 0)")
        Dim f As New Form2_商品中心_批量操作
        Dim 特价页供应商 As Object = Nothing
        Dim 结果 As DialogResult = 打开(f, Sub()
                                             For Each n As String In {"ComboBox1商品类别", "ComboBox1批量折扣_商品类别"}
                                                 CType(控件(f, n), ComboBox).SelectedIndex = 0 '主目录
                                             Next
                                             CType(控件(f, "ComboBox1供应商"), ComboBox).SelectedValue = 供应商
                                             特价页供应商 = CType(控件(f, "ComboBox1批量特价_供应商"), ComboBox).SelectedValue '别页的供应商框不跟着变
                                             CType(控件(f, "ComboBox1批量折扣_供应商"), ComboBox).SelectedValue = 供应商
                                             CType(控件(f, "RadioButton1上架处理"), RadioButton).Checked = True
                                             控件(f, "Button1批量上下架").PerformClick()
                                             CType(控件(f, "TabControl1"), TabControl).SelectedIndex = 1
                                             控件(f, "TextBox1销售折扣").Text = "8"
                                             控件(f, "Button1批量折扣").PerformClick()
                                             f.Close()
                                         End Sub)
        Assert.Equal(DialogResult.OK, 结果)
        Dim dt As DataTable = 查("select ID,是否上架,销售折扣 from 商品表 where ID in (@p0,@p1,@p2) order by ID", 甲, 乙, 丙)
        Assert.Equal({True, False, False}, dt.Rows.Cast(Of DataRow).Select(Function(r) CBool(r("是否上架"))).ToArray)
        Assert.Equal({0.8, 0.8, 1.0}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("销售折扣"))).ToArray)
        Assert.Equal(0, CInt(特价页供应商))
    End Sub

    ''' <summary>一个只有一个表的 .xlsx（内联字符串，数字单元格不带 t）。</summary>
    Private Shared Sub 写xlsx(ByVal 文件 As String, ByVal 行 As String()())
        Dim 表 As New Text.StringBuilder("<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>")
        For r As Integer = 0 To 行.Length - 1
            表.Append("<row r=""" & (r + 1) & """>")
            For c As Integer = 0 To 行(r).Length - 1
                Dim 格 As String = ChrW(AscW("A"c) + c) & (r + 1)
                If IsNumeric(行(r)(c)) AndAlso 行(r)(c).Length < 10 Then
                    表.Append("<c r=""" & 格 & """><v>" & 行(r)(c) & "</v></c>")
                Else
                    表.Append("<c r=""" & 格 & """ t=""inlineStr""><is><t>" & 行(r)(c) & "</t></is></c>")
                End If
            Next
            表.Append("</row>")
        Next
        Dim 部件 As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""商品"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", 表.Append("</sheetData></worksheet>").ToString}}
        Using zip As New ZipArchive(File.Create(文件), ZipArchiveMode.Create)
            For Each p As KeyValuePair(Of String, String) In 部件
                Using w As New StreamWriter(zip.CreateEntry(p.Key).Open())
                    w.Write(p.Value)
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub 批量导入xlsx_跳过相同条码_类别存为编号()
        Dim 类别名 As String = 唯一名("类")
        Dim 类别 As Integer = 新编号("insert into 商品类别表 (类别名称, father) values (@p0, 0)", 类别名)
        Dim 已有条码 As String = 唯一名("69"), 条码1 As String = 唯一名("69"), 条码2 As String = 唯一名("69")
        新编号("insert into 商品表 (商品名称, 商品条码) values ('已有', @p0)", 已有条码)
        Dim 色 As String = 唯一名("红")
        新编号("insert into 颜色 (颜色) values (@p0)", "深" & 色) '已有颜色的名字以导入的颜色结尾
        Dim 文件 As String = Path.Combine(mirivo.程序硬盘号, "导入.xlsx")
        写xlsx(文件, {New String() {"名称", "条码", "售价", "单位", "颜色"}, New String() {"导A", 条码1, "12.5", "瓶", 色}, New String() {"导B", 已有条码, "3", "瓶", 色}, New String() {"导C", 条码2, "4", "瓶", 色}})
        Dim f As New Form2_商品批量导入
        打开(f, Sub()
                  CType(控件(f, "CheckBox1第一行为标题"), CheckBox).Checked = True
                  f.读取Excel(文件)
                  For Each m As String() In {New String() {"ComboBox商品名称", "名称"}, New String() {"ComboBox商品条码", "条码"}, New String() {"ComboBox销售价", "售价"}, New String() {"ComboBox单位", "单位"}, New String() {"ComboBox颜色", "颜色"}}
                      CType(控件(f, m(0)), ComboBox).SelectedItem = m(1)
                  Next
                  Dim 类别框 As ComboBox = 控件(f, "ComboBox商品类别")
                  类别框.SelectedItem = 类别框.Items.Cast(Of AppGlobals.ErrorLogger.ComboItem).First(Function(i) i.ToString = 类别名)
                  CType(控件(f, "CheckBox1跳过相同的条码"), CheckBox).Checked = True
                  控件(f, "Button1确定导入").PerformClick()
              End Sub)
        Assert.True(f.是否有数据导入成功)
        Dim dt As DataTable = 查("select p.商品名称, p.类别, p.销售价, u.单位 from 商品表 p join 单位表 u on u.ID=p.单位 where p.商品条码 in (@p0,@p1,@p2) order by p.ID", 条码1, 已有条码, 条码2)
        Assert.Equal({"导A", "导C"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("商品名称").ToString).ToArray)
        Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(类别, CInt(r("类别"))))
        Assert.Equal(12.5D, CDec(dt.Rows(0)("销售价")))
        Assert.Equal("瓶", dt.Rows(1)("单位").ToString)
        Assert.Equal({色, 色}, 查("select y.颜色 from 商品表 p join 颜色 y on y.ID=p.颜色 where p.商品条码 in (@p0,@p1) order by p.ID", 条码1, 条码2).Rows.Cast(Of DataRow).Select(Function(r) r("颜色").ToString).ToArray)
    End Sub
End Class
