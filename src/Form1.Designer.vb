Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1菜单 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1前台销售 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1商品中心 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1VIP会员 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1日销售统计 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton1其它事务 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSplitButton1基础信息 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 商品类别管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品颜色管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品单位管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VIP会员分组ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton1关于软件 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 供应商管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1主框架 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 公司资料ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1员工中心 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1程序设置 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 多仓库管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1主框架2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1前台销售 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1日销售统计 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1采购进货 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1框架_采购进货 As System.Windows.Forms.Panel
    Friend WithEvents Label1采购进货_采购进货单 As System.Windows.Forms.Label
    Friend WithEvents Panel1采购进货_添加产品 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1采购进货 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1采购进货_供应商 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1采购进货_管理供应商 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1采购进货_收货仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker1采购进货_单据日期 As System.Windows.Forms.DateTimePicker

End Class
