''' <summary>
''' Each button stores its choice, 單人 or 全體, in PA and then closes the form.
''' </summary>
Public Class 考勤表列印選擇
    Private Sub 考勤表列印選擇_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub 單人_bt_Click(sender As Object, e As EventArgs) Handles 單人_bt.Click
        PA = "單人"
        Close()
    End Sub

    Private Sub 全體_bt_Click(sender As Object, e As EventArgs) Handles 全體_bt.Click
        PA = "全體"
        Close()
    End Sub
End Class
