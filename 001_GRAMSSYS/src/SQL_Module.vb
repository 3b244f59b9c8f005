Module SQL_Module
    Friend conn As New SqlConnection
    Friend da As SqlDataAdapter
    Friend dr As SqlDataReader
    Friend SQL1 As String
    Friend ConString As String

    '-- 先關閉上一個連線(呼叫端常留下未關閉的 dr),再以 ConString 開啟
    Friend Sub ConnOpen()
        conn.Close()
        conn.ConnectionString = ConString
        conn.Open()
    End Sub

    '-- 參數: SQL1 的每個 @名稱 後接其值 ("@PA", PA, ...); Nothing 以 NULL 傳入
    Friend Sub CmdSet_For_DGV(ParamArray 參數() As Object)
        da = New SqlDataAdapter(SQL1, conn)
        加入參數(da.SelectCommand, 參數)
    End Sub

    '-- SELECT 與 INSERT/UPDATE/DELETE 都經由此處執行
    Friend Sub CmdSet_For_dr(ParamArray 參數() As Object)
        Dim cmd As New SqlCommand(SQL1, conn)
        加入參數(cmd, 參數)
        dr = cmd.ExecuteReader()
    End Sub

    Private Sub 加入參數(cmd As SqlCommand, 參數() As Object)
        For i = 0 To 參數.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(參數(i)), If(參數(i + 1), DBNull.Value))
        Next
    End Sub
End Module
