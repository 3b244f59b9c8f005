''' <summary>
''' Approves or rejects leave requests on a form. The year list and staff grid load at start, then
''' the monthly leave grid for the chosen employee, year and month. Clicking a leave row fills the
''' edit fields, shows any attached image and loads the leave totals. The approve and reject buttons
''' write a status and refresh the grid. Each query helper is fed through shared values (PA, PA1,
''' PA2, SQL2, DTP, 圖片庫) that are set just before the call, and the connection is closed after the
''' results have been read.
''' </summary>
Public Class 休假核准
    Private Sub 讀取人員資料表()
        Dim ds As New DataSet
        人員_dgv.DataSource = Nothing
        ds.Clear()
        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        人員_dgv.AllowUserToAddRows = False

        ' The helper prepares the shared adapter da, and Fill then runs it, so the call must come
        ' first.
        SQL_考勤系統.SQL_考勤明細表_人員()
        da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        conn.Close()

        人員_dgv.Columns(0).FillWeight = 70
        人員_dgv.Columns(1).FillWeight = 80
        人員_dgv.Columns(2).FillWeight = 100
        人員_dgv.Columns(3).Visible = False
        人員_dgv.Columns("到職日").Visible = False
        人員_dgv.Columns("CC18").Visible = False

        ' Numbers the rows 1, 2, 3… in the "No." column, in the order shown after binding.
        For i = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(i).Cells("No.").Value = i + 1
        Next
    End Sub
    Private Sub 年份_下拉表單資料載入()
        SQL_考勤系統.SQL_考勤明細表_年份_下拉()
        年份_cb.Items.Clear()
        ' Reads the shared data reader to its end, adding one item per row.
        Do While dr.Read
            年份_cb.Items.Add(dr("年份"))
        Loop
        conn.Close()
    End Sub
    Private Sub Set_考勤明細()
        Dim ds As New DataSet
        月清單_DGV.DataSource = Nothing
        ds.Clear()
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        月清單_DGV.AllowUserToAddRows = False

        ' PA, PA1 and PA2 carry the employee number, year and month into SQL_休假申請, which runs
        ' next.
        PA = 員工編號_tb.Text
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        SQL_休假與加班.SQL_休假申請()

        da.Fill(ds)
        月清單_DGV.DataSource = ds.Tables(0)
        conn.Close()

        月清單_DGV.Columns(0).FillWeight = 80
        月清單_DGV.Columns(1).FillWeight = 40
        月清單_DGV.Columns(2).FillWeight = 90
        月清單_DGV.Columns(3).FillWeight = 65
        月清單_DGV.Columns(4).FillWeight = 55
        月清單_DGV.Columns(5).FillWeight = 180
        月清單_DGV.Columns(6).FillWeight = 90
        月清單_DGV.Columns(7).FillWeight = 90
        月清單_DGV.Columns(8).FillWeight = 90

        月清單_DGV.Columns("圖片資料庫").Visible = False
        月清單_DGV.Columns("圖片編號").Visible = False

        ' Row colours are checked in order: a category starting with the three characters 補上班
        ' gives white and wins over a weekend. Saturday, Sunday or 國定假日 gives pink, and any other
        ' non-empty category gives yellow. Rows that match none keep their default colour.
        For r As Integer = 0 To 月清單_DGV.Rows.Count - 1
            If Microsoft.VisualBasic.Left(月清單_DGV.Rows(r).Cells("請假類別").Value.ToString, 3) = "補上班" Then
                月清單_DGV.Rows(r).DefaultCellStyle.BackColor = Color.White
            ElseIf 月清單_DGV.Rows(r).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(r).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(r).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(r).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(r).Cells("請假類別").Value.ToString = "國定假日" Then
                月清單_DGV.Rows(r).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(r).Cells("請假類別").Value.ToString <> "" Then
                月清單_DGV.Rows(r).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next
    End Sub
    Private Sub Set_假期統計()
        Dim ds As New DataSet
        假期統計_dgv.DataSource = Nothing
        ds.Clear()
        假期統計_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        假期統計_dgv.ColumnHeadersHeight = 25
        假期統計_dgv.AllowUserToAddRows = False

        ' Here PA1 holds the leave date, not the year, before SQL_休假統計 runs.
        PA = 員工編號_tb.Text
        PA1 = 請假日期_tb.Text

        SQL_休假與加班.SQL_休假統計()

        da.Fill(ds)
        假期統計_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub
    Private Sub 休假核准_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        年份_下拉表單資料載入()
        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1
        請假類別_cb.SelectedIndex = 0

        ' These are set before the grids load so the first query uses the current year and month.
        ' In March, for example, SelectedIndex becomes 2.
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        讀取人員資料表()
        Set_考勤明細()
    End Sub
    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick
        ' Header clicks (row -1) are ignored.
        If e.RowIndex = -1 Then

        Else
            員工編號_tb.Text = 人員_dgv.Item("編號", e.RowIndex).Value.ToString
            申請人_tb.Text = 人員_dgv.Item("姓名", e.RowIndex).Value.ToString
            ' Reloads the monthly grid for the employee that was just clicked.
            Set_考勤明細()
        End If
    End Sub
    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick
        If e.RowIndex = -1 Then

        Else
            員工編號_tb.Text = 月清單_DGV.Item("編號", e.RowIndex).Value.ToString
            申請人_tb.Text = 月清單_DGV.Item("姓名", e.RowIndex).Value.ToString
            請假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
            事由_tb.Text = 月清單_DGV.Item("事由", e.RowIndex).Value.ToString
            請假類別_cb.Text = 月清單_DGV.Item("請假類別", e.RowIndex).Value.ToString
            時數_tb.Text = 月清單_DGV.Item("申請時數", e.RowIndex).Value.ToString
            資料指定圖庫_tb.Text = 月清單_DGV.Item("圖片資料庫", e.RowIndex).Value.ToString
            圖片流水號_tb.Text = 月清單_DGV.Item("圖片編號", e.RowIndex).Value.ToString

            ' An empty hours value is turned into "0", so the approve button always has a number
            ' to compare against 4.1.
            If 時數_tb.Text = "" Then
                時數_tb.Text = "0"
            End If

            ' The image is only looked up when both the image database name and the serial number
            ' are filled in. Otherwise the picture is cleared.
            If 資料指定圖庫_tb.Text <> "" And 圖片流水號_tb.Text <> "" Then
                圖片庫 = 資料指定圖庫_tb.Text
                ' 圖片庫 is set just before this call. The helper uses it to point the connection at
                ' that image database.
                SQL_連線字串.SQL_連線字串_圖片資料庫()

                PA2 = 圖片流水號_tb.Text
                SQL_休假與加班.SQL_請假圖()

                PictureBox2.Image = Nothing
                ' The picture is cleared first, and each row that is read replaces it, so the last
                ' row read is the image shown. Zoom keeps the aspect ratio.
                Do While dr.Read
                    Dim Img() As Byte = {}
                    Img = dr("圖片")
                    Dim mstream As New System.IO.MemoryStream(Img)
                    PictureBox2.Image = System.Drawing.Image.FromStream(mstream)
                Loop
                conn.Close()
                PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
            Else
                PictureBox2.Image = Nothing
            End If
            ' The leave totals load last, after 請假日期_tb holds the date of the clicked row.
            Set_假期統計()
        End If
    End Sub
    Private Sub Set_日期格式轉換()
        ' Today's date is put into DTP as text like 2024/03/05, and the approval update reads it.
        DTP = Format(Today, "yyyy/MM/dd")
    End Sub
    Private Sub 休假核准_bt_Click(sender As Object, e As EventArgs) Handles 休假核准_bt.Click
        ' Both buttons need a selected row, which fills the date. Without one, nothing is written.
        If 請假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
        Else

            ' PA carries the status text into SQL_核准修改.
            PA = "已核准"

            Set_日期格式轉換()
            SQL_系統設定.SQL_核准修改()

            ' Requests below 4.1 hours clear only 顏色1. For example, 4 hours clears one column,
            ' while 8 hours clears both 顏色1 and 顏色2. SQL2 carries this SET fragment into the
            ' schedule update.
            If 時數_tb.Text < 4.1 Then
                SQL2 = "顏色1 = '0'"
            Else
                SQL2 = "顏色1 = '0', 顏色2 = '0'"
            End If
            SQL_系統設定.SQL_核准修改_班表變動()

            ' Refreshes the grid so the new status shows up.
            Set_考勤明細()
            conn.Close()
            MsgBox("修改完成")
        End If
    End Sub
    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        Set_考勤明細()
    End Sub
    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
        ' A new pen is made for each painted row and disposed on every exit path.
        Dim linePen As New System.Drawing.Pen(Color.Blue, 2)
        '最後一行,不處理畫線
        If e.RowIndex = 月清單_DGV.Rows.Count - 1 Then
            linePen.Dispose()
            Exit Sub
        End If
        '如果目前資訊和下一行為同一人員,不畫線,重新設定各行底色
        If Microsoft.VisualBasic.Left(月清單_DGV.Item("姓名", e.RowIndex).Value.ToString, 7) = Microsoft.VisualBasic.Left(月清單_DGV.Item("姓名", e.RowIndex + 1).Value.ToString, 7) Then
            For i As Integer = 0 To 月清單_DGV.Rows.Count - 1
                If Microsoft.VisualBasic.Left(月清單_DGV.Rows(i).Cells("請假類別").Value.ToString, 3) = "補上班" Then
                    月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.White
                ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                    月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                    月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "國定假日" Then
                    月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString <> "" Then
                    月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                End If
            Next
            linePen.Dispose()
            Exit Sub
        End If
        ' The line starts after the row header when headers are visible. It sits on the row's
        ' bottom pixel: a row with top 100 and height 22 gets its line at y=121.
        Dim penLeft As Integer = IIf(月清單_DGV.RowHeadersVisible, 月清單_DGV.RowHeadersWidth, 0)
        Dim pentop As Integer = e.RowBounds.Top + e.RowBounds.Height - 1 '行最下緣
        ' The right end is the total width of the visible columns minus the horizontal scroll, so
        ' the line follows the grid as it scrolls.
        Dim penRight As Integer = penLeft + 月清單_DGV.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月清單_DGV.HorizontalScrollingOffset
        e.Graphics.DrawLine(linePen, penLeft, pentop, penRight, pentop)
        linePen.Dispose()
    End Sub
    Private Sub 休假未准_bt_Click(sender As Object, e As EventArgs) Handles 休假未准_bt.Click
        If 請假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
        Else
            ' Rejecting only writes the status. Unlike approval, it does not change the schedule
            ' colours.
            PA = "未核准"
            Set_日期格式轉換()
            SQL_系統設定.SQL_核准修改()
            Set_考勤明細()
            conn.Close()
            MsgBox("修改完成")
        End If
    End Sub
    ''' <summary>
    ''' The current image is passed to the zoom window through the shared 圖片傳遞 value.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        圖片傳遞 = PictureBox2.Image
        圖片放大視窗.ShowDialog()
    End Sub
End Class
