' Stand-in for the run time of the tool that hid this program's strings. The table of hidden
' strings is not part of the source: every call returns its id in braces, e.g. "{46532}", and nothing else.
Namespace Global.ProcessMemory
    Public NotInheritable Class ProcessPatcher
        Public Shared Function LoadResourceString(ByVal id As Integer) As String
            Return "{" & id & "}"
        End Function
    End Class
End Namespace
