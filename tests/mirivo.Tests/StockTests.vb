Imports System.Reflection
Imports AppGlobals
Imports DataAccess

''' <summary>库存调整 / 调拨 / 盘点页和商品来往帐：每个操作经由 Form1 自己的处理程序。</summary>
Public Class StockTests

    ''' <summary>两个仓库；商品 A 在仓库1（库存 10，进价 2.5），B 在仓库2（库存 4，进价 3）。</summary>
    Private Class 数据
        Public 仓库1, 仓库2, A, B As Integer
        Public A条码, B条码 As String
    End Class

    Private Shared Function 建数据() As 数据
        安装到临时目录()
        Dim d As New 数据
        d.仓库1 = 新编号("insert into 仓库 (仓库名称) values (@p0)", 唯一名("甲仓"))
        d.仓库2 = 新编号("insert into 仓库 (仓库名称) values (@p0)", 唯一名("乙仓"))
        d.A条码 = 唯一名("A")
        d.B条码 = 唯一名("B")
        Dim sql As String = "insert into 商品表 (商品编码, 商品条码, 商品名称, 规格型号, 预设进货价, 库存) values (@p0, @p0, @p1, 'S', @p2, @p3)"
        d.A = 新编号(sql, d.A条码, "苹果", 2.5, 10)
        d.B = 新编号(sql, d.B条码, "香蕉", 3, 9)
        Database.参数查询("insert into cangku (仓库, 商品ID, 库存量) values (@p0, @p1, 10); insert into cangku (仓库, 商品ID, 库存量) values (@p2, @p3, 4)", d.仓库1, d.A, d.仓库2, d.B)
        Return d
    End Function

    ''' <summary>给三种权限、用 处理程序 打开一种模式（Form1 不显示），选中 仓库。</summary>
    Private Shared Function 打开(ByVal 处理程序 As String, ByVal 仓库 As Integer) As Form1
        ErrorLogger.权限控制 = "调整库存,库存调拨,盘点"
        Dim f As New Form1()
        换模式(f, 处理程序)
        CType(控件(f, "ComboBox_库存调整_仓库"), ComboBox).SelectedValue = 仓库
        Return f
    End Function

    ''' <summary>NewBill 用隐藏字符串里的列名而出错；若弹出提示，由 弹窗应答 关掉。</summary>
    Private Shared Sub 换模式(ByVal f As Form1, ByVal 处理程序 As String)
        Using New 弹窗应答()
            调用(f, 处理程序, Nothing, EventArgs.Empty)
        End Using
    End Sub

    Private Shared Function 单据(ByVal 单号 As String, ByVal 类型 As String) As DataTable
        Return Database.参数查询("select * from 库存调整order where 调整单据编号=@p0 and 单据类型=@p1", 单号, 类型)
    End Function

    <Fact>
    Public Sub 三种模式各有标题显示的列和新单号()
        Dim d As 数据 = 建数据()
        Using f As Form1 = 打开("OnTransferAdjustClick", d.仓库1)
            Dim g As DataGridView = 控件(f, "DataGridView1库存调整")
            Assert.Equal("库存调拨单", CType(控件(f, "Label_库存调整_库存调整单"), Label).Text)
            Dim 入仓库 As DataTable = CType(控件(f, "ComboBox_库存调整_入仓库"), ComboBox).DataSource
            Assert.Contains(d.仓库2, 入仓库.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID"))))
            Assert.True(g.Columns("Column1_库存调整_调整数量").Visible)
            Assert.False(g.Columns("Column1_库存调整_差异数").Visible)
            Assert.Matches("^" & Now.ToString("yyyyMMdd") & "-\d+$", CType(控件(f, "TextBox_库存调整_单据编号"), TextBox).Text)

            换模式(f, "OnStockCountClick")
            Assert.Equal("库存盘点单", CType(控件(f, "Label_库存调整_库存调整单"), Label).Text)
            Assert.True(g.Columns("Column1_库存调整_实盘数").Visible)
            Assert.False(g.Columns("Column1_库存调整_调整数量").Visible)

            换模式(f, "OnOtherAdjustClick")
            Assert.Equal("调整库存单", CType(控件(f, "Label_库存调整_库存调整单"), Label).Text)
            Assert.True(g.Columns("Column1_库存调整_调整数量").Visible)
            Assert.False(g.Columns("Column1_库存调整_账面数").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub 扫描枪模式下扫描条码加入本仓库的商品每扫一次加一()
        Dim d As 数据 = 建数据()
        Using f As Form1 = 打开("OnOtherAdjustClick", d.仓库1), 应答 As New 弹窗应答()
            Dim 扫描 As TextBox = 控件(f, "TextBox_库存调整_扫描条码")
            Dim g As DataGridView = 控件(f, "DataGridView1库存调整")
            Dim 扫描枪 As CheckBox = 控件(f, "CheckBox1库存调整_扫描枪录入")
            扫描枪.Checked = True
            调用(f, "CheckBox1库存调整_扫描枪录入_Click", 扫描枪, EventArgs.Empty)
            Assert.Equal("True", mirivo.读取INI("系统设置", "启用SN扫描器", "", mirivo.本地配置文件))
            For i As Integer = 1 To 3
                扫描.Text = d.A条码
            Next
            扫描.Text = d.B条码
            Assert.Single(应答.已关闭)
            Assert.Equal(2, g.Rows.Count) ' one line and the grid's new-row placeholder
            Assert.Equal("苹果", g.Rows(0).Cells("Column1_库存调整_商品名称").Value)
            Assert.Equal(d.A, CInt(g.Rows(0).Cells("Column1_库存调整_商品ID").Value))
            Assert.Equal(3.0, CDbl(g.Rows(0).Cells("Column1_库存调整_调整数量").Value))
        End Using
    End Sub

    <Fact>
    Public Sub 盘点分类导入改实盘数得差异合计保存后从历史单据打开()
        Dim d As 数据 = 建数据()
        Using f As Form1 = 打开("OnStockCountClick", d.仓库2)
            Dim g As DataGridView = 控件(f, "DataGridView1库存调整")
            Using New 弹窗应答(Function(窗)
                                  If Not TypeOf 窗 Is Form2_盘点_分类批量导入 Then Return False
                                  CType(控件(窗, "RadioButton1全部分类商品"), RadioButton).Checked = True
                                  CType(控件(窗, "Button1确定导入"), Button).PerformClick()
                                  Return True
                              End Function)
                调用(f, "BatchImportByCategory", Nothing, EventArgs.Empty)
            End Using
            Assert.Equal(2, g.Rows.Count)
            g.Rows(0).Cells("Column1_库存调整_实盘数").Value = "6"
            调用(f, "OnStockCellEndEdit", Nothing, Nothing)
            Assert.Equal(2.0, CDbl(g.Rows(0).Cells("Column1_库存调整_差异数").Value))
            Assert.Equal("2", CType(控件(f, "Label_库存调整_数量合计"), Label).Text)
            Assert.Equal("金额合计：6.00", CType(控件(f, "Label_库存调整_金额合计"), Label).Text)

            Using 应答 As New 弹窗应答()
                调用(f, "SaveStockBill", Nothing, EventArgs.Empty)
                Assert.Single(应答.已关闭)
            End Using
            Dim 单号 As String = CType(控件(f, "TextBox_库存调整_单据编号"), TextBox).Text
            Dim 头 As DataTable = 单据(单号, "盘点")
            Assert.Equal(2, CInt(头.Rows(0)("单据数量")))
            Assert.Equal(6D, CDec(头.Rows(0)("单据金额")))
            Dim 行 As DataTable = Database.参数查询("select * from 库存调整明细 where 调整历史单据_id=@p0", 头.Rows(0)("调整历史单据_id"))
            Assert.Equal(d.B, CInt(行.Rows(0)("商品id")))
            Assert.Equal(d.B条码, 行.Rows(0)("条码"))

            g.Rows.Clear()
            Using New 弹窗应答(Function(窗)
                                  If Not TypeOf 窗 Is Form2_库存调整历史记录 Then Return False
                                  Dim h As DataGridView = 控件(窗, "DataGridView1")
                                  h.CurrentCell = h.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("Column1单号").Value = 单号).Cells("Column1单号")
                                  CType(控件(窗, "Button1确定选择订单"), Button).PerformClick()
                                  Return True
                              End Function)
                调用(f, "LoadAdjustmentFromHistory", Nothing, EventArgs.Empty)
            End Using
            Assert.Equal(2, g.Rows.Count)
            Assert.Equal(d.B, CInt(g.Rows(0).Cells("Column1_库存调整_商品ID").Value))
            Assert.Equal(2.0, CDbl(g.Rows(0).Cells("Column1_库存调整_差异数").Value))
            Assert.Equal("2", CType(控件(f, "Label_库存调整_数量合计"), Label).Text)
        End Using
    End Sub

    <Fact>
    Public Sub 没有商品的单据不保存并提示()
        Dim d As 数据 = 建数据()
        Using f As Form1 = 打开("OnOtherAdjustClick", d.仓库1), 应答 As New 弹窗应答()
            调用(f, "SaveStockBill", Nothing, EventArgs.Empty)
            Assert.Single(应答.已关闭)
            Assert.Equal(0, 单据(CType(控件(f, "TextBox_库存调整_单据编号"), TextBox).Text, "调整").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub 历史单据默认列最近三天_昨天只列昨天_本月和本季从第一天起()
        安装到临时目录()
        Dim 单号 As String = 唯一名("T")
        For Each 天 As Integer In {-5, -1, 0}
            Database.参数查询("insert into 库存调整order (调整单据编号, 单据类型, 调整日期) values (@p0, N'调整', @p1)", 单号 & 天, Date.Today.AddDays(天).AddHours(10))
        Next
        Using h As New Form2_库存调整历史记录()
            h.单据类型 = "调整"
            Dim 列出 = Function() CType(控件(h, "DataGridView1"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Column1单号").Value)).Where(Function(s) s.StartsWith(单号)).OrderBy(Function(s) s, StringComparer.Ordinal).ToList()
            h.Show()
            Assert.Equal({单号 & "-1", 单号 & "0"}, 列出())
            CType(控件(h, "Button1昨天"), Button).PerformClick()
            Assert.Equal({单号 & "-1"}, 列出())
            调用(h, "Button1本月_Click", Nothing, EventArgs.Empty)
            Assert.Equal(New Date(Now.Year, Now.Month, 1), CType(控件(h, "DateTimePicker1从"), DateTimePicker).Value.Date)
            调用(h, "Button1本季_Click", Nothing, EventArgs.Empty)
            Assert.Equal(New Date(Now.Year, Now.Month - (Now.Month - 1) Mod 3, 1), CType(控件(h, "DateTimePicker1从"), DateTimePicker).Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub 调拨保存后来往帐按条码显示各仓库存和各种往来及合计()
        Dim d As 数据 = 建数据()
        Database.参数查询("insert into cangku (仓库, 商品ID, 库存量) values (@p0, @p1, 5)", d.仓库2, d.A)
        Database.参数查询("insert into 销售明细 (商品id, 小票单号, number, 单价, 合计) values (@p0, 'X1', 3, 5, 15)", d.A)
        Database.参数查询("insert into 采购_副单 (商品id, 单据编号, 数量, 限价价格, 合计) values (@p0, 'C1', 20, 2.5, 50)", d.A)
        Database.参数查询("insert into 库存调整明细 (商品id, 单据类型, 调整单据编号, 单据数量) values (@p0, N'调整', 'T1', -1)", d.A)
        Using f As Form1 = 打开("OnTransferAdjustClick", d.仓库1)
            CType(控件(f, "ComboBox_库存调整_入仓库"), ComboBox).SelectedValue = d.仓库2
            Using New 弹窗应答()
                CType(控件(f, "TextBox_库存调整_扫描条码"), TextBox).Text = d.A条码
                CType(控件(f, "DataGridView1库存调整"), DataGridView).Rows(0).Cells("Column1_库存调整_调整数量").Value = "4"
                调用(f, "SaveStockBill", Nothing, EventArgs.Empty)
            End Using
            Assert.Equal(d.仓库2, CInt(单据(CType(控件(f, "TextBox_库存调整_单据编号"), TextBox).Text, "调拨").Rows(0)("调入仓库id")))

            CType(控件(f, "TextBox1_来往帐_商品条码"), TextBox).Text = d.A条码
            Dim 合计 = Function(名称 As String, 列 As String) As Object
                           Dim g As DataGridView = 控件(f, 名称)
                           Return g.Rows(g.Rows.Count - 1).Cells(列).Value
                       End Function
            Assert.Equal(15, CInt(合计("DataGridView1_商品来住帐查询_仓库", "Column1_来往帐_仓库_库存数")))
            Dim 仓库名 As Object = Database.参数查询("select 仓库名称 from 仓库 where ID=@p0", d.仓库1).Rows(0)(0)
            Assert.Equal(仓库名, CType(控件(f, "DataGridView1_商品来住帐查询_仓库"), DataGridView).Rows(0).Cells("Column1_来往帐_仓库_仓库名称").Value)
            Assert.Equal(3, CInt(合计("DataGridView1_来往帐_销售明细", "Column1_来往帐_销售明细_数量")))
            Assert.Equal(20, CInt(合计("DataGridView1_来往帐_进货明细", "Column1_来往帐_进货明细_数量")))
            Assert.Equal("15.00", 合计("DataGridView1_来往帐_销售明细", "Column1_来往帐_销售明细_订单备注"))
            Assert.Equal("50.00", 合计("DataGridView1_来往帐_进货明细", "Column1_来往帐_进货明细_备注"))
            Assert.Equal(-1, CInt(合计("DataGridView1_来往帐_库存调整明细", "Column1_来往帐_调整明细_数量")))
            Dim 调拨 As DataGridView = 控件(f, "DataGridView1_来往帐_调拨明细")
            Assert.Equal(2, 调拨.Rows.Count)
            Assert.Equal(4, CInt(合计("DataGridView1_来往帐_调拨明细", "Column1_来往帐_调拨明细_数量")))
            Assert.Equal(CType(控件(f, "ComboBox_库存调整_入仓库"), ComboBox).Text, 调拨.Rows(0).Cells("Column1_来往帐_调拨明细_入仓库").Value)
            Assert.Contains("苹果", CType(控件(f, "Label_来往帐_商品标题"), Label).Text)
        End Using
    End Sub
End Class
