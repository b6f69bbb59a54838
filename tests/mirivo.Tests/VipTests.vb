Imports System.Reflection
Imports AppGlobals

''' <summary>VIP会员：会员列表和它的对话框，每个操作经由窗口自己的处理程序。</summary>
Public Class VipTests
    Public Sub New()
        安装到临时目录()
    End Sub

    Private Shared Sub 点(ByVal 窗 As Form, ByVal 名称 As String)
        CType(控件(窗, 名称), Button).PerformClick()
    End Sub

    Private Shared Function 查(ByVal sql As String, ByVal ParamArray 值() As Object) As DataTable
        Return DataAccess.Database.参数查询(sql, 值)
    End Function

    Private Shared Function 步(ByVal 窗类型 As Type, ByVal 操作 As Action(Of Form)) As KeyValuePair(Of Type, Action(Of Form))
        Return New KeyValuePair(Of Type, Action(Of Form))(窗类型, 操作)
    End Function

    ''' <summary>
    ''' 运行 打开。其间弹出的窗口是下一步的类型时，把这一步交给它（计时器之外做，其中弹出的窗口也能应答）；
    ''' 正在做一步或还有步骤等着的窗口不动；其余的（消息框）记下文字后以 回答 关闭。返回消息框的文字。
    ''' </summary>
    Private Shared Function 操作(ByVal 打开 As Action, ByVal 回答 As DialogResult, ByVal ParamArray 步骤() As KeyValuePair(Of Type, Action(Of Form))) As List(Of String)
        Dim 队列 As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))(步骤)
        Dim 消息 As New List(Of String)
        Dim 忙 As New HashSet(Of Form) '正在做一步的窗口
        Dim 错 As Exception = Nothing
        Using 应答 As New 弹窗应答(Function(w)
                                     If 忙.Contains(w) Then
                                     ElseIf 队列.Count > 0 AndAlso 队列.Peek().Key Is w.GetType() Then
                                         Dim 这步 As Action(Of Form) = 队列.Dequeue().Value
                                         忙.Add(w)
                                         w.BeginInvoke(Sub()
                                                           Try
                                                               这步(w)
                                                           Catch ex As Exception
                                                               错 = If(错, ex)
                                                           End Try
                                                           忙.Remove(w)
                                                       End Sub)
                                     ElseIf Not 队列.Any(Function(s) s.Key Is w.GetType()) Then
                                         Dim 文字 As FieldInfo = w.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                         消息.Add(If(文字 Is Nothing, w.Text, CStr(文字.GetValue(w))))
                                         w.DialogResult = 回答
                                     End If
                                     Return True
                                 End Function)
            打开()
        End Using
        If 错 IsNot Nothing Then Throw New Exception("步骤出错", 错)
        Return 消息
    End Function

    Private Shared Function 新分组(ByVal 名称 As String, ByVal 折扣 As Double) As Integer
        Return CInt(查("insert into vipgroup (viptypename, 会员折扣) values (@p0, @p1); select SCOPE_IDENTITY()", 名称, 折扣).Rows(0)(0))
    End Function

    Private Shared Function 新会员(ByVal 姓名 As String, ByVal 分组 As Integer, ByVal 积分 As Integer) As Integer
        Return CInt(查("insert into vip (id, metedate, postalcode, gooddata, 积分) values (@p0, @p0, @p1, @p2, @p3); select SCOPE_IDENTITY()", 姓名, "ID" & 姓名, 分组, 积分).Rows(0)(0))
    End Function

    ''' <summary>会员列表里找到 姓名 那一行并选中它。</summary>
    Private Shared Function 选会员(ByVal 窗 As Form, ByVal 姓名 As String) As DataGridViewRow
        CType(控件(窗, "TextBox1查找"), TextBox).Text = 姓名
        Dim 表 As DataGridView = 控件(窗, "DataGridView1")
        Dim 行 As DataGridViewRow = 表.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("姓名").Value) = 姓名)
        表.CurrentCell = 行.Cells("姓名")
        Return 行
    End Function

    <Fact>
    Public Sub 工具栏打开会员列表_建分组后新增两个会员()
        Dim 组 As String = 唯一名("组"), 甲 As String = 唯一名("甲"), 乙 As String = 唯一名("乙")
        Dim 甲行 As DataGridViewRow = Nothing
        ErrorLogger.权限控制 = "VIP会员管理"
        Using f As New Form1()
            操作(Sub() CType(控件(f, "ToolStrip1菜单"), ToolStrip).Items("ToolStripButton1VIP会员").PerformClick(), DialogResult.OK,
                步(GetType(Form2_VIP会员管理), Sub(w) 点(w, "Button1VIP分组")),
                步(GetType(Form2基础信息_VIP类别管理), Sub(w)
                                                      控件(w, "TextBox1名称").Text = 组
                                                      控件(w, "TextBox1折扣").Text = "0.8"
                                                      点(w, "Button1添加")
                                                      w.Close()
                                                  End Sub),
                步(GetType(Form2_VIP会员管理), Sub(w) 点(w, "Button1新增")),
                步(GetType(Form2_VIP会员管理_add), Sub(w)
                                                  Dim 类别 As ComboBox = 控件(w, "ComboBox1VIP类别")
                                                  类别.SelectedIndex = 类别.FindStringExact(组)
                                                  控件(w, "TextBox1VIP姓名").Text = 甲
                                                  点(w, "Button1确定保存并新建")
                                                  控件(w, "TextBox1VIP姓名").Text = 乙 '手机、电话、身份证号都空，与甲不算重复
                                                  点(w, "Button1确定保存")
                                              End Sub),
                步(GetType(Form2_VIP会员管理), Sub(w) 甲行 = 选会员(w, 甲)))
        End Using
        Assert.Equal(组, 甲行.Cells("分组").Value)
        Assert.Equal(0.8, CDbl(甲行.Cells("折扣").Value))
        Dim 甲号 As Integer = CInt(查("select carno from vip where metedate=@p0 and gooddata=(select vipypeid from vipgroup where viptypename=@p1)", 甲, 组).Rows(0)(0))
        Assert.Equal("VIP" & (甲号 + 1).ToString("00000000"), 查("select id from vip where metedate=@p0", 乙).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub 新增会员不填姓名被拒绝()
        Dim 前 As Integer = 查("select carno from vip").Rows.Count
        Dim 消息 As List(Of String) = 操作(Sub() Call New Form2_VIP会员管理_add().ShowDialog(), DialogResult.OK,
            步(GetType(Form2_VIP会员管理_add), Sub(w)
                                              点(w, "Button1确定保存")
                                              w.Close()
                                          End Sub))
        Assert.Equal({"VIP姓名不能为空."}, 消息.ToArray())
        Assert.Equal(前, 查("select carno from vip").Rows.Count)
    End Sub

    <Fact>
    Public Sub 修改会员_载入身份证号和分组_保存新姓名()
        Dim 组1 As Integer = 新分组(唯一名("组"), 1), 组2 As Integer = 新分组(唯一名("组"), 0.9)
        Dim 名 As String = 唯一名("改"), 新名 As String = 唯一名("改")
        Dim id As Integer = 新会员(名, 组2, 0)
        Dim 载入 As Object() = Nothing
        操作(Sub() Call New Form2_VIP会员管理().ShowDialog(), DialogResult.OK,
            步(GetType(Form2_VIP会员管理), Sub(w)
                                          选会员(w, 名)
                                          点(w, "Button1修改")
                                      End Sub),
            步(GetType(Form2_VIP会员管理_add), Sub(w)
                                              载入 = {控件(w, "TextBox1VIP身份证号").Text, CType(控件(w, "ComboBox1VIP类别"), ComboBox).SelectedValue}
                                              控件(w, "TextBox1VIP姓名").Text = 新名
                                              点(w, "Button1确定保存")
                                          End Sub))
        Assert.Equal(New Object() {"ID" & 名, 组2}, 载入)
        Dim dr As DataRow = 查("select metedate, postalcode, gooddata from vip where carno=@p0", id).Rows(0)
        Assert.Equal(New Object() {新名, "ID" & 名, 组2}, {dr(0), dr(1), CInt(dr(2))})
    End Sub

    <Fact>
    Public Sub 积分调整_加后减_写会员和积分日志()
        Dim 名 As String = 唯一名("积")
        Dim id As Integer = 新会员(名, 0, 10)
        Dim 调整 As Func(Of String, Action(Of Form)) = Function(分) Sub(w)
                                                                   控件(w, "TextBox1本次调整积分").Text = 分
                                                                   点(w, "Button1确定保存")
                                                               End Sub
        Dim 列表积分 As Object = Nothing
        操作(Sub() Call New Form2_VIP会员管理().ShowDialog(), DialogResult.OK,
            步(GetType(Form2_VIP会员管理), Sub(w)
                                          选会员(w, 名)
                                          点(w, "Button1积分调整")
                                      End Sub),
            步(GetType(Form2_VIP会员积分调整), 调整("25")),
            步(GetType(Form2_VIP会员管理), Sub(w)
                                          选会员(w, 名)
                                          点(w, "Button1积分调整")
                                      End Sub),
            步(GetType(Form2_VIP会员积分调整), 调整("-5")),
            步(GetType(Form2_VIP会员管理), Sub(w) 列表积分 = 选会员(w, 名).Cells("积分").Value))
        Assert.Equal(30D, CDec(列表积分))
        Assert.Equal(30D, CDec(查("select 积分 from vip where carno=@p0", id).Rows(0)(0)))
        Assert.Equal({25D, -5D}, 查("select 调整积分 from 积分调整 where VIP编号=@p0 order by ID", id).Rows.Cast(Of DataRow).Select(Function(r) CDec(r(0))))
    End Sub

    <Fact>
    Public Sub 分组改名改折扣后删除()
        Dim 名 As String = 唯一名("组"), 新名 As String = 唯一名("组")
        Dim id As Integer = 新分组(名, 1)
        Dim 改后 As DataRow = Nothing
        操作(Sub() Call New Form2基础信息_VIP类别管理().ShowDialog(), DialogResult.Yes,
            步(GetType(Form2基础信息_VIP类别管理), Sub(w)
                                                  Dim 表 As DataGridView = 控件(w, "DataGridView1")
                                                  Dim 选 = Sub() 表.CurrentCell = 表.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("vipypeid").Value) = id).Cells("分组名称")
                                                  选()
                                                  控件(w, "TextBox1名称").Text = 新名
                                                  控件(w, "TextBox1折扣").Text = "0.85"
                                                  点(w, "Button1修改")
                                                  改后 = 查("select viptypename, 会员折扣 from vipgroup where vipypeid=@p0", id).Rows(0)
                                                  选()
                                                  点(w, "Button1删除")
                                                  w.Close()
                                              End Sub))
        Assert.Equal(New Object() {新名, 0.85}, 改后.ItemArray)
        Assert.Equal(0, 查("select 1 from vipgroup where vipypeid=@p0", id).Rows.Count)
    End Sub

    <Fact>
    Public Sub F7选会员_把卡号姓名积分和分组折扣交给收银()
        Dim 名 As String = 唯一名("选")
        Dim id As Integer = 新会员(名, 新分组(唯一名("组"), 0.75), 66)
        Using f As New Form1()
            操作(Sub() f.GetType().GetMethod("ToggleVipMember", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {Nothing, Nothing}), DialogResult.OK,
                步(GetType(Form2_VIP会员管理), Sub(w)
                                              选会员(w, 名)
                                              点(w, "Button1选择")
                                          End Sub))
            Assert.Equal(名, CType(控件(f, "TextBox1前台销售_VIP会员"), TextBox).Text)
            Assert.Equal(id, CInt(CType(控件(f, "TextBox1前台销售_VIP会员"), TextBox).Tag))
            Assert.Equal("会员姓名:" & 名, CType(控件(f, "Label前台销售_VIP姓名"), Label).Text)
            Assert.Equal("会员积分:66", CType(控件(f, "Label前台销售_VIP积分"), Label).Text)
            Assert.Equal(0.75, CDbl(GetType(Form1).GetField("_memberDiscount", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
            ' 收银台直接输入卡号：同样取分组的折扣
            GetType(Form1).GetField("_memberDiscount", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, 1.0)
            GetType(Form1).GetField("_barcodeScanMode", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, True)
            CType(控件(f, "TextBox1前台销售_VIP会员"), TextBox).Text = ""
            CType(控件(f, "TextBox1前台销售_VIP会员"), TextBox).Text = 名
            Assert.Equal(0.75, CDbl(GetType(Form1).GetField("_memberDiscount", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
        End Using
    End Sub
End Class
