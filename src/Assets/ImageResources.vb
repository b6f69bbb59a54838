Imports System.Globalization
Imports System.Resources

Namespace Global.Assets

    ''' <summary>程序的图片资源。原图不在源代码中：每张都是空白的占位图。</summary>
    Public NotInheritable Class ImageResources
        Private Shared Function 空白图片() As Bitmap
            Return New Bitmap(16, 16)
        End Function

        Public Shared ReadOnly Property ImageResource033 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource034 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource040 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource043 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource045 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource048 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource055 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource056 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource057 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource058 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource060 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource062 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource067 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource077 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource079 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource080 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource096 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource102 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource104 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource106 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource109 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource111 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource112 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource113 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource114 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource115 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource116 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource117 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource118 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource119 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource120 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource121 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource122 As Bitmap = 空白图片()
        Public Shared ReadOnly Property ImageResource124 As Bitmap = 空白图片()
        Public Shared ReadOnly Property Excel文档 As Bitmap = 空白图片()
        Public Shared ReadOnly Property 标记 As Bitmap = 空白图片()
        Public Shared ReadOnly Property Manager As ResourceManager = New 空白资源()

        ''' <summary>按名字取资源：图片 Welcome13 是空白占位图，其它名字没有内容。</summary>
        Private Class 空白资源
            Inherits ResourceManager
            Public Overrides Function GetObject(ByVal name As String, ByVal culture As CultureInfo) As Object
                If name = "Welcome13" Then Return 空白图片()
                Return Nothing
            End Function
            Public Overrides Function GetObject(ByVal name As String) As Object
                Return GetObject(name, Nothing)
            End Function
        End Class
    End Class
End Namespace
