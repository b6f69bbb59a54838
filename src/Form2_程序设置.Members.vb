' Partial settings form whose fields hold the controls for sales options, VIP upgrade and startup
' checks, and a role grid with a role-name box and one permission checkbox per program area. Three
' private fields track the add-role panel and whether a role is being edited, along with that
' role's ID. The constructor builds the controls through InitializeComponent, and Dispose releases
' the designer's component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2_程序设置
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses bind to them, and assigning a new control to
    ''' a field moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents RadioButtonVIP根据消费积分自动升级 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_常规设置_确定保存 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox销售设置_允许负库存销售 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox销售设置_小数位数 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage1员工角色及权限 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox角色列表 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1角色列表 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1角色列表_角色名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Button columns report clicks through the grid's cell events, not through their own Click
    ''' handlers.
    ''' </summary>
    Friend WithEvents Column1角色列表_查看权限 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1角色列表_修改 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1角色列表_删除 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1角色列表_角色ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox添加角色 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox隐藏添加角色 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1角色名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button1角色权限保存 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each checkbox stands for one permission area, from front-desk sales through program
    ''' settings.
    ''' </summary>
    Friend WithEvents CheckBox1_权限_前台销售 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_日销售明细 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_采购进库 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_商品中心 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_销售统计分析 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_进货统计分析 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_调整库存 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_库存调拨 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_库存盘点 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_公司资料 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_供应商管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_商品类别管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_商品颜色管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_商品单位管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_VIP会员分组 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_多仓库管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_VIP会员管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_员工中心 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_权限_程序设置 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox不自动检测最新版本 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1使用自带SQL数据库 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Public, so a caller can set it before showing the form.
    ''' </summary>
    Public 跳转选项 As String = ""

    Dim _isAddRolePanelHidden As Boolean = False

    ''' <summary>
    ''' Starts False, paired with the zero in _editingRoleId below.
    ''' </summary>
    Dim _isEditingRole As Boolean = False

    Dim _editingRoleId As Integer = 0

    ''' <summary>
    ''' Every WithEvents field stays Nothing until InitializeComponent assigns it, so nothing may
    ''' touch the controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' The container is released only on an explicit Dispose call, and only if it was
            ' created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
