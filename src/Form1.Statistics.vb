Imports AppGlobals

' 日销售统计 页的处理程序：选日期、前后一天、时间段按钮、开始搜索、订单双击看明细、明细筛选和搜索框。
Partial Public Class Form1

    ''' <summary>搜索框 TextBox_日销售统计_搜索条件 空着时显示的提示文字。</summary>
    Friend Const 日销售统计_搜索提示 As String = "小票单号/会员号/会员姓名"

    ''' <summary>
    ''' 所选时间段的起止（@p0、@p1）：从 日期 当天零点到最后一天的次日零点；最后一天在 日期2 勾选时是 日期2，
    ''' 否则是 日期 当天。日期 未勾选时不限起点。
    ''' </summary>
    Private Function 日销售统计_时间段() As Object()
        Dim 起 As Date = DateTimePicker_日销售统计_日期.Value.Date
        Dim 止 As Date = If(DateTimePicker_日销售统计_日期2.Checked, DateTimePicker_日销售统计_日期2.Value.Date, 起).AddDays(1)
        If Not DateTimePicker_日销售统计_日期.Checked Then 起 = New Date(1900, 1, 1)
        Return {起, 止}
    End Function

    '开始搜索（日期改变时也搜索）：所选仓库在这段时间的订单及其明细；搜索框有内容时只要单号或会员与之相符的订单
    Private Sub 日销售统计_开始搜索(ByVal sender As Object, ByVal e As EventArgs) Handles Button_日销售统计_开始搜索.Click, DateTimePicker_日销售统计_日期.ValueChanged, DateTimePicker_日销售统计_日期2.ValueChanged
        Try
            Dim 时间段() As Object = 日销售统计_时间段()
            Dim 搜索 As String = TextBox_日销售统计_搜索条件.Text.Trim
            Dim sql As String = "操作时间>=@p0 and 操作时间<@p1 "
            If 搜索 <> "" AndAlso 搜索 <> 日销售统计_搜索提示 Then sql &= "and (小票单号 like @p2 or 会员号 like @p2 or 会员姓名 like @p2) "
            读取日销售统计订单(sql, 时间段(0), 时间段(1), "%" & 搜索 & "%")
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '后一天
    Private Sub StepSalesDateForward(ByVal sender As Object, ByVal e As EventArgs) Handles Button_日销售统计_后一天.Click
        Try
            DateTimePicker_日销售统计_日期.Value = DateTimePicker_日销售统计_日期.Value.AddDays(1)
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '昨天/本周/本月/本季/本年：按按钮文字定时间段（与进货统计分析的按钮相同），勾选两个日期后搜索
    Private Sub 销售统计_时间段按钮(ByVal sender As Object, ByVal e As EventArgs) Handles Button_销售统计_昨天.Click, Button_销售统计_本周.Click, Button_销售统计_本月.Click, Button_销售统计_本季.Click, Button_销售统计_本年.Click
        Try
            Dim 今天 As Date = Date.Today
            Dim 起 As Date = 今天
            Dim 止 As Date = 今天
            Select Case CType(sender, Button).Text.Trim()
                Case "昨天"
                    起 = 今天.AddDays(-1)
                    止 = 起
                Case "本周"
                    起 = ErrorLogger.DateWeekMin(今天)
                    止 = 起.AddDays(6)
                Case "本月"
                    起 = 今天.AddDays(1 - 今天.Day)
                    止 = 起.AddMonths(1).AddDays(-1)
                Case "本季"
                    起 = New Date(今天.Year, 今天.Month - (今天.Month - 1) Mod 3, 1)
                    止 = 起.AddMonths(3).AddDays(-1)
                Case "本年"
                    起 = New Date(今天.Year, 1, 1)
                    止 = New Date(今天.Year, 12, 31)
            End Select
            DateTimePicker_日销售统计_日期.Checked = True
            DateTimePicker_日销售统计_日期2.Checked = True
            DateTimePicker_日销售统计_日期2.Value = 止
            DateTimePicker_日销售统计_日期.Value = 起
            日销售统计_开始搜索(sender, e)
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '双击订单：明细只列这一单的商品（合计行没有订单ID，不动）
    Private Sub 日销售统计_订单双击(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView_日销售统计_订单列表.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim 订单id As Object = DataGridView_日销售统计_订单列表.Rows(e.RowIndex).Cells(Column1_日销售统计_订单列表_订单ID.Index).Value
            If 订单id IsNot Nothing AndAlso Not IsDBNull(订单id) Then 读取日销售统计(" where 订单id=@p0 ", 订单id)
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '开始筛选：这段时间的明细中，所选一项含筛选内容的
    Private Sub 日销售统计_开始筛选(ByVal sender As Object, ByVal e As EventArgs) Handles Button_日销售统计_开始筛选.Click
        Try
            Dim 列 As String = "商品名称"
            Select Case ComboBox_日销售统计_筛选条件.Text
                Case "商品编码"
                    列 = "条码"
                Case "小票单号", "颜色", "备注"
                    列 = ComboBox_日销售统计_筛选条件.Text
            End Select
            Dim 时间段() As Object = 日销售统计_时间段()
            读取日销售统计(" where 操作时间>=@p0 and 操作时间<@p1 and " & 列 & " like @p2 ", 时间段(0), 时间段(1), "%" & TextBox_日销售统计_筛选内容.Text.Trim & "%")
        Catch ex As Exception
            ErrorLogger.LogError(ex)
        End Try
    End Sub

    '搜索框：进入时清掉提示文字，离开时空着就放回，回车即搜索
    Private Sub 日销售统计_搜索框进入(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_日销售统计_搜索条件.Enter
        If TextBox_日销售统计_搜索条件.Text = 日销售统计_搜索提示 Then TextBox_日销售统计_搜索条件.Text = ""
    End Sub

    Private Sub 日销售统计_搜索框离开(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_日销售统计_搜索条件.Leave
        If TextBox_日销售统计_搜索条件.Text.Trim = "" Then TextBox_日销售统计_搜索条件.Text = 日销售统计_搜索提示
    End Sub

    Private Sub 日销售统计_搜索框按键(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox_日销售统计_搜索条件.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            日销售统计_开始搜索(sender, e)
        End If
    End Sub

End Class
