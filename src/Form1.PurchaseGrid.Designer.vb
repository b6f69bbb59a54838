Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1_采购进货_进货数量 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button1_采购进货_添加商品 As System.Windows.Forms.Button
    Friend WithEvents Label11_采购进货_操作提示 As System.Windows.Forms.Label
    Friend WithEvents Panel1_采购进货_dgv框架 As System.Windows.Forms.Panel
    Friend WithEvents Panel1_采购进货_合计框架 As System.Windows.Forms.Panel
    Friend WithEvents Label11_采购进货_数量合计 As System.Windows.Forms.Label
    Friend WithEvents Label11_采购进货_金额合计 As System.Windows.Forms.Label
    Friend WithEvents Label11_采购进货_进货合计金额 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DGV采购进货_产品条码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_产品名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_规格型号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_颜色 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_销售价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_进货价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_进货价合计 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_金额合计 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_产品ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV采购进货_删除 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Panel1框架_前台销售 As System.Windows.Forms.Panel
    Friend WithEvents Label_前台销售单_标题 As System.Windows.Forms.Label
    Friend WithEvents TextBox1前台销售_备注 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1前台销售_单据编号 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1前台销售_销售日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1前台_出货仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1数据库 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1登录 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox1前台销售_VIP会员 As System.Windows.Forms.TextBox
    Friend WithEvents Button1前台销售_VIP会员More As System.Windows.Forms.Button
    Friend WithEvents TabPage1主页 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1前台销售_DGV As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1前台销售 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1前台销售_结算 As System.Windows.Forms.Panel

End Class
