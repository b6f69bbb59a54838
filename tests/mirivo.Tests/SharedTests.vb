Imports System.IO
Imports AppGlobals

Public Class SharedTests
    <Fact>
    Public Sub INI写入后由Form1读取的读取INI读回()
        Dim 文件 As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "Data", "全局参数.ini")
        Assert.Equal("默认", mirivo.读取INI("数据库", "服务器地址", "默认", 文件))
        ErrorLogger.保存设置到数据库("数据库", "服务器地址", "10.0.0.5", 文件)
        ErrorLogger.保存设置到数据库("系统设置", "启用SN扫描器", True, 文件)
        ErrorLogger.保存设置到数据库("数据库", "服务器端口", "1433", 文件)
        ErrorLogger.保存设置到数据库("数据库", "服务器地址", "127.0.0.1", 文件)
        Assert.Equal("127.0.0.1", mirivo.读取INI("数据库", "服务器地址", "", 文件))
        Assert.Equal("1433", mirivo.读取INI("数据库", "服务器端口", "", 文件))
        Assert.True(CBool(mirivo.读取INI("系统设置", "启用SN扫描器", "", 文件)))
        Assert.Equal("", mirivo.读取INI("系统设置", "服务器地址", "", 文件))
        Assert.Equal(5, File.ReadAllLines(文件).Length)
    End Sub

    <Fact>
    Public Sub 拼音首字母取每个汉字的首字母并保留字母数字()
        Assert.Equal("SPLB", ErrorLogger.获取汉语拼音首写("商品类别"))
        Assert.Equal("YL2A", ErrorLogger.获取汉语拼音首写("饮料2a"))
        Assert.Equal("", ErrorLogger.获取汉语拼音首写("-"))
    End Sub

    <Fact>
    Public Sub 子类别按层级缩进加在上级后面()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("类别名称")
        dt.Columns.Add("Top", GetType(Integer))
        dt.Rows.Add(1, "食品", 0)
        dt.Rows.Add(2, "饮料", 1)
        dt.Rows.Add(3, "果汁", 2)
        dt.Rows.Add(4, "日用", 0)
        Dim combo As New ComboBox()
        combo.Items.Add(New ErrorLogger.ComboItem("食品", "1"))
        ErrorLogger.AddSubCategories(1, 0, 0, dt, combo, 0, "0")
        Assert.Equal(3, combo.Items.Count)
        Assert.Equal("2", combo.Items(1).GetValue())
        Assert.Equal("3", combo.Items(2).GetValue())
        Assert.True(combo.Items(2).ToString().IndexOf("果汁") > combo.Items(1).ToString().IndexOf("饮料"))
    End Sub
End Class
