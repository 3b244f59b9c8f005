' Identifies the local machine through WMI and records it in the 系統綁定電腦資訊 table. When the form is
' shown, the local-info button fills the text boxes with an adapter MAC address and the first
' disk's size, serial number and model, then reloads the grid. Clicking a grid row copies that row
' back into the same boxes. The register button updates or inserts a row keyed on the three disk
' fields. Each query is placed in the shared SQL1 before a CmdSet_ call runs it.
Imports System.Management

Public Class 系統綁定電腦資訊
#Region "副程式"
    ''' <summary>設定清單內容</summary>
    Private Sub Set_清單()
        Dim myds As New DataSet
        清單_dgv.DataSource = Nothing
        myds.Clear()
        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25
        清單_dgv.AllowUserToAddRows = False
        ConnOpen_ERP()
        SQL1 = "SELECT MAC碼, 硬碟ID, 硬碟序列, 磁盘型態, 考勤綁定 FROM 系統綁定電腦資訊"
        CmdSet_For_DGV()
        da.Fill(myds)
        清單_dgv.DataSource = myds.Tables(0)
        conn.Close()
    End Sub

    Private Function SqlText(value As String) As String
        ' Doubles single quotes so typed text stays inside an N'...' literal, e.g. O'Brien becomes
        ' O''Brien.
        Return Replace(value, "'", "''")
    End Function

#End Region
    Private Sub 系統綁定電腦資訊_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub 系統綁定電腦資訊_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        取得本地電腦訊息_bt.PerformClick()
    End Sub

    Private Sub 清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單_dgv.CellClick
        ' Header clicks report row -1, which has no cells to read.
        If e.RowIndex = -1 Then Exit Sub
        MAC碼_tb.Text = 清單_dgv.Item("MAC碼", e.RowIndex).Value.ToString
        硬碟ID_tb.Text = 清單_dgv.Item("硬碟ID", e.RowIndex).Value.ToString
        硬碟序列_tb.Text = 清單_dgv.Item("硬碟序列", e.RowIndex).Value.ToString
        磁盘型態_tb.Text = 清單_dgv.Item("磁盘型態", e.RowIndex).Value.ToString
        考勤綁定_ch.Checked = CBool(清單_dgv.Item("考勤綁定", e.RowIndex).Value)
    End Sub
    Private Sub 取得本地電腦訊息_bt_Click(sender As Object, e As EventArgs) Handles 取得本地電腦訊息_bt.Click
        Dim mySearch As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        Dim mo As ManagementObject
        For Each mo In mySearch.Get()
            ' Every IP-enabled adapter overwrites the box, so the last one enumerated is the one
            ' shown.
            If CBool(mo("IPEnabled")) Then
                MAC碼_tb.Text = CStr(mo("MACAddress"))
            End If
        Next
        Dim mySearch1 As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim Size As String
        Dim SerialNumber As String
        Dim Model As String
        For Each item As ManagementObject In mySearch1.Get
            ' The disk's size in bytes is what gets stored and matched as 硬碟ID.
            Size = CStr(item("size"))
            SerialNumber = CStr(item("serialnumber"))
            Model = CStr(item("Model"))
            硬碟ID_tb.Text = Size
            硬碟序列_tb.Text = SerialNumber
            磁盘型態_tb.Text = Model
            ' Only the first disk WMI reports is used.
            Exit For
        Next
        Set_清單()
    End Sub
    Private Sub 電腦註冊_bt_Click(sender As Object, e As EventArgs) Handles 電腦註冊_bt.Click
        ConnOpen_ERP()
        SQL1 = "SELECT MAC碼 FROM 系統綁定電腦資訊 
                WHERE  硬碟ID LIKE N'" & SqlText(硬碟ID_tb.Text) & "' AND 硬碟序列 LIKE N'" & SqlText(硬碟序列_tb.Text) & "' AND 磁盘型態 LIKE N'" & SqlText(磁盘型態_tb.Text) & "'"
        CmdSet_For_dr()
        ' Update versus insert is decided on the three disk fields, and the UPDATE finds the row by
        ' the same three fields.
        If dr.Read = True Then
            ConnOpen_ERP()
            ' Concatenating the Boolean writes the text True or False into 考勤綁定.
            SQL1 = "UPDATE 系統綁定電腦資訊  SET  考勤綁定 = N'" & 考勤綁定_ch.Checked & "'
                    WHERE (硬碟ID LIKE N'" & SqlText(硬碟ID_tb.Text) & "' AND 
                          硬碟序列 LIKE N'" & SqlText(硬碟序列_tb.Text) & "'AND 磁盘型態 LIKE N'" & SqlText(磁盘型態_tb.Text) & "')"
            CmdSet_For_dr()
            conn.Close()
            MsgBox("修改完成")
            Set_清單()
        Else
            ConnOpen_ERP()
            ' MAC碼 is written only here; an update changes 考勤綁定 alone and leaves the stored MAC as
            ' it was.
            SQL1 = "INSERT INTO 系統綁定電腦資訊 (MAC碼, 硬碟ID, 硬碟序列, 磁盘型態, 考勤綁定) VALUES (N'" & SqlText(MAC碼_tb.Text) & "',N'" & SqlText(硬碟ID_tb.Text) & "',N'" & SqlText(硬碟序列_tb.Text) & "',N'" & SqlText(磁盘型態_tb.Text) & "', N'" & 考勤綁定_ch.Checked & "')"
            CmdSet_For_dr()
            conn.Close()
            MsgBox("新增完成")
            Set_清單()
        End If
    End Sub


End Class
