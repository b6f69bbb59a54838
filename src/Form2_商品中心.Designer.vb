<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_商品中心
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel头 = New System.Windows.Forms.Panel
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Label1头 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1仓库 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1查找 = New System.Windows.Forms.TextBox
        Me.Button1查询 = New System.Windows.Forms.Button
        Me.Button1添加新产品 = New System.Windows.Forms.Button
        Me.Button1修改产品 = New System.Windows.Forms.Button
        Me.Button1批量导入产品 = New System.Windows.Forms.Button
        Me.Button1条形码打印 = New System.Windows.Forms.Button
        Me.Button1批量操作 = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.选择列 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.编号列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.编码列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.条码列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.名称列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.规格列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.单位列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.售价 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.会员价列 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.库存 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.商品删除 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Panel头.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel头
        '
        Me.Panel头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(900, 58)
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(822, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.Text = "关闭"
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("仿宋_GB2312", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Text = "商品中心"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ComboBox1仓库)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TextBox1查找)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1查询)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1添加新产品)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1修改产品)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1批量导入产品)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1条形码打印)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1批量操作)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(900, 34)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 9, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "仓库："
        '
        'ComboBox1仓库
        '
        Me.ComboBox1仓库.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1仓库.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.ComboBox1仓库.Name = "ComboBox1仓库"
        Me.ComboBox1仓库.Size = New System.Drawing.Size(110, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 9, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "名称/编码/条码："
        '
        'TextBox1查找
        '
        Me.TextBox1查找.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox1查找.Name = "TextBox1查找"
        Me.TextBox1查找.Size = New System.Drawing.Size(130, 21)
        '
        'Button1查询
        '
        Me.Button1查询.Name = "Button1查询"
        Me.Button1查询.Size = New System.Drawing.Size(60, 27)
        Me.Button1查询.Text = "查询"
        '
        'Button1添加新产品
        '
        Me.Button1添加新产品.Name = "Button1添加新产品"
        Me.Button1添加新产品.Size = New System.Drawing.Size(80, 27)
        Me.Button1添加新产品.Text = "添加新产品"
        '
        'Button1修改产品
        '
        Me.Button1修改产品.Name = "Button1修改产品"
        Me.Button1修改产品.Size = New System.Drawing.Size(70, 27)
        Me.Button1修改产品.Text = "修改产品"
        '
        'Button1批量导入产品
        '
        Me.Button1批量导入产品.Name = "Button1批量导入产品"
        Me.Button1批量导入产品.Size = New System.Drawing.Size(90, 27)
        Me.Button1批量导入产品.Text = "批量导入产品"
        '
        'Button1条形码打印
        '
        Me.Button1条形码打印.Name = "Button1条形码打印"
        Me.Button1条形码打印.Size = New System.Drawing.Size(80, 27)
        Me.Button1条形码打印.Text = "条形码打印"
        '
        'Button1批量操作
        '
        Me.Button1批量操作.Name = "Button1批量操作"
        Me.Button1批量操作.Size = New System.Drawing.Size(70, 27)
        Me.Button1批量操作.Text = "批量操作"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.选择列, Me.编号列, Me.编码列, Me.条码列, Me.名称列, Me.规格列, Me.单位列, Me.售价, Me.会员价列, Me.库存, Me.商品删除})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 24
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        '选择列
        '
        Me.选择列.HeaderText = "选择"
        Me.选择列.Name = "选择列"
        Me.选择列.Width = 40
        '
        '编号列
        '
        Me.编号列.DataPropertyName = "ID"
        Me.编号列.HeaderText = "编号"
        Me.编号列.Name = "编号列"
        Me.编号列.ReadOnly = True
        Me.编号列.Width = 50
        '
        '编码列
        '
        Me.编码列.DataPropertyName = "商品编码"
        Me.编码列.HeaderText = "商品编码"
        Me.编码列.Name = "编码列"
        Me.编码列.ReadOnly = True
        '
        '条码列
        '
        Me.条码列.DataPropertyName = "商品条码"
        Me.条码列.HeaderText = "商品条码"
        Me.条码列.Name = "条码列"
        Me.条码列.ReadOnly = True
        '
        '名称列
        '
        Me.名称列.DataPropertyName = "商品名称"
        Me.名称列.HeaderText = "商品名称"
        Me.名称列.Name = "名称列"
        Me.名称列.ReadOnly = True
        Me.名称列.Width = 160
        '
        '规格列
        '
        Me.规格列.DataPropertyName = "规格型号"
        Me.规格列.HeaderText = "规格型号"
        Me.规格列.Name = "规格列"
        Me.规格列.ReadOnly = True
        '
        '单位列
        '
        Me.单位列.DataPropertyName = "单位名称"
        Me.单位列.HeaderText = "单位"
        Me.单位列.Name = "单位列"
        Me.单位列.ReadOnly = True
        Me.单位列.Width = 50
        '
        '售价
        '
        Me.售价.DataPropertyName = "销售价"
        Me.售价.HeaderText = "售价"
        Me.售价.Name = "售价"
        Me.售价.ReadOnly = True
        Me.售价.Width = 70
        '
        '会员价列
        '
        Me.会员价列.DataPropertyName = "会员价"
        Me.会员价列.HeaderText = "会员价"
        Me.会员价列.Name = "会员价列"
        Me.会员价列.ReadOnly = True
        Me.会员价列.Width = 70
        '
        '库存
        '
        Me.库存.DataPropertyName = "库存"
        Me.库存.HeaderText = "库存"
        Me.库存.Name = "库存"
        Me.库存.ReadOnly = True
        Me.库存.Width = 60
        '
        '商品删除
        '
        Me.商品删除.HeaderText = "删除"
        Me.商品删除.Name = "商品删除"
        Me.商品删除.Text = "删除"
        Me.商品删除.UseColumnTextForButtonValue = True
        Me.商品删除.Width = 50
        '
        'Form2_商品中心
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Panel头)
        Me.Name = "Form2_商品中心"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品中心"
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1仓库 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1查找 As System.Windows.Forms.TextBox
    Friend WithEvents Button1查询 As System.Windows.Forms.Button
    Friend WithEvents Button1添加新产品 As System.Windows.Forms.Button
    Friend WithEvents Button1修改产品 As System.Windows.Forms.Button
    Friend WithEvents Button1批量导入产品 As System.Windows.Forms.Button
    Friend WithEvents Button1条形码打印 As System.Windows.Forms.Button
    Friend WithEvents Button1批量操作 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents 选择列 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 编号列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 编码列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 条码列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 名称列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 规格列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 单位列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 售价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 会员价列 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 库存 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 商品删除 As System.Windows.Forms.DataGridViewButtonColumn
End Class
