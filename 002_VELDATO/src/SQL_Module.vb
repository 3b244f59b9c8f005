Module SQL_Module
    ' One shared connection for the attendance, ERP and picture databases; each ConnOpen* closes it
    ' first, because callers leave readers open, and then points it at its own database.
    Friend conn As New SqlConnection
    Friend da As SqlDataAdapter
    Friend dr As SqlDataReader
    Friend SQL1 As String
    Friend SQL2 As String
    Friend ConString As String
    Friend ConString1 As String
    Friend ConString2 As String

    Friend Sub ConnOpen()
        conn.Close()
        SQL_連線字串_考勤()
        conn.ConnectionString = ConString
        conn.Open()
    End Sub

    Friend Sub ConnOpen_ERP()
        conn.Close()
        SQL_連線字串_ERP()
        conn.ConnectionString = ConString1
        conn.Open()
    End Sub

    Friend Sub ConnOpen_圖庫SQL()
        conn.Close()
        SQL_連線字串_圖片資料庫()
        conn.ConnectionString = ConString2
        conn.Open()
    End Sub

    ' 參數 gives each @name of SQL1 followed by its value ("@PA", PA, ...); Nothing goes as NULL.
    Friend Sub CmdSet_For_DGV(ParamArray 參數() As Object)
        da = New SqlDataAdapter(SQL1, conn)
        加入參數(da.SelectCommand, 參數)
    End Sub

    ' Runs SQL1 (a SELECT, or an INSERT/UPDATE/DELETE) and leaves its reader in dr.
    Friend Sub CmdSet_For_dr(ParamArray 參數() As Object)
        Dim cmd As New SqlCommand(SQL1, conn)
        加入參數(cmd, 參數)
        dr = cmd.ExecuteReader()
    End Sub

    ' As CmdSet_For_dr, with @binary_file holding the bytes of the file at PA49.
    Friend Sub CmdSet_For_dr_pic(ParamArray 參數() As Object)
        Dim cmd As New SqlCommand(SQL1, conn)
        cmd.Parameters.Add("@binary_file", SqlDbType.VarBinary, -1).Value = IO.File.ReadAllBytes(PA49)
        加入參數(cmd, 參數)
        dr = cmd.ExecuteReader()
    End Sub

    Private Sub 加入參數(cmd As SqlCommand, 參數() As Object)
        For i = 0 To 參數.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(參數(i)), If(參數(i + 1), DBNull.Value))
        Next
    End Sub
End Module
