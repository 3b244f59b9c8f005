Partial Public Class 業績獎金計算表_新

    ' The sheet the slips or the transaction list are written on: the first sheet of the new workbook.
    Private Function 第一張工作表(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets(1)
    End Function

    ' Prints the sheet the caller filled (the slips, or the transaction list) before it reports
    ' 列印完成.
    Private Sub 列印工作表(xlApp As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)
        xlSheet.PrintOut()
    End Sub

End Class
