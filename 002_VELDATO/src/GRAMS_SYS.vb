Public Class GRAMS_SYS
    ' The login form stays hidden while this form is open; closing this form ends the program.
    Private Sub GRAMS_SYS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        LoginForm1.Close()
    End Sub

    Private Sub 加班申請_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 加班申請_ToolStripMenuItem.Click
        加班申請.Show()
    End Sub

    Private Sub 加班審核_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 加班審核_ToolStripMenuItem.Click
        加班審核.Show()
    End Sub

    Private Sub 休假申請_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 休假申請_ToolStripMenuItem.Click
        休假申請.Show()
    End Sub

    Private Sub 休假核准_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 休假核准_ToolStripMenuItem.Click
        休假核准.Show()
    End Sub

    Private Sub 到離職管理_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 到離職管理_ToolStripMenuItem.Click
        到離職管理.Show()
    End Sub

    Private Sub 考勤表列印選擇_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 考勤表列印選擇_ToolStripMenuItem.Click
        考勤表列印選擇.Show()
    End Sub

    Private Sub 考勤位置異常清單_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 考勤位置異常清單_ToolStripMenuItem.Click
        考勤位置異常清單.Show()
    End Sub

    Private Sub 人員資料表_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 人員資料表_ToolStripMenuItem.Click
        人員資料表.MdiParent = Me
        人員資料表.Show()
    End Sub

    Private Sub 薪資資料設定_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 薪資資料設定_ToolStripMenuItem.Click
        薪資資料設定.Show()
    End Sub

    Private Sub 選擇人員_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選擇人員_ToolStripMenuItem.Click
        選擇人員.Show()
    End Sub

    Private Sub 醫師_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 醫師_ToolStripMenuItem.Click
        醫師.Show()
    End Sub

    Private Sub 醫生班表設定_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 醫生班表設定_ToolStripMenuItem.Click
        醫生班表設定.Show()
    End Sub

    Private Sub 來客資料分析表_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 來客資料分析表_ToolStripMenuItem.Click
        來客資料分析表.MdiParent = Me
        來客資料分析表.Show()
    End Sub

    Private Sub 業績獎金計算表_新_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 業績獎金計算表_新_ToolStripMenuItem.Click
        業績獎金計算表_新.MdiParent = Me
        業績獎金計算表_新.Show()
    End Sub

    Private Sub 系統綁定電腦資訊_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 系統綁定電腦資訊_ToolStripMenuItem.Click
        系統綁定電腦資訊.Show()
    End Sub
End Class
