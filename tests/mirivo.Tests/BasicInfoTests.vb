Imports AppGlobals

''' <summary>基础信息菜单：各列表窗口、公司资料和权限。</summary>
Public Class BasicInfoTests
    Private Const 管理员权限 As String = "公司资料,供应商管理,商品类别管理,商品颜色管理,商品单位管理,VIP会员分组,多仓库管理"


    Private Shared Sub 点(ByVal 窗 As Form, ByVal 名称 As String)
        CType(控件(窗, 名称), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' 像用户那样从主窗口的 基础信息 菜单点一项。打开的 基础信息 窗口交给 操作 一次，之后关闭；
    ''' 其间弹出的消息框以 回答 关闭。返回的记录里有出现过的每个窗口。
    ''' </summary>
    Private Shared Function 点菜单(ByVal 菜单项 As String, ByVal 权限 As String, ByVal 操作 As Action(Of Form), Optional ByVal 回答 As DialogResult = DialogResult.Cancel) As 弹窗应答
        安装到临时目录()
        Dim 原权限 As String = ErrorLogger.权限控制
        ErrorLogger.权限控制 = 权限
        Dim 已操作 As Boolean = False
        Dim 记录 As New 弹窗应答(
            Function(窗)
                If Not 窗.GetType().Name.StartsWith("Form2基础信息_") Then
                    窗.DialogResult = 回答
                ElseIf Not 已操作 Then
                    已操作 = True
                    ' 在计时器事件之外执行，这样其间弹出的消息框也能被应答
                    窗.BeginInvoke(Sub()
                                      操作(窗)
                                      If 窗.Visible Then 窗.DialogResult = DialogResult.Cancel
                                  End Sub)
                End If
                Return True
            End Function)
        Using f As New Form1()
            Dim 菜单 As ToolStrip = CType(控件(f, "ToolStrip1菜单"), ToolStrip)
            CType(菜单.Items("ToolStripSplitButton1基础信息"), ToolStripDropDownButton).DropDownItems(菜单项).PerformClick()
        End Using
        记录.Dispose()
        ErrorLogger.权限控制 = 原权限
        Return 记录
    End Function

    ''' <summary>在列表窗口里添加一个名称。</summary>
    Private Shared Sub 添加(ByVal 窗 As Form, ByVal 名称 As String)
        控件(窗, "TextBox1名称").Text = 名称
        点(窗, "Button1添加")
    End Sub

    Private Shared Function 选中(ByVal 窗 As Form, ByVal 名称 As String) As TreeNode
        Dim 树 As TreeView = CType(控件(窗, "TreeView1"), TreeView)
        树.SelectedNode = 全部节点(树.Nodes).First(Function(n) n.Text = 名称)
        Return 树.SelectedNode
    End Function

    Private Shared Function 全部节点(ByVal 节点 As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return 节点.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(全部节点(n.Nodes)))
    End Function

    Private Shared Function 行数(ByVal sql As String, ByVal ParamArray 值() As Object) As Integer
        Return DataAccess.Database.参数查询(sql, 值).Rows.Count
    End Function

    <Fact>
    Public Sub 类别管理添加上下两级类别和编号()
        Dim 上级 As String = 唯一名("类"), 下级 As String = 唯一名("类"), 树上级 As String = ""
        点菜单("商品类别管理ToolStripMenuItem", 管理员权限,
            Sub(窗)
                添加(窗, 上级)
                Dim 上级框 As ComboBox = CType(控件(窗, "ComboBox1上级类别"), ComboBox)
                上级框.SelectedItem = 上级框.Items.Cast(Of Object).First(Function(i) i.ToString.Trim = 上级)
                控件(窗, "TextBox1编号").Text = "XA"
                添加(窗, 下级)
                树上级 = 选中(窗, 下级).Parent.Text
            End Sub)
        Assert.Equal(上级, 树上级)
        Assert.Equal(1, 行数("select 1 from 商品类别表 c join 商品类别表 p on c.father=p.ID where c.类别名称=@p0 and p.类别名称=@p1 and c.编号='XA' and p.father=0", 下级, 上级))
    End Sub

    <Fact>
    Public Sub 颜色管理添加改名和删除()
        Dim 甲 As String = 唯一名("色"), 乙 As String = 唯一名("色"), 新名 As String = 唯一名("色")
        点菜单("商品颜色管理ToolStripMenuItem", 管理员权限,
            Sub(窗)
                添加(窗, 甲) : 添加(窗, 乙)
                选中(窗, 甲)
                控件(窗, "TextBox1名称").Text = 新名
                点(窗, "Button1修改")
                选中(窗, 乙)
                点(窗, "Button1删除")
            End Sub, DialogResult.Yes)
        Assert.Equal(1, 行数("select ID from 颜色 where 颜色=@p0", 新名))
        Assert.Equal(0, 行数("select ID from 颜色 where 颜色 in (@p0,@p1)", 甲, 乙))
    End Sub

    <Fact>
    Public Sub 单位管理添加单位而空名称被拒绝()
        Dim 单位 As String = 唯一名("单")
        Dim 之前 As Integer = 行数("select ID from 单位表")
        Dim 应答 = 点菜单("商品单位管理ToolStripMenuItem", 管理员权限,
            Sub(窗)
                添加(窗, "  ")
                添加(窗, 单位)
            End Sub)
        Assert.Equal(之前 + 1, 行数("select ID from 单位表"))
        Assert.Equal(1, 行数("select ID from 单位表 where 单位=@p0", 单位))
        Assert.Equal(1, 应答.已关闭.Where(Function(s) Not s.StartsWith("Form2基础信息_")).Count())
    End Sub

    <Fact>
    Public Sub 供应商管理添加供应商()
        Dim 名称 As String = 唯一名("供")
        点菜单("供应商管理ToolStripMenuItem", 管理员权限, Sub(窗) 添加(窗, 名称))
        Assert.Equal(1, 行数("select ID from 公司_客户供应商表 where gysmc=@p0 and fl=1", 名称))
    End Sub

    <Fact>
    Public Sub 多仓库管理添加仓库()
        Dim 名称 As String = 唯一名("库")
        点菜单("多仓库管理ToolStripMenuItem", 管理员权限, Sub(窗) 添加(窗, 名称))
        Assert.Equal(1, 行数("select ID from 仓库 where 仓库名称=@p0", 名称))
    End Sub

    <Fact>
    Public Sub 公司资料保存后再打开时显示()
        Dim 名称 As String = 唯一名("公司"), 显示 As String = ""
        点菜单("公司资料ToolStripMenuItem", 管理员权限,
            Sub(窗)
                控件(窗, "TextBox1公司名称").Text = 名称
                点(窗, "Button1确定保存")
            End Sub)
        点菜单("公司资料ToolStripMenuItem", 管理员权限, Sub(窗) 显示 = 控件(窗, "TextBox1公司名称").Text)
        Assert.Equal(名称, 显示)
    End Sub

    <Fact>
    Public Sub 没有权限时提示而不打开窗口()
        Dim 应答 = 点菜单("公司资料ToolStripMenuItem", "前台销售,商品中心", Sub(窗) Throw New Exception("不应打开"))
        Assert.Single(应答.已关闭)
        Assert.DoesNotContain("Form2基础信息_", 应答.已关闭(0))
    End Sub
End Class
