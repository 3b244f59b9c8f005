''' <summary>
''' Shows one employee's attendance for a chosen year and month, and saves a leave request for a
''' single working day. On load, the form fills the year list, selects today's year and month, and
''' loads the staff grid. When CC(16) is False, it also fixes the employee to gUserName and shows
''' that employee's month. Clicking a staff row or changing the month reloads the month grid through
''' Set_考勤明細, which copies the number, year and month into shared fields before calling its query
''' helper. Clicking a day copies its details and approval status into the form. The apply button
''' then runs the delete and insert helpers and reloads the month.
''' </summary>
Public Class 休假申請
    ''' <summary>
    ''' Cleared before every Fill, so reloading replaces the staff rows instead of appending to
    ''' them.
    ''' </summary>
    ReadOnly ds As New DataSet '儲存考勤資料用
    ReadOnly ds1 As New DataSet '顯示本月考勤資料

    ''' <summary>
    ''' Approval status of the last valid day clicked; a weekend or holiday click clears the date
    ''' box but leaves this value unchanged.
    ''' </summary>
    Dim 生效 As String

    Private Sub 讀取人員資料表()

        人員_dgv.DataSource = Nothing
        ds.Clear()

        '設定標頭長度
        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        '不容許最後空白行
        人員_dgv.AllowUserToAddRows = False

        SQL_考勤明細表_人員()

        da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        conn.Close()

        '設定欄位寬度
        人員_dgv.Columns(0).FillWeight = 70  '編號
        人員_dgv.Columns(1).FillWeight = 80  '姓名
        人員_dgv.Columns(2).FillWeight = 100  '職稱

        人員_dgv.Columns(3).Visible = False  '隱藏userid欄位

        '設定資料列號------------------------------------------------
        For RowsIndex As Integer = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(RowsIndex).Cells("No.").Value = RowsIndex + 1
        Next
    End Sub

    Private Sub 年份_下拉表單資料載入()

        SQL_考勤明細表_年份_下拉()

        年份_cb.Items.Clear()
        ' Adds one item per row the year helper returns; the connection is closed only after the
        ' reader is exhausted.
        While dr.Read
            年份_cb.Items.Add(dr("年份"))
        End While

        conn.Close()

    End Sub


    Private Sub Set_考勤明細()

        月清單_DGV.DataSource = Nothing
        ds1.Clear()

        '設定標頭長度
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        '不容許最後空白行
        月清單_DGV.AllowUserToAddRows = False

        ' These shared fields are set before the query helper is called; an empty number gives a
        ' grid for no employee.
        PA = 員工編號_tb.Text
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        SQL_國定假日設定_月份考勤()

        da.Fill(ds1)
        月清單_DGV.DataSource = ds1.Tables(0)
        conn.Close()

        '設定欄位寬度
        月清單_DGV.Columns(0).FillWeight = 80   '日期
        月清單_DGV.Columns(1).FillWeight = 80  '星期
        月清單_DGV.Columns(2).FillWeight = 90  '請假類別
        月清單_DGV.Columns(3).FillWeight = 90  '事由

        '-----將星期六/星期日附上顏色--------------------------------------------------------------------------------

        For i As Integer = 0 To 月清單_DGV.Rows.Count - 1
            ' Saturday, Sunday and national-holiday rows are pink, and rows with any other
            ' non-empty leave type are yellow. For example, a Wednesday with an empty leave type
            ' keeps the default colour.
            If 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "國定假日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "" Then
            Else
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next

    End Sub

    Private Sub 休假申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        年份_下拉表單資料載入()
        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1

        請假類別_cb.SelectedIndex = 0

        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        讀取人員資料表()


        '非管理權限-------------------------------------------------------------------
        If CC(16) = False Then
            人員_dgv.Enabled = False
            申請人_tb.Text = gUserName
            SQL_考勤明細表_讀取編號()
            ' If no row is found, the number stays empty and the month grid loads for that empty
            ' number.
            If dr.Read Then
                員工編號_tb.Text = dr("DIN")
            End If
            conn.Close()
            Set_考勤明細()
        End If
        '---------------------------------------------------------------------------

    End Sub


    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick
        ' A header click gives RowIndex -1 and has no data row to read.
        If (e.RowIndex = -1) Then
            Exit Sub
        End If

        員工編號_tb.Text = 人員_dgv.Item("編號", e.RowIndex).Value.ToString
        申請人_tb.Text = 人員_dgv.Item("姓名", e.RowIndex).Value.ToString

        Set_考勤明細()
    End Sub


    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick
        If (e.RowIndex = -1) Then
            Exit Sub
        End If

        '------------不可以請休例假/國定假日-------------------------------------------------------------------------------------
        If 月清單_DGV.Rows(e.RowIndex).Cells("星期").Value.ToString = "星期六" Or 月清單_DGV.Rows(e.RowIndex).Cells("星期").Value.ToString = "星期日" Or 月清單_DGV.Rows(e.RowIndex).Cells("請假類別").Value.ToString = "國定假日" Then
            MsgBox("星期六/星期日或國定假日不可以申請休假!!")
            特假日期_tb.Text = ""
            事由_tb.Text = ""
            Return

        End If

        特假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
        事由_tb.Text = 月清單_DGV.Item("事由", e.RowIndex).Value.ToString
        生效 = 月清單_DGV.Item("是否生效", e.RowIndex).Value.ToString
    End Sub

    Private Sub 申請_bt_Click(sender As Object, e As EventArgs) Handles 申請_bt.Click

        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
            Return
        End If

        ' Only days whose status is neither of these two values may be saved again.
        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Return
        End If

        ' The delete helper runs before the insert helper, and the grid is reloaded afterwards to
        ' show the stored result.
        SQL_申請刪除()
        SQL_申請新增()

        Set_考勤明細()

        MsgBox("儲存完成")

    End Sub

    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        ' Also fires during Load when SelectedIndex is first set, before any employee number is
        ' filled in.
        Set_考勤明細()
    End Sub

    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
        For i As Integer = 0 To 月清單_DGV.Rows.Count - 1
            ' Reapplies the Set_考勤明細 colour rule to every row each time any row finishes painting.
            If 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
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
