Public Class 人員資料表
    Private Sub 讀取人員資料表()
        人員清單_dgv.DataSource = Nothing '清空
        ds.Clear()
        人員清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員清單_dgv.ColumnHeadersHeight = 25
        人員清單_dgv.AllowUserToAddRows = False
        If 在職_ch.Checked Then
            SQL2 = " WHERE IsLockedOut = 0 "
        ElseIf 離職1_ch.Checked Then
            SQL2 = " WHERE IsLockedOut = 1 "
        Else
            SQL2 = ""
        End If
        SQL_人員資料()
        da.Fill(ds)
        人員清單_dgv.DataSource = ds.Tables(0)
        conn.Close()
        '設定欄位寬度
        人員清單_dgv.Columns(0).FillWeight = 50 'UID
        人員清單_dgv.Columns(1).FillWeight = 50 'DIN
        人員清單_dgv.Columns(2).FillWeight = 50 'PIN
        人員清單_dgv.Columns(3).FillWeight = 80 'UserName
        人員清單_dgv.Columns(4).FillWeight = 50 'Sex
        人員清單_dgv.Columns(5).FillWeight = 70 'Password
        人員清單_dgv.Columns(6).FillWeight = 100 'PasswordQuestion
        人員清單_dgv.Columns(7).FillWeight = 100 'PasswordAnswer
        人員清單_dgv.Columns(8).FillWeight = 70 'IsApproved
        人員清單_dgv.Columns(9).FillWeight = 70 'IsLockedOut
        人員清單_dgv.Columns(10).FillWeight = 130 'CreateDate
        人員清單_dgv.Columns(11).FillWeight = 130 'LastLoginDate
        人員清單_dgv.Columns(12).FillWeight = 50 'DeptId
        人員清單_dgv.Columns(13).FillWeight = 50 'AttId
        人員清單_dgv.Columns(14).FillWeight = 50 'RuleId
        人員清單_dgv.Columns(15).FillWeight = 70 'WeekendId
        人員清單_dgv.Columns(16).FillWeight = 80 'LastUpdatedUID
        人員清單_dgv.Columns(17).FillWeight = 130 'LastUpdatedDate
        人員清單_dgv.Columns(18).FillWeight = 100 'Comment
    End Sub
    Private ReadOnly ds As New DataSet
    Private Sub 人員資料表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '設定本視窗為 MDI 子視窗
        Me.MdiParent = GRAMS_SYS
        '視窗最大化顯示
        Me.WindowState = FormWindowState.Maximized
        '滾輪
        Me.AutoScroll = True
        讀取人員資料表()
    End Sub

    Private Sub 人員清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員清單_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            UID_tb.Text = 人員清單_dgv.Item("UID", e.RowIndex).Value.ToString '編號
            DIN_tb.Text = 人員清單_dgv.Item("DIN", e.RowIndex).Value.ToString
            PIN_tb.Text = 人員清單_dgv.Item("PIN", e.RowIndex).Value.ToString
            UserName_tb.Text = 人員清單_dgv.Item("UserName", e.RowIndex).Value.ToString
            Sex_tb.Text = 人員清單_dgv.Item("Sex", e.RowIndex).Value.ToString
            Password_tb.Text = 人員清單_dgv.Item("Password", e.RowIndex).Value.ToString
            PasswordQuestion_tb.Text = 人員清單_dgv.Item("PasswordQuestion", e.RowIndex).Value.ToString
            PasswordAnswer_tb.Text = 人員清單_dgv.Item("PasswordAnswer", e.RowIndex).Value.ToString
            已核准_ch.Checked = CBool(人員清單_dgv.Item("IsApproved", e.RowIndex).Value.ToString)
            離職_ch.Checked = CBool(人員清單_dgv.Item("IsLockedOut", e.RowIndex).Value.ToString)
            CreateDate_tb.Text = 人員清單_dgv.Item("CreateDate", e.RowIndex).Value.ToString
            LastLoginDate_tb.Text = 人員清單_dgv.Item("LastLoginDate", e.RowIndex).Value.ToString
            DeptId_tb.Text = 人員清單_dgv.Item("DeptId", e.RowIndex).Value.ToString
            AttId_tb.Text = 人員清單_dgv.Item("AttId", e.RowIndex).Value.ToString
            RuleId_tb.Text = 人員清單_dgv.Item("RuleId", e.RowIndex).Value.ToString
            WeekendId_tb.Text = 人員清單_dgv.Item("WeekendId", e.RowIndex).Value.ToString
            LastUpdatedUID_tb.Text = 人員清單_dgv.Item("LastUpdatedUID", e.RowIndex).Value.ToString
            LastUpdatedDate_tb.Text = 人員清單_dgv.Item("LastUpdatedDate", e.RowIndex).Value.ToString
            Comment_tb.Text = 人員清單_dgv.Item("Comment", e.RowIndex).Value.ToString
            If IsDate(CreateDate_tb.Text) Then CreateDate_tb.Text = Format(CDate(CreateDate_tb.Text), "yyyy/MM/dd HH:mm:ss")
            If IsDate(LastLoginDate_tb.Text) Then LastLoginDate_tb.Text = Format(CDate(LastLoginDate_tb.Text), "yyyy/MM/dd HH:mm:ss")
            If IsDate(LastUpdatedDate_tb.Text) Then LastUpdatedDate_tb.Text = Format(CDate(LastUpdatedDate_tb.Text), "yyyy/MM/dd HH:mm:ss")
        End If
    End Sub

    Private Sub 重讀_bt_Click(sender As Object, e As EventArgs) Handles 重讀_bt.Click
        讀取人員資料表()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        If UID_tb.Text = "" Then
            Exit Sub
        End If
        PA = DIN_tb.Text '人員編號
        PA17 = PIN_tb.Text '人員編號
        PA1 = UserName_tb.Text '人員名稱
        PA2 = Sex_tb.Text
        PA3 = Password_tb.Text
        PA4 = PasswordQuestion_tb.Text
        PA5 = PasswordAnswer_tb.Text
        PA6 = 已核准_ch.Checked
        PA7 = 離職_ch.Checked
        PA8 = CreateDate_tb.Text
        PA9 = LastLoginDate_tb.Text
        PA10 = DeptId_tb.Text
        PA11 = AttId_tb.Text
        PA12 = RuleId_tb.Text
        PA13 = WeekendId_tb.Text
        PA14 = LastUpdatedUID_tb.Text
        PA15 = LastUpdatedDate_tb.Text
        PA16 = Comment_tb.Text
        SQL_人員修改() '查詢語言 修該
        讀取人員資料表()
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If UID_tb.Text = "" Then
            Exit Sub
        End If
        PA = DIN_tb.Text '人員PA編號
        PA18 = UID_tb.Text '人員CA編號
        PA17 = PIN_tb.Text '人員編號
        PA1 = UserName_tb.Text '人員名稱
        PA2 = Sex_tb.Text
        PA3 = Password_tb.Text
        PA4 = PasswordQuestion_tb.Text
        PA5 = PasswordAnswer_tb.Text
        PA6 = 已核准_ch.Checked
        PA7 = 離職_ch.Checked
        PA8 = CreateDate_tb.Text
        PA9 = LastLoginDate_tb.Text
        PA10 = DeptId_tb.Text
        PA11 = AttId_tb.Text
        PA12 = RuleId_tb.Text
        PA13 = WeekendId_tb.Text
        PA14 = LastUpdatedUID_tb.Text
        PA15 = LastUpdatedDate_tb.Text
        PA16 = Comment_tb.Text
        SQL_人員資料確認()
        If dr.Read = True Then
            MsgBox("該號碼已有人員使用!!")
            Exit Sub
        Else
            SQL_人員新增()
        End If
        讀取人員資料表()
    End Sub
    Private Sub 在職_ch_Click(sender As Object, e As EventArgs) Handles 在職_ch.Click
        在職_ch.Checked = True
        離職1_ch.Checked = False
        全部_ch.Checked = False
        讀取人員資料表()
    End Sub

    Private Sub 離職1_ch_Click(sender As Object, e As EventArgs) Handles 離職1_ch.Click
        在職_ch.Checked = False
        離職1_ch.Checked = True
        全部_ch.Checked = False
        讀取人員資料表()
    End Sub

    Private Sub 全部_ch_Click(sender As Object, e As EventArgs) Handles 全部_ch.Click
        在職_ch.Checked = False
        離職1_ch.Checked = False
        全部_ch.Checked = True
        讀取人員資料表()
    End Sub

    Private Sub UID_tb_TextChanged(sender As Object, e As EventArgs) Handles UID_tb.TextChanged
        If UID_tb.Text = "" Then
            Exit Sub
        End If
        If IsNumeric(UID_tb.Text) = True Then
            DIN_tb.Text = CStr(CInt(UID_tb.Text) + 2)
            PIN_tb.Text = CStr(CInt(UID_tb.Text) + 2)
        End If
    End Sub
End Class
