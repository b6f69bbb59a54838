<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_VIP会员管理_add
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel头 = New System.Windows.Forms.Panel
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Label1头 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButton1女 = New System.Windows.Forms.RadioButton
        Me.RadioButton1男 = New System.Windows.Forms.RadioButton
        Me.Button1VIP分组管理 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button1确定保存并新建 = New System.Windows.Forms.Button
        Me.Button1确定保存 = New System.Windows.Forms.Button
        Me.TextBox1vip备注 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox1VIP积分 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox1VIP消费金额 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.DateTimePicker1VIP最近消费日期 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.DateTimePicker1VIP办卡日期 = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox1VIPQQ = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox1VIP电话 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox1VIP身份证号 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox1VIP类别 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox1VIP手机 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox1VIP姓名 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1VIP条码 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1VIP卡号 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox1已删除 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.Panel头.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel头)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(742, 528)
        Me.Panel1.TabIndex = 0
        '
        'Panel头
        '
        Me.Panel头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel头.Controls.Add(Me.Label1头)
        Me.Panel头.Location = New System.Drawing.Point(0, 0)
        Me.Panel头.Name = "Panel头"
        Me.Panel头.Size = New System.Drawing.Size(742, 58)
        Me.Panel头.TabIndex = 1
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(664, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 0
        Me.Button1关闭本窗口.Text = "关闭"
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
        Me.Label1头.Size = New System.Drawing.Size(181, 29)
        Me.Label1头.TabIndex = 27
        Me.Label1头.Text = "VIP会员管理-新增"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = Global.Assets.ImageResources.ImageResource112()
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.CheckBox1已删除)
        Me.Panel2.Controls.Add(Me.RadioButton1女)
        Me.Panel2.Controls.Add(Me.RadioButton1男)
        Me.Panel2.Controls.Add(Me.Button1VIP分组管理)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Button1确定保存并新建)
        Me.Panel2.Controls.Add(Me.Button1确定保存)
        Me.Panel2.Controls.Add(Me.TextBox1vip备注)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.TextBox1VIP积分)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.TextBox1VIP消费金额)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.DateTimePicker1VIP最近消费日期)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.DateTimePicker1VIP办卡日期)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.TextBox1VIPQQ)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TextBox1VIP电话)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TextBox1VIP身份证号)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ComboBox1VIP类别)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBox1VIP手机)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBox1VIP姓名)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBox1VIP条码)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBox1VIP卡号)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(0, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(742, 467)
        Me.Panel2.TabIndex = 0
        '
        'RadioButton1女
        '
        Me.RadioButton1女.AutoSize = True
        Me.RadioButton1女.Location = New System.Drawing.Point(315, 44)
        Me.RadioButton1女.Name = "RadioButton1女"
        Me.RadioButton1女.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1女.TabIndex = 30
        Me.RadioButton1女.Text = "女"
        Me.RadioButton1女.UseVisualStyleBackColor = True
        '
        'RadioButton1男
        '
        Me.RadioButton1男.AutoSize = True
        Me.RadioButton1男.Checked = True
        Me.RadioButton1男.Location = New System.Drawing.Point(274, 44)
        Me.RadioButton1男.Name = "RadioButton1男"
        Me.RadioButton1男.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1男.TabIndex = 29
        Me.RadioButton1男.TabStop = True
        Me.RadioButton1男.Text = "男"
        Me.RadioButton1男.UseVisualStyleBackColor = True
        '
        'Button1VIP分组管理
        '
        Me.Button1VIP分组管理.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1VIP分组管理.Image = Global.Assets.ImageResources.ImageResource102()
        Me.Button1VIP分组管理.Location = New System.Drawing.Point(685, 81)
        Me.Button1VIP分组管理.Name = "Button1VIP分组管理"
        Me.Button1VIP分组管理.Size = New System.Drawing.Size(36, 23)
        Me.Button1VIP分组管理.TabIndex = 28
        Me.Button1VIP分组管理.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(356, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 20)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "*"
        '
        'Button1确定保存并新建
        '
        Me.Button1确定保存并新建.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1确定保存并新建.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定保存并新建.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定保存并新建.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定保存并新建.Image = Global.Assets.ImageResources.ImageResource077()
        Me.Button1确定保存并新建.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定保存并新建.Location = New System.Drawing.Point(212, 409)
        Me.Button1确定保存并新建.Name = "Button1确定保存并新建"
        Me.Button1确定保存并新建.Size = New System.Drawing.Size(156, 43)
        Me.Button1确定保存并新建.TabIndex = 13
        Me.Button1确定保存并新建.Text = "确定保存并新建"
        Me.Button1确定保存并新建.UseVisualStyleBackColor = True
        '
        'Button1确定保存
        '
        Me.Button1确定保存.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1确定保存.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定保存.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定保存.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定保存.Image = Global.Assets.ImageResources.ImageResource058()
        Me.Button1确定保存.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定保存.Location = New System.Drawing.Point(374, 409)
        Me.Button1确定保存.Name = "Button1确定保存"
        Me.Button1确定保存.Size = New System.Drawing.Size(156, 43)
        Me.Button1确定保存.TabIndex = 13
        Me.Button1确定保存.Text = "确定保存"
        Me.Button1确定保存.UseVisualStyleBackColor = True
        '
        'TextBox1vip备注
        '
        Me.TextBox1vip备注.Location = New System.Drawing.Point(82, 289)
        Me.TextBox1vip备注.MaxLength = 255
        Me.TextBox1vip备注.Multiline = True
        Me.TextBox1vip备注.Name = "TextBox1vip备注"
        Me.TextBox1vip备注.Size = New System.Drawing.Size(639, 84)
        Me.TextBox1vip备注.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 292)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "备注提示"
        '
        'TextBox1VIP积分
        '
        Me.TextBox1VIP积分.Location = New System.Drawing.Point(453, 246)
        Me.TextBox1VIP积分.Name = "TextBox1VIP积分"
        Me.TextBox1VIP积分.ReadOnly = True
        Me.TextBox1VIP积分.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP积分.TabIndex = 11
        Me.TextBox1VIP积分.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(394, 251)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "VIP积分"
        '
        'TextBox1VIP消费金额
        '
        Me.TextBox1VIP消费金额.Location = New System.Drawing.Point(82, 247)
        Me.TextBox1VIP消费金额.Name = "TextBox1VIP消费金额"
        Me.TextBox1VIP消费金额.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP消费金额.TabIndex = 10
        Me.TextBox1VIP消费金额.Text = "0.00"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(23, 251)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "消费金额"
        '
        'DateTimePicker1VIP最近消费日期
        '
        Me.DateTimePicker1VIP最近消费日期.Location = New System.Drawing.Point(453, 205)
        Me.DateTimePicker1VIP最近消费日期.Name = "DateTimePicker1VIP最近消费日期"
        Me.DateTimePicker1VIP最近消费日期.Size = New System.Drawing.Size(268, 21)
        Me.DateTimePicker1VIP最近消费日期.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(364, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 12)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "最近消费日期"
        '
        'DateTimePicker1VIP办卡日期
        '
        Me.DateTimePicker1VIP办卡日期.Location = New System.Drawing.Point(82, 206)
        Me.DateTimePicker1VIP办卡日期.Name = "DateTimePicker1VIP办卡日期"
        Me.DateTimePicker1VIP办卡日期.Size = New System.Drawing.Size(268, 21)
        Me.DateTimePicker1VIP办卡日期.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "办卡日期"
        '
        'TextBox1VIPQQ
        '
        Me.TextBox1VIPQQ.Location = New System.Drawing.Point(453, 164)
        Me.TextBox1VIPQQ.MaxLength = 25
        Me.TextBox1VIPQQ.Name = "TextBox1VIPQQ"
        Me.TextBox1VIPQQ.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIPQQ.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(406, 169)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "VIP QQ"
        '
        'TextBox1VIP电话
        '
        Me.TextBox1VIP电话.Location = New System.Drawing.Point(453, 123)
        Me.TextBox1VIP电话.MaxLength = 25
        Me.TextBox1VIP电话.Name = "TextBox1VIP电话"
        Me.TextBox1VIP电话.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP电话.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(394, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "VIP电话"
        '
        'TextBox1VIP身份证号
        '
        Me.TextBox1VIP身份证号.Location = New System.Drawing.Point(82, 165)
        Me.TextBox1VIP身份证号.MaxLength = 111
        Me.TextBox1VIP身份证号.Name = "TextBox1VIP身份证号"
        Me.TextBox1VIP身份证号.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP身份证号.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "身份证号"
        '
        'ComboBox1VIP类别
        '
        Me.ComboBox1VIP类别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1VIP类别.FormattingEnabled = True
        Me.ComboBox1VIP类别.Location = New System.Drawing.Point(453, 83)
        Me.ComboBox1VIP类别.Name = "ComboBox1VIP类别"
        Me.ComboBox1VIP类别.Size = New System.Drawing.Size(226, 20)
        Me.ComboBox1VIP类别.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(394, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "VIP类别"
        '
        'TextBox1VIP手机
        '
        Me.TextBox1VIP手机.Location = New System.Drawing.Point(82, 124)
        Me.TextBox1VIP手机.MaxLength = 25
        Me.TextBox1VIP手机.Name = "TextBox1VIP手机"
        Me.TextBox1VIP手机.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP手机.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "VIP手机"
        '
        'TextBox1VIP姓名
        '
        Me.TextBox1VIP姓名.Location = New System.Drawing.Point(82, 83)
        Me.TextBox1VIP姓名.MaxLength = 25
        Me.TextBox1VIP姓名.Name = "TextBox1VIP姓名"
        Me.TextBox1VIP姓名.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP姓名.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "VIP姓名"
        '
        'TextBox1VIP条码
        '
        Me.TextBox1VIP条码.Location = New System.Drawing.Point(453, 42)
        Me.TextBox1VIP条码.Name = "TextBox1VIP条码"
        Me.TextBox1VIP条码.Size = New System.Drawing.Size(268, 21)
        Me.TextBox1VIP条码.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(394, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "VIP条码"
        '
        'TextBox1VIP卡号
        '
        Me.TextBox1VIP卡号.Location = New System.Drawing.Point(82, 42)
        Me.TextBox1VIP卡号.Name = "TextBox1VIP卡号"
        Me.TextBox1VIP卡号.ReadOnly = True
        Me.TextBox1VIP卡号.Size = New System.Drawing.Size(186, 21)
        Me.TextBox1VIP卡号.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VIP卡号"
        '
        'CheckBox1已删除
        '
        Me.CheckBox1已删除.AutoSize = True
        Me.CheckBox1已删除.Location = New System.Drawing.Point(82, 389)
        Me.CheckBox1已删除.Name = "CheckBox1已删除"
        Me.CheckBox1已删除.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox1已删除.TabIndex = 31
        Me.CheckBox1已删除.Text = "删除？"
        Me.CheckBox1已删除.UseVisualStyleBackColor = True
        Me.CheckBox1已删除.Visible = False
        '
        'Form2_VIP会员管理_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 528)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2_VIP会员管理_add"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VIP会员管理_add"
        Me.Panel1.ResumeLayout(False)
        Me.Panel头.ResumeLayout(False)
        Me.Panel头.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel头 As System.Windows.Forms.Panel
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP条码 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP卡号 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1VIPQQ As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP电话 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP身份证号 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1VIP类别 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP手机 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP姓名 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1vip备注 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP积分 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1VIP消费金额 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1VIP最近消费日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1VIP办卡日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1确定保存 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button1确定保存并新建 As System.Windows.Forms.Button
    Friend WithEvents Button1VIP分组管理 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1女 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1男 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1已删除 As System.Windows.Forms.CheckBox
End Class
