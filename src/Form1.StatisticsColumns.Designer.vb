Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column1_日销售统计_单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_销售价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_折扣 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_单价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_合计 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_小票单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_操作时间 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_备注 As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents Button_进货统计分析_昨天 As System.Windows.Forms.Button
    Friend WithEvents Button_进货统计分析_本年 As System.Windows.Forms.Button

    Friend WithEvents Button_进货统计分析_本季 As System.Windows.Forms.Button

    Friend WithEvents Button_进货统计分析_本月 As System.Windows.Forms.Button

    Friend WithEvents Button_进货统计分析_本周 As System.Windows.Forms.Button
    Friend WithEvents Button_进货统计分析_今天 As System.Windows.Forms.Button
    Friend WithEvents Panel_进货统计_明细工具 As System.Windows.Forms.Panel
    Friend WithEvents Button_进货统计分析_明细标题 As System.Windows.Forms.Button
    Friend WithEvents Button_进货统计明细_开始筛选 As System.Windows.Forms.Button
    Friend WithEvents TextBox_进货统计明细_筛选内容 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_进货统计明细_筛选条件 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents DataGridView_进货统计分析_明细 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1_日销售统计_订单列表_小票单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_操作员 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_会员号 As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents Column1_日销售统计_订单列表_会员姓名 As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents Column1_日销售统计_订单列表_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_原价金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_实收金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_日销售统计_订单列表_订单ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_单据编号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_更新日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_供应商 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_操作员工 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_成本金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_进货统计分析_采购id As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
