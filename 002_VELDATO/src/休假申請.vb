' Lets a user browse one employee's attendance days for a chosen year and month, save or delete a
' request for a selected day, and attach a picture to it. Each grid is filled the same way: the
' shared PA values are set from the form, a query routine is called, its result is loaded through
' da or read from dr, and conn is closed. Choosing an employee, year or month reloads the month
' list, which then reloads the statistics grid for the date it places in 特假日期_tb. The field 生效
' holds the selected day's status and blocks saving, deleting and image import once it reads 已核准
' or 未核准. The flag 剛開啟 keeps the year and month handlers from running while Shown sets their
' starting values.
Imports System.IO

Public Class 休假申請
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet

    ''' <summary>
    ''' Rebinds the people grid from scratch. Unbinding and clearing ds first stops rows from an
    ''' earlier load from piling up, since da.Fill adds to whatever the set already holds.
    ''' </summary>
    Private Sub 讀取人員資料表()
        人員_dgv.DataSource = Nothing
        ds.Clear()
        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25

        人員_dgv.AllowUserToAddRows = False

        SQL_考勤系統.SQL_考勤明細表_人員()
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

        ' Numbers the rows from 1 into the "No." column, so the first row shows 1 and the tenth
        ' shows 10.
        For i As Integer = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(i).Cells("No.").Value = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Refills the year list from the dr rows the query leaves open. Items are cleared first so a
    ''' second call does not duplicate years.
    ''' </summary>
    Private Sub 年份_下拉表單資料載入()
        SQL_考勤系統.SQL_考勤明細表_年份_下拉()
        年份_cb.Items.Clear()
        Do While dr.Read
            年份_cb.Items.Add(dr("年份"))
        Loop
        conn.Close()
    End Sub
    ''' <summary>
    ''' Loads the month list for the employee, year and month on the form, colours it, copies its
    ''' first row into the edit fields, and then refreshes the statistics.
    ''' </summary>
    Private Sub Set_考勤明細()

        月清單_DGV.DataSource = Nothing
        ds1.Clear()
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40

        月清單_DGV.AllowUserToAddRows = False

        ' PA, PA1 and PA2 are assigned before the query routine is called.
        PA = 員工編號_tb.Text
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text
        SQL_休假與加班.SQL_國定假日設定_月份考勤()
        da.Fill(ds1)

        月清單_DGV.DataSource = ds1.Tables(0)
        conn.Close()

        月清單_DGV.Columns(0).FillWeight = 80
        月清單_DGV.Columns(1).FillWeight = 80
        月清單_DGV.Columns(2).FillWeight = 90
        月清單_DGV.Columns(3).FillWeight = 90
        月清單_DGV.Columns("圖片資料庫").Visible = False
        月清單_DGV.Columns("圖片編號").Visible = False
        月清單_DGV.Columns(5).Visible = False
        月清單_DGV.Columns(6).Visible = False
        月清單_DGV.Columns("申請時數").FillWeight = 50
        月清單_DGV.Columns("申請時間").FillWeight = 80

        For i As Integer = 0 To 月清單_DGV.Rows.Count - 1

            ' Order decides the colour. A "補上班" prefix is tested first, so a Saturday row whose
            ' category is "補上班日" stays white rather than pink. A weekday row with no category
            ' keeps the default colour.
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

        特假日期_tb.Text = 月清單_DGV("日期", 0).Value.ToString
        事由_tb.Text = 月清單_DGV("事由", 0).Value.ToString
        生效 = 月清單_DGV("是否生效", 0).Value.ToString
        請休假時數_cb.Text = 月清單_DGV("申請時數", 0).Value.ToString
        資料指定圖庫_tb.Text = 月清單_DGV("圖片資料庫", 0).Value.ToString
        圖片流水號_tb.Text = 月清單_DGV("圖片編號", 0).Value.ToString

        ' Must run after 特假日期_tb is set above, because the statistics query uses that date as PA1.
        Set_假期統計()
    End Sub
    ''' <summary>
    ''' Uses a new local DataSet on each call, so nothing from an earlier call is carried over.
    ''' </summary>
    Private Sub Set_假期統計()
        Dim ds2 As New DataSet
        假期統計_dgv.DataSource = Nothing
        ds2.Clear()
        假期統計_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        假期統計_dgv.ColumnHeadersHeight = 25

        假期統計_dgv.AllowUserToAddRows = False

        PA = 員工編號_tb.Text
        PA1 = 特假日期_tb.Text
        SQL_休假與加班.SQL_休假統計()
        da.Fill(ds2)

        假期統計_dgv.DataSource = ds2.Tables(0)
        conn.Close()
    End Sub
    Private Sub 休假申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' 視窗2_pl, the image import panel, stays hidden until 圖片導入系統_bt shows it.
        Panel2.SendToBack()
        視窗2_pl.Visible = False

        剛開啟 = True

        ' The folder view starts on the current user's Desktop. 讀取料夾路徑_bt can point it at another
        ' folder.
        WebBrowser2.Navigate(System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop))

    End Sub
    Private Sub 休假申請_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The first row read from dr gives the default image library, which 圖片導入準備 uses for new
        ' images. If no row comes back, the form closes before any grid is loaded.
        SQL_考勤系統.SQL_資料庫選擇()
        If dr.Read() Then
            預設圖片庫_tb.Text = dr.Item("圖片資料庫").ToString
        Else
            MsgBox("圖片資料庫已滿，請找系統管理員!!")
            Me.Close()
            Exit Sub
        End If

        年份_下拉表單資料載入()
        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1

        請假類別_cb.SelectedIndex = 0

        ' 剛開啟 is still True here, so the month assignment above did not trigger the reload
        ' handlers. The reload is done once, right below.
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        剛開啟 = False

        讀取人員資料表()

        ' When CC(16) is False, the people grid is disabled and the form works only for gUserName.
        ' The employee number comes from dr, and the month list is loaded at once. Otherwise
        ' nothing loads until a person is clicked.
        If CC(16) = False Then
            人員_dgv.Enabled = False
            申請人_tb.Text = gUserName
            SQL_考勤系統.SQL_考勤明細表_讀取編號()
            If dr.Read Then
                員工編號_tb.Text = dr("DIN")
            End If
            Set_考勤明細()
        End If
    End Sub
    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick
        ' A click on a header row gives RowIndex -1, which has no data to read.
        If e.RowIndex = -1 Then Exit Sub

        員工編號_tb.Text = 人員_dgv("編號", e.RowIndex).Value.ToString
        申請人_tb.Text = 人員_dgv("姓名", e.RowIndex).Value.ToString
        請休假時數_cb.Text = ""

        Set_考勤明細()
    End Sub
    Dim 生效 As String
    ''' <summary>
    ''' Copies the clicked day into the edit fields and 生效, then shows its stored picture if there
    ''' is one. The weekend/holiday branch and the other branch run the same steps.
    ''' </summary>
    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick

        If e.RowIndex = -1 Then Exit Sub

        If 月清單_DGV.Rows(e.RowIndex).Cells("星期").Value.ToString = "星期六" Or 月清單_DGV.Rows(e.RowIndex).Cells("星期").Value.ToString = "星期日" Or 月清單_DGV.Rows(e.RowIndex).Cells("請假類別").Value.ToString = "國定假日" Then
            特假日期_tb.Text = 月清單_DGV("日期", e.RowIndex).Value.ToString
            事由_tb.Text = 月清單_DGV("事由", e.RowIndex).Value.ToString
            生效 = 月清單_DGV("是否生效", e.RowIndex).Value.ToString
            請假類別_cb.Text = 月清單_DGV("請假類別", e.RowIndex).Value.ToString
            請休假時數_cb.Text = 月清單_DGV("申請時數", e.RowIndex).Value.ToString

            '圖片匯入
            資料指定圖庫_tb.Text = 月清單_DGV("圖片資料庫", e.RowIndex).Value.ToString
            圖片流水號_tb.Text = 月清單_DGV("圖片編號", e.RowIndex).Value.ToString

            '顯示圖片
            If 資料指定圖庫_tb.Text <> "" And 圖片流水號_tb.Text <> "" Then
                圖片庫 = 資料指定圖庫_tb.Text

                SQL_連線字串.SQL_連線字串_圖片資料庫()

                PA2 = 圖片流水號_tb.Text
                '讀入資料
                SQL_休假與加班.SQL_請假圖()

                '清除圖片框
                PictureBox1.Image = Nothing
                ' If several rows come back, each replaces the last, so the final row's image is
                ' the one shown. The MemoryStream is left open because Image.FromStream needs its
                ' stream for as long as the image lives.
                Do While dr.Read

                    Dim MyImageByte(-1) As Byte
                    MyImageByte = dr.Item("圖片")
                    Dim MyStremImage As New MemoryStream(MyImageByte) '將資料載入緩存

                    PictureBox1.Image = Image.FromStream(MyStremImage) ' 顯示圖片檔

                Loop
                conn.Close()

                PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Else
                PictureBox1.Image = Nothing
            End If
        Else
            特假日期_tb.Text = 月清單_DGV("日期", e.RowIndex).Value.ToString
            事由_tb.Text = 月清單_DGV("事由", e.RowIndex).Value.ToString
            生效 = 月清單_DGV("是否生效", e.RowIndex).Value.ToString
            請假類別_cb.Text = 月清單_DGV("請假類別", e.RowIndex).Value.ToString
            請休假時數_cb.Text = 月清單_DGV("申請時數", e.RowIndex).Value.ToString

            '圖片匯入
            資料指定圖庫_tb.Text = 月清單_DGV("圖片資料庫", e.RowIndex).Value.ToString
            圖片流水號_tb.Text = 月清單_DGV("圖片編號", e.RowIndex).Value.ToString

            '顯示圖片
            If 資料指定圖庫_tb.Text <> "" And 圖片流水號_tb.Text <> "" Then
                圖片庫 = 資料指定圖庫_tb.Text

                SQL_連線字串.SQL_連線字串_圖片資料庫()

                PA2 = 圖片流水號_tb.Text
                '讀入資料
                SQL_休假與加班.SQL_請假圖()

                '清除圖片框
                PictureBox1.Image = Nothing
                Do While dr.Read

                    Dim MyImageByte(-1) As Byte
                    MyImageByte = dr.Item("圖片")
                    Dim MyStremImage As New MemoryStream(MyImageByte) '將資料載入緩存

                    PictureBox1.Image = Image.FromStream(MyStremImage) ' 顯示圖片檔

                Loop
                conn.Close()

                PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Else
                PictureBox1.Image = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the selected day: an existing record is modified, otherwise a new one is added. The
    ''' month list is then reloaded so the colours and 生效 reflect the save.
    ''' </summary>
    Private Sub 申請_bt_Click(sender As Object, e As EventArgs) Handles 申請_bt.Click
        If 特假日期_tb.Text = "" Or 請休假時數_cb.Text = "" Or 申請人_tb.Text = "" Then
            MsgBox("人員、日期、請休假時數 不能為空白!!")
            Exit Sub
        End If

        ' Requests marked 已核准 or 未核准 cannot be changed or deleted. 生效 is the status of the day in
        ' 特假日期_tb: the clicked one, or the first of the month after the list is read.
        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Exit Sub
        End If

        ' Whether dr returns a row decides update versus insert for this day.
        SQL_系統設定.SQL_請假申請讀取()
        If dr.Read Then
            SQL_系統設定.SQL_請假申請修改()
        Else
            SQL_系統設定.SQL_請假申請新增()
        End If

        Set_考勤明細()
        MsgBox("儲存完成")
    End Sub
    ''' <summary>
    ''' Deletes the selected day's request under the same status guard as saving, then reloads the
    ''' month list.
    ''' </summary>
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 特假日期_tb.Text = "" Or 申請人_tb.Text = "" Then
            MsgBox("人員、日期、請休假時數 不能為空白!!")
            Exit Sub
        End If
        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Exit Sub
        End If

        SQL_系統設定.SQL_申請刪除()

        Set_考勤明細()
        MsgBox("儲存完成")
    End Sub
    ''' <summary>
    ''' Saves the day's request together with the dropped image file in 檔案路徑2_tb. 檔案路徑2_tb is
    ''' cleared afterwards whether or not the checks passed.
    ''' </summary>
    Private Sub 確定導入_bt_Click(sender As Object, e As EventArgs) Handles 確定導入_bt.Click
        If 檔案路徑2_tb.Text = "" Then
            MsgBox("沒有準備圖片!!")
        Else
            If 特假日期_tb.Text = "" Or 請休假時數_cb.Text = "" Or 申請人_tb.Text = "" Then
                MsgBox("人員、日期、請休假時數 不能為空白!!")
            ElseIf 生效 = "已核准" Or 生效 = "未核准" Then
                MsgBox("已簽核的資料不能再做修改")
            Else
                SQL_系統設定.SQL_請假申請讀取()
                If dr.Read Then
                    圖片導入準備()
                    SQL_系統設定.SQL_請假申請修改()
                    圖片導入()
                Else
                    圖片導入準備()
                    SQL_系統設定.SQL_請假申請新增()
                    圖片導入()
                End If
                Set_考勤明細()
                MsgBox("圖片導入完成")

                Dim i_img As Image
                ' A copy is shown, so the file is not kept open.
                Using 檔 As Image = Image.FromFile(檔案路徑2_tb.Text)
                    i_img = New Bitmap(檔)
                End Using
                PictureBox1.Image = i_img
                PictureBox1.SizeMode = PictureBoxSizeMode.Zoom     '等比例縮放
            End If

            檔案路徑2_tb.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Picks where the image goes. A day with no library gets the default library and the next
    ''' serial, marked as new. A day that already has a library keeps its serial and is marked for
    ''' update.
    ''' </summary>
    Private Sub 圖片導入準備()

        If 資料指定圖庫_tb.Text = "" Then
            圖片庫 = 預設圖片庫_tb.Text

            SQL_連線字串.SQL_連線字串_圖片資料庫()
            資料指定圖庫_tb.Text = 預設圖片庫_tb.Text

            SQL_休假與加班.SQL_查詢最後一筆請假圖片編號()
            If dr.Read = True Then
                圖片流水號_tb.Text = dr("流水號").ToString
            Else
                圖片流水號_tb.Text = "0"
            End If
            conn.Close()

            Dim NO As Integer
            ' The last eight characters of the latest serial must parse as a number. For example,
            ' "IR00000041" gives 41, so NO is 42 and the serial becomes "IR00000042". With no
            ' earlier row, "0" gives "IR00000001".
            NO = Double.Parse(Microsoft.VisualBasic.Right(圖片流水號_tb.Text, 8)) + 1
            '新增模式計算流水號
            If NO < 10 Then
                圖片流水號_tb.Text = "IR0000000" & NO
            ElseIf NO > 9 And NO < 100 Then
                圖片流水號_tb.Text = "IR000000" & NO
            ElseIf NO > 99 And NO < 1000 Then
                圖片流水號_tb.Text = "IR00000" & NO
            ElseIf NO > 999 And NO < 10000 Then
                圖片流水號_tb.Text = "IR0000" & NO
            ElseIf NO > 9999 And NO < 100000 Then
                圖片流水號_tb.Text = "IR000" & NO
            ElseIf NO > 99999 And NO < 1000000 Then
                圖片流水號_tb.Text = "IR00" & NO
            ElseIf NO > 999999 And NO < 10000000 Then
                圖片流水號_tb.Text = "IR0" & NO
            ElseIf NO > 9999999 Then
                圖片流水號_tb.Text = "IR" & NO
            End If
            圖片新建 = True
        Else
            圖片庫 = 資料指定圖庫_tb.Text
            SQL_連線字串.SQL_連線字串_圖片資料庫()
            圖片新建 = False
        End If
    End Sub
    Dim 圖片新建 As Boolean

    ''' <summary>
    ''' Sends the file path in 檔案路徑2_tb to either the insert or the update routine, as chosen by the
    ''' last 圖片導入準備 call.
    ''' </summary>
    Private Sub 圖片導入()
        If 圖片新建 = True Then
            PA49 = 檔案路徑2_tb.Text
            SQL_休假與加班.SQL_新增請假圖()
        Else
            PA49 = 檔案路徑2_tb.Text
            SQL_休假與加班.SQL_修改請假圖()
        End If
    End Sub
    Dim 剛開啟 As Boolean
    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        ' Skipped while Shown is still setting the starting year and month.
        If 剛開啟 = True Then Exit Sub

        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        讀取人員資料表()
        Set_考勤明細()
    End Sub
    Private Sub 年份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年份_cb.SelectedIndexChanged
        If 剛開啟 = True Then Exit Sub

        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        讀取人員資料表()
        Set_考勤明細()
    End Sub
    ''' <summary>
    ''' Reapplies the month colours to every row each time any row is painted. The rules and their
    ''' order match those in Set_考勤明細.
    ''' </summary>
    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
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
    End Sub
    ''' <summary>
    ''' Takes the last dragged path, copies it to 檔案路徑2_tb for import, and reduces 檔案名稱_tb to the
    ''' file name alone.
    ''' </summary>
    Private Sub 檔案名稱_tb_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles 檔案名稱_tb.DragEnter
        Dim Text_Length As Integer

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Try
                Dim fp As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
                Me.檔案名稱_tb.Text = fp((fp.Length - 1))
            Catch exc As Exception
                MessageBox.Show(exc.Message)
                Return
            End Try
        End If

        Text_Length = 0

        檔案路徑2_tb.Text = 檔案名稱_tb.Text
        檔案路徑1_tb.Text = 檔案名稱_tb.Text
        If 檔案名稱_tb.Text = "" Then
            Exit Sub
        End If

        ' Trims characters off the end of 檔案路徑1_tb until it ends with "\", counting them, then
        ' takes that many characters from the right of the full path. For example, "C:\a\b.png"
        ' trims 5 characters, leaving "b.png". A path with no "\" clears both name boxes but
        ' leaves 檔案路徑2_tb as it is.
        Dim i As Integer = 0
        Do
            Dim N = Len(檔案路徑1_tb.Text)
            If Microsoft.VisualBasic.Right(檔案路徑1_tb.Text, 1) <> "\" Then
                N = N - 1
                Text_Length = Text_Length + 1
                If N = 0 Then
                    檔案路徑1_tb.Text = ""
                    檔案名稱_tb.Text = ""
                    ' Setting i to 9999 ends the loop after the increment below. The same cap
                    ' stops the loop after 10000 passes.
                    i = 9999
                Else
                    檔案路徑1_tb.Text = Microsoft.VisualBasic.Left(檔案路徑1_tb.Text, N)
                End If
            Else
                檔案路徑1_tb.Text = Microsoft.VisualBasic.Right(檔案名稱_tb.Text, Text_Length)
                檔案名稱_tb.Text = 檔案路徑1_tb.Text
                i = 9999
            End If
            i = i + 1
        Loop While i <= 9999
    End Sub
    Private Sub 檔案名稱_tb_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles 檔案名稱_tb.DragDrop

        ' Appends each dropped path on its own line after whatever DragEnter left in the box.
        Dim files As Array = e.Data.GetData(DataFormats.FileDrop)
        For Each src As String In files
            Me.檔案名稱_tb.AppendText(src + System.Environment.NewLine)
        Next
    End Sub
    Private Sub 讀取料夾路徑_bt_Click(sender As Object, e As EventArgs) Handles 讀取料夾路徑_bt.Click
        If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            WebBrowser2.Navigate(Me.FolderBrowserDialog1.SelectedPath)
        End If
    End Sub
    Private Sub CanceL2_bt_Click(sender As Object, e As EventArgs) Handles CanceL2_bt.Click
        If 視窗2_pl.Visible = False Then
            視窗2_pl.Visible = True
            視窗2_pl.BringToFront()
        Else
            視窗2_pl.Visible = False
        End If
    End Sub
    Private Sub 圖片導入系統_bt_Click(sender As Object, e As EventArgs) Handles 圖片導入系統_bt.Click
        ' Centres the panel in the form. For example, a 1000-wide form and a 400-wide panel give X
        ' = 300.
        If 視窗2_pl.Visible = False Then
            視窗2_pl.Location = New Point((Me.Size.Width - 視窗2_pl.Size.Width) / 2, (Me.Size.Height - 視窗2_pl.Size.Height) / 2)
            視窗2_pl.Visible = True
            視窗2_pl.BringToFront()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Passes the shown image through 圖片傳遞 and opens 圖片放大視窗 as a modal dialog.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        圖片傳遞 = PictureBox1.Image
        圖片放大視窗.ShowDialog()
    End Sub
    Dim OldX, OldY As Long
    Dim drag As Boolean
    ''' <summary>
    ''' Records where inside the panel the left button went down.
    ''' </summary>
    Private Sub 視窗2_pl_MouseDown(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseDown
        If e.Button = MouseButtons.Left Then
            OldX = e.X
            OldY = e.Y
            drag = True
        End If
    End Sub
    ''' <summary>
    ''' e.X and e.Y are relative to the panel, which moves with the mouse, so shifting by their
    ''' change keeps the grab point under the cursor. For example, a press at (10,10) followed by a
    ''' move to (15,12) shifts the panel 5 right and 2 down.
    ''' </summary>
    Private Sub 視窗2_pl_MouseMove(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseMove
        If drag = True Then
            視窗2_pl.Left += (e.X - OldX)
            視窗2_pl.Top += (e.Y - OldY)
        End If
    End Sub
    Private Sub 視窗2_pl_MouseUp(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseUp
        drag = False
    End Sub
End Class
