''' <summary>
''' Fills three shared connection-string variables from the login server and database fields; each
''' sub must run after those fields are set, because it copies their current values.
''' </summary>
Module SQL_連線字串
    '---------公用-----------
    Friend Sub SQL_連線字串_ERP()
        ConString1 = "Data Source=" & 登入人IP2 & ";Initial Catalog=" & 登入人SQL2 & ";Persist Security Info=True;User ID=<db_user>;Password=<db_password>;Max pool size = 200;Connection Timeout=0"
    End Sub

    Friend Sub SQL_連線字串_考勤()
        ConString = "Data Source=" & 登入人IP & ";Initial Catalog=" & 登入人SQL & ";Persist Security Info=True;User ID=<db_user>;Password=<db_password>;Max pool size = 200;Connection Timeout=0"
    End Sub

    Friend Sub SQL_連線字串_圖片資料庫()
        ' Uses the same server as ConString but takes the 圖片庫 catalog instead of 登入人SQL.
        ConString2 = "Data Source=" & 登入人IP & ";Initial Catalog=" & 圖片庫 & ";Persist Security Info=True;User ID=<db_user>;Password=<db_password>;Max pool size = 200;Connection Timeout=0"
    End Sub

End Module
