' Stand-in for the Grid++Report designer ActiveX control (AxgrdesLib.AxGRDesigner), which cannot be had.
' Design view shows the template file's text for editing (Post writes it back into the report);
' preview view shows the rows of the report's detail query in a grid.
Namespace Global.AxgrdesLib
    Public Class AxGRDesigner
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Report As grproLib.GridppReport
        Public ViewStyle As grdesLib.GRDesignerViewStyle
        Public OcxState As System.Windows.Forms.AxHost.State
        Private _viewMode As grdesLib.GRDesignerViewMode
        Private ReadOnly _文本 As New System.Windows.Forms.TextBox With {.Multiline = True, .ScrollBars = System.Windows.Forms.ScrollBars.Both, .Dock = System.Windows.Forms.DockStyle.Fill}
        Private ReadOnly _表格 As New System.Windows.Forms.DataGridView With {.ReadOnly = True, .Dock = System.Windows.Forms.DockStyle.Fill, .Visible = False}

        Public Sub New()
            Controls.Add(_表格)
            Controls.Add(_文本)
        End Sub

        Public Property ViewMode As grdesLib.GRDesignerViewMode
            Get
                Return _viewMode
            End Get
            Set(ByVal value As grdesLib.GRDesignerViewMode)
                _viewMode = value
                _文本.Visible = (value = grdesLib.GRDesignerViewMode.gdDesign)
                _表格.Visible = Not _文本.Visible
            End Set
        End Property

        Public Sub Reload()
            _文本.Text = Report.模板文本
            Try
                _表格.DataSource = Report.取数据()
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(ex)
            End Try
        End Sub

        Public Sub Post()
            Report.模板文本 = _文本.Text
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
