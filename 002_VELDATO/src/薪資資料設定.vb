''' <summary>
''' Loads staff pay settings into a grid, lets the user flip the column 3 flag by clicking it, and
''' writes every row back on save. On load, Set_人員薪資資料 runs SQL_考勤系統.SQL_人員薪資資料, fills a DataSet
''' through the external da adapter, binds the first table, formats columns 4 to 9 as numbers and
''' replaces nulls there with 0. Saving copies each row's cells into the PA to PA8 variables and
''' then calls SQL_系統設定.SQL_系統使用者修改 once for that row.
''' </summary>
Public Class 薪資資料設定

    Private Sub Set_人員薪資資料()
        Dim ds As New DataSet

        人員_dgv.DataSource = Nothing

        ds.Clear()
        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        人員_dgv.AllowUserToAddRows = False

        ' Fill below uses the external da adapter, so this query call runs before it.
        SQL_考勤系統.SQL_人員薪資資料()

        da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        ' The connection is closed after the data is bound to the grid.
        conn.Close()

        人員_dgv.Columns(0).FillWeight = 30
        人員_dgv.Columns(1).Visible = False
        人員_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        人員_dgv.Columns(4).DefaultCellStyle.Format = "#,##0.0"  '格式
        人員_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        人員_dgv.Columns(5).DefaultCellStyle.Format = "#,##0.0"  '格式
        人員_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        人員_dgv.Columns(6).DefaultCellStyle.Format = "#,##0.0"  '格式
        人員_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        人員_dgv.Columns(7).DefaultCellStyle.Format = "#,##0.0"  '格式
        人員_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        人員_dgv.Columns(8).DefaultCellStyle.Format = "#,##0.0"  '格式
        人員_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        人員_dgv.Columns(9).DefaultCellStyle.Format = "#,##0.0"  '格式
        人員_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        人員_dgv.Columns(0).ReadOnly = True
        人員_dgv.Columns(2).ReadOnly = True

        ' Column 0 gets a 1-based row number, so the first row shows 1. Null values in columns 4
        ' to 9 become 0, so saving sends "0" instead of the empty string DBNull gives from
        ' ToString.
        For i = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Item(0, i).Value = i + 1
            If IsDBNull(人員_dgv.Item(4, i).Value) Then
                人員_dgv.Item(4, i).Value = 0
            End If
            If IsDBNull(人員_dgv.Item(5, i).Value) Then
                人員_dgv.Item(5, i).Value = 0
            End If
            If IsDBNull(人員_dgv.Item(6, i).Value) Then
                人員_dgv.Item(6, i).Value = 0
            End If
            If IsDBNull(人員_dgv.Item(7, i).Value) Then
                人員_dgv.Item(7, i).Value = 0
            End If
            If IsDBNull(人員_dgv.Item(8, i).Value) Then
                人員_dgv.Item(8, i).Value = 0
            End If
            If IsDBNull(人員_dgv.Item(9, i).Value) Then
                人員_dgv.Item(9, i).Value = 0
            End If
        Next
    End Sub
    Private Sub 薪資資料設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Set_人員薪資資料()
    End Sub

    Private Sub 人員_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 人員_dgv.MouseUp
        If 人員_dgv.SelectedCells.Count > 0 Then
            ' A mouse-up on column 3 flips that row's True/False value. It then moves the current
            ' cell to column 0 of the same row.
            If 人員_dgv.SelectedCells(0).ColumnIndex = 3 Then
                If 人員_dgv.Rows(人員_dgv.SelectedCells(0).RowIndex).Cells(3).Value = False Then
                    人員_dgv.Rows(人員_dgv.SelectedCells(0).RowIndex).Cells(3).Value = True
                Else
                    人員_dgv.Rows(人員_dgv.SelectedCells(0).RowIndex).Cells(3).Value = False
                End If
                人員_dgv.CurrentCell = 人員_dgv.Rows(人員_dgv.SelectedCells(0).RowIndex).Cells(0)
            End If
        End If
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        For i = 0 To 人員_dgv.Rows.Count - 1
            ' Column 1 is hidden but still holds the employee ID for each row.
            PA = 人員_dgv.Item(1, i).Value.ToString  '員工ID
            ' Column 3 is passed as its value, not converted to a string like the other columns.
            PA1 = 人員_dgv.Item(3, i).Value
            PA2 = 人員_dgv.Item(4, i).Value.ToString  '底薪
            PA3 = 人員_dgv.Item(5, i).Value.ToString  '時薪
            PA4 = 人員_dgv.Item(6, i).Value.ToString  '餐費
            PA5 = 人員_dgv.Item(7, i).Value.ToString  '其他津貼
            PA6 = 人員_dgv.Item(8, i).Value.ToString  '伙食津貼
            PA7 = 人員_dgv.Item(9, i).Value.ToString  '全勤
            PA8 = 人員_dgv.Item(10, i).Value.ToString  '其他
            ' The update is called once per row, so a grid with 12 rows makes 12 calls.
            Call SQL_系統設定.SQL_系統使用者修改()
        Next
    End Sub

End Class
