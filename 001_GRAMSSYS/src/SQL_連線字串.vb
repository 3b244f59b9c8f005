''' <summary>
''' Builds the SQL Server connection string kept in SQL_Module.ConString from the login server
''' address and database name in 全域變數. Both procedures yield identical text, so whichever ran last
''' sets it.
''' </summary>
Module SQL_連線字串
    '=============================================='
    Friend Sub SQL_連線字串_測試()
        ' Connection Timeout=0 makes opening a connection wait without limit, and the pool allows
        ' at most 200 connections.
        SQL_Module.ConString =
            "Data Source=" & 全域變數.登入人IP & ";" &
            "Initial Catalog=" & 全域變數.登入人SQL & ";" &
            "Persist Security Info=True;" &
            "User ID=<db-user>;" &
            "Password=<db-password>;" &
            "Max pool size = 200;" &
            "Connection Timeout=0"

    End Sub

    '=============================================='
    Friend Sub SQL_連線字串_正式()
        ' Same settings as the test procedure, so a change made to one must be made to the other.
        SQL_Module.ConString =
            "Data Source=" & 全域變數.登入人IP & ";" &
            "Initial Catalog=" & 全域變數.登入人SQL & ";" &
            "Persist Security Info=True;" &
            "User ID=<db-user>;" &
            "Password=<db-password>;" &
            "Max pool size = 200;" &
            "Connection Timeout=0"

    End Sub

    '=============================================='


End Module
