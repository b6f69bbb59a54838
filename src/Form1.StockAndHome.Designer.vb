Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents 库存调拨ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 库存盘点ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox_库存调整_入仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1_盘点_从分类批量导入 As System.Windows.Forms.Button
    Friend WithEvents Panel1_盘点_批量框 As System.Windows.Forms.Panel
    Friend WithEvents Column1_库存调整_商品编码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_商品名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_规格型号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_颜色 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_销售价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_调整数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_金额合计 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_账面数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_实盘数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_差异数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_删除 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1_库存调整_商品ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_库存调整_库存调整产品ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1主页 As System.Windows.Forms.Panel
    Friend WithEvents Panel1主页2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1主页_商品中心 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页_前台销售 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页_销售明细 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页_采购进货 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页_库存调整 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页_盘点 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1主页_右上 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label日期 As System.Windows.Forms.Label
    Friend WithEvents TabPage1商品来住帐查询 As System.Windows.Forms.TabPage
    Friend WithEvents 商品来住帐查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label商品来住帐查询_标题 As System.Windows.Forms.Label
    Friend WithEvents Panel1商品来住帐查询框架 As System.Windows.Forms.Panel
    Friend WithEvents Panel1商品来住帐查询 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1_商品来住帐查询_仓库 As System.Windows.Forms.GroupBox
End Class
