''' <summary>商品单位管理（名字沿用旧称，管理的是单位表）：单位的列表，添加、修改、删除。</summary>
Public Class Form2基础信息_仓库管理
    Inherits Form2基础信息_列表

    Public Sub New()
        MyBase.New("商品单位管理", "单位表", "单位", "单位")
    End Sub
End Class
