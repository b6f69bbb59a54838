Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1前台销售_扫描条码 As System.Windows.Forms.TextBox
    Friend WithEvents Button1前台销售_开始结算 As System.Windows.Forms.Button
    Friend WithEvents Button1前台销售_预览商品 As System.Windows.Forms.Button
    Friend WithEvents Panel1前台销售_金额框架 As System.Windows.Forms.Panel
    Friend WithEvents Panel1前台销售_数量 As System.Windows.Forms.Panel
    Friend WithEvents Panel1前台销售_金额 As System.Windows.Forms.Panel
    Friend WithEvents Label1前台销售_销售金额合计 As System.Windows.Forms.Label
    Friend WithEvents Label1前台销售_数量合计 As System.Windows.Forms.Label
    Friend WithEvents Label1前台销售_原价格 As System.Windows.Forms.Label
    Friend WithEvents Label1前台销售_日期时间 As System.Windows.Forms.Label
    Friend WithEvents Timer1一秒刷新 As System.Windows.Forms.Timer
    Friend WithEvents Button_前台销售_隐藏菜单 As System.Windows.Forms.Button
    Friend WithEvents Panel_前台销售_说明 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label1前台销售_优惠金额 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1前台销售 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 修改数量折金额ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 设为赠品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 设为特价商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 删除选中行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel前台销售_按钮框 As System.Windows.Forms.Panel
    Friend WithEvents Button前台销售_挂单 As System.Windows.Forms.Button
    Friend WithEvents Button前台销售_解挂 As System.Windows.Forms.Button
    Friend WithEvents Button前台销售_整单打折 As System.Windows.Forms.Button
    Friend WithEvents Button前台销售_退货 As System.Windows.Forms.Button
    Friend WithEvents Button前台销售_清空 As System.Windows.Forms.Button
    Friend WithEvents Label前台销售_VIP姓名 As System.Windows.Forms.Label
    Friend WithEvents Label前台销售_VIP积分 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon

End Class
