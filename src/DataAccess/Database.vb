Imports System.Data.SqlClient

Namespace Global.DataAccess

    ''' <summary>SQL Server 访问：查询返回 DataTable（出错时为空表），执行返回是否成功，插入返回新编号（失败时 ≤0）。</summary>
    Public NotInheritable Class Database
        Public Shared sqlcon As String = "Data Source=" + mirivo.服务器地址 + "," + mirivo.服务器端口 + ";user id=" + mirivo.用户ID + ";password=" + mirivo.密码是 + ";Initial Catalog=" + mirivo.数据库名 + ";packet size=8192"
        Public Shared s连接 As String = "Initial Catalog=" + mirivo.数据库名 + ";password=" + mirivo.密码是 + ";user id=" + mirivo.用户ID + "; Integrated Security=false;Data Source=" + mirivo.服务器地址 + "," + mirivo.服务器端口 + ";packet size=8192"

        ''' <summary>报表引擎用的 OLE DB 形式的同一连接。</summary>
        Public Shared ReadOnly Property YSAccess数据库_ConnString As String
            Get
                Return "Provider=SQLOLEDB;" & s连接
            End Get
        End Property

        Public Shared Function GetDataTable(ByVal sql As String) As DataTable
            Dim dt As New DataTable()
            Try
                Using da As New SqlDataAdapter(sql, sqlcon)
                    da.Fill(dt)
                End Using
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(New Exception(ex.Message & " SQL: " & sql, ex))
            End Try
            Return dt
        End Function

        Public Shared Function ExecuteNonQuery(ByVal sql As String) As Boolean
            Try
                Using cn As New SqlConnection(sqlcon), cmd As New SqlCommand(sql, cn)
                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(New Exception(ex.Message & " SQL: " & sql, ex))
                Return False
            End Try
        End Function

        Public Shared Function SQL_ADD(ByVal insertSql As String) As Integer
            Try
                Using cn As New SqlConnection(sqlcon), cmd As New SqlCommand(insertSql & "; SELECT SCOPE_IDENTITY()", cn)
                    cn.Open()
                    Dim id As Object = cmd.ExecuteScalar()
                    Return If(id Is Nothing OrElse IsDBNull(id), 0, CInt(id))
                End Using
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(New Exception(ex.Message & " SQL: " & insertSql, ex))
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' 新写的 SQL 用：值作参数传入。SqlParameter 原样加入，其它值依次成为 @p0、@p1 …。
        ''' 返回结果表（无结果集时为空表），语句出错时返回 Nothing。
        ''' </summary>
        Public Shared Function 参数查询(ByVal sql As String, ByVal ParamArray 参数() As Object) As DataTable
            Try
                Using cn As New SqlConnection(sqlcon), cmd As New SqlCommand(sql, cn)
                    For i As Integer = 0 To 参数.Length - 1
                        If TypeOf 参数(i) Is SqlParameter Then
                            cmd.Parameters.Add(参数(i))
                        Else
                            cmd.Parameters.AddWithValue("@p" & i, If(参数(i), DBNull.Value))
                        End If
                    Next
                    Dim dt As New DataTable()
                    Using da As New SqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                    Return dt
                End Using
            Catch ex As Exception
                AppGlobals.ErrorLogger.LogError(New Exception(ex.Message & " SQL: " & sql, ex))
                Return Nothing
            End Try
        End Function
    End Class
End Namespace
