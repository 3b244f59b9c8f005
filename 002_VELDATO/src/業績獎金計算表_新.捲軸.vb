' Infers vertical scroll bar visibility from the grid's scroll offset and row counts.
Partial Public Class 業績獎金計算表_新
    Inherits System.Windows.Forms.Form

    Private Function IsVerticalScrollBarVisible(dgv As DataGridView) As Boolean
        ' Partially shown rows are excluded, so a clipped last row counts as overflow.
        Return dgv.FirstDisplayedScrollingRowIndex > 0 OrElse
               dgv.DisplayedRowCount(False) < dgv.Rows.Count
    End Function

End Class
