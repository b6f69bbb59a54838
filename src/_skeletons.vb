' TEMPORARY: empty declarations of what later issues write, so the build runs meanwhile.
' Whoever writes a member or class for real deletes its line(s) here. This file goes when empty.
Partial Public Class Form1
    Sub Button_前台销售_打印小票_Click(sender As Object, e As EventArgs)
    End Sub
    Sub 前台销售_生成采购进货单号()
    End Sub
    Sub 前台销售_读取仓库()
    End Sub
    Sub OpenHistoryOrders(sender As Object, e As EventArgs)
    End Sub
    Sub ExecuteF9Action(sender As Object, e As EventArgs)
    End Sub
    Sub ShowProcessingState()
    End Sub
    Sub 库存调整合计()
    End Sub
    Sub 来往帐调拨明细(id As Integer)
    End Sub
    Sub 来往帐商品信息(id As Integer)
    End Sub
    Sub RefreshPurchaseOrders(sender As Object, e As EventArgs)
    End Sub
    Sub 刷新采购进货单据(sender As Object, e As EventArgs)
    End Sub
    Sub 读取颜色数据()
    End Sub
    Sub 读取单位数据()
    End Sub
    Sub 读取供应商()
    End Sub
    Sub 读取仓库()
    End Sub
    Sub 读取商品类别()
    End Sub
    Sub 生成采购进货单号()
    End Sub
    Sub 采购进货撤消()
    End Sub
    Sub 函数一()
    End Sub
    Sub InitializeComponent()
    End Sub
End Class
Public Class Form2_商品中心
    Inherits Form
    Public Button1批量导入产品 As Object
    Public Button1批量操作 As Object
    Public Button1条形码打印 As Object
    Public Button1添加新产品 As Object
    Public DataGridView1 As Object
    Public Label1头 As Object
    Public 仓库条件no As Object
    Public 仓库选择id As Object
    Public 前台销售选择商品 As Object
    Public 前台销售选择商品id As Object
End Class
Public Class Form2_商品条码_模板设计
    Inherits Form
    Public Button1开始打印 As Object
    Public Label1头 As Object
    Public 导出Except As Object
    Public 模板SQL语句 As Object
    Public 模板路径 As Object
End Class
Public Class Form_系统登录
    Inherits Form
End Class
Public Class Form2基础信息_颜色管理
    Inherits Form
End Class
Public Class Form2基础信息_类别管理
    Inherits Form
End Class
Public Class Form2基础信息_供应商管理
    Inherits Form
End Class
Public Class Form2基础信息_仓库管理
    Inherits Form
End Class
Public Class Form2基础信息_仓库
    Inherits Form
End Class
Public Class Form2基础信息_VIP类别管理
    Inherits Form
End Class
Public Class Form2_程序注册
    Inherits Form
End Class
Public Class Form2_程序升级
    Inherits Form
    Public Button1暂时不升级继续使用 As Object
    Public Button2转到网盘升级 As Object
    Public GroupBox1 As Object
    Public TextBox1 As Object
    Public 暂时升级 As Object
End Class
Public Class Form2_sql连接状态窗口
    Inherits Form
    Public Label1 As Object
End Class
Public Class Form2_SQLServer设置
    Inherits Form
End Class
Public Class Form2_VIP会员管理
    Inherits Form
    Public 会员折扣 As Object
    Public 是否读取会员 As Object
    Public 是否读取会员ID As Object
    Public 是否读取会员卡号 As Object
    Public 是否读取会员名 As Object
    Public 是否读取会员积分 As Object
End Class
Public Class Form＿程序已启动
    Inherits Form
End Class
Public Class Form_前台销售_结算
    Inherits Form
    Public TextBox收款 As Object
    Public TextBox综合_现金 As Object
    Public TextBox综合_积分 As Object
    Public TextBox综合_银行卡 As Object
    Public VIP会员id As Object
    Public 付款方式 As Object
    Public 原价 As Object
    Public 应收款 As Object
    Public 积分 As Object
    Public 销售订单号 As Object
End Class
Public Class Form_前台销售_修改商品信息
    Inherits Form
    Public Label商品名称 As Object
    Public Label商品编码 As Object
    Public TextBox备注 As Object
    Public TextBox折后价 As Object
    Public TextBox折扣 As Object
    Public TextBox数量 As Object
    Public TextBox金额 As Object
    Public 单价 As Object
End Class
