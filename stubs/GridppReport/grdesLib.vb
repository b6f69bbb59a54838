' Stand-in for the Grid++Report designer type library (grdesLib): only the two enums the program uses.
Namespace Global.grdesLib
    Public Enum GRDesignerViewStyle
        gsPage
        gsCarton
    End Enum

    Public Enum GRDesignerViewMode
        gdDesign
        gdPreview
    End Enum
End Namespace
