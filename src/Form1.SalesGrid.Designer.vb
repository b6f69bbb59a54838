Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button1采购进货_打印进货单 As System.Windows.Forms.Button
    Friend WithEvents Panel_前台销售_正在处理订单 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_前台销售_正在处理 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_前台销售_正在处理关闭 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button前台销售_历史订单 As System.Windows.Forms.Button
    Friend WithEvents Column1前台销售_商品编码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_商品名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_规格型号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_颜色 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_销售价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_折扣 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_折后价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_合计金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_积分 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1前台销售_删除 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1前台销售_商品ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1前台销售_销售单ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_前台销售_历史订单ID As System.Windows.Forms.Label
    Friend WithEvents Button_前台销售_打印小票 As System.Windows.Forms.Button
    Friend WithEvents CheckBox_前台销售_打印小票 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_日销售统计_框架 As System.Windows.Forms.Panel
    Friend WithEvents Label_销售统计标题 As System.Windows.Forms.Label
    Friend WithEvents Panel_日销售统计_框架2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_日销售统计 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel_日销售统计_条件分类 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView_日销售统计_订单列表 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_日销售统计_明细搜索框 As System.Windows.Forms.Panel
    Friend WithEvents Panel_日销售统计_明细框 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView_日销售统计_明细 As System.Windows.Forms.DataGridView
    Friend WithEvents Button_日销售统计_日销售明细 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button_日销售统计_开始筛选 As System.Windows.Forms.Button
    Friend WithEvents TextBox_日销售统计_筛选内容 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_日销售统计_筛选条件 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class
