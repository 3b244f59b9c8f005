' A doctor picker form: when shown, it fills a header-less grid from a query, then deletes any
' leftover SYS-UPDATE.exe and LIVE.txt in the startup folder. Clicking a data row stores that
' row's first-column value in the shared PA and closes the form, first opening 適應症選擇 unless 非第一次
' is True.
Imports System.IO

Public Class 醫師
    Private Sub Set_醫師設定()
        Dim ds As New DataSet
        醫師_dgv.DataSource = Nothing
        ds.Clear()
        醫師_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        醫師_dgv.ColumnHeadersHeight = 25
        醫師_dgv.AllowUserToAddRows = False
        醫師_dgv.ColumnHeadersVisible = False
        醫師_dgv.RowTemplate.Height = 36
        SQL_業務系統.SQL_醫生清單()
        da.Fill(ds)
        醫師_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub
    Private Sub 醫師_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub 醫師_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Set_醫師設定()
        Dim NowPath As String = Application.StartupPath
        ' Each file is deleted only if it exists, so a missing file is simply skipped.
        If File.Exists(NowPath & "\SYS-UPDATE.exe") Then
            IO.File.Delete(NowPath & "\SYS-UPDATE.exe")
        End If
        If File.Exists(NowPath & "\LIVE.txt") Then
            IO.File.Delete(NowPath & "\LIVE.txt")
        End If
    End Sub

    Private Sub 醫師_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 醫師_dgv.CellClick
        ' Row index -1 is the column header row, so clicks there do nothing.
        If e.RowIndex = -1 Then

        Else
            If 非第一次 = False Then
                PA = 醫師_dgv.Item(0, e.RowIndex).Value.ToString()
                適應症選擇.Show()
                Me.Close()
            Else
                PA = 醫師_dgv.Item(0, e.RowIndex).Value.ToString()
                Me.Close()
            End If
        End If
    End Sub
End Class
