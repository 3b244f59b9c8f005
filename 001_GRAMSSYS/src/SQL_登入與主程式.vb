Module SQL_登入與主程式

#Region "SQL_登入與主程式"

    Friend Sub SQL_FTP伺服器登入位置()
        '-- 建立連線
        Call ConnOpen()
        SQL1 = "SELECT  FTP地址, FTP帳號, FTP密碼, FTP物理位置 FROM FTP資料庫管理 WHERE 地區 LIKE N'設計'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_使用者下拉清單()
        Call ConnOpen()
        SQL1 = "SELECT UserName FROM ras_Users WHERE IsLockedOut = 0 ORDER BY UserName"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_系統版本號讀取()
        Call ConnOpen()

        ' Has no WHERE clause, so every row of the version table is returned.
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理 "

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_使用者密碼讀取()
        Call ConnOpen()
        SQL1 = "SELECT ras_Enroll.Password
                FROM   ras_Enroll INNER JOIN ras_Users ON ras_Enroll.DIN = ras_Users.DIN
                WHERE (ras_Enroll.BackupNumber = 10) AND (ras_Users.UserName = @UserName)"

        CmdSet_For_dr("@UserName", PA)
    End Sub

    Friend Sub SQL_使用者權限讀取()
        Call ConnOpen()
        ' 登入權限 is inserted straight into the select list after DIN, so it has to be empty or begin
        ' with a comma.
        SQL1 = "SELECT  使用者權限管理表.DIN " + 登入權限 + "
                    FROM    使用者權限管理表 INNER JOIN
                            ras_Users ON 使用者權限管理表.DIN = ras_Users.DIN
                    WHERE  (ras_Users.UserName = @UserName)"

        CmdSet_For_dr("@UserName", PA)
    End Sub

#End Region

End Module
