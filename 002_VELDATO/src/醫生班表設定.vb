''' <summary>
''' A schedule-editing form that loads clinic rows into 門診_dgv and copies a clicked row into the
''' edit boxes, where the user can change it and then update, insert or delete it. Each button
''' copies the boxes into the shared PA to PA5 variables and then calls an SQL routine that works
''' with the shared conn, da and dr objects. After each change, Set_門診資料 reloads the grid. The
''' weekday box is refilled from the date picker whenever its value changes.
''' </summary>
Public Class 醫生班表設定
    Private Sub Set_門診資料()
        ' A new DataSet is made on every reload, so the grid is bound to a fresh table and old
        ' rows are never merged in.
        Dim myds As New DataSet
        門診_dgv.DataSource = Nothing
        myds.Clear()
        門診_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing                        '欄位大小為可改變
        門診_dgv.ColumnHeadersHeight = 50
        門診_dgv.AllowUserToAddRows = False                     '不顯示最後一行空白
        SQL_門診資料()
        ' SQL_門診資料 must run first because Fill uses the shared adapter da; Tables(0) is the first
        ' result set.
        da.Fill(myds)
        門診_dgv.DataSource = myds.Tables(0)
        conn.Close()

        門診_dgv.Columns(0).FillWeight = 70                     '限制欄寬比例
        門診_dgv.Columns(1).FillWeight = 50
        門診_dgv.Columns(2).FillWeight = 40
    End Sub
    Private Sub 醫生班表設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_門診資料()
    End Sub

    Private Sub 門診_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 門診_dgv.CellClick
        ' A click on the header row gives RowIndex -1, which would fail the Item lookups below.
        If e.RowIndex = -1 Then Exit Sub
        中_tb.Text = 門診_dgv.Item("中", e.RowIndex).Value.ToString
        早_tb.Text = 門診_dgv.Item("早", e.RowIndex).Value.ToString
        星期_tb.Text = 門診_dgv.Item("星期", e.RowIndex).Value.ToString
        診別_tb.Text = 門診_dgv.Item("診別", e.RowIndex).Value.ToString
        晚_tb.Text = 門診_dgv.Item("晚", e.RowIndex).Value.ToString
        日期_dtp.Value = CDate(門診_dgv.Item("日期", e.RowIndex).Value.ToString)
    End Sub

    Private Sub 時間修改_bt_Click(sender As Object, e As EventArgs) Handles 時間修改_bt.Click
        If 星期_tb.Text = "" Or 診別_tb.Text = "" Then
            MsgBox("沒有選擇修改內容")
            Exit Sub
        End If
        PA = 早_tb.Text
        PA1 = 中_tb.Text
        PA2 = 晚_tb.Text
        PA3 = 星期_tb.Text
        PA4 = 診別_tb.Text
        ' The date is passed as the picker's formatted display text, not as a DateTime value.
        PA5 = 日期_dtp.Text
        SQL_門診修改()
        Set_門診資料()
        conn.Close()
        MsgBox("修改完成")
    End Sub

    Private Sub 新增門診_bt_Click(sender As Object, e As EventArgs) Handles 新增門診_bt.Click
        If 星期_tb.Text = "" Or 診別_tb.Text = "" Then
            MsgBox("沒有選擇新增內容")
            Exit Sub
        End If
        PA = 早_tb.Text
        PA1 = 中_tb.Text
        PA2 = 晚_tb.Text
        PA3 = 星期_tb.Text
        PA4 = 診別_tb.Text
        PA5 = 日期_dtp.Text
        SQL_門診資料_讀取()
        ' If the lookup returns any row, this weekday and clinic-type entry already exists, so the
        ' insert is refused.
        If dr.Read Then
            MsgBox("已有資料，無法新增!!")
            Exit Sub
        End If
        SQL_新增門診()
        Set_門診資料()
        conn.Close()
        MsgBox("新增完成")
    End Sub

    Private Sub 刪除門診_bt_Click(sender As Object, e As EventArgs) Handles 刪除門診_bt.Click
        If 星期_tb.Text = "" Or 診別_tb.Text = "" Then
            MsgBox("沒有選擇刪除內容")
            Exit Sub
        End If

        PA = 早_tb.Text
        PA1 = 中_tb.Text
        PA2 = 晚_tb.Text
        PA3 = 星期_tb.Text
        PA4 = 診別_tb.Text
        PA5 = 日期_dtp.Text
        SQL_刪除門診()
        Set_門診資料()
        conn.Close()
        MsgBox("刪除完成")
    End Sub

    Private Sub 門診_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 門診_dgv.RowPostPaint
        Dim _Line As New Pen(Color.Red, 2)            ' 設置線條顏色為紅色

        ' 如果是最後一列，則跳過該列的下邊緣線條繪製
        If e.RowIndex = 門診_dgv.Rows.Count - 1 Then
            _Line.Dispose()
            Return
        End If

        ' Column 2 holds the clinic type, and only 醫美 rows get the red separator line under them.
        If 門診_dgv(2, e.RowIndex).Value.ToString = "醫美" Then

            ' 畫線
            Dim leftPoint As Integer = CInt(IIf(門診_dgv.RowHeadersVisible, 門診_dgv.RowHeadersWidth, 0))         ' 設置線條起始點的 x 座標
            ' The line sits on the row's last pixel; for example, Top 50 and Height 22 give y =
            ' 71.
            Dim topPoint As Integer = e.RowBounds.Top + e.RowBounds.Height - 1                                   ' 設置線條起始點的 y 座標
            ' For example, with a 41-pixel row header, 300 pixels of visible columns and a
            ' 20-pixel scroll, the line ends at x = 321.
            Dim rightPoint As Integer = leftPoint + 門診_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 門診_dgv.HorizontalScrollingOffset       ' 設置線條結束點的 x 座標
            ' 設置線
            e.Graphics.DrawLine(_Line, leftPoint, topPoint, rightPoint, topPoint)
        End If
        _Line.Dispose()

    End Sub


    Private Sub 日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 日期_dtp.ValueChanged
        Dim selectedDate As DateTime = 日期_dtp.Value
        ' 獲取星期幾
        星期_tb.Text = GetWeekDays(selectedDate)
    End Sub
    ''' <summary>
    ''' All seven DayOfWeek values are mapped, so a Chinese weekday name is always returned.
    ''' </summary>
    Private Function GetWeekDays(ByVal selectedDate As DateTime) As String
        ' 獲取星期幾
        Dim selectedDayOfWeek As System.DayOfWeek = selectedDate.DayOfWeek
        ' 顯示星期幾
        Dim WeekDays As String = ""
        Select Case selectedDayOfWeek
            Case DayOfWeek.Sunday
                WeekDays = "星期日"
            Case DayOfWeek.Monday
                WeekDays = "星期一"
            Case DayOfWeek.Tuesday
                WeekDays = "星期二"
            Case DayOfWeek.Wednesday
                WeekDays = "星期三"
            Case DayOfWeek.Thursday
                WeekDays = "星期四"
            Case DayOfWeek.Friday
                WeekDays = "星期五"
            Case DayOfWeek.Saturday
                WeekDays = "星期六"
        End Select
        Return WeekDays
    End Function
End Class
