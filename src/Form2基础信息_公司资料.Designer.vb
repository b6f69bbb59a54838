<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2基础信息_公司资料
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
        Me.Button1确定保存 = New System.Windows.Forms.Button
        Me.PictureBox1公司商标 = New System.Windows.Forms.PictureBox
        Me.TextBox1LOGO = New System.Windows.Forms.TextBox
        Me.Button1选择logo = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox1备注 = New System.Windows.Forms.TextBox
        Me.TextBox1门面地址 = New System.Windows.Forms.TextBox
        Me.TextBox1工厂地址 = New System.Windows.Forms.TextBox
        Me.TextBox1公司QQ = New System.Windows.Forms.TextBox
        Me.TextBox1邮箱 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox1网址 = New System.Windows.Forms.TextBox
        Me.TextBox1手机 = New System.Windows.Forms.TextBox
        Me.TextBox1联系人 = New System.Windows.Forms.TextBox
        Me.TextBox1传真 = New System.Windows.Forms.TextBox
        Me.TextBox1电话 = New System.Windows.Forms.TextBox
        Me.TextBox1公司简称 = New System.Windows.Forms.TextBox
        Me.TextBox1公司名称 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1头 = New System.Windows.Forms.Panel
        Me.Label1头 = New System.Windows.Forms.Label
        Me.Button1关闭本窗口 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1公司商标, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1头.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = Global.Assets.ImageResources.ImageResource112()
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Button1确定保存)
        Me.Panel1.Controls.Add(Me.PictureBox1公司商标)
        Me.Panel1.Controls.Add(Me.TextBox1LOGO)
        Me.Panel1.Controls.Add(Me.Button1选择logo)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.TextBox1备注)
        Me.Panel1.Controls.Add(Me.TextBox1门面地址)
        Me.Panel1.Controls.Add(Me.TextBox1工厂地址)
        Me.Panel1.Controls.Add(Me.TextBox1公司QQ)
        Me.Panel1.Controls.Add(Me.TextBox1邮箱)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TextBox1网址)
        Me.Panel1.Controls.Add(Me.TextBox1手机)
        Me.Panel1.Controls.Add(Me.TextBox1联系人)
        Me.Panel1.Controls.Add(Me.TextBox1传真)
        Me.Panel1.Controls.Add(Me.TextBox1电话)
        Me.Panel1.Controls.Add(Me.TextBox1公司简称)
        Me.Panel1.Controls.Add(Me.TextBox1公司名称)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(654, 520)
        Me.Panel1.TabIndex = 0
        '
        'Button1确定保存
        '
        Me.Button1确定保存.BackgroundImage = Global.Assets.ImageResources.ImageResource117()
        Me.Button1确定保存.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1确定保存.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1确定保存.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1确定保存.Image = Global.Assets.ImageResources.ImageResource058()
        Me.Button1确定保存.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1确定保存.Location = New System.Drawing.Point(365, 462)
        Me.Button1确定保存.Name = "Button1确定保存"
        Me.Button1确定保存.Size = New System.Drawing.Size(175, 43)
        Me.Button1确定保存.TabIndex = 14
        Me.Button1确定保存.Text = "确认并保存"
        Me.Button1确定保存.UseVisualStyleBackColor = True
        '
        'PictureBox1公司商标
        '
        Me.PictureBox1公司商标.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1公司商标.ErrorImage = Global.Assets.ImageResources.ImageResource109()
        Me.PictureBox1公司商标.Location = New System.Drawing.Point(103, 407)
        Me.PictureBox1公司商标.Name = "PictureBox1公司商标"
        Me.PictureBox1公司商标.Size = New System.Drawing.Size(256, 98)
        Me.PictureBox1公司商标.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1公司商标.TabIndex = 28
        Me.PictureBox1公司商标.TabStop = False
        '
        'TextBox1LOGO
        '
        Me.TextBox1LOGO.Location = New System.Drawing.Point(103, 380)
        Me.TextBox1LOGO.Name = "TextBox1LOGO"
        Me.TextBox1LOGO.Size = New System.Drawing.Size(356, 21)
        Me.TextBox1LOGO.TabIndex = 27
        '
        'Button1选择logo
        '
        Me.Button1选择logo.Image = Global.Assets.ImageResources.ImageResource043()
        Me.Button1选择logo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1选择logo.Location = New System.Drawing.Point(465, 378)
        Me.Button1选择logo.Name = "Button1选择logo"
        Me.Button1选择logo.Size = New System.Drawing.Size(75, 23)
        Me.Button1选择logo.TabIndex = 13
        Me.Button1选择logo.Text = "浏览"
        Me.Button1选择logo.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(546, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "*"
        '
        'TextBox1备注
        '
        Me.TextBox1备注.Location = New System.Drawing.Point(103, 346)
        Me.TextBox1备注.Name = "TextBox1备注"
        Me.TextBox1备注.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1备注.TabIndex = 12
        '
        'TextBox1门面地址
        '
        Me.TextBox1门面地址.Location = New System.Drawing.Point(103, 316)
        Me.TextBox1门面地址.Name = "TextBox1门面地址"
        Me.TextBox1门面地址.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1门面地址.TabIndex = 11
        '
        'TextBox1工厂地址
        '
        Me.TextBox1工厂地址.Location = New System.Drawing.Point(103, 286)
        Me.TextBox1工厂地址.Name = "TextBox1工厂地址"
        Me.TextBox1工厂地址.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1工厂地址.TabIndex = 10
        '
        'TextBox1公司QQ
        '
        Me.TextBox1公司QQ.Location = New System.Drawing.Point(103, 256)
        Me.TextBox1公司QQ.Name = "TextBox1公司QQ"
        Me.TextBox1公司QQ.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1公司QQ.TabIndex = 9
        '
        'TextBox1邮箱
        '
        Me.TextBox1邮箱.Location = New System.Drawing.Point(103, 226)
        Me.TextBox1邮箱.Name = "TextBox1邮箱"
        Me.TextBox1邮箱.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1邮箱.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(47, 261)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "公司QQ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(59, 235)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "邮箱:"
        '
        'TextBox1网址
        '
        Me.TextBox1网址.Location = New System.Drawing.Point(103, 198)
        Me.TextBox1网址.Name = "TextBox1网址"
        Me.TextBox1网址.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1网址.TabIndex = 7
        '
        'TextBox1手机
        '
        Me.TextBox1手机.Location = New System.Drawing.Point(103, 168)
        Me.TextBox1手机.Name = "TextBox1手机"
        Me.TextBox1手机.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1手机.TabIndex = 6
        '
        'TextBox1联系人
        '
        Me.TextBox1联系人.Location = New System.Drawing.Point(103, 138)
        Me.TextBox1联系人.Name = "TextBox1联系人"
        Me.TextBox1联系人.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1联系人.TabIndex = 5
        '
        'TextBox1传真
        '
        Me.TextBox1传真.Location = New System.Drawing.Point(103, 108)
        Me.TextBox1传真.Name = "TextBox1传真"
        Me.TextBox1传真.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1传真.TabIndex = 4
        '
        'TextBox1电话
        '
        Me.TextBox1电话.Location = New System.Drawing.Point(103, 78)
        Me.TextBox1电话.Name = "TextBox1电话"
        Me.TextBox1电话.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1电话.TabIndex = 3
        '
        'TextBox1公司简称
        '
        Me.TextBox1公司简称.Location = New System.Drawing.Point(103, 48)
        Me.TextBox1公司简称.Name = "TextBox1公司简称"
        Me.TextBox1公司简称.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1公司简称.TabIndex = 2
        '
        'TextBox1公司名称
        '
        Me.TextBox1公司名称.Location = New System.Drawing.Point(103, 18)
        Me.TextBox1公司名称.Name = "TextBox1公司名称"
        Me.TextBox1公司名称.Size = New System.Drawing.Size(437, 21)
        Me.TextBox1公司名称.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(48, 380)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 17)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "LOGO:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(59, 349)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 17)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "备注:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 318)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 17)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "门面地址"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(35, 287)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 17)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "工厂地址"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "网址:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(59, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "手机:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(47, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "联系人"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(59, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "传真:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(59, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "电话:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "公司简称"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "公司名称"
        '
        'Panel1头
        '
        Me.Panel1头.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1头.BackgroundImage = Global.Assets.ImageResources.ImageResource118()
        Me.Panel1头.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1头.Controls.Add(Me.Label1头)
        Me.Panel1头.Controls.Add(Me.Button1关闭本窗口)
        Me.Panel1头.Location = New System.Drawing.Point(0, 0)
        Me.Panel1头.Name = "Panel1头"
        Me.Panel1头.Size = New System.Drawing.Size(654, 68)
        Me.Panel1头.TabIndex = 4
        '
        'Label1头
        '
        Me.Label1头.AutoSize = True
        Me.Label1头.BackColor = System.Drawing.Color.Transparent
        Me.Label1头.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1头.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1头.Location = New System.Drawing.Point(12, 9)
        Me.Label1头.Name = "Label1头"
        Me.Label1头.Size = New System.Drawing.Size(133, 29)
        Me.Label1头.TabIndex = 26
        Me.Label1头.Text = "公司资料"
        '
        'Button1关闭本窗口
        '
        Me.Button1关闭本窗口.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1关闭本窗口.BackgroundImage = Global.Assets.ImageResources.ImageResource113()
        Me.Button1关闭本窗口.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1关闭本窗口.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1关闭本窗口.Location = New System.Drawing.Point(572, 3)
        Me.Button1关闭本窗口.Name = "Button1关闭本窗口"
        Me.Button1关闭本窗口.Size = New System.Drawing.Size(75, 23)
        Me.Button1关闭本窗口.TabIndex = 25
        Me.Button1关闭本窗口.Text = "关闭本窗口"
        Me.Button1关闭本窗口.UseVisualStyleBackColor = True
        '
        'Form2基础信息_公司资料
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(650, 576)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel1头)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2基础信息_公司资料"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "基础信息-公司资料"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1公司商标, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1头.ResumeLayout(False)
        Me.Panel1头.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1网址 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1手机 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1联系人 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1传真 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1电话 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1公司简称 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1公司名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1备注 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1门面地址 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1工厂地址 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1公司QQ As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1邮箱 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1LOGO As System.Windows.Forms.TextBox
    Friend WithEvents Button1选择logo As System.Windows.Forms.Button
    Friend WithEvents Button1确定保存 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1公司商标 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1头 As System.Windows.Forms.Panel
    Friend WithEvents Label1头 As System.Windows.Forms.Label
    Friend WithEvents Button1关闭本窗口 As System.Windows.Forms.Button
End Class
