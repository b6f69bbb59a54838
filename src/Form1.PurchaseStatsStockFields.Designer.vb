Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column1_进货统计明细_商品编码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_商品名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_规格型号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_颜色 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_进货价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_合计 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_单据编号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计明细_最后更新时间 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 调整库存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage1库存调整 As System.Windows.Forms.TabPage
    Friend WithEvents Label_库存调整_库存调整单 As System.Windows.Forms.Label
    Friend WithEvents Panel_库存调整_工具 As System.Windows.Forms.Panel
    Friend WithEvents Panel_库存调整_单号框架 As System.Windows.Forms.Panel
    Friend WithEvents Panel_库存调整_DGV As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1库存调整 As System.Windows.Forms.DataGridView
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox_库存调整_备注 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox_库存调整_单据编号 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_库存调整_日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_库存调整_仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_库存调整_调整原因 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox_库存调整_扫描条码 As System.Windows.Forms.TextBox
    Friend WithEvents Button_库存调整_选择商品 As System.Windows.Forms.Button
    Friend WithEvents Label_库存调整_数量合计 As System.Windows.Forms.Label
    Friend WithEvents Label_库存调整_金额合计 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Panel_库存调整_工具框架 As System.Windows.Forms.Panel
    Friend WithEvents Button1_库存调整_保存单据 As System.Windows.Forms.Button
    Friend WithEvents Button1_库存调整_审核单据 As System.Windows.Forms.Button
    Friend WithEvents Button1_库存调整_新建单据 As System.Windows.Forms.Button
    Friend WithEvents Button1_库存调整_打开历史单据 As System.Windows.Forms.Button
    Friend WithEvents Button1_库存调整_删除本单据 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1库存调整_扫描枪录入 As System.Windows.Forms.CheckBox
End Class
