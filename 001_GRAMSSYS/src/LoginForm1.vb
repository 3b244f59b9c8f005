Public Class LoginForm1
    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        登入人IP = My.Settings.登入人IP
        登入人SQL = My.Settings.登入人SQL
        SQL_連線字串_正式()
        SQL_使用者下拉清單()
        While dr.Read
            使用者_cb.Items.Add(dr("UserName"))
        End While
        conn.Close()
        If 使用者_cb.Items.Count > 0 Then 使用者_cb.SelectedIndex = 0
    End Sub

    Private Sub 登入_bt_Click(sender As Object, e As EventArgs) Handles 登入_bt.Click
        PA = 使用者_cb.Text
        SQL_使用者密碼讀取()
        If Not dr.Read OrElse dr("Password").ToString <> 密碼_tb.Text Then
            conn.Close()
            MsgBox("帳號或密碼錯誤")
            Exit Sub
        End If
        '-- 權限欄位 CC01..CC18 讀入 CC(1)..CC(18)
        登入權限 = ""
        For i = 1 To UBound(CC)
            登入權限 &= ", 使用者權限管理表.CC" & Format(i, "00")
        Next
        SQL_使用者權限讀取()
        If dr.Read Then
            For i = 1 To UBound(CC)
                CC(i) = dr("CC" & Format(i, "00"))
            Next
        End If
        conn.Close()
        gUserName = 使用者_cb.Text
        GRAMS_SYS.Show()
        Me.Hide()
    End Sub

    Private Sub 取消_bt_Click(sender As Object, e As EventArgs) Handles 取消_bt.Click
        Me.Close()
    End Sub
End Class
