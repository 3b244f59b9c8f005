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

    Friend Sub CmdSet_For_DGV()
        da = New SqlDataAdapter(SQL1, conn)
    End Sub

    '-- SELECT 與 INSERT/UPDATE/DELETE 都經由此處執行
    Friend Sub CmdSet_For_dr()
        dr = New SqlCommand(SQL1, conn).ExecuteReader()
    End Sub
End Module
