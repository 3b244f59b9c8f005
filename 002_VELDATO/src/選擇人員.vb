''' <summary>
''' On load, fills 人員1_dgv from the detail-table read and 人員_dgv from the staff list, with every 選擇
''' box unchecked. Each loader calls a SQL_總務系統 routine, then fills from the shared da and closes
''' conn. Clicking 加入 clears the detail table and inserts one entry per checked person, via PA58.
''' </summary>
Public Class 選擇人員
    Private Sub 選擇人員_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Set_清單2()
        Call Set_清單1()
    End Sub

    Private Sub Set_清單2()
        Dim ds2 As New DataSet
        人員1_dgv.DataSource = Nothing
        ds2.Clear()

        人員1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員1_dgv.ColumnHeadersHeight = 25
        人員1_dgv.AllowUserToAddRows = False


        ' This call must come before da.Fill, because Fill uses the shared adapter as this call
        ' leaves it.
        SQL_總務系統.SQL_通用_明細表讀取()

        da.Fill(ds2)
        人員1_dgv.DataSource = ds2.Tables(0)

        conn.Close()

    End Sub

    Private Sub Set_清單1()
        Dim ds2 As New DataSet
        人員_dgv.DataSource = Nothing
        ds2.Clear()

        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        人員_dgv.AllowUserToAddRows = False

        SQL_總務系統.SQL_通用_人員清單()

        da.Fill(ds2)
        人員_dgv.DataSource = ds2.Tables(0)

        conn.Close()


        人員_dgv.Columns(0).FillWeight = 30
        人員_dgv.Columns(1).FillWeight = 40
        人員_dgv.Columns(2).FillWeight = 30
        ' Setting each 選擇 cell to False up front means Convert.ToBoolean in 加入_bt_Click gets a
        ' Boolean for unchecked rows too.
        For a As Integer = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(a).Cells("選擇").Value = False
        Next
    End Sub

    Private Sub 加入_bt_Click(sender As Object, e As EventArgs) Handles 加入_bt.Click
        ' Deleting first makes the checked rows replace the detail table rather than add to it, so
        ' saving with nothing checked leaves it empty.
        SQL_總務系統.SQL_通用_明細表刪除()
        For Each dgdr As DataGridViewRow In 人員_dgv.Rows
            If Convert.ToBoolean(dgdr.Cells("選擇").Value) Then
                PA58 = dgdr.Cells("姓名").Value.ToString

                SQL_總務系統.SQL_通用_明細表新增()

            End If
        Next
        MsgBox("編輯完成")
        Me.Close()
    End Sub
End Class
