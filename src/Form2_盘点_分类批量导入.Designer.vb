<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_盘点_分类批量导入
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2_盘点_分类批量导入))
        Me.Panel头 = New System.Windows.Forms.Panel
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Label1头 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1确定导入 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton1只选择下架商品 = New System.Windows.Forms.RadioButton
        Me.RadioButton1只选择上架商品 = New System.Windows.Forms.RadioButton
        Me.RadioButton1所有商品状态 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton1本月未盘点商品 = New System.Windows.Forms.RadioButton
        Me.RadioButton1全部分类商品 = New System.Windows.Forms.RadioButton
        Me.RadioButton1左边选择分类 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TreeView1类别 = New System.Windows.Forms.TreeView
        Me.Panel头.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource118(), System.Drawing.Image)
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(-1, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(600, 58)
        Me.Panel头.TabIndex = 3
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource113(), System.Drawing.Image)
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(518, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 28
        Me.Button1关闭本窗口.Text = "  关闭"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(253, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "选择类型来批量导入"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource112(), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.Button1确定导入)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 361)
        Me.Panel1.TabIndex = 4
        '
        'Button1确定导入
        '
        Me.Button1确定导入.BackgroundImage = CType(Global.Assets.ImageResources.ImageResource120(), System.Drawing.Image)
        Me.Button1确定导入.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定导入.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定导入.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定导入.Image = CType(Global.Assets.ImageResources.ImageResource060(), System.Drawing.Image)
        Me.Button1确定导入.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定导入.Location = New System.Drawing.Point(348, 257)
        Me.Button1确定导入.Name = "Button1确定导入"
        Me.Button1确定导入.Size = New System.Drawing.Size(245, 56)
        Me.Button1确定导入.TabIndex = 3
        Me.Button1确定导入.Text = "完成选择，确定导入"
        Me.Button1确定导入.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.RadioButton1只选择下架商品)
        Me.GroupBox3.Controls.Add(Me.RadioButton1只选择上架商品)
        Me.GroupBox3.Controls.Add(Me.RadioButton1所有商品状态)
        Me.GroupBox3.Location = New System.Drawing.Point(348, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(245, 100)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "2、导入商品状态"
        '
        'RadioButton1只选择下架商品
        '
        Me.RadioButton1只选择下架商品.AutoSize = True
        Me.RadioButton1只选择下架商品.Location = New System.Drawing.Point(20, 68)
        Me.RadioButton1只选择下架商品.Name = "RadioButton1只选择下架商品"
        Me.RadioButton1只选择下架商品.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton1只选择下架商品.TabIndex = 2
        Me.RadioButton1只选择下架商品.Text = "只选择下架商品"
        Me.RadioButton1只选择下架商品.UseVisualStyleBackColor = True
        '
        'RadioButton1只选择上架商品
        '
        Me.RadioButton1只选择上架商品.AutoSize = True
        Me.RadioButton1只选择上架商品.Checked = True
        Me.RadioButton1只选择上架商品.Location = New System.Drawing.Point(20, 44)
        Me.RadioButton1只选择上架商品.Name = "RadioButton1只选择上架商品"
        Me.RadioButton1只选择上架商品.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton1只选择上架商品.TabIndex = 1
        Me.RadioButton1只选择上架商品.TabStop = True
        Me.RadioButton1只选择上架商品.Text = "只选择上架商品"
        Me.RadioButton1只选择上架商品.UseVisualStyleBackColor = True
        '
        'RadioButton1所有商品状态
        '
        Me.RadioButton1所有商品状态.AutoSize = True
        Me.RadioButton1所有商品状态.Location = New System.Drawing.Point(20, 20)
        Me.RadioButton1所有商品状态.Name = "RadioButton1所有商品状态"
        Me.RadioButton1所有商品状态.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1所有商品状态.TabIndex = 0
        Me.RadioButton1所有商品状态.Text = "所有商品状态"
        Me.RadioButton1所有商品状态.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RadioButton1本月未盘点商品)
        Me.GroupBox2.Controls.Add(Me.RadioButton1全部分类商品)
        Me.GroupBox2.Controls.Add(Me.RadioButton1左边选择分类)
        Me.GroupBox2.Location = New System.Drawing.Point(348, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 117)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "1、导入哪些分类商品"
        '
        'RadioButton1本月未盘点商品
        '
        Me.RadioButton1本月未盘点商品.AutoSize = True
        Me.RadioButton1本月未盘点商品.Location = New System.Drawing.Point(20, 79)
        Me.RadioButton1本月未盘点商品.Name = "RadioButton1本月未盘点商品"
        Me.RadioButton1本月未盘点商品.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton1本月未盘点商品.TabIndex = 2
        Me.RadioButton1本月未盘点商品.Text = "本月未盘点商品"
        Me.RadioButton1本月未盘点商品.UseVisualStyleBackColor = True
        '
        'RadioButton1全部分类商品
        '
        Me.RadioButton1全部分类商品.AutoSize = True
        Me.RadioButton1全部分类商品.Location = New System.Drawing.Point(20, 48)
        Me.RadioButton1全部分类商品.Name = "RadioButton1全部分类商品"
        Me.RadioButton1全部分类商品.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1全部分类商品.TabIndex = 1
        Me.RadioButton1全部分类商品.Text = "全部分类商品"
        Me.RadioButton1全部分类商品.UseVisualStyleBackColor = True
        '
        'RadioButton1左边选择分类
        '
        Me.RadioButton1左边选择分类.AutoSize = True
        Me.RadioButton1左边选择分类.Checked = True
        Me.RadioButton1左边选择分类.Location = New System.Drawing.Point(20, 20)
        Me.RadioButton1左边选择分类.Name = "RadioButton1左边选择分类"
        Me.RadioButton1左边选择分类.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1左边选择分类.TabIndex = 0
        Me.RadioButton1左边选择分类.TabStop = True
        Me.RadioButton1左边选择分类.Text = "左边选择分类"
        Me.RadioButton1左边选择分类.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TreeView1类别)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 352)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "商品分类树"
        '
        'TreeView1类别
        '
        Me.TreeView1类别.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1类别.Location = New System.Drawing.Point(3, 17)
        Me.TreeView1类别.Name = "TreeView1类别"
        Me.TreeView1类别.Size = New System.Drawing.Size(333, 332)
        Me.TreeView1类别.TabIndex = 13
        '
        'Form2_盘点_分类批量导入
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 417)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_盘点_分类批量导入"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "mirivo"
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1只选择下架商品 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1只选择上架商品 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1所有商品状态 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1本月未盘点商品 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1全部分类商品 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1左边选择分类 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1确定导入 As System.Windows.Forms.Button
    Friend WithEvents TreeView1类别 As System.Windows.Forms.TreeView
End Class
