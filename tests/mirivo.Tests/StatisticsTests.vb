Imports System.Reflection
Imports AppGlobals
Imports DataAccess

''' <summary>日销售统计、统计分析、进货统计分析：每个操作经由 Form1 自己的处理程序。</summary>
Public Class StatisticsTests

    ''' <summary>一张销售单：每行 {商品名称, 数量, 单价, 成交价}，合计 = 数量 × 成交价。</summary>
    Private Shared Sub 加销售(ByVal 仓库 As String, ByVal 时间 As Date, ByVal 会员 As String, ByVal ParamArray 行()() As Object)
        Dim 单号 As String = 唯一名("测试单")
        Dim id As Integer = 新编号("insert into 前台销售_历史订单 (单号, 归档日期, 出货仓库, 操作员) values (@p0, @p1, @p2, 'admin')", 单号, 时间, 仓库)
        For Each r As Object() In 行
            新编号("insert into 销售明细 (订单id, 小票单号, 条码, 商品名称, number, 单价, 成交价, 总金额, 合计, 仓库名称, 操作员, 会员姓名, 操作时间, 销售日期) " &
                   "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p4*@p5, @p4*@p6, @p7, 'admin', @p8, @p9, @p9)", id, 单号, "C" & r(0), r(0), r(1), r(2), r(3), 仓库, 会员, 时间)
        Next
    End Sub

    ''' <summary>一张进货单：每行 {商品名称, 数量, 进货价}。返回单号。</summary>
    Private Shared Function 加进货(ByVal 仓库 As String, ByVal 日期 As Date, ByVal ParamArray 行()() As Object) As String
        Dim 单号 As String = 唯一名("CG")
        Dim 数量 As Integer = 行.Sum(Function(r) CInt(r(1)))
        Dim 金额 As Double = 行.Sum(Function(r) CInt(r(1)) * CDbl(r(2)))
        Dim id As Integer = 新编号("insert into 单据订单表 (订单单号, 单据日期, 进货仓库, 供应商, 数量, 金额, 最后操作员) values (@p0, @p1, @p2, '某供应商', @p3, @p4, 'admin')", 单号, 日期, 仓库, 数量, 金额)
        For Each r As Object() In 行
            新编号("insert into 采购_副单 (采购ID, 单据编号, 商品编码, 商品名称, 数量, 限价价格, 合计, 采购日期, 仓库名, 供应商, 操作员工) values (@p0, @p1, @p2, @p3, @p4, @p5, @p4*@p5, @p6, @p7, '某供应商', 'admin')",
                   id, 单号, "C" & r(0), r(0), r(1), r(2), 日期, 仓库)
        Next
        Return 单号
    End Function

    ''' <summary>两个新仓库 A、B 和它们的销售：A 今天两单（共 3 行）、昨天一单，B 今天一单。返回 {A, 商品前缀}。</summary>
    Private Shared Function 建销售() As String()
        Dim A As String = 唯一名("甲仓"), B As String = 唯一名("乙仓"), 品 As String = 唯一名("")
        Database.参数查询("insert into 仓库 (仓库名称) values (@p0); insert into 仓库 (仓库名称) values (@p1)", A, B)
        加销售(A, Date.Today.AddHours(10), "", {"苹果" & 品, 2, 5, 4.5}, {"梨" & 品, 1, 3.5, 3.5})
        加销售(A, Date.Today.AddHours(11), "张三", {"苹果" & 品, 3, 5, 5})
        加销售(A, Date.Today.AddDays(-1).AddHours(9), "", {"桃" & 品, 1, 7.5, 7.5})
        加销售(B, Date.Today.AddHours(10), "", {"苹果" & 品, 4, 5, 5})
        Return {A, 品}
    End Function

    ''' <summary>安装、给权限、建数据、经工具栏按钮的处理程序打开日销售统计，再选仓库 A。</summary>
    Private Shared Function 打开日销售统计(ByRef 数据() As String, Optional ByVal 打开 As String = "ShowDailySalesStats") As Form1
        安装到临时目录()
        ErrorLogger.权限控制 = "销售明细统计,统计分析,122"
        数据 = 建销售()
        Dim f As New Form1()
        f.CreateControl()
        调用(f, 打开, Nothing, EventArgs.Empty)
        CType(控件(f, "ComboBox_日销售统计_仓库"), ComboBox).SelectedValue = 数据(0)
        调用(f, "日销售统计_开始搜索", Nothing, EventArgs.Empty)
        Return f
    End Function

    Private Shared Function 列(ByVal g As DataGridView, ByVal 名称 As String) As Object()
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(名称).Value).ToArray()
    End Function

    <Fact>
    Public Sub 日销售统计按日列出订单明细和合计前后一天换日无销售日为空()
        Dim 数据() As String = Nothing
        Using f As Form1 = 打开日销售统计(数据)
            Dim 订单 As DataGridView = 控件(f, "DataGridView_日销售统计_订单列表"), 明细 As DataGridView = 控件(f, "DataGridView_日销售统计_明细")
            Assert.Equal(3, 订单.Rows.Count)
            Dim 合计行 As DataGridViewRow = 订单.Rows(2)
            Assert.Equal("单量合计", 合计行.Cells("Column1_日销售统计_订单列表_小票单号").Value)
            Assert.Equal(6, CInt(合计行.Cells("Column1_日销售统计_订单列表_数量").Value))
            Assert.Equal(28.5, CDbl(合计行.Cells("Column1_日销售统计_订单列表_原价金额").Value))
            Assert.Equal(27.5, CDbl(合计行.Cells("Column1_日销售统计_订单列表_实收金额").Value))
            Assert.Equal(Date.Today.AddHours(10), CDate(订单.Rows(0).Cells("Column1_日销售统计_订单列表_日期").Value))
            Assert.Equal(4, 明细.Rows.Count)
            Assert.Equal(27.5, CDbl(明细.Rows(3).Cells("Column1_日销售统计_合计").Value))

            调用(f, "StepSalesDateBack", Nothing, EventArgs.Empty)
            Assert.Equal(2, 订单.Rows.Count)
            Assert.Equal("桃" & 数据(1), 明细.Rows(0).Cells("Column1_日销售统计_商品名称").Value)

            调用(f, "StepSalesDateForward", Nothing, EventArgs.Empty)
            调用(f, "StepSalesDateForward", Nothing, EventArgs.Empty)
            Assert.Equal(Date.Today.AddDays(1), CType(控件(f, "DateTimePicker_日销售统计_日期"), DateTimePicker).Value.Date)
            Assert.Equal(1, 订单.Rows.Count)
            Assert.Equal(0, CInt(订单.Rows(0).Cells("Column1_日销售统计_订单列表_数量").Value))
            Assert.Equal(0.0, CDbl(订单.Rows(0).Cells("Column1_日销售统计_订单列表_实收金额").Value))
            Assert.Equal(1, 明细.Rows.Count)
            Assert.Equal(0.0, CDbl(明细.Rows(0).Cells("Column1_日销售统计_合计").Value))
        End Using
    End Sub

    <Fact>
    Public Sub 双击订单只列这一单的明细()
        Dim 数据() As String = Nothing
        Using f As Form1 = 打开日销售统计(数据)
            Dim 订单 As DataGridView = 控件(f, "DataGridView_日销售统计_订单列表"), 明细 As DataGridView = 控件(f, "DataGridView_日销售统计_明细")
            调用(f, "日销售统计_订单双击", 订单, New DataGridViewCellEventArgs(0, 1))
            Assert.Equal(2, 明细.Rows.Count)
            Assert.Equal(15.0, CDbl(明细.Rows(1).Cells("Column1_日销售统计_合计").Value))
        End Using
    End Sub

    <Fact>
    Public Sub 明细按商品名称筛选无匹配时只有零合计行()
        Dim 数据() As String = Nothing
        Using f As Form1 = 打开日销售统计(数据)
            Dim 明细 As DataGridView = 控件(f, "DataGridView_日销售统计_明细")
            CType(控件(f, "ComboBox_日销售统计_筛选条件"), ComboBox).SelectedIndex = 0
            CType(控件(f, "TextBox_日销售统计_筛选内容"), TextBox).Text = "苹果" & 数据(1)
            调用(f, "日销售统计_开始筛选", Nothing, EventArgs.Empty)
            Assert.Equal(3, 明细.Rows.Count)
            Assert.Equal(24.0, CDbl(明细.Rows(2).Cells("Column1_日销售统计_合计").Value))
            CType(控件(f, "TextBox_日销售统计_筛选内容"), TextBox).Text = "没有这种商品" & 数据(1)
            调用(f, "日销售统计_开始筛选", Nothing, EventArgs.Empty)
            Assert.Equal(1, 明细.Rows.Count)
            Assert.Equal(0.0, CDbl(明细.Rows(0).Cells("Column1_日销售统计_合计").Value))
        End Using
    End Sub

    <Fact>
    Public Sub 搜索框提示文字进出时清除放回回车按会员搜索()
        Dim 数据() As String = Nothing
        Using f As Form1 = 打开日销售统计(数据)
            Dim 框 As TextBox = 控件(f, "TextBox_日销售统计_搜索条件")
            Dim 提示 As String = 框.Text
            Assert.NotEqual("", 提示)
            调用(f, "日销售统计_搜索框进入", 框, EventArgs.Empty)
            Assert.Equal("", 框.Text)
            框.Text = "张三"
            调用(f, "日销售统计_搜索框按键", 框, New KeyPressEventArgs(ChrW(Keys.Enter)))
            Dim 订单 As DataGridView = 控件(f, "DataGridView_日销售统计_订单列表")
            Assert.Equal(2, 订单.Rows.Count)
            Assert.Equal("张三", 订单.Rows(0).Cells("Column1_日销售统计_订单列表_会员姓名").Value)
            框.Text = "没有这个人"
            调用(f, "日销售统计_开始搜索", Nothing, EventArgs.Empty)
            Assert.Equal(1, 订单.Rows.Count)
            框.Text = " "
            调用(f, "日销售统计_搜索框离开", 框, EventArgs.Empty)
            Assert.Equal(提示, 框.Text)
        End Using
    End Sub

    <Fact>
    Public Sub 统计分析本月到今天昨天按钮只列昨天()
        Dim 数据() As String = Nothing
        Using f As Form1 = 打开日销售统计(数据, "ShowMonthSalesSummary")
            Assert.Equal("统计查询", CType(控件(f, "Label_销售统计标题"), Label).Text)
            Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, 1), CType(控件(f, "DateTimePicker_日销售统计_日期"), DateTimePicker).Value.Date)
            Dim 订单 As DataGridView = 控件(f, "DataGridView_日销售统计_订单列表")
            Assert.Equal(If(Date.Today.Day = 1, 3, 4), 订单.Rows.Count)
            调用(f, "销售统计_时间段按钮", 控件(f, "Button_销售统计_昨天"), EventArgs.Empty)
            Assert.Equal(2, 订单.Rows.Count)
            Assert.Equal(7.5, CDbl(订单.Rows(1).Cells("Column1_日销售统计_订单列表_实收金额").Value))
        End Using
    End Sub

    <Fact>
    Public Sub 进货统计今天昨天按钮列出订单明细合计双击和筛选()
        安装到临时目录()
        ErrorLogger.权限控制 = "122"
        Dim A As String = 唯一名("甲仓"), 品 As String = 唯一名("")
        Database.参数查询("insert into 仓库 (仓库名称) values (@p0)", A)
        Dim 今天单 As String = 加进货(A, Date.Today, {"螺丝" & 品, 3, 10}, {"螺母" & 品, 2, 10})
        加进货(A, Date.Today.AddDays(-1), {"垫片" & 品, 1, 8})
        加进货(唯一名("乙仓"), Date.Today, {"螺丝" & 品, 9, 10})
        Using f As New Form1()
            f.CreateControl()
            调用(f, "OpenPurchaseStats", Nothing, EventArgs.Empty)
            CType(控件(f, "ComboBox_进货统计分析_仓库"), ComboBox).SelectedValue = A
            Dim 订单 As DataGridView = 控件(f, "DataGridView_进货统计分析_订单"), 明细 As DataGridView = 控件(f, "DataGridView_进货统计分析_明细")
            调用(f, "OnDateRangePresetClick", 控件(f, "Button_进货统计分析_今天"), EventArgs.Empty)
            Assert.Equal({今天单, Nothing}, 列(订单, "Column1_进货统计分析_单据编号").Select(Function(v) If(IsDBNull(v), Nothing, v)).ToArray())
            Assert.Equal(5, CInt(订单.Rows(1).Cells("Column1_进货统计分析_数量").Value))
            Assert.Equal(50.0, CDbl(订单.Rows(1).Cells("Column1_进货统计分析_成本金额").Value))
            Assert.Equal(3, 明细.Rows.Count)
            Assert.Equal(50.0, CDbl(明细.Rows(2).Cells("Column1_进货统计明细_合计").Value))

            调用(f, "OnDateRangePresetClick", 控件(f, "Button_进货统计分析_昨天"), EventArgs.Empty)
            Assert.Equal(2, 订单.Rows.Count)
            Assert.Equal("垫片" & 品, 明细.Rows(0).Cells("Column1_进货统计明细_商品名称").Value)

            调用(f, "OnDateRangePresetClick", 控件(f, "Button_进货统计分析_本年"), EventArgs.Empty)
            订单.CurrentCell = 订单.Rows(列(订单, "Column1_进货统计分析_单据编号").ToList().IndexOf(今天单)).Cells(0)
            调用(f, "PurchaseOrdersCellDoubleClick", 订单, New DataGridViewCellEventArgs(0, 订单.CurrentCell.RowIndex))
            Assert.Equal(3, 明细.Rows.Count)

            CType(控件(f, "ComboBox_进货统计明细_筛选条件"), ComboBox).SelectedIndex = 1
            CType(控件(f, "TextBox_进货统计明细_筛选内容"), TextBox).Text = "螺母" & 品
            调用(f, "SearchPurchaseDetails", Nothing, EventArgs.Empty)
            Assert.Equal(2, 明细.Rows.Count)
            Assert.Equal(20.0, CDbl(明细.Rows(1).Cells("Column1_进货统计明细_合计").Value))
            CType(控件(f, "TextBox_进货统计明细_筛选内容"), TextBox).Text = "没有这种商品" & 品
            调用(f, "SearchPurchaseDetails", Nothing, EventArgs.Empty)
            Assert.Equal(1, 明细.Rows.Count)
        End Using
    End Sub
End Class
