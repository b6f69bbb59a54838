Imports System.IO
Imports System.Reflection
Imports AppGlobals
Imports DataAccess

''' <summary>采购进货页：每个操作经由 Form1 自己的处理程序。</summary>
Public Class PurchaseTests

    ''' <summary>安装、给采购进货权限、打开采购进货页（Form1 不显示）。</summary>
    Private Shared Function 打开采购页() As Form1
        安装到临时目录()
        ErrorLogger.权限控制 = "采购进货"
        Dim f As New Form1()
        调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>已有商品：一个类别、单位、颜色和一件商品（进货价 4.50，销售价 8.00）。返回商品编码。</summary>
    Private Shared Function 建已有商品() As String
        Dim 编码 As String = 唯一名("P")
        Dim 类别 As Integer = 新编号("insert into 商品类别表 (类别名称, father) values (@p0, 0)", 唯一名("类"))
        Dim 单位 As Integer = 新编号("insert into 单位表 (单位) values (@p0)", 唯一名("个"))
        Dim 颜色 As Integer = 新编号("insert into 颜色 (颜色) values (@p0)", 唯一名("红"))
        新编号("insert into 商品表 (商品编码, 商品条码, 商品名称, 规格型号, 类别, 单位, 颜色, 预设进货价, 销售价, 会员价) values (@p0, @p0, @p1, 'S1', @p2, @p3, @p4, 4.5, 8, 7)", 编码, 唯一名("可乐"), 类别, 单位, 颜色)
        Return 编码
    End Function

    ''' <summary>已有商品经编码读出后加 3 件，新商品（2 件，进价 10，售价 15）随后加入。</summary>
    Private Shared Sub 加两行(ByVal f As Form1, ByVal 已有编码 As String, ByVal 新编码 As String)
        CType(控件(f, "TextBox1_采购进货_商品编码"), TextBox).Text = 已有编码
        调用(f, "OnPurchaseCodeLeave", Nothing, EventArgs.Empty)
        CType(控件(f, "TextBox1_采购进货_进货数量"), TextBox).Text = "3"
        调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
        CType(控件(f, "TextBox1_采购进货_商品编码"), TextBox).Text = 新编码
        调用(f, "OnPurchaseCodeLeave", Nothing, EventArgs.Empty)
        CType(控件(f, "TextBox1_采购进货_商品名称"), TextBox).Text = "新品" & 新编码
        CType(控件(f, "TextBox1_采购进货_进货价"), TextBox).Text = "10"
        CType(控件(f, "TextBox1_采购进货_销售价"), TextBox).Text = "15"
        CType(控件(f, "TextBox1_采购进货_进货数量"), TextBox).Text = "2"
        调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub 打开采购页读出列表和新单号()
        Using f As Form1 = 打开采购页()
            Dim 编码 As String = 建已有商品()
            Dim 供应商 As String = 唯一名("供")
            新编号("insert into 公司_客户供应商表 (gysmc, fl) values (@p0, 1)", 供应商)
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            Dim 供应商表 As DataTable = CType(控件(f, "ComboBox1采购进货_供应商"), ComboBox).DataSource
            Assert.Contains(供应商, 供应商表.Rows.Cast(Of DataRow)().Select(Function(r) r("gysmc").ToString()))
            Assert.True(CType(控件(f, "ComboBox1采购进货_收货仓库"), ComboBox).Items.Count > 0)
            Assert.True(CType(控件(f, "ComboBox1_采购进货_商品类别"), ComboBox).Items.Count > 0)
            Assert.True(CType(控件(f, "ComboBox1_采购进货_单位"), ComboBox).Items.Count > 0)
            Assert.True(CType(控件(f, "ComboBox1_采购进货_颜色"), ComboBox).Items.Count > 0)
            Assert.Matches("^CG\d{6}$", CType(控件(f, "TextBox1采购进货_单据编号"), TextBox).Text)
        End Using
    End Sub

    <Fact>
    Public Sub 加已有商品和新商品得两行和合计新商品存入商品表()
        Using f As Form1 = 打开采购页()
            Dim 已有 As String = 建已有商品()
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            Dim 新 As String = 唯一名("N")
            加两行(f, 已有, 新)
            Dim g As DataGridView = 控件(f, "DataGridView1采购进货")
            Assert.Equal(2, g.Rows.Count)
            Assert.Equal(13.5, CDbl(g.Rows(0).Cells("DGV采购进货_进货价合计").Value))
            Assert.Equal(24.0, CDbl(g.Rows(0).Cells("DGV采购进货_金额合计").Value))
            Assert.Equal("¥33.5", CType(控件(f, "Label11_采购进货_进货合计金额"), Label).Text)
            Assert.Equal("¥54", CType(控件(f, "Label11_采购进货_金额合计"), Label).Text)
            Assert.Equal("5", CType(控件(f, "Label11_采购进货_数量合计"), Label).Text)
            Dim 新行 As DataTable = Database.参数查询("select ID, 商品名称 from 商品表 where 商品编码=@p0", 新)
            Assert.Equal("新品" & 新, 新行.Rows(0)("商品名称").ToString())
            Assert.Equal(新行.Rows(0)("ID").ToString(), g.Rows(1).Cells("DGV采购进货_产品ID").Value.ToString())
            Assert.Equal("", CType(控件(f, "TextBox1_采购进货_商品编码"), TextBox).Text)
        End Using
    End Sub

    <Fact>
    Public Sub 再加同一商品并入原行()
        Using f As Form1 = 打开采购页()
            Dim 已有 As String = 建已有商品()
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            For Each 数量 As String In {"3", "2"}
                CType(控件(f, "TextBox1_采购进货_商品编码"), TextBox).Text = 已有
                调用(f, "OnPurchaseCodeLeave", Nothing, EventArgs.Empty)
                CType(控件(f, "TextBox1_采购进货_进货数量"), TextBox).Text = 数量
                调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
            Next
            Dim g As DataGridView = 控件(f, "DataGridView1采购进货")
            Assert.Equal(1, g.Rows.Count)
            Assert.Equal(5, CInt(g.Rows(0).Cells("DGV采购进货_数量").Value))
            Assert.Equal("¥22.5", CType(控件(f, "Label11_采购进货_进货合计金额"), Label).Text)
        End Using
    End Sub

    <Fact>
    Public Sub 没有商品或数量时提示且不加行()
        Using f As Form1 = 打开采购页(), 应答 As New 弹窗应答()
            调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
            CType(控件(f, "TextBox1_采购进货_商品编码"), TextBox).Text = "X1"
            CType(控件(f, "TextBox1_采购进货_商品名称"), TextBox).Text = "某物"
            调用(控件(f, "TextBox1_采购进货_进货数量"), "OnLeave", EventArgs.Empty)
            Assert.Equal("0", CType(控件(f, "TextBox1_采购进货_进货数量"), TextBox).Text)
            调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
            ' 粘贴进来的数量不是数字。
            CType(控件(f, "TextBox1_采购进货_进货数量"), TextBox).Text = "3 pcs"
            调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
            Assert.Equal(3, 应答.已关闭.Count)
            Assert.Equal(0, CType(控件(f, "DataGridView1采购进货"), DataGridView).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub 表格中改数量重算合计删行后合计减少()
        Using f As Form1 = 打开采购页()
            Dim 已有 As String = 建已有商品()
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            加两行(f, 已有, 唯一名("N"))
            Dim g As DataGridView = 控件(f, "DataGridView1采购进货")
            g.Rows(0).Cells(6).Value = "10"
            调用(f, "OnPurchaseCellEndEdit", Nothing, New DataGridViewCellEventArgs(6, 0))
            Assert.Equal("¥65", CType(控件(f, "Label11_采购进货_进货合计金额"), Label).Text)
            调用(f, "OnDeleteRowClick", Nothing, New DataGridViewCellEventArgs(11, 1))
            Assert.Equal(1, g.Rows.Count)
            Assert.Equal("¥45", CType(控件(f, "Label11_采购进货_进货合计金额"), Label).Text)
            Assert.Equal("10", CType(控件(f, "Label11_采购进货_数量合计"), Label).Text)
        End Using
    End Sub

    <Fact>
    Public Sub 打开的订单删行删去该单这件商品的明细不动库存()
        Using f As Form1 = 打开采购页()
            Dim 已有 As String = 建已有商品()
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            CType(控件(f, "TextBox1_采购进货_商品编码"), TextBox).Text = 已有
            调用(f, "OnPurchaseCodeLeave", Nothing, EventArgs.Empty)
            CType(控件(f, "TextBox1_采购进货_进货数量"), TextBox).Text = "3"
            调用(f, "OnAddPurchaseClick", Nothing, EventArgs.Empty)
            Dim g As DataGridView = 控件(f, "DataGridView1采购进货")
            Dim 商品 As Integer = CInt(g.Rows(0).Cells("DGV采购进货_产品ID").Value)
            ' 打开的是已存的订单，它的编号恰与一个仓库的编号相同；这件商品在那个仓库有 5 件库存。
            Dim 订单 As Integer = 新编号("insert into 单据订单表 (订单单号) values (@p0)", 唯一名("CGD"))
            新编号("insert into 采购_副单 (采购ID, 商品id, 数量) values (@p0, @p1, 3)", 订单, 商品)
            新编号("insert into cangku (仓库, 商品ID, 库存量) values (@p0, @p1, 5)", 订单, 商品)
            GetType(Form1).GetField("_currentOrderId", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 订单)
            g.CurrentCell = g.Rows(0).Cells(0)
            调用(f, "OnDeleteRowClick", Nothing, New DataGridViewCellEventArgs(11, 0))
            Assert.Equal(0, g.Rows.Count)
            Assert.Equal(0, Database.参数查询("select * from 采购_副单 where 采购ID=@p0 and 商品id=@p1", 订单, 商品).Rows.Count)
            Assert.Equal(5.0, CDbl(Database.参数查询("select 库存量 from cangku where 仓库=@p0 and 商品ID=@p1", 订单, 商品).Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub 新建订单清空表格并给下一个单号()
        Using f As Form1 = 打开采购页()
            Dim 已有 As String = 建已有商品()
            Database.参数查询("insert into 单据订单表 (订单单号) values ('CG000041')")
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            加两行(f, 已有, 唯一名("N"))
            调用(f, "刷新采购进货单据", Nothing, EventArgs.Empty)
            Assert.Equal(0, CType(控件(f, "DataGridView1采购进货"), DataGridView).Rows.Count)
            Assert.Equal("0", CType(控件(f, "Label11_采购进货_数量合计"), Label).Text)
            Dim 单号 As String = CType(控件(f, "TextBox1采购进货_单据编号"), TextBox).Text
            Assert.True(String.CompareOrdinal(单号, "CG000041") > 0)
        End Using
    End Sub

    <Fact>
    Public Sub 删除订单确认后删去单据订单表中的行()
        Using f As Form1 = 打开采购页(), 应答 As New 弹窗应答(Function(窗)
                                                            窗.DialogResult = DialogResult.Yes
                                                            Return True
                                                        End Function)
            Dim id As Integer = 新编号("insert into 单据订单表 (订单单号) values (@p0)", 唯一名("CGX"))
            GetType(Form1).GetField("_currentOrderId", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, id)
            调用(f, "DeletePurchaseOrder", Nothing, EventArgs.Empty)
            Assert.Equal(0, Database.参数查询("select * from 单据订单表 where 订单ID=@p0", id).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub 历史订单默认列最近三天_昨天一张不列()
        安装到临时目录()
        Dim 单号 As String = 唯一名("H")
        Database.参数查询("insert into 单据订单表 (订单单号, 单据日期, 数量, 金额, 单据状态) values (@p0, @p1, 3, 13.5, 31)", 单号 & "a", Date.Today.AddDays(-10).AddHours(9))
        Database.参数查询("insert into 单据订单表 (订单单号, 单据日期, 数量, 金额, 单据状态) values (@p0, @p1, 2, 20, 31)", 单号 & "b", Date.Today.AddHours(15))
        Using h As New Form2_采购进货_历史单据()
            h.审核单据 = True
            h.Show()
            Dim g As DataGridView = 控件(h, "DataGridView1")
            Dim 单号们 = Function() g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Column1单号").Value.ToString()).Where(Function(s) s.StartsWith(单号)).ToList()
            Assert.Equal({单号 & "b"}, 单号们())
            CType(控件(h, "Button1昨天"), Button).PerformClick()
            Assert.Empty(单号们())
        End Using
    End Sub

    <Fact>
    Public Sub 条码打印用随程序的模板打印表格中的两件商品()
        Using f As Form1 = 打开采购页()
            Dim 已有 As String = 建已有商品()
            调用(f, "OpenPurchaseTab", Nothing, EventArgs.Empty)
            加两行(f, 已有, 唯一名("N"))
            ' 像安装程序那样，把构建随程序放出的模板复制进安装目录。
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "模板1.txt"), ErrorLogger.TemplateFolder & "模板1.txt")
            Using 应答 As New 弹窗应答(Function(窗)
                                         If Not TypeOf 窗 Is Form2_商品条码_模板设计 Then Return False
                                         CType(窗, Form2_商品条码_模板设计).直接打印 = True
                                         调用(窗, "Button1开始打印_Click", Nothing, EventArgs.Empty)
                                         Return True
                                     End Function)
                调用(f, "PrintBarcodeLabels", Nothing, EventArgs.Empty)
            End Using
            Dim 行 As String() = File.ReadAllLines(ErrorLogger.TemplateFolder & "模板1.txt.print.txt")
            Assert.Equal(3, 行.Length)
            Assert.Contains(已有, 行(1) & 行(2))
        End Using
    End Sub
End Class
