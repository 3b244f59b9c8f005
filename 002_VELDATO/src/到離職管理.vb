''' <summary>
''' Form for saving a per-day application for one staff member against that person's attendance rows
''' for a chosen month. Clicking a person or changing the month fills 員工編号_tb and reloads the month
''' grid through Set_考勤明細, after the number, year and month are placed in the shared PA, PA1 and
''' PA2. Clicking a calendar row copies its date, reason and status into the form. 申請_bt then runs
''' the delete and add queries and reloads the grid. All queries share da, dr and conn, so each
''' loader closes conn once it has read its rows.
''' </summary>
Public Class 到離職管理
    ''' <summary>
    ''' ds holds the staff table and ds1 the month table; both are reused and cleared on every
    ''' reload.
    ''' </summary>
    Dim ds As New DataSet
    Dim ds1 As New DataSet
    ''' <summary>
    ''' Status text of the calendar row last clicked, checked before saving.
    ''' </summary>
    Dim 生效 As String
    Private Sub 讀取人員資料表()
        人員_dgv.DataSource = Nothing
        ' Clearing before Fill stops rows from an earlier load from piling up, since Fill adds to
        ' the existing DataSet.
        ds.Clear()

        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        人員_dgv.AllowUserToAddRows = False

        Call SQL_考勤系統.SQL_考勤明細表_人員()
        da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        conn.Close()

        人員_dgv.Columns(0).FillWeight = 70
        人員_dgv.Columns(1).FillWeight = 80
        人員_dgv.Columns(2).FillWeight = 100
        人員_dgv.Columns(3).Visible = False
        人員_dgv.Columns(4).Visible = False
        人員_dgv.Columns(5).Visible = False
        人員_dgv.Columns(6).Visible = False
        人員_dgv.Columns(7).Visible = False
        人員_dgv.Columns(8).Visible = False
        人員_dgv.Columns(9).Visible = False
        人員_dgv.Columns("到職日").Visible = False
        人員_dgv.Columns("CC18").Visible = False

        ' Writes 1-based row numbers into the No. column, so three staff show 1, 2 and 3.
        For i As Integer = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(i).Cells("No.").Value = i + 1
        Next i

    End Sub
    Private Sub 年份_下拉表單資料載入()
        Call SQL_考勤系統.SQL_考勤明細表_年份_下拉()
        年份_cb.Items.Clear()
        ' Each row read adds one year item; clearing the list first keeps reloads from duplicating
        ' years.
        While dr.Read
            年份_cb.Items.Add(dr("年份"))
        End While
        conn.Close()
    End Sub
    Private Sub Set_考勤明細()
        月清單_DGV.DataSource = Nothing
        ds1.Clear()
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        月清單_DGV.AllowUserToAddRows = False

        PA = 員工編號_tb.Text
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        Call SQL_休假與加班.SQL_國定假日設定_月份考勤()
        da.Fill(ds1)
        月清單_DGV.DataSource = ds1.Tables(0)
        conn.Close()

        月清單_DGV.Columns(0).FillWeight = 100
        月清單_DGV.Columns(1).FillWeight = 80
        月清單_DGV.Columns(2).FillWeight = 90
        月清單_DGV.Columns(3).FillWeight = 90
        月清單_DGV.Columns("圖片資料庫").Visible = False
        月清單_DGV.Columns("圖片編號").Visible = False
        月清單_DGV.Columns("申請時數").Visible = False

        ' Each row takes the first rule that matches. A 請假類別 starting with 補上班 stays white even on
        ' a Saturday. Weekends and 國定假日 are pink. An empty 請假類別 keeps its current colour. Any
        ' other leave type turns light yellow.
        For i As Integer = 0 To (月清單_DGV.Rows.Count - 1)
            If Microsoft.VisualBasic.Left(月清單_DGV.Rows(i).Cells("請假類別").Value.ToString, 3) = "補上班" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.White
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "國定假日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "" Then
            Else
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next
    End Sub
    Private Sub 到離職管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call 年份_下拉表單資料載入()
        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1

        請假類別_cb.SelectedIndex = 0
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text
        Call 讀取人員資料表()

        ' When CC(16) is False the staff grid is locked and the form works only on the signed-in
        ' user's own record, named from gUserName and numbered from the query result.
        If CC(16) = False Then
            人員_dgv.Enabled = False
            申請人_tb.Text = gUserName
            Call SQL_考勤系統.SQL_考勤明細表_讀取編號()

            ' If the query returns no row, 員工編號_tb keeps its previous text.
            If dr.Read Then
                員工編號_tb.Text = dr("DIN")
            End If
            Call Set_考勤明細()
        End If
    End Sub

    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick
        ' Row index -1 is a header click, which carries no data.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        員工編號_tb.Text = 人員_dgv.Item("編號", e.RowIndex).Value.ToString
        申請人_tb.Text = 人員_dgv.Item("姓名", e.RowIndex).Value.ToString
        特假日期_tb.Text = ""
        Call Set_考勤明細()
    End Sub

    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        特假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
        事由_tb.Text = 月清單_DGV.Item("事由", e.RowIndex).Value.ToString
        生效 = 月清單_DGV.Item("是否生效", e.RowIndex).Value.ToString
    End Sub

    Private Sub 申請_bt_Click(sender As Object, e As EventArgs) Handles 申請_bt.Click
        ' An empty date means no calendar row has been picked since the last person or month
        ' change.
        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
            Exit Sub
        End If

        ' 生效 holds the status of the last clicked calendar row; a change of staff or month clears the
        ' date, so a row is clicked again. Both 已核准 and 未核准 block the save.
        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Exit Sub
        End If

        ' The delete query runs before the add query, and the month grid is reloaded afterwards so
        ' the saved entry shows.
        Call SQL_系統設定.SQL_到離職申請刪除()
        Call SQL_系統設定.SQL_到離職申請新增()

        Call Set_考勤明細()

        MsgBox("儲存完成")
    End Sub

    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text
        特假日期_tb.Text = ""

        ' Both grids reload for the newly chosen year and month.
        Call 讀取人員資料表()

        Call Set_考勤明細()
    End Sub

    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
        ' On every row paint the whole grid is recoloured with the same rules as Set_考勤明細, so the
        ' colours are reapplied whenever rows are redrawn.
        For i As Integer = 0 To (月清單_DGV.Rows.Count - 1)
            If Microsoft.VisualBasic.Left(月清單_DGV.Rows(i).Cells("請假類別").Value.ToString, 3) = "補上班" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.White
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "國定假日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "" Then
            Else
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next
    End Sub


End Class
