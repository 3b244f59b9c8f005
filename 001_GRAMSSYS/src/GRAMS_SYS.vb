Public Class GRAMS_SYS
    Private Sub 人員資料表_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 人員資料表_ToolStripMenuItem.Click
        人員資料表.Show()
    End Sub

    Private Sub 休假申請_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 休假申請_ToolStripMenuItem.Click
        休假申請.Show()
    End Sub

    Private Sub 加班審核_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 加班審核_ToolStripMenuItem.Click
        加班審核.Show()
    End Sub

    '-- 主畫面關閉即結束程式(LoginForm1 為啟動表單)
    Private Sub GRAMS_SYS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        LoginForm1.Close()
    End Sub
End Class
