Public Class 人員資料表
    Dim ds As New DataSet()
    Private Sub 人員資料表_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = GRAMS_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        Call 讀取人員資料表()
    End Sub
    Private Sub 讀取人員資料表()
        '======================
        人員清單_dgv.DataSource = Nothing
        ds.Clear()
        人員清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing   '可調整列高
        人員清單_dgv.ColumnHeadersHeight = 50 '列高               
        人員清單_dgv.AllowUserToAddRows = False  ' 是否可新增列  
        '----------------------------------------------------
        SQL_Module.ConnOpen()
        SQL1 = "SELECT     UID, DIN, UserName, Sex, IsApproved, IsLockedOut, 
                           CreateDate, LastLoginDate, DeptId, AttId, RuleId, WeekendId, LastUpdatedUID, LastUpdatedDate, Comment
                FROM       ras_Users
                ORDER BY   UID"
        SQL_Module.CmdSet_For_DGV()
        '-------------------------------------------------
        da.Fill(ds)
        人員清單_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub
End Class
