' Draws a blue separator under month-analysis grid rows where the first three characters of column
' 0 change, and reloads data when the month selection changes.
Imports System.Drawing
Partial Public Class 來客資料分析表
    Inherits System.Windows.Forms.Form

    Private Sub 月份分析_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月份分析_dgv.RowPostPaint

        Dim lineColor As New Pen(Color.Blue, 2.0F)

        '如果是最後一行, 就不需要再畫框了, 就剩下DataGridView的邊邊了!
        If e.RowIndex = 月份分析_dgv.Rows.Count - 1 Then
            lineColor.Dispose()
            Exit Sub
        End If

        ' Draws the line only when this row's three-character prefix differs from the next row's,
        ' e.g. 113/12 followed by 114/01.
        If Strings.Left(月份分析_dgv.Item(0, e.RowIndex).Value.ToString, 3) <> Strings.Left(月份分析_dgv.Item(0, e.RowIndex + 1).Value.ToString, 3) Then
            Dim xleft As Integer = IIf(月份分析_dgv.RowHeadersVisible, 月份分析_dgv.RowHeadersWidth, 0)
            Dim yBottom As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' Subtracting the scroll offset keeps the line's end on the visible columns.
            Dim xRight As Integer = xleft + 月份分析_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月份分析_dgv.HorizontalScrollingOffset

            e.Graphics.DrawLine(lineColor, xleft, yBottom, xRight, yBottom)
        End If
        lineColor.Dispose()

    End Sub

    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        讀取客戶資料表2()
    End Sub

End Class
