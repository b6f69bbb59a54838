' TEMPORARY: empty declarations of what later issues write, so the build runs meanwhile.
' Whoever writes a member or class for real deletes its line(s) here. This file goes when empty.
Partial Public Class Form1
End Class
Public Class Form2_程序注册
    Inherits Form
End Class
Public Class Form2_程序升级
    Inherits Form
    Public Button1暂时不升级继续使用 As Object
    Public Button2转到网盘升级 As Object
    Public GroupBox1 As Object
    Public TextBox1 As Object
    Public 暂时升级 As Object
End Class
