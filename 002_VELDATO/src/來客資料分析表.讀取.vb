Partial Public Class 來客資料分析表

    Private Sub 讀取客戶資料表1() '全部來客(每位客戶每個銷售日一列,依銷售日期排序)轉到人員1_dgv,判斷新舊客用
        人員1_dgv.DataSource = Nothing
        ds.Clear()
        人員1_dgv.AllowUserToAddRows = False

        SQL_來客資料1()
        da.Fill(ds)

        人員1_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub

    Private Sub 讀取客戶資料表2() '所選月份的來客轉到人員2_dgv,並標示新舊客
        人員2_dgv.DataSource = Nothing
        ds2.Clear()
        人員2_dgv.AllowUserToAddRows = False

        SQL_來客資料2()
        da.Fill(ds2)

        ' 人員1_dgv is in date order, so a customer's first row there is the first visit: that visit
        ' is 新客, every later one 舊客.
        Dim 首次 As New Dictionary(Of String, String)
        For Each r As DataRow In ds.Tables(0).Rows
            If Not 首次.ContainsKey(r("客戶編號").ToString) Then 首次.Add(r("客戶編號").ToString, r("銷售日期").ToString)
        Next
        For Each r As DataRow In ds2.Tables(0).Rows
            If 首次.ContainsKey(r("客戶編號").ToString) AndAlso 首次(r("客戶編號").ToString) < r("銷售日期").ToString Then
                r("新舊客") = "舊客"
            Else
                r("新舊客") = "新客"
            End If
        Next

        人員2_dgv.DataSource = ds2.Tables(0)
        conn.Close()
    End Sub

    Private Sub 讀取客戶資料表4() '每位客戶一列轉到人員3_dgv(累計客數)
        人員3_dgv.DataSource = Nothing
        ds4.Clear()
        人員3_dgv.AllowUserToAddRows = False

        SQL_來客資料4()
        da.Fill(ds4)

        人員3_dgv.DataSource = ds4.Tables(0)
        conn.Close()
    End Sub

    Private Sub 讀取客戶資料表5() '來客分析歷史資料轉到月份分析1_dgv
        月份分析1_dgv.DataSource = Nothing
        ds5.Clear()
        月份分析1_dgv.AllowUserToAddRows = False

        SQL_來客資料5()
        da.Fill(ds5)

        月份分析1_dgv.DataSource = ds5.Tables(0)
        conn.Close()
    End Sub

    ''' <summary>
    ''' The row of the month in 月份_cb gets its 新客, 舊客 and 總來客數 from 人員2_dgv and their whole-number
    ''' shares. Every row with a 總來客數 gets its per-visitor amounts, and 最高紀錄_tb, 實收最高_tb and
    ''' 實收最低_tb get the best and worst months, which 比例圖片1 and SET_彙總計算 read.
    ''' </summary>
    Private Sub 比例計算1()
        Dim 新客 As Integer = 0
        Dim 舊客 As Integer = 0
        For Each r As DataGridViewRow In 人員2_dgv.Rows
            If r.Cells("新舊客").Value = "新客" Then 新客 = 新客 + 1 Else 舊客 = 舊客 + 1
        Next

        Dim 最高 As Double = 0
        Dim 實收最高 As Double = 0
        Dim 實收最低 As Double = 0
        Dim 第一筆 As Boolean = True
        For Each row As DataGridViewRow In 月份分析_dgv.Rows
            If row.Cells("月份").Value = 月份_cb.Text Then
                row.Cells("新客").Value = 新客
                row.Cells("舊客").Value = 舊客
                row.Cells("總來客數").Value = 新客 + 舊客
                row.Cells("新客比").Value = IIf(新客 + 舊客 = 0, 0, Int(新客 / (新客 + 舊客) * 100))
                row.Cells("舊客比").Value = IIf(新客 + 舊客 = 0, 0, Int(舊客 / (新客 + 舊客) * 100))
            End If

            If Not IsDBNull(row.Cells("總來客數").Value) AndAlso Not IsDBNull(row.Cells("實收業績").Value) Then
                If row.Cells("總來客數").Value > 0 Then
                    row.Cells("實收/客").Value = row.Cells("實收業績").Value / row.Cells("總來客數").Value
                    row.Cells("償還/客").Value = row.Cells("償還業績").Value / row.Cells("總來客數").Value
                    row.Cells("業績/客").Value = row.Cells("總業績").Value / row.Cells("總來客數").Value
                End If
                If row.Cells("總來客數").Value > 最高 Then 最高 = row.Cells("總來客數").Value
                If 第一筆 OrElse row.Cells("實收業績").Value > 實收最高 Then 實收最高 = row.Cells("實收業績").Value
                If 第一筆 OrElse row.Cells("實收業績").Value < 實收最低 Then 實收最低 = row.Cells("實收業績").Value
                第一筆 = False
            End If
        Next

        最高紀錄_tb.Text = 最高
        實收最高_tb.Text = 實收最高
        實收最低_tb.Text = 實收最低
    End Sub

    ' Mono's DataGridView makes no column for a Byte() field of the query (.NET makes a picture column), puts a
    ' value into the bound row as it is (.NET turns a picture into the field's Byte()) and sets no new widths
    ' when a FillWeight changes. So the picture columns are put where the query has them, as the column
    ' numbers of the callers count them, a picture written into the grid is kept as its bytes, and the grid
    ' lays its columns out again once the caller has set their weights. DataSource = Nothing leaves the
    ' picture columns of an earlier binding in front of the new bound ones, so all of them are taken out
    ' before each is put back.
    Private Sub 月份分析_dgv_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles 月份分析_dgv.DataBindingComplete
        If Not TypeOf 月份分析_dgv.DataSource Is DataTable Then Exit Sub
        Dim t As DataTable = 月份分析_dgv.DataSource
        For Each c As DataColumn In t.Columns
            If c.DataType Is GetType(Byte()) AndAlso 月份分析_dgv.Columns.Contains(c.ColumnName) Then 月份分析_dgv.Columns.Remove(c.ColumnName)
        Next
        For Each c As DataColumn In t.Columns
            If c.DataType Is GetType(Byte()) Then 月份分析_dgv.Columns.Insert(c.Ordinal, New DataGridViewImageColumn With {.Name = c.ColumnName, .DataPropertyName = c.ColumnName})
        Next
        RemoveHandler t.ColumnChanging, AddressOf 圖片存為位元組
        AddHandler t.ColumnChanging, AddressOf 圖片存為位元組
        If 月份分析_dgv.IsHandleCreated Then 月份分析_dgv.BeginInvoke(New MethodInvoker(AddressOf 月份分析_dgv.PerformLayout))
    End Sub

    Private Sub 圖片存為位元組(sender As Object, e As DataColumnChangeEventArgs)
        If TypeOf e.ProposedValue Is Image AndAlso e.Column.DataType Is GetType(Byte()) Then
            e.ProposedValue = New ImageConverter().ConvertTo(e.ProposedValue, GetType(Byte()))
        End If
    End Sub

End Class
