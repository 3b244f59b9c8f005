''' <summary>
''' Reviews overtime requests: loading fills a grid from a query and tints Saturday and Sunday rows,
''' clicking a row copies its fields into text boxes and decides whether the current user signs as
''' first or second approver, and the approve and reject buttons call a query and then reload the
''' grid. ds1 is the one DataSet reused on every reload. The approve path sets the shared PA, PA1
''' and PA2 before its query call.
''' </summary>
Public Class 加班審核
    ''' <summary>
    ''' ds1 is cleared and refilled on every reload, so the grid shows only the latest query result.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet

    Private Sub Set_加班明細()
        月清單_DGV.DataSource = Nothing
        ds1.Clear()
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        月清單_DGV.AllowUserToAddRows = False

        ' The query helper runs before da.Fill(ds1), and conn is closed only after the grid is
        ' bound.
        Call SQL_休假與加班.SQL_加班申請明細()
        da.Fill(ds1)

        月清單_DGV.DataSource = ds1.Tables(0)
        conn.Close()

        月清單_DGV.Columns(1).Visible = False
        月清單_DGV.Columns(0).FillWeight = 60
        月清單_DGV.Columns(2).FillWeight = 90
        月清單_DGV.Columns(3).FillWeight = 80
        月清單_DGV.Columns(4).FillWeight = 90
        月清單_DGV.Columns(5).FillWeight = 80
        月清單_DGV.Columns(6).FillWeight = 200
        月清單_DGV.Columns(7).FillWeight = 80
        月清單_DGV.Columns(8).FillWeight = 90
        月清單_DGV.Columns(9).FillWeight = 80
        月清單_DGV.Columns(10).FillWeight = 90
        月清單_DGV.Columns(11).FillWeight = 70

        ' Rows whose 星期 cell is Saturday or Sunday get a pink background, and other rows keep the
        ' default colour.
        For n As Integer = 0 To 月清單_DGV.Rows.Count - 1
            If 月清單_DGV.Rows(n).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(n).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(n).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(n).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next
    End Sub

    Private Sub 加班審核_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        審核人_tb.Text = gUserName
        請假類別_cb.SelectedIndex = 0
        Call Set_加班明細()
    End Sub

    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick
        ' Row index -1 is the header row, which has no data to copy.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            員工編號_tb.Text = 月清單_DGV.Item("員工編號", e.RowIndex).Value.ToString
            申請人_tb.Text = 月清單_DGV.Item("姓名", e.RowIndex).Value.ToString
            特假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
            審核人1_tb.Text = 月清單_DGV.Item("核准人1", e.RowIndex).Value.ToString
            事由_tb.Text = 月清單_DGV.Item("事由紀錄", e.RowIndex).Value.ToString

            審核人2_tb.Text = 月清單_DGV.Item("核准人2", e.RowIndex).Value.ToString
            DTP1_tb.Text = 月清單_DGV.Item("核准日期1", e.RowIndex).Value.ToString
            DTP2_tb.Text = 月清單_DGV.Item("核准日期2", e.RowIndex).Value.ToString

            ' An empty first approver means this reviewer gives the first approval; otherwise another
            ' reviewer becomes the second approver, and the first approver only signs level 1 again.
            If 審核人1_tb.Text = "" Then
                審核人1_tb.Text = gUserName
                審核人2_tb.Text = ""
            ElseIf 審核人1_tb.Text <> gUserName Then
                審核人2_tb.Text = gUserName
            End If
        End If
    End Sub

    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
        ' This runs after each row paint and re-tints every row, so weekend colouring stays after
        ' the grid repaints.
        For n As Integer = 0 To 月清單_DGV.Rows.Count - 1
            If 月清單_DGV.Rows(n).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(n).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(n).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(n).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next
    End Sub

    Private Sub 加班核准_bt_Click(sender As Object, e As EventArgs) Handles 加班核准_bt.Click
        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
        Else

            ' Example: a first approver filled in by the click, with no second approver, gives PA
            ' "申請中" and today as PA1. A different second user gives "已核准", keeps the stored first
            ' date as PA1 and puts today in PA2. With a blank first approver neither branch runs,
            ' and PA, PA1 and PA2 keep their earlier values.
            If 審核人1_tb.Text <> "" And 審核人2_tb.Text = "" Then
                PA = "申請中" : PA1 = Format(Today, "yyyy/MM/dd") : PA2 = ""
            ElseIf 審核人1_tb.Text <> "" And 審核人2_tb.Text <> "" Then
                PA = "已核准" : PA1 = DTP1_tb.Text : PA2 = Format(Today, "yyyy/MM/dd")
            End If

            Call SQL_休假與加班.SQL_加班審核核准()

            ' Reloading after the update shows the changed status in the grid.
            Call Set_加班明細()
            MsgBox("審核完成")
        End If
    End Sub

    Private Sub 加班未准_bt_Click(sender As Object, e As EventArgs) Handles 加班未准_bt.Click
        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
        Else

            ' Rejection sets no PA values before its query call.
            Call SQL_休假與加班.SQL_加班審核未准()

            Call Set_加班明細()
            MsgBox("審核完成")
        End If
    End Sub
End Class
