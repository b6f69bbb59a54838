Imports AppGlobals

''' <summary>
''' 商品类别管理：商品类别表 显示成树；每个类别有名称、上级类别（father，0 为顶级）和
''' 编号（商品编码的前缀，添加新产品 取用；空时它用名称的拼音首字母补上）。
''' </summary>
Public Class Form2基础信息_类别管理
    Inherits Form2基础信息_列表

    Friend ComboBox1上级类别 As New ComboBox With {.Name = "ComboBox1上级类别", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 140}
    Friend TextBox1编号 As New TextBox With {.Name = "TextBox1编号", .Width = 50, .MaxLength = 3, .CharacterCasing = CharacterCasing.Upper}

    Public Sub New()
        MyBase.New("商品类别管理", "商品类别表", "类别名称", "类别名称")
        上级列 = "father"
        编辑栏.Controls.AddRange({New Label With {.Text = "上级类别：", .AutoSize = True, .Margin = Label1名称.Margin}, ComboBox1上级类别,
                                 New Label With {.Text = "编号：", .AutoSize = True, .Margin = Label1名称.Margin}, TextBox1编号})
    End Sub

    ''' <summary>树读完后，上级类别下拉框按树的次序逐级缩进列出全部类别，最前面是“顶级”。</summary>
    Protected Overrides Sub 读取列表()
        MyBase.读取列表()
        ComboBox1上级类别.Items.Clear()
        ComboBox1上级类别.Items.Add(New ErrorLogger.ComboItem("（顶级类别）", "0"))
        加入下拉框(TreeView1.Nodes, "")
        ComboBox1上级类别.SelectedIndex = 0
        TextBox1编号.Clear()
    End Sub

    Private Sub 加入下拉框(ByVal 节点 As TreeNodeCollection, ByVal 缩进 As String)
        For Each n As TreeNode In 节点
            ComboBox1上级类别.Items.Add(New ErrorLogger.ComboItem(缩进 & n.Text, CType(n.Tag, DataRow)("ID").ToString))
            加入下拉框(n.Nodes, 缩进 & "  ")
        Next
    End Sub

    Protected Overrides Function 附加列() As String()
        Return {"father", "编号"}
    End Function

    Protected Overrides Function 附加值() As Object()
        Return {CInt(CType(ComboBox1上级类别.SelectedItem, ErrorLogger.ComboItem).GetValue()), TextBox1编号.Text.Trim}
    End Function

    Protected Overrides Sub 显示(ByVal dr As DataRow)
        MyBase.显示(dr)
        TextBox1编号.Text = dr("编号").ToString
        For i As Integer = 0 To ComboBox1上级类别.Items.Count - 1
            If CType(ComboBox1上级类别.Items(i), ErrorLogger.ComboItem).GetValue() = dr("father").ToString Then ComboBox1上级类别.SelectedIndex = i
        Next
    End Sub
End Class
