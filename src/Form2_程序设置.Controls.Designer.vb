Partial Class Form2_程序设置
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1常规设置 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1SQL数据库连接 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1_sql_端口 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_sql_服务器IP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_sql_用户名 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1_sql_数据库 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1_sql_密码 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1_sql_保存连接 As System.Windows.Forms.Button
    Friend WithEvents Button1_sql_测试连接 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1显示密码 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage1单据订单编码 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1单据订单编码 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1_单据订单编码_单据类型 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_单据订单编码_编码前缀 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_单据订单编码_编码长度 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_单据订单编码_修改 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1_单据订单编码_编码id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBox1单据订单编码_单据类型 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1单据订单编码_单据前缀 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1单据订单编码_确定修改 As System.Windows.Forms.Button
    Friend WithEvents TextBox1单据订单编码_编码长度 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxVIP设置 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox积分转金额 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox金额转积分 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonVIP不自动升级 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVIP根据消费金额自动升级 As System.Windows.Forms.RadioButton

End Class
