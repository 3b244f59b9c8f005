Partial Public Class 來客資料分析表

    ' One row per customer and sales day, over all months: 比例計算1 finds each customer's first visit here.
    Private Sub 讀取客戶資料表1()
        Dim ds As New DataSet
        人員1_dgv.DataSource = Nothing
        人員1_dgv.AllowUserToAddRows = False
        SQL_來客資料1()
        da.Fill(ds)
        人員1_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub

    ' The customers of the month in 月份_cb, one row per customer and sales day.
    Private Sub 讀取客戶資料表2()
        Dim ds As New DataSet
        人員2_dgv.DataSource = Nothing
        人員2_dgv.AllowUserToAddRows = False
        SQL_來客資料2()
        da.Fill(ds)
        人員2_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub

    ' Every customer once.
    Private Sub 讀取客戶資料表4()
        Dim ds As New DataSet
        人員3_dgv.DataSource = Nothing
        人員3_dgv.AllowUserToAddRows = False
        SQL_來客資料4()
        da.Fill(ds)
        人員3_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub

    ' The saved month figures (來客分析歷史資料).
    Private Sub 讀取客戶資料表5()
        Dim ds As New DataSet
        月份分析1_dgv.DataSource = Nothing
        月份分析1_dgv.AllowUserToAddRows = False
        SQL_來客資料5()
        da.Fill(ds)
        月份分析1_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub

    ' For the month selected in 月份_cb (its customers are in 人員2_dgv): 總來客數 is the number of its
    ' customers, 新客 those whose first visit (人員1_dgv) falls in that month, 舊客 the others, and 新客比 and
    ' 舊客比 their whole-number percentages. Then 最高紀錄_tb and 實收最高_tb get the highest 總來客數 and
    ' 實收業績 of all months, which 比例圖片1 measures against.
    Private Sub 比例計算1()
        Dim 月份 As String = 月份_cb.Text
        If 月份 <> "" Then
            Dim 首次 As New Dictionary(Of String, String)
            For Each row As DataGridViewRow In 人員1_dgv.Rows
                Dim 客戶 As String = row.Cells("客戶編號").Value.ToString
                Dim 日期 As String = row.Cells("銷售日期").Value.ToString
                If Not 首次.ContainsKey(客戶) OrElse 日期 < 首次(客戶) Then 首次(客戶) = 日期
            Next
            Dim 客戶們 As New HashSet(Of String)
            For Each row As DataGridViewRow In 人員2_dgv.Rows
                客戶們.Add(row.Cells("客戶編號").Value.ToString)
            Next
            Dim 新客 As Integer = 0
            For Each 客戶 In 客戶們
                If 首次.ContainsKey(客戶) AndAlso Strings.Left(首次(客戶), 5) = 月份 Then 新客 = 新客 + 1
            Next
            Dim 總數 As Integer = 客戶們.Count
            Dim 舊客 As Integer = 總數 - 新客
            For Each row As DataGridViewRow In 月份分析_dgv.Rows
                If row.Cells("月份").Value.ToString = 月份 Then
                    row.Cells("新客").Value = 新客
                    row.Cells("舊客").Value = 舊客
                    row.Cells("總來客數").Value = 總數
                    row.Cells("新客比").Value = If(總數 = 0, 0, Int(新客 / 總數 * 100))
                    row.Cells("舊客比").Value = If(總數 = 0, 0, Int(舊客 / 總數 * 100))
                End If
            Next
        End If

        Dim 最高來客 As Double = 0
        Dim 最高實收 As Double = 0
        For Each row As DataGridViewRow In 月份分析_dgv.Rows
            If Not IsDBNull(row.Cells("總來客數").Value) AndAlso row.Cells("總來客數").Value > 最高來客 Then 最高來客 = row.Cells("總來客數").Value
            If Not IsDBNull(row.Cells("實收業績").Value) AndAlso row.Cells("實收業績").Value > 最高實收 Then 最高實收 = row.Cells("實收業績").Value
        Next
        最高紀錄_tb.Text = 最高來客
        實收最高_tb.Text = 最高實收
    End Sub

End Class
