' Sets the navigation highlight and opens the base-data maintenance dialogs from menu items. The
' two highlight overloads first clear the background image from all ten navigation buttons, then
' stretch one resource image over the button passed in. Each menu handler looks up a permission
' name in ErrorLogger.权限控制. If the name is absent, the handler shows the refusal message and
' stops. Otherwise it runs a new dialog modally and disposes it once it closes. The supplier
' handler also calls 读取供应商 after its dialog closes.
Imports Assets
Imports AppGlobals
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets methods of this partial class bind to these controls' events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents 关于系统ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 输入注册码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 好用快递单打印软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1正版标识 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripStatusLabel1官网 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1联系我们 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1程序注册 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents WebBrowser1webtj As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripStatusLabel1硬盘号 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label版本 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1TJ As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripStatusLabel1使用教程 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents 恒源发货单打印软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 简用仓库管理软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 安卓电脑条码扫描器ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The order matters: every button is cleared first and the chosen one is set last. Reversed,
    ''' the reset would also wipe the chosen button whenever it is one of the ten. Any exception,
    ''' including one from the image resource call, is logged instead of raised.
    ''' </summary>
    Public Sub 改变导航菜单背景(ByVal 当前 As ToolStripButton)
        Try
            ToolStripButton1前台销售.BackgroundImage = Nothing
            ToolStripButton1采购进货.BackgroundImage = Nothing
            ToolStripButton1商品中心.BackgroundImage = Nothing

            ToolStripButton1VIP会员.BackgroundImage = Nothing
            ToolStripButton1日销售统计.BackgroundImage = Nothing
            ToolStripButton1员工中心.BackgroundImage = Nothing
            ToolStripButton1程序设置.BackgroundImage = Nothing
            ToolStripSplitButton1其它事务.BackgroundImage = Nothing
            ToolStripSplitButton1基础信息.BackgroundImage = Nothing
            ToolStripSplitButton1关于软件.BackgroundImage = Nothing


            当前.BackgroundImage = ImageResources.ImageResource114()
            当前.BackgroundImageLayout = ImageLayout.Stretch
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same reset-then-highlight steps as the ToolStripButton overload. This overload exists
    ''' because drop-down and split buttons are not ToolStripButton, so they could not be passed to
    ''' that one.
    ''' </summary>
    Public Sub 改变导航菜单背景(ByVal 当前 As ToolStripDropDownButton)
        Try
            ToolStripButton1前台销售.BackgroundImage = Nothing
            ToolStripButton1采购进货.BackgroundImage = Nothing
            ToolStripButton1商品中心.BackgroundImage = Nothing

            ToolStripButton1VIP会员.BackgroundImage = Nothing
            ToolStripButton1日销售统计.BackgroundImage = Nothing
            ToolStripButton1员工中心.BackgroundImage = Nothing
            ToolStripButton1程序设置.BackgroundImage = Nothing
            ToolStripSplitButton1其它事务.BackgroundImage = Nothing
            ToolStripSplitButton1基础信息.BackgroundImage = Nothing
            ToolStripSplitButton1关于软件.BackgroundImage = Nothing


            当前.BackgroundImage = ImageResources.ImageResource114()
            当前.BackgroundImageLayout = ImageLayout.Stretch
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    Private Sub OpenCategoryManagement(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品类别管理ToolStripMenuItem.Click
        Try
            ' If the name is missing, the message box shows and Exit Sub leaves before any dialog
            ' is created. The empty Catch below drops any exception without logging it, unlike the
            ' highlight methods.
            If Not ErrorLogger.权限控制.Contains("商品类别管理") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_类别管理
            ' ShowDialog blocks until the user closes the dialog. A modally shown form is not
            ' disposed on close, so Dispose is called explicitly to release its window handle and
            ' controls.
            dg.ShowDialog()
            dg.Dispose()
        Catch
        End Try
    End Sub

    Private Sub OpenColorManagement(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品颜色管理ToolStripMenuItem.Click
        Try
            ' Same check-then-modal pattern as the category handler, with its own permission name.
            If Not ErrorLogger.权限控制.Contains("商品颜色管理") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_颜色管理
            dg.ShowDialog()
            dg.Dispose()
        Catch
        End Try
    End Sub

    Private Sub OpenUnitManagement(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品单位管理ToolStripMenuItem.Click
        Try
            ' Gated by the 商品单位管理 permission, and the dialog it creates is Form2基础信息_仓库管理.
            If Not ErrorLogger.权限控制.Contains("商品单位管理") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_仓库管理
            dg.ShowDialog()
            dg.Dispose()
        Catch
        End Try
    End Sub

    Private Sub OpenVipCategoryManagement(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VIP会员分组ToolStripMenuItem.Click
        Try
            If Not ErrorLogger.权限控制.Contains("VIP会员分组") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_VIP类别管理
            dg.ShowDialog()
            dg.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the purchase page's supplier button, so both triggers go
    ''' through one permission check.
    ''' </summary>
    Private Sub OpenSupplierManagement(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 供应商管理ToolStripMenuItem.Click, Button1采购进货_管理供应商.Click
        Try
            If Not ErrorLogger.权限控制.Contains("供应商管理") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_供应商管理
            ' Copies this form's WindowState, so the dialog opens maximized when the main window
            ' is maximized.
            dg.WindowState = WindowState
            dg.ShowDialog()
            dg.Dispose()
            读取供应商()
        Catch
        End Try
    End Sub

    Private Sub OpenCompanyInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 公司资料ToolStripMenuItem.Click
        Try
            If Not ErrorLogger.权限控制.Contains("公司资料") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_公司资料
            dg.ShowDialog()
            dg.Dispose()
        Catch
        End Try
    End Sub

    Private Sub OpenWarehouse(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 多仓库管理ToolStripMenuItem.Click
        Try
            ' Like the other handlers, it creates a fresh dialog on every click, so no dialog
            ' state carries over between openings.
            If Not ErrorLogger.权限控制.Contains("多仓库管理") Then MsgBox(ErrorLogger.无权限提示) : Exit Sub
            Dim dg As New Form2基础信息_仓库
            dg.ShowDialog()
            dg.Dispose()
        Catch
        End Try
    End Sub

End Class
