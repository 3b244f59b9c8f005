''' <summary>
''' Renders a DataGridView column as progress bars. The column installs the custom cell as its
''' template, and the cell stores integers. The cell returns a blank image as its formatted value.
''' Paint lets the base cell draw first, then adds a coloured bar and a number chosen by the value's
''' fraction of 分母.
''' </summary>
Module DGV進度條
    Public Class DataGridViewProgressColumn
        Inherits DataGridViewImageColumn
        Public Sub New()
            ' Every cell the grid creates for this column is cloned from this template.
            CellTemplate = New DataGridViewProgressCell()
        End Sub
    End Class

    Public Class DataGridViewProgressCell
        Inherits DataGridViewImageCell
        Public Sub New()
            ValueType = GetType(Integer)
        End Sub

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As System.Windows.Forms.DataGridViewCellStyle, valueTypeConverter As System.ComponentModel.TypeConverter, formattedValueTypeConverter As System.ComponentModel.TypeConverter, context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object
            ' Static keeps one 1×1 bitmap shared by all cells, created on the first call.
            Static emptyImage As Bitmap = New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
            ' The blank image means the base image cell draws no picture, so Paint's bar and text
            ' are the only content.
            Return emptyImage
        End Function

        Protected Overrides Sub Paint(g As Graphics, clipBounds As System.Drawing.Rectangle, cellBounds As System.Drawing.Rectangle, rowIndex As Integer, cellState As System.Windows.Forms.DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String, cellStyle As System.Windows.Forms.DataGridViewCellStyle, advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, paintParts As System.Windows.Forms.DataGridViewPaintParts)
            Dim progressVal As Double = CDbl(value)
            ' The fraction decides the band. For example, 50 with 分母 = 100 gives 0.5.
            Dim percentage As Single = CSng(progressVal / 分母)
            Dim backColorBrush As Brush = New SolidBrush(cellStyle.BackColor)
            Dim foreColorBrush As Brush = New SolidBrush(cellStyle.ForeColor)

            ' The base paints background and borders first, so the bar and text land on top.
            MyBase.Paint(g, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

            If percentage > 0.0 And percentage < 分段1 Then
                ' The bar is inset 2 px and shortened by 8 px. At 0.5 in a 100-px cell, 0.5 × 100
                ' − 8 = 42 px wide.
                g.FillRectangle(Brushes.LightBlue, cellBounds.X + 2, cellBounds.Y + 2, Convert.ToInt32((percentage * cellBounds.Width - 8)), cellBounds.Height - 8)
                g.DrawString(Format(progressVal, "#,##0.00") & 進度條後綴, cellStyle.Font, foreColorBrush, cellBounds.X + 6, CSng(cellBounds.Y) + 2)
            ElseIf percentage > 分段2 And percentage < 分段3 Then
                g.FillRectangle(Brushes.LightGreen, cellBounds.X + 2, cellBounds.Y + 2, Convert.ToInt32((percentage * cellBounds.Width - 8)), cellBounds.Height - 8)
                g.DrawString(Format(progressVal, "#,##0.00") & 進度條後綴, cellStyle.Font, foreColorBrush, cellBounds.X + 6, CSng(cellBounds.Y) + 2)
            ElseIf percentage > 分段4 Then
                g.FillRectangle(Brushes.LightPink, cellBounds.X + 2, cellBounds.Y + 2, Convert.ToInt32((percentage * cellBounds.Width - 8)), cellBounds.Height - 8)
                g.DrawString(Format(progressVal, "#,##0.00") & 進度條後綴, cellStyle.Font, foreColorBrush, cellBounds.X + 6, CSng(cellBounds.Y) + 2)
            Else
                ' Values outside the three bands get text only. On the current row the text uses
                ' the selection colour.
                If Me.DataGridView.CurrentCell IsNot Nothing AndAlso Me.DataGridView.CurrentCell.RowIndex = rowIndex Then
                    Using selectionBrush As New SolidBrush(cellStyle.SelectionForeColor)
                        g.DrawString(Format(progressVal, "#,##0.00") & 進度條後綴, cellStyle.Font, selectionBrush, cellBounds.X + 6, CSng(cellBounds.Y) + 2)
                    End Using
                Else
                    g.DrawString(Format(progressVal, "#,##0.00") & 進度條後綴, cellStyle.Font, foreColorBrush, cellBounds.X + 6, CSng(cellBounds.Y) + 2)
                End If
            End If
            ' These brushes are disposed by hand because they are not in Using blocks.
            backColorBrush.Dispose()
            foreColorBrush.Dispose()
        End Sub
    End Class
End Module
