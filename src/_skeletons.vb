' TEMPORARY: empty declarations of what later issues write, so the build runs meanwhile.
' Whoever writes a member or class for real deletes its line(s) here. This file goes when empty.
Partial Public Class Form1
End Class
