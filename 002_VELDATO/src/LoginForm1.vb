Public Class LoginForm1
    ' True when this computer is registered with 考勤綁定: it then runs the attendance kiosk.
    Private 考勤主機 As Boolean

    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        登入人IP = My.Settings.登入人IP
        登入人SQL = My.Settings.登入人SQL
        登入人IP2 = My.Settings.登入人IP2
        登入人SQL2 = My.Settings.登入人SQL2
        SQL_連線字串_考勤()
        SQL_連線字串_ERP()
        ' The right columns CC01 ... CC29, in order, so that CC(n) is column CCnn.
        登入權限 = ""
        For n = 1 To UBound(CC)
            登入權限 = 登入權限 & ", 使用者權限管理表.CC" & Format(n, "00")
        Next

        使用者_cb.Items.Clear()
        SQL_登入與主程式.SQL_使用者下拉清單()
        While dr.Read
            使用者_cb.Items.Add(dr("UserName").ToString)
        End While
        conn.Close()
        If 使用者_cb.Items.Count > 0 Then 使用者_cb.SelectedIndex = 0

        ' This computer's first disk, read as 系統綁定電腦資訊 registers it.
        PA2 = "" : PA3 = "" : PA4 = ""
        Dim 硬碟 As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        For Each item As System.Management.ManagementObject In 硬碟.Get()
            PA2 = CStr(item("size"))
            PA3 = CStr(item("serialnumber"))
            PA4 = CStr(item("Model"))
            Exit For
        Next
        SQL_登入與主程式.SQL_電腦綁定()
        考勤主機 = dr.Read AndAlso CBool(dr("考勤綁定"))
        conn.Close()
    End Sub

    Private Sub LoginForm1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If 考勤主機 Then
            Me.Hide()
            考勤打卡主機.Show()
        End If
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        PA = 使用者_cb.Text
        SQL_登入與主程式.SQL_使用者密碼讀取()
        Dim 密碼相符 As Boolean = dr.Read AndAlso dr("Password").ToString = 密碼_tb.Text
        conn.Close()
        If Not 密碼相符 Then
            MsgBox("密碼錯誤")
            Exit Sub
        End If

        Array.Clear(CC, 0, CC.Length)
        SQL_登入與主程式.SQL_使用者權限讀取()
        If dr.Read Then
            For n = 1 To UBound(CC)
                CC(n) = Not IsDBNull(dr("CC" & Format(n, "00"))) AndAlso CBool(dr("CC" & Format(n, "00")))
            Next
        End If
        conn.Close()

        gUserName = 使用者_cb.Text
        GRAMS_SYS.Show()
        Me.Hide()
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
End Class
