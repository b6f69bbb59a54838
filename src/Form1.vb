<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so handler methods can bind to it with a Handles clause.
    ''' Visual Basic wraps such a field in a property. Assigning a new instance to it detaches the
    ''' handlers from the old control and attaches them to the new one. Setting it to Nothing leaves
    ''' the control without those handlers.
    ''' </summary>
    Friend WithEvents _statusStrip As StatusStrip
    ''' <summary>
    ''' A ToolStrip lays its items out in the order of its Items collection. Items that no longer
    ''' fit move to the overflow drop-down by default, so on a narrow window some section buttons
    ''' can be reached only through the overflow arrow.
    ''' </summary>
    Friend WithEvents _menuToolStrip As ToolStrip
    ''' <summary>
    ''' A ToolStripButton raises Click on the UI thread. It toggles its Checked state only when
    ''' CheckOnClick is set, so any pressed look that marks the current section has to be set from
    ''' code.
    ''' </summary>
    Friend WithEvents _frontSalesButton As ToolStripButton
    Friend WithEvents _productCenterButton As ToolStripButton
    Friend WithEvents _vipMemberButton As ToolStripButton
    Friend WithEvents _dailySalesStatsButton As ToolStripButton
    ''' <summary>
    ''' A ToolStripDropDownButton opens the list in its DropDownItems when pressed. Each menu item
    ''' in that list raises its own Click, and the drop-down button's Click does not report which
    ''' item was chosen.
    ''' </summary>
    Friend WithEvents _otherAffairsDropDown As ToolStripDropDownButton
    Friend WithEvents _basicInfoDropDown As ToolStripDropDownButton
    ''' <summary>
    ''' A disabled ToolStripMenuItem raises no Click at all, so turning Enabled off blocks the
    ''' action behind it without any check inside the handler.
    ''' </summary>
    Friend WithEvents _productCategoryMenuItem As ToolStripMenuItem
    Friend WithEvents _productColorMenuItem As ToolStripMenuItem
    Friend WithEvents _productUnitMenuItem As ToolStripMenuItem
    Friend WithEvents _vipGroupMenuItem As ToolStripMenuItem
    Friend WithEvents _aboutSoftwareDropDown As ToolStripDropDownButton
    Friend WithEvents _supplierMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' When several children of one container are docked, their order in the container's Controls
    ''' collection decides which child claims its edge first. Reordering or re-adding children can
    ''' therefore change the layout without any size being edited.
    ''' </summary>
    Friend WithEvents _mainFramePanel As Panel
    Friend WithEvents _separator1 As ToolStripSeparator
    Friend WithEvents _separator2 As ToolStripSeparator
    Friend WithEvents _companyInfoMenuItem As ToolStripMenuItem
    Friend WithEvents _staffCenterButton As ToolStripButton
    Friend WithEvents _programSettingsButton As ToolStripButton
    Friend WithEvents _multiWarehouseMenuItem As ToolStripMenuItem

    Friend WithEvents _mainFramePanel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Setting Visible on a TabPage does not remove its tab from the strip. A page disappears from
    ''' a TabControl only when it is removed from TabPages, and it reappears at whatever index it is
    ''' inserted back at.
    ''' </summary>
    Friend WithEvents _mainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _frontSalesTab As System.Windows.Forms.TabPage
    Friend WithEvents _dailySalesTab As System.Windows.Forms.TabPage
    Friend WithEvents _purchaseTab As System.Windows.Forms.TabPage
    Friend WithEvents _purchaseFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _purchaseOrderLabel As System.Windows.Forms.Label
    Friend WithEvents _addProductPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' While AllowUserToAddRows is on, Rows.Count includes the blank new row at the end, and that
    ''' row's cells hold Nothing. Loops that sum quantities or amounts over Rows must skip the row
    ''' whose IsNewRow is True, or conversions of its cells fail.
    ''' </summary>
    Friend WithEvents _purchaseDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _supplierLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing while no entry is chosen. With
    ''' the DropDown style, Text can also hold typed text that matches no item, so Text and
    ''' SelectedItem can disagree.
    ''' </summary>
    Friend WithEvents _supplierComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _manageSupplierButton As System.Windows.Forms.Button
    Friend WithEvents _warehouseLabel As System.Windows.Forms.Label
    Friend WithEvents _receivingWarehouseComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A DateTimePicker's Value carries a time of day along with the date. Code that compares it
    ''' with stored timestamps has to choose between Value and Value.Date, or entries from earlier
    ''' the same day can fall outside the range.
    ''' </summary>
    Friend WithEvents _orderDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _orderDateLabel As System.Windows.Forms.Label
    Friend WithEvents _orderNoLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox's Text is never Nothing. An untouched box returns an empty string, so an emptiness
    ''' test needs only a length or String.IsNullOrWhiteSpace check.
    ''' </summary>
    Friend WithEvents _orderNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _remarkLabel As System.Windows.Forms.Label
    Friend WithEvents _remarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _saveOrderButton As System.Windows.Forms.Button
    Friend WithEvents _approveOrderButton As System.Windows.Forms.Button
    Friend WithEvents _deleteOrderButton As System.Windows.Forms.Button
    Friend WithEvents _newOrderButton As System.Windows.Forms.Button
    Friend WithEvents _historyOrderButton As System.Windows.Forms.Button
    Friend WithEvents _barcodePrintButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A PictureBox cannot take keyboard focus and is skipped by the Tab key. An action bound to
    ''' its Click is reachable only with the mouse, unless a key handler elsewhere also calls it.
    ''' </summary>
    Friend WithEvents _hideInputPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _addProductFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _productInputGroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Enter in a single-line TextBox inserts nothing. If the form has an AcceptButton, that button
    ''' takes the Enter key before this box's KeyDown handler ever sees it.
    ''' </summary>
    Friend WithEvents _productCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _productCodeLabel As System.Windows.Forms.Label
    Friend WithEvents _findProductPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _undoButton As System.Windows.Forms.Button
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _productNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _productNameLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Reloading a ComboBox, whether by clearing Items or by assigning a new DataSource, resets its
    ''' selection. A unit chosen before a reload therefore has to be selected again afterwards.
    ''' </summary>
    Friend WithEvents _unitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _unitLabel As System.Windows.Forms.Label
    Friend WithEvents _unitManageButton As System.Windows.Forms.Button
    Friend WithEvents _specLabel As System.Windows.Forms.Label
    Friend WithEvents _modelLabel As System.Windows.Forms.Label
    Friend WithEvents _specTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _categoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _categoryManageButton As System.Windows.Forms.Button
    Friend WithEvents _categoryLabel As System.Windows.Forms.Label
    Friend WithEvents _colorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _colorManageButton As System.Windows.Forms.Button
    Friend WithEvents _colorLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The box holds plain text, so a price has to be parsed. Decimal.Parse and TryParse use the
    ''' current culture by default, which means the same typed text can parse differently, or fail,
    ''' on a machine with other regional settings.
    ''' </summary>
    Friend WithEvents _purchasePriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _salePriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _salePriceLabel As System.Windows.Forms.Label
    Friend WithEvents _memberPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _memberPriceLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox does not restrict input to digits. Blank, non-numeric, zero or negative quantities
    ''' all reach the code unchanged, and any limit on them has to be checked after parsing.
    ''' </summary>
    Friend WithEvents _purchaseQtyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _purchaseQtyLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button's Click is raised by a mouse press, by Space or Enter while it has focus, and by
    ''' PerformClick. The handler behind it can therefore run without the mouse.
    ''' </summary>
    Friend WithEvents _addProductButton As System.Windows.Forms.Button
    Friend WithEvents _operationHintLabel As System.Windows.Forms.Label
    Friend WithEvents _dgvFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _totalFramePanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Label stores only the text it shows. The figure displayed here is not kept as a number on
    ''' the label, so reading it back means parsing formatted text.
    ''' </summary>
    Friend WithEvents _totalQtyLabel As System.Windows.Forms.Label
    Friend WithEvents _totalAmountLabel As System.Windows.Forms.Label
    Friend WithEvents _totalPurchaseLabel As System.Windows.Forms.Label
    Friend WithEvents _totalLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A DataGridViewTextBoxColumn cell's Value is typed as Object. It is Nothing in a row that has
    ''' not been filled and can be DBNull when the grid is bound to a data table, so conversions
    ''' must allow for both.
    ''' </summary>
    Friend WithEvents _barcodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _productNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _specColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _colorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _unitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salePriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _quantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _purchasePriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _purchaseTotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _amountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Code can reach this column through Cells(index) or through Cells(columnName). Inserting or
    ''' moving a column shifts the indices of the columns after it, while a lookup by the column's
    ''' Name still finds the same column.
    ''' </summary>
    Friend WithEvents _productIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewButtonColumn raises no click event of its own. A press on one of its buttons
    ''' arrives through the grid's CellClick or CellContentClick with this column's index. Handlers
    ''' must therefore check the column and ignore a row index of -1, which comes from the header
    ''' row.
    ''' </summary>
    Friend WithEvents _deleteColumn As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents _frontSalesPanel As System.Windows.Forms.Panel
    Friend WithEvents _frontSalesTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _salesRemarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _salesOrderNoLabel As System.Windows.Forms.Label
    Friend WithEvents _salesOrderNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _salesDateLabel As System.Windows.Forms.Label
    Friend WithEvents _salesDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _salesWarehouseLabel As System.Windows.Forms.Label
    Friend WithEvents _shipWarehouseComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _memberLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripStatusLabel is a ToolStripItem, not a Control. It has no handle and no
    ''' InvokeRequired of its own, so updates from a worker thread have to be marshalled through the
    ''' owning StatusStrip or the form.
    ''' </summary>
    Friend WithEvents _databaseStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _loginStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _vipMemberLabel As System.Windows.Forms.Label
    Friend WithEvents _vipMemberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _vipMemberMoreButton As System.Windows.Forms.Button
    Friend WithEvents _homeTab As System.Windows.Forms.TabPage
    Friend WithEvents _salesDgvPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Right-clicking a DataGridView row does not make it the current or selected row by default. A
    ''' context-menu action that reads CurrentRow or SelectedRows acts on whatever row was chosen
    ''' before the right-click.
    ''' </summary>
    Friend WithEvents _salesDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _checkoutPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Text keeps any leading or trailing spaces exactly as they were typed or scanned. The control
    ''' itself trims nothing.
    ''' </summary>
    Friend WithEvents _scanBarcodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _startCheckoutButton As System.Windows.Forms.Button
    Friend WithEvents _previewProductButton As System.Windows.Forms.Button
    Friend WithEvents _amountFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _quantityPanel As System.Windows.Forms.Panel
    Friend WithEvents _amountPanel As System.Windows.Forms.Panel
    Friend WithEvents _salesTotalAmountLabel As System.Windows.Forms.Label
    Friend WithEvents _salesTotalQtyLabel As System.Windows.Forms.Label
    Friend WithEvents _originalPriceLabel As System.Windows.Forms.Label
    Friend WithEvents _dateTimeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. Its
    ''' handler may update controls directly. A tick is delayed while any other handler on that
    ''' thread is still running, and it does not fire while a modal dialog blocks that handler.
    ''' </summary>
    Friend WithEvents _refreshTimer As System.Windows.Forms.Timer
    Friend WithEvents _hideMenuButton As System.Windows.Forms.Button
    Friend WithEvents _descriptionPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Ten separate label fields are declared here, not an array. Code that updates all of them has
    ''' to name each field or find them through their parent's Controls collection.
    ''' </summary>
    Friend WithEvents _descriptionLabel1 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel7 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel8 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel9 As System.Windows.Forms.Label
    Friend WithEvents _descriptionLabel10 As System.Windows.Forms.Label
    Friend WithEvents _discountAmountLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A ContextMenuStrip raises Opening before it is shown. Setting e.Cancel in that event keeps
    ''' the menu closed, and SourceControl tells which control the menu was opened over.
    ''' </summary>
    Friend WithEvents _salesContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _editQtyDiscountMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _setGiftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _setSpecialPriceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' SelectedRows holds rows only when whole rows are selected. In a cell-selection mode it can
    ''' be empty even though a cell is current, so deleting through SelectedRows and deleting
    ''' through CurrentRow can act on different rows.
    ''' </summary>
    Friend WithEvents _deleteSelectedRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _buttonFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _holdOrderButton As System.Windows.Forms.Button
    Friend WithEvents _resumeOrderButton As System.Windows.Forms.Button
    Friend WithEvents _wholeOrderDiscountButton As System.Windows.Forms.Button
    Friend WithEvents _returnButton As System.Windows.Forms.Button
    Friend WithEvents _clearButton As System.Windows.Forms.Button
    Friend WithEvents _vipNameLabel As System.Windows.Forms.Label
    Friend WithEvents _vipPointsLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A NotifyIcon keeps its tray icon until it is hidden or disposed. If the process ends without
    ''' either, the icon can stay in the tray until the pointer passes over it.
    ''' </summary>
    Friend WithEvents _trayNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents _purchaseHintLabel As System.Windows.Forms.Label
    Friend WithEvents _printPurchaseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Showing a panel that overlaps its siblings also needs it at the front of the z-order, for
    ''' example with BringToFront. Setting Visible alone leaves it behind any sibling that comes
    ''' earlier in the Controls order.
    ''' </summary>
    Friend WithEvents _processingPanel As System.Windows.Forms.Panel
    Friend WithEvents _processingPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _processingCloseButton As System.Windows.Forms.Button
    Friend WithEvents _processingLabel As System.Windows.Forms.Label
    Friend WithEvents _salesHistoryButton As System.Windows.Forms.Button
    Friend WithEvents _salesCodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesSpecColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesColorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesUnitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesDiscountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesQtyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _discountedPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesLineTotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesRemarkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Ticking a DataGridViewCheckBoxColumn cell leaves that cell in edit mode. The new value
    ''' reaches the cell's Value only when the edit is committed. Code that reacts in
    ''' CellValueChanged therefore sees the change late, unless the edit is committed from
    ''' CurrentCellDirtyStateChanged.
    ''' </summary>
    Friend WithEvents _pointsColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Like the purchase grid's delete column, presses on this button column reach the code only
    ''' through the grid's cell click events, identified by column index.
    ''' </summary>
    Friend WithEvents _salesDeleteColumn As System.Windows.Forms.DataGridViewButtonColumn
    ''' <summary>
    ''' A DataGridView column whose Visible is False still keeps its cell values. Hidden id columns
    ''' can be read from any row, because hiding affects only what is displayed.
    ''' </summary>
    Friend WithEvents _salesProductIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _salesOrderIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A single ToolTip component serves every control on the form. The text for each control is
    ''' attached with SetToolTip, not through a property of the control itself.
    ''' </summary>
    Friend WithEvents _toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _historyOrderIdLabel As System.Windows.Forms.Label
    Friend WithEvents _printReceiptButton As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code assigns it. A handler
    ''' that saves the setting therefore also runs when the setting is loaded into the box.
    ''' </summary>
    Friend WithEvents _printReceiptCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _dailyStatsFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _salesStatsTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _dailyStatsFramePanel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' SplitterDistance must lie between Panel1MinSize and the container's width or height minus
    ''' Panel2MinSize. Assigning a value outside that range, which can happen while the form is
    ''' still small, throws an exception.
    ''' </summary>
    Friend WithEvents _dailyStatsSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents _conditionPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' SelectionChanged is also raised while rows are cleared or a DataSource is assigned, and
    ''' CurrentRow can be Nothing at that moment. A handler that loads details for the selected
    ''' order has to allow for both.
    ''' </summary>
    Friend WithEvents _orderListDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _detailSearchPanel As System.Windows.Forms.Panel
    Friend WithEvents _detailFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _detailDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _dailyDetailButton As System.Windows.Forms.Button
    Friend WithEvents _searchLabel As System.Windows.Forms.Label
    Friend WithEvents _startFilterButton As System.Windows.Forms.Button
    Friend WithEvents _filterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _filterContentLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' With the DropDownList style, a ComboBox accepts only entries from its Items. It still starts
    ''' at SelectedIndex -1 until an index is set, so code that reads the chosen condition needs a
    ''' selection to exist.
    ''' </summary>
    Friend WithEvents _filterConditionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _warehouseFilterLabel As System.Windows.Forms.Label
    Friend WithEvents _warehouseComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Assigning a Value earlier than MinDate or later than MaxDate throws an
    ''' ArgumentOutOfRangeException, so dates computed in code must stay inside the picker's limits.
    ''' </summary>
    Friend WithEvents _dailyDatePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dateFilterLabel As System.Windows.Forms.Label
    Friend WithEvents _nextDayButton As System.Windows.Forms.Button
    Friend WithEvents _previousDayButton As System.Windows.Forms.Button
    Friend WithEvents _searchConditionLabel As System.Windows.Forms.Label
    Friend WithEvents _searchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _startSearchButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A FlowLayoutPanel places its children in the order of its Controls collection and wraps them
    ''' when WrapContents is on. Adding summary labels in a different order changes where each one
    ''' appears.
    ''' </summary>
    Friend WithEvents _summaryFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _separatorLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning Value from code raises ValueChanged just as a user change does, but only when the
    ''' new value differs from the old one. Setting two pickers one after the other can therefore
    ''' trigger a handler that sees the first picker updated before the second.
    ''' </summary>
    Friend WithEvents _dailyDatePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _statsButtonFramePanel As System.Windows.Forms.Panel
    Friend WithEvents _yearButton As System.Windows.Forms.Button
    Friend WithEvents _quarterButton As System.Windows.Forms.Button
    Friend WithEvents _monthButton As System.Windows.Forms.Button
    Friend WithEvents _weekButton As System.Windows.Forms.Button
    Friend WithEvents _yesterdayButton As System.Windows.Forms.Button
    Friend WithEvents _statisticsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _purchaseButton As ToolStripButton
    Friend WithEvents _purchaseStatsTab As TabPage
    Friend WithEvents _purchaseStatsTitleLabel As Label
    ''' <summary>
    ''' Resizing the form gives the extra space to both panels in proportion unless FixedPanel is
    ''' set, in which case the fixed panel keeps its size and the other panel absorbs the change.
    ''' </summary>
    Friend WithEvents _purchaseStatsSplitContainer As SplitContainer
    Friend WithEvents _purchaseStatsConditionPanel As Panel
    Friend WithEvents _statsSeparator1 As ToolStripSeparator
    Friend WithEvents _purchaseStatsMenuItem As ToolStripMenuItem
    Friend WithEvents _statsSeparator2 As ToolStripSeparator
    Friend WithEvents _startStatsButton As Button
    Friend WithEvents _warehouseStatsLabel As Label
    Friend WithEvents _purchaseWarehouseComboBox As ComboBox
    Friend WithEvents _purchaseDatePicker2 As DateTimePicker
    Friend WithEvents _dateRangeLabel1 As Label
    Friend WithEvents _dateRangeLabel2 As Label
    Friend WithEvents _purchaseDatePicker1 As DateTimePicker
    Friend WithEvents _purchaseOrderDataGrid As DataGridView
    Friend WithEvents _dailyCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailySpecColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyColorColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyUnitColumn As DataGridViewTextBoxColumn
    ''' <summary>
    ''' DefaultCellStyle.Format is applied only to values that are numbers or dates. A price stored
    ''' in the cell as a String is shown exactly as stored, whatever format string the column has.
    ''' </summary>
    Friend WithEvents _dailyPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyDiscountColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyUnitPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyTotalColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyReceiptNoColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyOperationTimeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _dailyRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseYesterdayButton As Button
    Friend WithEvents _purchaseYearButton As Button
    Friend WithEvents _purchaseQuarterButton As Button
    Friend WithEvents _purchaseMonthButton As Button
    Friend WithEvents _purchaseWeekButton As Button
    Friend WithEvents _purchaseTodayButton As Button
    Friend WithEvents _detailToolPanel As Panel
    Friend WithEvents _detailTitleButton As Button
    Friend WithEvents _detailStartFilterButton As Button
    Friend WithEvents _detailFilterTextBox As TextBox
    Friend WithEvents _detailFilterLabel As Label
    Friend WithEvents _detailFilterComboBox As ComboBox
    Friend WithEvents _detailDateLabel As Label
    Friend WithEvents _purchaseDetailDataGrid As DataGridView
    Friend WithEvents _orderListReceiptColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListOperatorColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListMemberNoColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListMemberNameColumn As DataGridViewTextBoxColumn
    ''' <summary>
    ''' With automatic sorting, a column whose cells hold strings sorts them as text. For example,
    ''' "10" comes before "9", because the comparison looks at the first character, '1' against '9'.
    ''' </summary>
    Friend WithEvents _orderListQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListOriginalAmountColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListPaidAmountColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderListIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseDocNoColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseUpdateDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseSupplierColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseOperatorColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseStatsQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseCostColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseStatsRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailSpecColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailColorColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailUnitColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailPurchasePriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailTotalColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailDocNoColumn As DataGridViewTextBoxColumn
    Friend WithEvents _detailLastUpdateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _adjustStockMenuItem As ToolStripMenuItem
    Friend WithEvents _stockAdjustTab As TabPage
    Friend WithEvents _stockAdjustTitleLabel As Label
    Friend WithEvents _stockToolPanel As Panel
    Friend WithEvents _docNoFramePanel As Panel
    Friend WithEvents _stockDgvPanel As Panel
    ''' <summary>
    ''' CellValueChanged fires for changes made from code as well as by the user. A handler that
    ''' writes a computed value back into another cell of the same row raises the event again and
    ''' re-enters itself.
    ''' </summary>
    Friend WithEvents _stockAdjustDataGrid As DataGridView
    Friend WithEvents _stockRemarkLabel As Label
    Friend WithEvents _stockRemarkTextBox As TextBox
    Friend WithEvents _stockDocNoLabel As Label
    Friend WithEvents _stockDocNoTextBox As TextBox
    Friend WithEvents _stockDateLabel As Label
    Friend WithEvents _stockDatePicker As DateTimePicker
    Friend WithEvents _stockWarehouseLabel As Label
    ''' <summary>
    ''' SelectedIndexChanged also fires when a DataSource is assigned or an index is set from code.
    ''' Handlers attached before the list is loaded run during that load.
    ''' </summary>
    Friend WithEvents _stockWarehouseComboBox As ComboBox
    Friend WithEvents _adjustReasonTextBox As TextBox
    Friend WithEvents _adjustReasonLabel As Label
    Friend WithEvents _scanBarcodeLabel As Label
    Friend WithEvents _stockScanTextBox As TextBox
    Friend WithEvents _selectProductButton As Button
    Friend WithEvents _stockTotalQtyLabel As Label
    Friend WithEvents _stockTotalAmountLabel As Label
    Friend WithEvents _stockInfoLabel As Label
    Friend WithEvents _stockToolFramePanel As Panel
    Friend WithEvents _saveStockButton As Button
    Friend WithEvents _approveStockButton As Button
    Friend WithEvents _newStockButton As Button
    Friend WithEvents _openHistoryButton As Button
    Friend WithEvents _deleteStockButton As Button
    ''' <summary>
    ''' A CheckBox set to ThreeState can also be Indeterminate. In that state Checked still returns
    ''' True, so CheckState is the property that tells the three states apart.
    ''' </summary>
    Friend WithEvents _scannerInputCheckBox As CheckBox
    Friend WithEvents _stockTransferMenuItem As ToolStripMenuItem
    Friend WithEvents _stockCountMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' If this box and another warehouse box are given the same list object as DataSource, they
    ''' share one binding position through the form's BindingContext. Choosing an entry in one then
    ''' moves the other, unless each box has its own list or its own BindingContext.
    ''' </summary>
    Friend WithEvents _inWarehouseComboBox As ComboBox
    Friend WithEvents _importByCategoryButton As Button
    Friend WithEvents _batchImportPanel As Panel
    Friend WithEvents _stockCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockSpecColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockColorColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockUnitColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents _adjustQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockAmountColumn As DataGridViewTextBoxColumn
    Friend WithEvents _bookQtyColumn As DataGridViewTextBoxColumn
    ''' <summary>
    ''' When this column has no ValueType, an unbound cell stores the user's edit as the typed text.
    ''' A quantity entered here is therefore a String until code converts it.
    ''' </summary>
    Friend WithEvents _actualQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _diffQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockRemarkColumn As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Clicks on this button column likewise arrive through the stock grid's cell click events. A
    ''' header click reports row index -1 and has to be excluded before indexing into Rows.
    ''' </summary>
    Friend WithEvents _stockDeleteColumn As DataGridViewButtonColumn
    Friend WithEvents _stockProductIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockAdjustIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents _homePanel As Panel
    Friend WithEvents _homePanel2 As Panel
    Friend WithEvents _productCenterPictureBox As PictureBox
    Friend WithEvents _frontSalesPictureBox As PictureBox
    Friend WithEvents _salesDetailPictureBox As PictureBox
    Friend WithEvents _purchasePictureBox As PictureBox
    Friend WithEvents _stockAdjustPictureBox As PictureBox
    Friend WithEvents _stockCountPictureBox As PictureBox
    Friend WithEvents _homePicture1 As PictureBox
    Friend WithEvents _topRightPictureBox As PictureBox
    Friend WithEvents _pictureBox2_ As PictureBox
    Friend WithEvents _pictureBox1_ As PictureBox
    Friend WithEvents _pictureBox3_ As PictureBox
    Friend WithEvents _dateLabel As Label
    Friend WithEvents _productLedgerTab As TabPage
    Friend WithEvents _productLedgerMenuItem As ToolStripMenuItem
    Friend WithEvents _productLedgerTitleLabel As Label
    Friend WithEvents _productLedgerFramePanel As Panel
    Friend WithEvents _productLedgerPanel As Panel
    Friend WithEvents _warehouseGroupBox As GroupBox
    Friend WithEvents _warehouseLedgerDataGrid As DataGridView
    Friend WithEvents _adjustGroupBox As GroupBox
    Friend WithEvents _adjustLedgerDataGrid As DataGridView
    Friend WithEvents _transferGroupBox As GroupBox
    Friend WithEvents _transferDataGrid As DataGridView
    Friend WithEvents _purchaseLedgerGroupBox As GroupBox
    Friend WithEvents _salesLedgerGroupBox As GroupBox
    Friend WithEvents _purchaseLedgerDataGrid As DataGridView
    ''' <summary>
    ''' Each nested SplitContainer measures its own SplitterDistance along its own Orientation. The
    ''' inner containers keep their distances independently of the outer one.
    ''' </summary>
    Friend WithEvents _ledgerSplitContainer As SplitContainer
    Friend WithEvents _salesLedgerDataGrid As DataGridView
    Friend WithEvents _ledgerSplitContainer2 As SplitContainer
    Friend WithEvents _ledgerBarcodeLabel As Label
    Friend WithEvents _ledgerBarcodeTextBox As TextBox
    Friend WithEvents _ledgerTitleLabel As Label
    Friend WithEvents _ledgerFindPictureBox As PictureBox
    Friend WithEvents _ledgerPanel As Panel
    Friend WithEvents _adjustLedgerDocColumn As DataGridViewTextBoxColumn
    Friend WithEvents _adjustLedgerDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _adjustLedgerWarehouseColumn As DataGridViewTextBoxColumn
    Friend WithEvents _adjustLedgerQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _adjustLedgerRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _transferDocColumn As DataGridViewTextBoxColumn
    Friend WithEvents _transferDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _transferOutColumn As DataGridViewTextBoxColumn
    Friend WithEvents _transferInColumn As DataGridViewTextBoxColumn
    Friend WithEvents _transferQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _transferRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseLedgerDocColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseLedgerDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseLedgerWarehouseColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseLedgerQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseLedgerPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents _purchaseLedgerRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _salesLedgerDocColumn As DataGridViewTextBoxColumn
    Friend WithEvents _salesLedgerDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _salesLedgerWarehouseColumn As DataGridViewTextBoxColumn
    Friend WithEvents _salesLedgerQtyColumn As DataGridViewTextBoxColumn
    Friend WithEvents _salesLedgerPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents _salesLedgerRemarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _warehouseNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _warehouseStockColumn As DataGridViewTextBoxColumn
    Friend WithEvents _ledgerSplitContainer3 As SplitContainer
    ''' <summary>
    ''' A ListBox reports SelectedIndex -1 when it is empty or nothing is selected. Clearing Items
    ''' while an entry is selected raises SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents _warehouseListBox As ListBox
    Friend WithEvents _aboutSystemMenuItem As ToolStripMenuItem
    Friend WithEvents _enterRegCodeMenuItem As ToolStripMenuItem
    Friend WithEvents _helpSeparator As ToolStripSeparator
    Friend WithEvents _expressPrintMenuItem As ToolStripMenuItem
    Friend WithEvents _genuineBadgePanel As Panel
    ''' <summary>
    ''' Setting IsLink on a ToolStripStatusLabel makes it look and hover like a link. Anything that
    ''' opens on a click is still done only by its Click handler.
    ''' </summary>
    Friend WithEvents _websiteStatusLabel As ToolStripStatusLabel
    Friend WithEvents _contactStatusLabel As ToolStripStatusLabel
    Friend WithEvents _registerStatusLabel As ToolStripStatusLabel
    ''' <summary>
    ''' Navigation in a WebBrowser control is asynchronous. Navigate returns at once, and the
    ''' document can be read only after DocumentCompleted, which may fire more than once for a page
    ''' that contains frames.
    ''' </summary>
    Friend WithEvents _promoBrowser As WebBrowser
    Friend WithEvents _diskIdStatusLabel As ToolStripStatusLabel
    Friend WithEvents _versionLabel As Label
    ''' <summary>
    ''' This WebBrowser follows the same asynchronous rule. Reading its Document right after
    ''' Navigate returns the previous page or Nothing.
    ''' </summary>
    Friend WithEvents _tjBrowser As WebBrowser
    Friend WithEvents _tutorialStatusLabel As ToolStripStatusLabel
    Friend WithEvents _shippingPrintMenuItem As ToolStripMenuItem
    Friend WithEvents _simpleWarehouseMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripItem's Visible property reads False whenever its parent drop-down is closed, even
    ''' if the item is meant to show. Available returns the item's own intended visibility, so state
    ''' checks on menu items use Available.
    ''' </summary>
    Friend WithEvents _androidScannerMenuItem As ToolStripMenuItem
End Class
