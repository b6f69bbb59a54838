<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2_商品批量导入
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Components IsNot Nothing Then
                Components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private Components As System.ComponentModel.IContainer

    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Public 是否有数据导入成功 As Boolean = False
    Friend WithEvents SourceGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FirstRowIsHeaderCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StepOneLabel As System.Windows.Forms.Label
    Friend WithEvents LoadLastFileButton As System.Windows.Forms.Button
    Friend WithEvents HintLabel18 As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ExcelFilePathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OpenExcelFileButton As System.Windows.Forms.Button
    Friend WithEvents TableNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel11 As System.Windows.Forms.Label
    Friend WithEvents SecondGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TutorialLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel15 As System.Windows.Forms.Label
    Friend WithEvents HintLabel12 As System.Windows.Forms.Label
    Friend WithEvents HintLabel3 As System.Windows.Forms.Label
    Friend WithEvents HintLabel2 As System.Windows.Forms.Label
    Friend WithEvents HintLabel5 As System.Windows.Forms.Label
    Friend WithEvents HintLabel4 As System.Windows.Forms.Label
    Friend WithEvents HintLabel6 As System.Windows.Forms.Label
    Friend WithEvents ProductNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProductBarcodeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel8 As System.Windows.Forms.Label
    Friend WithEvents ProductCodeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel7 As System.Windows.Forms.Label
    Friend WithEvents ProductCategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel9 As System.Windows.Forms.Label
    Friend WithEvents SalePriceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SpecificationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel21 As System.Windows.Forms.Label
    Friend WithEvents HintLabel16 As System.Windows.Forms.Label
    Friend WithEvents StockUpperLimitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents UnitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel20 As System.Windows.Forms.Label
    Friend WithEvents HintLabel14 As System.Windows.Forms.Label
    Friend WithEvents StockLowerLimitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ColorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel19 As System.Windows.Forms.Label
    Friend WithEvents HintLabel13 As System.Windows.Forms.Label
    Friend WithEvents PresetPurchasePriceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel17 As System.Windows.Forms.Label
    Friend WithEvents SupplierComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel10 As System.Windows.Forms.Label
    Friend WithEvents MemberPriceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel27 As System.Windows.Forms.Label
    Friend WithEvents RemarkComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel26 As System.Windows.Forms.Label
    Friend WithEvents SpecialOfferCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PointsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ListedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ConfirmImportButton As System.Windows.Forms.Button
    Friend WithEvents PreviewGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SecondPanel As System.Windows.Forms.Panel
    Friend WithEvents HintLabel25 As System.Windows.Forms.Label
    Friend WithEvents HintLabel24 As System.Windows.Forms.Label
    Friend WithEvents ReloadButton As System.Windows.Forms.Button
    Friend WithEvents RadarPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PendingImportContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteSelectedRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusActionButton As System.Windows.Forms.Button
    Friend WithEvents StatusDetailLabel As System.Windows.Forms.Label
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusTitleLabel As System.Windows.Forms.Label
    Friend WithEvents ImportStatusLabel As System.Windows.Forms.Label
    Friend WithEvents ImportProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents SkipDuplicateBarcodeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CurrentBarcodeListBox As System.Windows.Forms.ListBox
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents HintLabel28 As System.Windows.Forms.Label
    Friend WithEvents UnitListBox As System.Windows.Forms.ListBox
    Friend WithEvents ColorListBox As System.Windows.Forms.ListBox
    Friend WithEvents WarehouseListBox As System.Windows.Forms.ListBox
    Private ImportDataSet As DataSet = Nothing
    Private IsBusy As Boolean = False
    Private 设置文件夹 As String = Application.StartupPath
    Private StopRequested As Boolean = False
End Class
