Partial Public Class 業績獎金計算表_新

    ' The sheet the slips are written on: the first sheet of the new workbook.
    Private Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets(1)
    End Function

    ' Prints the slips written on the sheet (Worksheet.PrintOut, called late-bound).
    Private Sub BB(xlApp As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)
        Dim 工作表 As Object = xlSheet
        工作表.PrintOut()
    End Sub

End Class
