Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1采购进货_单据编号 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1采购进货_备注 As System.Windows.Forms.TextBox
    Friend WithEvents Button1采购进货_保存订单 As System.Windows.Forms.Button
    Friend WithEvents Button1采购进货_审核订单 As System.Windows.Forms.Button
    Friend WithEvents Button1采购进货_删除订单 As System.Windows.Forms.Button
    Friend WithEvents Button1采购进货_新建订单 As System.Windows.Forms.Button
    Friend WithEvents Button1采购进货_历史订单 As System.Windows.Forms.Button
    Friend WithEvents Button1采购进货_条码打印 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1采购进货_隐藏输入产品 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1采购进货_添加产品框架2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1_采购进货_输入商品信息 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1_采购进货_商品编码 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1_采购进货_查找商品 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1_采购进货_撤消 As System.Windows.Forms.Button
    Friend WithEvents Label1_采购进货_状态 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_采购进货_商品名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1_采购进货_单位 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1_采购进货_单位管理 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_采购进货_规格型号 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1_采购进货_商品类别 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1_采购进货_商品类别管理 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1_采购进货_颜色 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1_采购进货_颜色管理 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_采购进货_进货价 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_采购进货_销售价 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_采购进货_会员价 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
