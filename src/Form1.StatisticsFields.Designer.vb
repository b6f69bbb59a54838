Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox_日销售统计_仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker_日销售统计_日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button_日销售统计_后一天 As System.Windows.Forms.Button
    Friend WithEvents Button_日销售统计_前一天 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox_日销售统计_搜索条件 As System.Windows.Forms.TextBox
    Friend WithEvents Button_日销售统计_开始搜索 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel_销售统计框架 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label_日销售统计_分隔 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_日销售统计_日期2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel_销售统计_按钮框架 As System.Windows.Forms.Panel
    Friend WithEvents Button_销售统计_本年 As System.Windows.Forms.Button
    Friend WithEvents Button_销售统计_本季 As System.Windows.Forms.Button
    Friend WithEvents Button_销售统计_本月 As System.Windows.Forms.Button
    Friend WithEvents Button_销售统计_本周 As System.Windows.Forms.Button
    Friend WithEvents Button_销售统计_昨天 As System.Windows.Forms.Button
    Friend WithEvents 统计分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1采购进货 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage1进货统计分析 As System.Windows.Forms.TabPage
    Friend WithEvents Label_进货统计分析_标题 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer_进货统计分析 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel_进货统计分析_条件 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 进货统计分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button_进货统计分析_开始统计 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_进货统计分析_仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker_进货统计分析_日期2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_进货统计分析_日期1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView_进货统计分析_订单 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1_日销售统计_商品编码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_商品名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_规格型号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_颜色 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
