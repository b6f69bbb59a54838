''' <summary>界面上用到的提示文字。</summary>
Public NotInheritable Class Language
    Public Const 弹出对话框_请选择商品 As String = "请选择商品！"
    Public Const 弹出对话框_数量不能为空 As String = "数量不能为空！"
    ''' <summary>金额合计标签前的货币符号（合计代码会把它去掉）。</summary>
    Public Const counter_label_mon As String = "¥"
    ''' <summary>表格中空的数量或价格格子的默认值。</summary>
    Public Const counter_datagridview_value As String = "0"
End Class
