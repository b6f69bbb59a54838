''' <summary>商品颜色管理：颜色表的列表，添加、修改、删除。</summary>
Public Class Form2基础信息_颜色管理
    Inherits Form2基础信息_列表

    Public Sub New()
        MyBase.New("商品颜色管理", "颜色", "颜色", "颜色")
    End Sub
End Class
