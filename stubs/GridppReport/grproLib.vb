' Stand-in for the Grid++Report engine (COM type library grproLib), which cannot be had here.
' It holds what the program gives it: the template file's text, connection string, queries and
' parameters. It renders nothing: Print and Export write the rows of the detail query to a file
' (CSV with commas, HTM as an HTML table, other text types with tabs; PDF and IMG unsupported).
' The query runs through SqlClient with the OLE DB "Provider=" part of the connection string left out.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

Namespace Global.grproLib
    Public Enum GRExportType
        gretXLS
        gretRTF
        gretPDF
        gretHTM
        gretIMG
        gretTXT
        gretCSV
    End Enum

    Public Class GridppReport
        Friend 模板文本 As String = ""
        Private _路径 As String = ""
        Public ConnectionString As String = ""
        Public QuerySQL As String = ""
        Public ReadOnly DetailGrid As New IGRDetailGrid
        Private ReadOnly _参数 As New Dictionary(Of String, IGRParameter)
        Private ReadOnly _控件 As New Dictionary(Of String, IGRControl)
        Private _导出 As IGRExportOption

        Public Function LoadFromFile(ByVal path As String) As Boolean
            模板文本 = File.ReadAllText(path)
            _路径 = path
            _参数.Clear()
            _控件.Clear()
            Return True
        End Function

        Public Sub SaveToFile(ByVal path As String)
            File.WriteAllText(path, 模板文本)
        End Sub

        ''' <summary>A parameter exists when the template text names it; otherwise Nothing.</summary>
        Public Function ParameterByName(ByVal name As String) As IGRParameter
            If Not 模板文本.Contains(name) Then Return Nothing
            If Not _参数.ContainsKey(name) Then _参数(name) = New IGRParameter
            Return _参数(name)
        End Function

        Public Function ControlByName(ByVal name As String) As IGRControl
            If Not 模板文本.Contains(name) Then Return Nothing
            If Not _控件.ContainsKey(name) Then _控件(name) = New IGRControl
            Return _控件(name)
        End Function

        ''' <summary>No printer: the rows go to a text file chosen in a save dialog, or beside the template.</summary>
        Public Sub Print(ByVal showPrintDialog As Boolean)
            Dim 文件 As String = _路径 & ".print.txt"
            If showPrintDialog Then
                Using dlg As New System.Windows.Forms.SaveFileDialog With {.Filter = "*.txt|*.txt", .FileName = "print.txt"}
                    If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
                    文件 = dlg.FileName
                End Using
            End If
            写出(文件, GRExportType.gretTXT)
        End Sub

        Public Function PrepareExport(ByVal type As GRExportType) As IGRExportOption
            _导出 = New IGRExportOption With {.类型 = type}
            Return _导出
        End Function

        Public Sub Export(ByVal showOptionDialog As Boolean)
            写出(_导出.FileName, _导出.类型)
        End Sub

        Public Sub UnprepareExport()
            _导出 = Nothing
        End Sub

        Friend Function 取数据() As DataTable
            Dim 连接 As String = String.Join(";", DetailGrid.Recordset.ConnectionString.Split(";"c).Where(Function(s) Not s.Trim().StartsWith("Provider=", StringComparison.OrdinalIgnoreCase)))
            Dim dt As New DataTable()
            Using da As New SqlDataAdapter(DetailGrid.Recordset.QuerySQL, 连接)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Private Sub 写出(ByVal 文件 As String, ByVal 类型 As GRExportType)
            If 类型 = GRExportType.gretPDF OrElse 类型 = GRExportType.gretIMG Then Throw New NotSupportedException("stand-in: no " & 类型.ToString() & " renderer")
            Dim dt As DataTable = 取数据()
            Dim sb As New StringBuilder()
            Dim 行s As New List(Of String())
            行s.Add(dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
            For Each r As DataRow In dt.Rows
                行s.Add(r.ItemArray.Select(Function(v) Convert.ToString(v)).ToArray())
            Next
            For Each 行 As String() In 行s
                Select Case 类型
                    Case GRExportType.gretCSV
                        sb.AppendLine(String.Join(",", 行.Select(Function(v) """" & v.Replace("""", """""") & """")))
                    Case GRExportType.gretHTM
                        sb.AppendLine("<tr><td>" & String.Join("</td><td>", 行.Select(Function(v) System.Net.WebUtility.HtmlEncode(v))) & "</td></tr>")
                    Case Else
                        sb.AppendLine(String.Join(vbTab, 行))
                End Select
            Next
            If 类型 = GRExportType.gretHTM Then sb.Insert(0, "<html><body><table>" & vbCrLf).AppendLine("</table></body></html>")
            File.WriteAllText(文件, sb.ToString(), Encoding.UTF8)
        End Sub
    End Class

    Public Class GridppReportClass
        Inherits GridppReport
    End Class

    Public Class IGRDetailGrid
        Public ReadOnly Recordset As New IGRRecordset
    End Class

    Public Class IGRRecordset
        Public ConnectionString As String = ""
        Public QuerySQL As String = ""
    End Class

    Public Class IGRParameter
        Public AsString As String = ""
    End Class

    Public Class IGRControl
        Public ReadOnly AsPictureBox As New IGRPictureBox
    End Class

    Public Class IGRPictureBox
        Public ImageFile As String = ""
    End Class

    Public Class IGRExportOption
        Friend 类型 As GRExportType
        Public FileName As String = ""
        Public ReadOnly AsE2XLSOption As New IGRE2Option
        Public ReadOnly AsE2RTFOption As New IGRE2Option
        Public ReadOnly AsE2HTMOption As New IGRE2Option
        Public ReadOnly AsE2TXTOption As New IGRE2Option
        Public ReadOnly AsE2CSVOption As New IGRE2Option
    End Class

    Public Class IGRE2Option
        Public OnlyExportDetailGrid As Boolean
        Public SupressEmptyLines As Boolean
    End Class
End Namespace
