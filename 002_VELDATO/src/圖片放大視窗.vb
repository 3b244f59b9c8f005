Public Class 圖片放大視窗
    ' Shows the picture that the caller put in 圖片傳遞.
    Private Sub 圖片放大視窗_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = 圖片傳遞
    End Sub
End Class
