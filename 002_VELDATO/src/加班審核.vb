' Shows application rows in a grid for review, loads the selected row and its stored picture into
' the form, and records approval, rejection or automatic approval. Each action goes through
' SQL_休假與加班 helpers that work with the shared globals PA, PA1, PA2, da, dr and conn, which are set
' before each call. After each action, Set_加班明細 reloads the grid.
Imports System.IO

Public Class 加班審核
    Private ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' Rebuilds the grid from the query each time, so ds1 is cleared first to avoid appending
    ''' duplicate rows.
    ''' </summary>
    Private Sub Set_加班明細()
        月清單_DGV.DataSource = Nothing : ds1.Clear()
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        月清單_DGV.AllowUserToAddRows = False
        ' The helper runs before da.Fill because Fill uses the adapter state that the helper sets
        ' up.
        SQL_休假與加班.SQL_加班申請明細() : da.Fill(ds1)
        月清單_DGV.DataSource = ds1.Tables(0) : conn.Close()

        月清單_DGV.Columns(1).Visible = False
        月清單_DGV.Columns(0).FillWeight = 60
        月清單_DGV.Columns(2).FillWeight = 90
        月清單_DGV.Columns(3).FillWeight = 60
        月清單_DGV.Columns(4).Visible = False
        月清單_DGV.Columns(5).FillWeight = 100
        月清單_DGV.Columns(6).FillWeight = 200
        月清單_DGV.Columns(7).FillWeight = 80
        月清單_DGV.Columns(8).FillWeight = 90
        月清單_DGV.Columns(9).FillWeight = 80
        月清單_DGV.Columns(10).FillWeight = 90
        月清單_DGV.Columns(11).Visible = False
        月清單_DGV.Columns(12).Visible = False
        月清單_DGV.Columns(13).Visible = False

    End Sub

    Private Sub 加班審核_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        審核人_tb.Text = gUserName
        請假類別_cb.SelectedIndex = 0
        Set_加班明細()
    End Sub

    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick
        ' A RowIndex of -1 means the header row was clicked, which has no data.
        If e.RowIndex = -1 Then Exit Sub
        員工編號_tb.Text = 月清單_DGV.Item("員工編號", e.RowIndex).Value.ToString
        申請人_tb.Text = 月清單_DGV.Item("姓名", e.RowIndex).Value.ToString
        特假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
        審核人1_tb.Text = 月清單_DGV.Item("核准人1", e.RowIndex).Value.ToString
        事由_tb.Text = 月清單_DGV.Item("事由紀錄", e.RowIndex).Value.ToString
        審核人2_tb.Text = 月清單_DGV.Item("核准人2", e.RowIndex).Value.ToString
        DTP1_tb.Text = 月清單_DGV.Item("核准日期1", e.RowIndex).Value.ToString
        DTP2_tb.Text = 月清單_DGV.Item("核准日期2", e.RowIndex).Value.ToString
        ' The first approver never becomes the second one.
        If 審核人1_tb.Text = "" Then
            審核人1_tb.Text = gUserName : 審核人2_tb.Text = ""
        ElseIf 審核人1_tb.Text <> gUserName Then
            審核人2_tb.Text = gUserName
        End If

        ' The picture is fetched only when the row names both a picture store and a picture
        ' number.
        If 月清單_DGV.Item("圖片資料庫", e.RowIndex).Value.ToString <> "" And 月清單_DGV.Item("圖片編號", e.RowIndex).Value.ToString <> "" Then
            圖片庫 = 月清單_DGV.Item("圖片資料庫", e.RowIndex).Value.ToString
            ' 圖片庫 and PA2 must be set before these calls, which read them through shared state.
            SQL_連線字串_圖片資料庫()
            PA2 = 月清單_DGV.Item("圖片編號", e.RowIndex).Value.ToString
            SQL_休假與加班.SQL_加班圖()
            PictureBox1.Image = Nothing
            ' Each row that is read replaces the image, so the last row wins. If no rows come
            ' back, the box stays empty.
            Do While dr.Read
                Dim byteBLOBData() As Byte = New Byte() {}
                byteBLOBData = CType(dr("圖片"), Byte())
                Dim stmBLOBData As New MemoryStream(byteBLOBData)
                PictureBox1.Image = Image.FromStream(stmBLOBData)
            Loop : conn.Close()
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
    End Sub

    Private Sub 加班核准_bt_Click(sender As Object, e As EventArgs) Handles 加班核准_bt.Click
        If 特假日期_tb.Text = "" Then MsgBox("日期不能為空白") : Exit Sub
        ' With only a first approver, the status stays 申請中 and only PA1 gets today's date. With
        ' both approvers, the status becomes 已核准, PA1 keeps the date loaded from the row, and PA2
        ' gets today's date.
        If 審核人1_tb.Text <> "" And 審核人2_tb.Text = "" Then
            PA = "申請中" : PA1 = Format(Today, "yyyy/MM/dd") : PA2 = ""
        ElseIf 審核人1_tb.Text <> "" And 審核人2_tb.Text <> "" Then
            PA = "已核准" : PA1 = DTP1_tb.Text : PA2 = Format(Today, "yyyy/MM/dd")
        End If

        SQL_休假與加班.SQL_加班審核核准() : Set_加班明細() : MsgBox("審核完成")

    End Sub

    Private Sub 加班未准_bt_Click(sender As Object, e As EventArgs) Handles 加班未准_bt.Click
        If 特假日期_tb.Text = "" Then MsgBox("日期不能為空白") : Exit Sub
        SQL_休假與加班.SQL_加班審核未准() : Set_加班明細() : MsgBox("審核完成")

    End Sub

    Private Sub 默認核准_bt_Click(sender As Object, e As EventArgs) Handles 默認核准_bt.Click
        ' Automatic approval fills both approver slots and both dates at once.
        If 特假日期_tb.Text = "" Then MsgBox("日期不能為空白") : Exit Sub

        審核人1_tb.Text = "自動核准" : 審核人2_tb.Text = "自動核准"
        PA = "已核准"
        PA1 = Format(Today, "yyyy/MM/dd")
        PA2 = Format(Today, "yyyy/MM/dd")
        SQL_休假與加班.SQL_加班審核核准() : Set_加班明細() : MsgBox("審核完成")

    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        圖片傳遞 = PictureBox1.Image : 圖片放大視窗.ShowDialog()
    End Sub
End Class
