''' <summary>多仓库管理：仓库的列表，添加、修改、删除。</summary>
Public Class Form2基础信息_仓库
    Inherits Form2基础信息_列表

    Public Sub New()
        MyBase.New("多仓库管理", "仓库", "仓库名称", "仓库名称")
    End Sub
End Class
