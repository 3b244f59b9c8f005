Public Class 適應症選擇
    ' 醫師 opens this form with the picked doctor in PA.
    Private Sub 適應症選擇_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        醫生_tb.Text = PA
    End Sub
End Class
