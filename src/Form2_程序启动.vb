''' <summary>
''' Declares a public class with no members, state or behavior of its own.
''' </summary>
Public Class Form2_程序启动

End Class
