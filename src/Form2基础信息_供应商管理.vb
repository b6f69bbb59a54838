''' <summary>供应商管理：供应商的列表，添加、修改、删除。</summary>
Public Class Form2基础信息_供应商管理
    Inherits Form2基础信息_列表

    Public Sub New()
        MyBase.New("供应商管理", "公司_客户供应商表", "gysmc", "供应商")
    End Sub
End Class
