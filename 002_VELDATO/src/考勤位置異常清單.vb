' Compares the coordinates of phone attendance punches with a list of allowed attendance locations
' and marks each punch 正常 or 異常. 清單1_dgv holds punch records filtered by status, and 清單_dgv holds
' locations with their allowed tolerance; both are filled through the shared SQL2, da and conn
' used by the SQL_ routines. Clicking a punch row measures the great-circle distance to every
' location and shows the point on an embedded Chromium map. 判斷_bt runs the same check on every
' punch, saves each result through PA1–PA3 and SQL_考勤地點異常修改, then reloads both grids. A timer
' started on Shown does the first load after the form is visible.
Imports CefSharp.WinForms

Public Class 考勤位置異常清單
    Private Sub Set_驗證清單()
        Dim dataset1 As New DataSet
        清單1_dgv.DataSource = Nothing
        dataset1.Clear()
        清單1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單1_dgv.ColumnHeadersHeight = 40
        清單1_dgv.AllowUserToAddRows = False
        清單1_dgv.RowTemplate.Height = 25
        ' SQL2 is set before the query routine runs. Both branches drop rows whose 主管機台 is QR or
        ' whose longitude is 0; since the patterns have no wildcards, LIKE acts as an exact match.
        ' Unchecked shows blank or 異常 rows; checked shows only 正常 rows.
        If 正常_ch.Checked = False Then
            SQL2 = " WHERE (主管機台 NOT LIKE N'QR')" &
                " AND (經度 NOT LIKE N'0')" &
                " AND ((手機打卡考勤表.狀態 LIKE N'')" &
                " OR (手機打卡考勤表.狀態 LIKE N'異常'))"
        ElseIf 正常_ch.Checked = True Then
            SQL2 = " WHERE (主管機台 NOT LIKE N'QR')" &
              " AND (經度 NOT LIKE N'0')" &
                " AND (手機打卡考勤表.狀態 LIKE N'正常')"
        End If

        SQL_考勤位置異常清單()
        ' The connection is closed right after the fill, so each reload opens and closes it once.
        da.Fill(dataset1)
        清單1_dgv.DataSource = dataset1.Tables(0)
        conn.Close()
        清單1_dgv.Columns(0).FillWeight = 110
        清單1_dgv.Columns(6).FillWeight = 70
        清單1_dgv.Columns(7).FillWeight = 70
        清單1_dgv.Columns(3).FillWeight = 70
        清單1_dgv.Columns(5).Visible = False
        清單1_dgv.Columns(6).Visible = False
        For RowIndex As Integer = 0 To 清單1_dgv.Rows.Count - 1 '將資料庫內容放到dgv內
            ' A blank 設備認證 is shown as 自動核准 only in the grid, not in the data source.
            If 清單1_dgv.Rows.Item(RowIndex).Cells("設備認證").Value.ToString() = "" Then
                清單1_dgv.Rows.Item(RowIndex).Cells("設備認證").Value = "自動核准"
            End If
        Next
    End Sub
    Private Sub Set_位置清單()
        Dim dataset1 As New DataSet
        清單_dgv.DataSource = Nothing
        dataset1.Clear()
        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 40
        清單_dgv.AllowUserToAddRows = False
        清單_dgv.RowTemplate.Height = 25

        SQL_考勤位置清單()
        da.Fill(dataset1)
        清單_dgv.DataSource = dataset1.Tables(0)
        conn.Close()

        清單_dgv.Columns(3).DefaultCellStyle.Format = "#,##0"
        清單_dgv.Columns(1).FillWeight = 70
        清單_dgv.Columns(2).FillWeight = 70
        清單_dgv.Columns(3).FillWeight = 50
        清單_dgv.Columns(4).FillWeight = 110
        清單_dgv.Columns(5).FillWeight = 90
        ' Columns 4 and 5 are blanked on every reload, so no text from an earlier check is left.
        For RowIndex As Integer = 0 To 清單_dgv.Rows.Count - 1 '將資料庫內容放到dgv內
            清單_dgv.Rows.Item(RowIndex).Cells(5).Value = ""
            清單_dgv.Rows.Item(RowIndex).Cells(4).Value = ""
        Next
    End Sub
    Private Sub 考勤位置異常清單_Load(sender As Object, e As EventArgs) Handles Me.Load
        清單1_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
        清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
    End Sub

    Private Sub 考勤位置異常清單_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        計算分流.Enabled = True
    End Sub

    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        計算分流.Enabled = False
        Set_驗證清單()
        Set_位置清單()
        查詢_bt.PerformClick()
        首次開啟 = False
    End Sub
    Private Sub 清單1_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單1_dgv.CellClick
        ' A header click reports RowIndex -1 and has no data row.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' The cell text is converted implicitly to Double, so text that is not numeric throws
        ' here.
        Dim clickedLat As Double = 清單1_dgv.Rows(e.RowIndex).Cells("緯度").Value.ToString()
        Dim clickedLon As Double = 清單1_dgv.Rows(e.RowIndex).Cells("經度").Value.ToString()
        ' This stays True only if no location is within its tolerance. With an empty location
        ' list, the punch is marked 異常.
        Dim allOutOfRange As Boolean = True
        For RowIndex As Integer = 0 To 清單_dgv.Rows.Count - 1
            Dim dgvLat As Double = 清單_dgv.Rows(RowIndex).Cells("緯度").Value.ToString()
            Dim dgvLon As Double = 清單_dgv.Rows(RowIndex).Cells("經度").Value.ToString()
            Dim distance As Double = CalculateDistance(clickedLat, clickedLon, dgvLat, dgvLon)
            清單_dgv.Rows(RowIndex).Cells("考勤距離").Value = "地點: " & Format(distance, "#,##0.00") & " 米"
            ' The distance equal to the tolerance counts as within. For example, a tolerance of
            ' 100 and a distance of 85.30 gives 正常.
            If CDbl(清單_dgv.Rows(RowIndex).Cells("容許誤差").Value) >= distance Then
                清單_dgv.Rows(RowIndex).Cells("判斷狀態").Value = "正常"
                allOutOfRange = False
            Else
                清單_dgv.Rows(RowIndex).Cells("判斷狀態").Value = "異常"
            End If
        Next
        ' Both the 狀態 and 狀態. columns receive the same result.
        If allOutOfRange = False Then
            清單1_dgv.Rows(e.RowIndex).Cells("狀態").Value = "正常"
            清單1_dgv.Rows(e.RowIndex).Cells("狀態.").Value = "正常"
        Else
            清單1_dgv.Rows(e.RowIndex).Cells("狀態").Value = "異常"
            清單1_dgv.Rows(e.RowIndex).Cells("狀態.").Value = "異常"

        End If

        '顯示位置
        For Each old As Control In Me.MyBrowser.Controls.Cast(Of Control).ToArray() : old.Dispose() : Next
        Me.MyBrowser.Controls.Clear()
        ' The map is centred on the punch at zoom 20 in satellite view.
        PA50 = "https://www.google.com/maps/@" & clickedLat & "," & clickedLon & ",20z?hl=zh-TW&basemap=satellite"
        Dim browser As New ChromiumWebBrowser(PA50, Nothing)
        browser.Dock = DockStyle.Fill
        Me.MyBrowser.Controls.Add(browser)
    End Sub
    ''' <summary>
    ''' Haversine distance in metres. For example, a latitude difference of 0.001° is 1.745e-5 rad,
    ''' which times 6371000 gives about 111.19 m.
    ''' </summary>
    Function CalculateDistance(lat1 As Double, lon1 As Double, lat2 As Double, lon2 As Double) As Double
        Dim EarthRadius As Double = 6371000 ' 地球半徑，單位：公尺
        ' dLat and dLon are the first point converted to radians, not differences.
        Dim dLat As Double = lat1 * (Math.PI / 180.0)
        Dim dLon As Double = lon1 * (Math.PI / 180.0)
        Dim dDestLat As Double = lat2 * (Math.PI / 180.0)
        Dim dDestLon As Double = lon2 * (Math.PI / 180.0)
        Dim differenceLat As Double = dDestLat - dLat
        Dim differenceLon As Double = dDestLon - dLon
        Dim a As Double = Math.Sin(differenceLat / 2) * Math.Sin(differenceLat / 2) +
                          Math.Cos(dLat) * Math.Cos(dDestLat) *
                          Math.Sin(differenceLon / 2) * Math.Sin(differenceLon / 2)
        ' atan2 of √a and √(1−a) gives the central angle; multiplying by the radius gives the arc
        ' length.
        Dim c As Double = 2 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a))
        Return EarthRadius * c
    End Function

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_驗證清單()
        Set_位置清單()
    End Sub

    Private Sub 判斷_bt_Click(sender As Object, e As EventArgs) Handles 判斷_bt.Click
        For row_Index As Integer = 0 To 清單1_dgv.Rows.Count - 1
            Dim clickedLat As Double = 清單1_dgv.Rows(row_Index).Cells("緯度").Value.ToString()
            Dim clickedLon As Double = 清單1_dgv.Rows(row_Index).Cells("經度").Value.ToString()
            Dim allOutOfRange As Boolean = True
            ' After the outer loop, the per-location cells show the results for the last punch
            ' only.
            For RowIndex As Integer = 0 To 清單_dgv.Rows.Count - 1
                Dim dgvLat As Double = 清單_dgv.Rows(RowIndex).Cells("緯度").Value.ToString()
                Dim dgvLon As Double = 清單_dgv.Rows(RowIndex).Cells("經度").Value.ToString()
                Dim distance As Double = CalculateDistance(clickedLat, clickedLon, dgvLat, dgvLon)
                清單_dgv.Rows(RowIndex).Cells("考勤距離").Value = "地點: " & Format(distance, "#,##0.00") & " 米"
                If CDbl(清單_dgv.Rows(RowIndex).Cells("容許誤差").Value) >= distance Then
                    清單_dgv.Rows(RowIndex).Cells("判斷狀態").Value = "正常"
                    allOutOfRange = False
                Else
                    清單_dgv.Rows(RowIndex).Cells("判斷狀態").Value = "異常"
                End If
            Next
            If allOutOfRange = False Then
                清單1_dgv.Rows(row_Index).Cells("狀態").Value = "正常"
                清單1_dgv.Rows(row_Index).Cells("狀態.").Value = "正常"
            Else
                清單1_dgv.Rows(row_Index).Cells("狀態").Value = "異常"
                清單1_dgv.Rows(row_Index).Cells("狀態.").Value = "異常"
            End If

            '修改資料
            PA1 = 清單1_dgv.Rows(row_Index).Cells("機碼").Value.ToString
            PA2 = 清單1_dgv.Rows(row_Index).Cells("打卡時間").Value.ToString
            PA3 = 清單1_dgv.Rows(row_Index).Cells("狀態").Value.ToString
            SQL_考勤地點異常修改()
        Next
        ' Reloading replaces the grid with the stored rows, so the new statuses show the saved
        ' result.
        Set_驗證清單()
        Set_位置清單()
    End Sub

    Private Sub 異常_ch_Click(sender As Object, e As EventArgs) Handles 異常_ch.Click
        異常_ch.Checked = True
        正常_ch.Checked = False
        Set_驗證清單()
    End Sub

    Private Sub 正常_ch_Click(sender As Object, e As EventArgs) Handles 正常_ch.Click
        異常_ch.Checked = False
        正常_ch.Checked = True
        Set_驗證清單()
    End Sub

End Class
