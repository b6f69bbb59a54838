' Holds the form's per-instance state with starting values, builds its controls in the
' constructor, and on disposal releases the component container before the base form cleans up.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "--申明变量--"
    Private _barcodeScanMode As Boolean = False
    ''' <summary>
    ''' Built when the form is created by appending a resource string to the application path from
    ''' the error logger.
    ''' </summary>
    Private _dataFilePath As String = AppGlobals.ErrorLogger.AppPath + ProcessMemory.ProcessPatcher.LoadResourceString(2998)
    Private _currentPurchaseId As Integer = 0
    Private _currentOrderId As Integer = 0
    Private _originalTotal As Double = 0
    Private _amountDue As Double = 0
    Private _cellValueBackup As String = ""
    Private _filesPath As String = ProcessMemory.ProcessPatcher.LoadResourceString(3038)
    Private _memberDiscount As Double = 1
    Private _hasLoadedDocument As Boolean = False
    Private _billId As Integer = 0
    Private _actionType As String = ""
    Private _isLocked As Boolean = False
    Private _currentUserName As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit Dispose call, not on the
            ' finalizer path.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form's cleanup still runs if the container's Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
