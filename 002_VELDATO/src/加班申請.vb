Imports System.IO
Public Class 加班申請
    ''' <summary>
    ''' Filled by 讀取人員資料表 and cleared at the start of every reload, so the person grid always shows
    ''' only the latest query.
    ''' </summary>
    ReadOnly ds As New DataSet
    ''' <summary>
    ''' Filled by Set_加班明細 and cleared at the start of every reload of the month list.
    ''' </summary>
    ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' Only a click on a month-list row sets this, so after a person or month change it still holds
    ''' the last clicked row's approval state until another row is clicked.
    ''' </summary>
    Dim 生效 As String
    ''' <summary>
    ''' Set by 圖片導入準備 and read by 圖片導入: True means a new image number was made and the image is
    ''' inserted; False means the record already named a library, so its image is updated.
    ''' </summary>
    Dim 圖片新建 As Boolean
    Dim OldX As Long    '記錄游標的水平位置
    Dim OldY As Long    '記錄游標的垂直位置
    Dim drag As Boolean    '記錄視窗是否被拖曳

    ''' <summary>
    ''' Fills the person grid from the shared adapter after SQL_考勤明細表_人員 prepares it, hides the
    ''' helper columns and numbers the visible rows.
    ''' </summary>
    Sub 讀取人員資料表()

        人員_dgv.DataSource = Nothing
        ds.Clear()

        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        人員_dgv.AllowUserToAddRows = False

        SQL_考勤明細表_人員()
        da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        conn.Close()

        人員_dgv.Columns(0).FillWeight = 70
        人員_dgv.Columns(1).Visible = False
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


        ' The "No." column is 1-based, so the first row shows 1.
        For i = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(i).Cells("No.").Value = i + 1
        Next

    End Sub
    Sub 年份_下拉表單資料載入()

        SQL_考勤明細表_年份_下拉()
        年份_cb.Items.Clear()

        ' Each row read from the shared reader adds one year to the list, in the order the query
        ' returns them.
        While dr.Read
            年份_cb.Items.Add(dr("年份"))
        End While
        conn.Close()

    End Sub
    ''' <summary>
    ''' Fills the month list from the employee, year and month boxes, then colours the rows.
    ''' </summary>
    Sub Set_加班明細()

        月清單_DGV.DataSource = Nothing
        ds1.Clear()
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        月清單_DGV.AllowUserToAddRows = False
        ' PA, PA1 and PA2 are set from the boxes right before SQL_加班申請 is called, so they reflect
        ' the current selection even after another handler overwrote PA2.
        PA = 員工編號_tb.Text
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        SQL_加班申請()

        da.Fill(ds1)
        月清單_DGV.DataSource = ds1.Tables(0)
        conn.Close()

        月清單_DGV.Columns(0).FillWeight = 80
        月清單_DGV.Columns(1).FillWeight = 60
        月清單_DGV.Columns(2).FillWeight = 110
        月清單_DGV.Columns(3).FillWeight = 150
        月清單_DGV.Columns(4).FillWeight = 50
        月清單_DGV.Columns(5).Visible = False
        月清單_DGV.Columns(6).Visible = False
        月清單_DGV.Columns(7).Visible = False
        月清單_DGV.Columns(8).Visible = False
        月清單_DGV.Columns(9).Visible = False
        月清單_DGV.Columns(10).Visible = False

        For i = 0 To 月清單_DGV.Rows.Count - 1
            ' Saturday and Sunday rows are tinted pink; other weekdays keep the default colour.
            If 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next

        ' This runs after the weekend loop, so a row with any overtime state ends up yellow even on
        ' a weekend.
        For i = 0 To 月清單_DGV.Rows.Count - 1
            If 月清單_DGV.Rows(i).Cells("加班狀態").Value.ToString <> "" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next


    End Sub

    ''' <summary>
    ''' Keeps the pop-up panel hidden until 圖片導入系統_bt opens it, and starts the file browser at the
    ''' user's desktop.
    ''' </summary>
    Private Sub 加班申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Panel1.SendToBack()
        視窗2_pl.Visible = False
        WebBrowser2.Navigate(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))

    End Sub
    ''' <summary>
    ''' Setting 月份_cb.SelectedIndex below also raises 月份_cb_SelectedIndexChanged if the index
    ''' changes, which loads both grids at that point.
    ''' </summary>
    Private Sub 加班申請_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        SQL_資料庫選擇()

        ' With no row from SQL_資料庫選擇 the form closes, and Exit Sub stops any further loading.
        If dr.Read Then
            預設圖片庫_tb.Text = dr("圖片資料庫").ToString
        Else
            MsgBox("圖片資料庫已滿，請找系統管理員!!")
            Me.Close()
            Exit Sub
        End If

        年份_下拉表單資料載入()
        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1
        請假類別_cb.SelectedIndex = 0
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text


        讀取人員資料表()


        ' When CC(16) is False the person grid is locked and the list is loaded for the signed-in
        ' user's own number; otherwise the list stays as loaded until a person is clicked.
        If CC(16) = False Then
            人員_dgv.Enabled = False
            申請人_tb.Text = gUserName

            SQL_考勤明細表_讀取編號()
            If dr.Read Then
                員工編號_tb.Text = dr("DIN")
            End If

            Set_加班明細()
        End If

    End Sub

    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick

        ' Row index -1 is the header row, which carries no data.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        員工編號_tb.Text = 人員_dgv.Item("編號", e.RowIndex).Value.ToString
        申請人_tb.Text = 人員_dgv.Item("姓名", e.RowIndex).Value.ToString
        ' The day and its status belong to the person picked before, so a day is picked again.
        特假日期_tb.Text = ""

        Set_加班明細()

    End Sub
    ''' <summary>
    ''' Copies the clicked day's fields into the edit boxes and keeps its approval state in 生效 for
    ''' the save, delete and import checks.
    ''' </summary>
    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick

        If e.RowIndex = -1 Then
            Exit Sub
        End If

        特假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
        事由_tb.Text = 月清單_DGV.Item("事由紀錄", e.RowIndex).Value.ToString
        資料指定圖庫_tb.Text = 月清單_DGV.Item("圖片資料庫", e.RowIndex).Value.ToString
        圖片流水號_tb.Text = 月清單_DGV.Item("圖片編號", e.RowIndex).Value.ToString
        請假類別_cb.Text = 月清單_DGV.Item("加班狀態", e.RowIndex).Value.ToString
        生效 = 月清單_DGV.Item("是否生效", e.RowIndex).Value.ToString

        ' An image is fetched only when both the library and the image number are filled;
        ' otherwise the picture is cleared.
        If 資料指定圖庫_tb.Text <> "" And 圖片流水號_tb.Text <> "" Then

            圖片庫 = 資料指定圖庫_tb.Text
            SQL_連線字串_圖片資料庫()
            ' PA2 is reused here for the image number, so it no longer holds the month until
            ' Set_加班明細 sets it again.
            PA2 = 圖片流水號_tb.Text
            SQL_加班圖()

            PictureBox1.Image = Nothing

            ' Each returned row replaces the picture, so the last row read is the one shown.
            While dr.Read
                Dim imageData(-1) As Byte
                imageData = dr("圖片")
                Dim ms As MemoryStream = New MemoryStream(imageData)
                PictureBox1.Image = Image.FromStream(ms)
            End While
            conn.Close()

            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click

        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
            Exit Sub
        End If

        ' Both "已核准" and "未核准" count as signed, so only rows with any other state can be deleted.
        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Exit Sub
        End If

        SQL_加班申請刪除()
        Set_加班明細()

        MsgBox("刪除完成")

    End Sub

    Private Sub 申請_bt_Click(sender As Object, e As EventArgs) Handles 申請_bt.Click

        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
            Exit Sub
        End If

        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Exit Sub
        End If

        ' The lookup decides between update and insert: an existing row for the day is modified,
        ' otherwise a new one is added.
        SQL_加班申請查詢()

        If dr.Read Then
            SQL_加班申請修改()
        Else
            SQL_加班申請新增()
        End If

        Set_加班明細()

        MsgBox("儲存完成")

    End Sub

    ''' <summary>
    ''' Saves the day's record together with the dropped image; 檔案路徑2_tb must hold the full path set
    ''' by the drag handler.
    ''' </summary>
    Private Sub 確定導入_bt_Click(sender As Object, e As EventArgs) Handles 確定導入_bt.Click

        If 檔案路徑2_tb.Text <> "" Then

            If 特假日期_tb.Text = "" Then
                MsgBox("日期不能為空白")
            ElseIf 生效 = "已核准" Or 生效 = "未核准" Then
                MsgBox("已簽核的資料不能再做修改")
            Else

                SQL_加班申請查詢()

                ' 圖片導入準備 runs before the record is saved so the library and image number boxes are
                ' already filled at that point, and 圖片導入 runs after it.
                If dr.Read Then
                    圖片導入準備()
                    SQL_加班申請修改()
                    圖片導入()
                Else
                    圖片導入準備()
                    SQL_加班申請新增()
                    圖片導入()
                End If
                Set_加班明細()

                MsgBox("圖片導入完成")

                ' A copy is shown, so the file is not kept locked.
                Dim oImage As Image
                ' Image.FromFile holds the file open until disposed; the Bitmap copy lets the
                ' Using block release it.
                Using 檔 As Image = Image.FromFile(檔案路徑2_tb.Text)
                    oImage = New Bitmap(檔)
                End Using
                PictureBox1.Image = oImage
                PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            End If
            檔案路徑2_tb.Text = ""
        Else
            MsgBox("沒有準備圖片!!")
        End If

    End Sub

    ''' <summary>
    ''' Picks the image library and the insert-or-update mode for 圖片導入.
    ''' </summary>
    Sub 圖片導入準備()

        ' An empty library box means the day has no image yet, so the default library is used and
        ' a new number is generated.
        If 資料指定圖庫_tb.Text = "" Then

            圖片庫 = 預設圖片庫_tb.Text
            SQL_連線字串_圖片資料庫()

            資料指定圖庫_tb.Text = 預設圖片庫_tb.Text

            SQL_查詢最後一筆加班圖片編號()

            If dr.Read Then
                圖片流水號_tb.Text = dr("流水號").ToString
            Else
                圖片流水號_tb.Text = "0"
            End If
            conn.Close()

            ' The last eight characters are parsed and increased by one, e.g. "IR00000042" gives
            ' 42 and then 43; with no previous row "0" gives 1. Double.Parse throws if those
            ' characters are not a number.
            Dim NO As Integer = CInt(Double.Parse(Microsoft.VisualBasic.Right(圖片流水號_tb.Text, 8)) + 1)

            ' Zero padding keeps eight digits after "IR": 43 becomes "IR00000043" and 12345678
            ' becomes "IR12345678".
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
            SQL_連線字串_圖片資料庫()

            圖片新建 = False

        End If

    End Sub

    Sub 圖片導入()

        ' PA49 carries the file path to both SQL helpers; only the helper chosen differs.
        If 圖片新建 Then

            PA49 = 檔案路徑2_tb.Text

            SQL_新增加班圖()

        Else

            PA49 = 檔案路徑2_tb.Text

            SQL_修改加班圖()

        End If

    End Sub

    ''' <summary>
    ''' A new month invalidates the picked day, so the date is cleared and both grids are reloaded.
    ''' </summary>
    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged

        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text
        特假日期_tb.Text = ""
        讀取人員資料表()
        Set_加班明細()

    End Sub

    ''' <summary>
    ''' All rows are restyled on every row paint. A "補上班" row is set white before the weekend check,
    ''' and yellow is applied last.
    ''' </summary>
    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint

        For i = 0 To 月清單_DGV.Rows.Count - 1
            ' Only the first three characters are compared, so any state beginning with "補上班" is
            ' matched; as that state is non-empty, the loop below still turns the row yellow.
            If Microsoft.VisualBasic.Left(月清單_DGV.Rows(i).Cells("加班狀態").Value.ToString, 3) = "補上班" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.White
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next

        For i = 0 To 月清單_DGV.Rows.Count - 1
            If 月清單_DGV.Rows(i).Cells("加班狀態").Value.ToString <> "" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next


    End Sub

    ''' <summary>
    ''' Takes the last dropped path, keeps it whole in 檔案路徑2_tb and trims 檔案名稱_tb to the file name
    ''' alone.
    ''' </summary>
    Private Sub 檔案名稱_tb_DragEnter(sender As Object, e As DragEventArgs) Handles 檔案名稱_tb.DragEnter
        Dim i As Integer
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            '檢查被拖入之物件是否為檔案。
            Try
                Dim FilePath As String() '宣告一個字串陣列，主要作用為記錄檔案路徑
                FilePath = DirectCast(e.Data.GetData(DataFormats.FileDrop), String()) '取得檔案路徑
                檔案名稱_tb.Text = FilePath(FilePath.Length - 1) '將路徑顯示在文字方塊裡
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End If
        ' i counts how many characters were stripped from the right before a backslash was
        ' reached.
        i = 0
        檔案路徑2_tb.Text = 檔案名稱_tb.Text
        檔案路徑1_tb.Text = 檔案名稱_tb.Text
        If 檔案名稱_tb.Text = "" Then

            Exit Sub
        Else
            Dim j As Integer
            ' Each pass removes one character until the text ends in "\"; setting j to 9999 ends
            ' the loop. For "C:\a\pic.jpg" seven characters are removed, so Right(…, 7) gives
            ' "pic.jpg".
            For j = 0 To 9999

                Dim k As Integer = Len(檔案路徑1_tb.Text)
                If Microsoft.VisualBasic.Right(檔案路徑1_tb.Text, 1) <> "\" Then
                    k = k - 1
                    i = i + 1
                    ' A path with no backslash shrinks to nothing, and both name boxes are
                    ' cleared.
                    If k = 0 Then
                        檔案路徑1_tb.Text = ""
                        檔案名稱_tb.Text = ""
                        j = 9999
                    Else
                        檔案路徑1_tb.Text = Microsoft.VisualBasic.Left(檔案路徑1_tb.Text, k)
                    End If
                Else
                    檔案路徑1_tb.Text = Microsoft.VisualBasic.Right(檔案名稱_tb.Text, i)
                    檔案名稱_tb.Text = 檔案路徑1_tb.Text
                    j = 9999

                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' Each dropped path is appended on its own line after whatever text the box already holds.
    ''' </summary>
    Private Sub 檔案名稱_tb_DragDrop(sender As Object, e As DragEventArgs) Handles 檔案名稱_tb.DragDrop

        Dim files As Array = e.Data.GetData(DataFormats.FileDrop)
        For Each file As String In files
            檔案名稱_tb.AppendText(file + Environment.NewLine)
        Next

    End Sub

    ''' <summary>
    ''' Shows the chosen folder in the embedded browser so a file can be dragged from it.
    ''' </summary>
    Private Sub 讀取料夾路徑_bt_Click(sender As Object, e As EventArgs) Handles 讀取料夾路徑_bt.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            WebBrowser2.Navigate(FolderBrowserDialog1.SelectedPath)
        End If

    End Sub

    ''' <summary>
    ''' Toggles the import panel, bringing it to the front when it opens.
    ''' </summary>
    Private Sub CanceL2_bt_Click(sender As Object, e As EventArgs) Handles CanceL2_bt.Click

        If 視窗2_pl.Visible = False Then
            視窗2_pl.Visible = True
            視窗2_pl.BringToFront()
        Else
            視窗2_pl.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Centres the panel on the form, e.g. a 800-wide form and 400-wide panel give a left edge of
    ''' 200.
    ''' </summary>
    Private Sub 圖片導入系統_bt_Click(sender As Object, e As EventArgs) Handles 圖片導入系統_bt.Click

        If 視窗2_pl.Visible = False Then

            視窗2_pl.Location = New Point((Me.Size.Width - 視窗2_pl.Size.Width) / 2, (Me.Size.Height - 視窗2_pl.Size.Height) / 2)
            視窗2_pl.Visible = True
            視窗2_pl.BringToFront()
        End If

    End Sub
    ''' <summary>
    ''' The image is handed over through 圖片傳遞 before the modal viewer opens.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        圖片傳遞 = Me.PictureBox1.Image
        圖片放大視窗.ShowDialog()

    End Sub

    ''' <summary>
    ''' The grab point is kept in panel coordinates.
    ''' </summary>
    Private Sub 視窗2_pl_MouseDown(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then '判斷有無按下滑鼠左鍵
            OldX = e.X
            OldY = e.Y
            drag = True
        End If
    End Sub

    ''' <summary>
    ''' Mouse coordinates are relative to the panel, so moving it by the offset from the grab point
    ''' keeps that point under the cursor.
    ''' </summary>
    Private Sub 視窗2_pl_MouseMove(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseMove

        If drag = True Then '判斷視窗是否被拖曳
            視窗2_pl.Left += e.X - OldX
            視窗2_pl.Top += e.Y - OldY
        End If

    End Sub

    ''' <summary>
    ''' Ends dragging so later mouse moves no longer shift the panel.
    ''' </summary>
    Private Sub 視窗2_pl_MouseUp(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseUp

        drag = False

    End Sub

End Class
