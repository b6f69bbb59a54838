Imports DataAccess

''' <summary>DataAccess.Database 经 SQL Server 替身访问种子数据库。</summary>
Public Class DatabaseTests
    Public Sub New()
        TestSupport.连接测试库()
    End Sub

    <Fact>
    Public Sub 插入返回编号_查询_更新_错误语句不抛出()
        Dim 名 As String = TestSupport.唯一名("仓")
        Dim id As Integer = Database.SQL_ADD("insert into 仓库(仓库名称) values(N'" & 名 & "')")
        Assert.True(id > 1)
        Dim dt As DataTable = Database.GetDataTable("select ID,仓库名称 from [仓库] where ID=" & id)
        Assert.Equal(名, dt.Rows(0)("仓库名称"))
        Assert.True(Database.ExecuteNonQuery("update 仓库 set 仓库名称=N'" & 名 & "改' where ID=" & id))
        Assert.Equal(名 & "改", Database.参数查询("select 仓库名称 from 仓库 where ID=@p0", id).Rows(0)(0))
        Dim 错 As DataTable = Database.GetDataTable("select nosuchcolumn from 仓库")
        Assert.NotNull(错)
        Assert.Equal(0, 错.Rows.Count)
        Assert.False(Database.ExecuteNonQuery("update nosuchtable set a=1"))
        Assert.True(Database.SQL_ADD("insert into nosuchtable(a) values(1)") <= 0)
        Assert.Null(Database.参数查询("select nosuchcolumn from 仓库"))
    End Sub

    <Fact>
    Public Sub 程序所用的TSQL写法在种子库上运行()
        Dim 单号 As String = TestSupport.唯一名("测试单")
        Assert.True(Database.ExecuteNonQuery("insert into 前台销售_历史订单(单号,归档日期,金额) values(N'" & 单号 & "',getdate(),12.5)"))
        Dim dt As DataTable = Database.GetDataTable("select top 1 [单号], isnull(金额,0) as 金额, datediff(day,归档日期,getdate()) as 天数 from 前台销售_历史订单 where 单号=N'" & 单号 & "' and 归档日期 >= dateadd(day,-1,getdate()) order by 订单id desc")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(12.5, CDbl(dt.Rows(0)("金额")))
        Assert.Equal(0, CInt(dt.Rows(0)("天数")))
        Assert.IsType(Of DateTime)(Database.GetDataTable("select 归档日期 from 前台销售_历史订单 where 单号=N'" & 单号 & "'").Rows(0)(0))
        Assert.Equal(1, Database.GetDataTable("select * from 系统参数").Rows.Count)
    End Sub
End Class
