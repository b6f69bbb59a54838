Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1_商品来住帐查询_仓库 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1_来往帐_调整 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1_来往帐_库存调整明细 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1库存调拨明细 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1_来往帐_调拨明细 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1_来往帐_进货明细 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1_来往帐_销售明细 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1_来往帐_进货明细 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1_来往帐 As System.Windows.Forms.SplitContainer
    Friend WithEvents DataGridView1_来往帐_销售明细 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1_来往帐1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_来往帐_商品条码 As System.Windows.Forms.TextBox
    Friend WithEvents Label_来往帐_商品标题 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_来往帐_查找商品 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1来往帐kk As System.Windows.Forms.Panel
    Friend WithEvents Column1_来往帐_调整明细_单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调整明细_日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调整明细_仓库 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调整明细_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调整明细_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调拨明细_单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调拨明细_日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调拨明细_出仓库 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调拨明细_入仓库 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调拨明细_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_调拨明细_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_进货明细_单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_进货明细_日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_进货明细_收货仓库 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_进货明细_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_进货明细_价格 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_进货明细_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_销售明细_单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_销售明细_日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_销售明细_出货仓库 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_销售明细_数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_销售明细_价格 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_销售明细_订单备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_仓库_仓库名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_来往帐_仓库_库存数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer1来往帐坚 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListBox仓库 As System.Windows.Forms.ListBox
End Class
