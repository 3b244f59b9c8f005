''' <summary>
''' Builds the SQL text for the system-settings screens: leave requests, shift time slots, FTP
''' server and folder entries, job titles, clinic hours, the year list, the version number, and
''' system users with their permissions. Most methods call ConnOpen, assign the shared SQL1 string,
''' then pass it to CmdSet_For_DGV for grid listings or to CmdSet_For_dr for single reads and
''' writes. Values come from form controls or the PA globals, which the caller must fill first. User
''' text is quoted through SqlText, while key values in some WHERE clauses are passed as named
''' parameters.
''' </summary>
Module SQL_系統設定

    '---------------------------------INSERT INTO VALUES  新增資料用------------------------------

    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

#Region "請假系統"
    Friend Sub SQL_核准修改()
        ConnOpen()


        ' Marks the request approved and stamps it with the current user and DTP. The target row
        ' is matched by date and employee number; because LIKE is used, a % or _ typed in the date
        ' box acts as a wildcard.
        SQL1 = "UPDATE  人事請假單  SET   核准人= N'" & SqlText(gUserName) & "',核准日期= N'" & SqlText(DTP) & "',是否生效= '已核准'
                WHERE 日期 LIKE '" & SqlText(休假核准.請假日期_tb.Text) & "' AND 員工編號 = N'" & SqlText(休假核准.員工編號_tb.Text) & "'"

        CmdSet_For_dr()

    End Sub


    Friend Sub SQL_申請新增()
        ConnOpen()

        ' New requests always start with the status '申請中'. SQL_核准修改 later changes that status to
        ' '已核准'.
        SQL1 = "INSERT INTO 人事請假單  ( 員工編號, 日期, 請假類別,事由,是否生效)
                VALUES (N'" & SqlText(休假申請.員工編號_tb.Text) & "',N'" & SqlText(休假申請.特假日期_tb.Text) & "',
                 N'" & SqlText(休假申請.請假類別_cb.Text) & "' , N'" & SqlText(休假申請.事由_tb.Text) & "','申請中')"


        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_申請刪除()

        ConnOpen()

        ' Matches on the same date and employee pair as the approval, with no status check, so
        ' approved requests are removed as well.
        SQL1 = "DELETE FROM  人事請假單  WHERE 日期 LIKE '" & SqlText(休假申請.特假日期_tb.Text) & "' AND 員工編號 = N'" & SqlText(休假申請.員工編號_tb.Text) & "'"


        CmdSet_For_dr()

    End Sub

#End Region

    '------------------------- SQL 新增資料 --------

#Region "時段設定"
    Sub SQL_時段設定()
        ConnOpen()

        ' Rows are sorted by ID for the grid.
        SQL1 = "SELECT   ID, 時段, 時段1, 時段2, 時段3, 時段4, 時段5, 時段6, 時段7, 時段8, 上午上班, 下午上班, 加班上班, 一段休息, 二段休息
                FROM     時段設定 
                ORDER BY ID"

        CmdSet_For_DGV()
    End Sub


    Sub SQL_時段新增()
        ConnOpen()

        SQL1 = "INSERT INTO  時段設定 (ID, 時段, 時段1, 時段2, 時段3, 時段4, 時段5, 時段6, 時段7, 時段8,
                                                     上午上班, 下午上班, 加班上班, 一段休息,  二段休息)
                                         VALUES (N'" & SqlText(系統設定.ID_tb.Text) & "',N'" & SqlText(系統設定.時段_tb.Text) & "',N'" & SqlText(系統設定.時段1_tb.Text) & "',
                                              N'" & SqlText(系統設定.時段2_tb.Text) & "',N'" & SqlText(系統設定.時段3_tb.Text) & "',N'" & SqlText(系統設定.時段4_tb.Text) & "',
                                              N'" & SqlText(系統設定.時段5_tb.Text) & "',N'" & SqlText(系統設定.時段6_tb.Text) & "',N'" & SqlText(系統設定.時段7_tb.Text) & "',
                                              N'" & SqlText(系統設定.時段8_tb.Text) & "',N'" & SqlText(系統設定.上午上班_tb.Text) & "',N'" & SqlText(系統設定.下午上班_tb.Text) & "',
                                              N'" & SqlText(系統設定.加班上班_tb.Text) & "', N'" & SqlText(系統設定.一段休息_tb.Text) & "',N'" & SqlText(系統設定.二段休息_tb.Text) & "')"

        CmdSet_For_dr()
    End Sub

    Sub SQL_時段修改()

        ConnOpen()
        ' PA becomes the ID, PA2 to PA9 go to 時段1 to 時段8, and PA10 to PA14 go to the five work and
        ' rest columns; PA1 is not read. The 時段 column itself is not changed, because it is the
        ' key bound through @時段.
        SQL1 = "UPDATE  時段設定   SET   ID= N'" & SqlText(PA) & "', 時段1= N'" & SqlText(PA2) & "' ,  時段2= N'" & SqlText(PA3) & "' , 時段3= N'" & SqlText(PA4) & "', 時段4= N'" & SqlText(PA5) & "',
                                         時段5= N'" & SqlText(PA6) & "', 時段6= N'" & SqlText(PA7) & "' , 時段7=  N'" & SqlText(PA8) & "',時段8= N'" & SqlText(PA9) & "',
                                         上午上班= N'" & SqlText(PA10) & "',下午上班= N'" & SqlText(PA11) & "',加班上班= N'" & SqlText(PA12) & "',一段休息= N'" & SqlText(PA13) & "',二段休息= N'" & SqlText(PA14) & "'

                WHERE 時段 = @時段"
        ' The key comes from the text box as a parameter, not from the PA values, so that box must
        ' still hold the original slot name.
        CmdSet_For_dr("@時段", 系統設定.時段_tb.Text)

    End Sub

    Sub SQL_時段刪除()

        ConnOpen()
        SQL1 = "DELETE FROM  時段設定  WHERE 時段 = @時段"
        CmdSet_For_dr("@時段", 系統設定.時段_tb.Text)
    End Sub
#End Region


#Region "FTP資料庫管理"
    Sub SQL_FTP資料庫管理()
        ConnOpen()

        ' The stored FTP password is included in the listing, so the grid receives it as well.
        SQL1 = "SELECT  FTP地址, FTP帳號, FTP密碼, 地區, FTP物理位置  FROM  FTP資料庫管理 "

        CmdSet_For_DGV()
    End Sub

    Sub SQL_資料庫新增()
        ConnOpen()

        SQL1 = "INSERT INTO  FTP資料庫管理 (FTP地址, FTP帳號, FTP密碼, 地區, FTP物理位置) 
                                         VALUES (N'" & SqlText(系統設定.地址_tb.Text) & "',N'" & SqlText(系統設定.帳號_tb.Text) & "',N'" & SqlText(系統設定.密碼_tb.Text) & "'
                                              ,N'" & SqlText(系統設定.地區_tb.Text) & "',N'" & SqlText(系統設定.位置_tb.Text) & "')"

        CmdSet_For_dr()
    End Sub

    Sub SQL_資料庫修改()
        ConnOpen()
        ' The row is found by 地區, which is not updated, and the PA order here differs from the
        ' column order: PA is the address, PA3 the account, PA4 the password and PA2 the physical
        ' location.
        SQL1 = "UPDATE FTP資料庫管理  SET FTP地址= N'" & SqlText(PA) & "', FTP帳號= N'" & SqlText(PA3) & "', FTP密碼=N'" & SqlText(PA4) & "', FTP物理位置=N'" & SqlText(PA2) & "'
                                      WHERE 地區 LIKE '" & SqlText(系統設定.地區_tb.Text) & "'"

        CmdSet_For_dr()

    End Sub

    Sub SQL_資料庫刪除()

        ConnOpen()
        ' Because LIKE is used, a region containing % or _ can match and delete more than one row.
        SQL1 = "DELETE FROM  FTP資料庫管理  WHERE 地區 LIKE '" & SqlText(系統設定.地區_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "工作職務"
    Sub SQL_工作職務()


        ConnOpen()


        SQL1 = "SELECT  職務 FROM  工作職務 ORDER BY 職務"

        CmdSet_For_DGV()
    End Sub

    Sub SQL_工作新增()

        ConnOpen()

        ' PA holds the new job title.
        SQL1 = "INSERT INTO 工作職務 (職務) VALUES (N'" & SqlText(PA) & "')"
        CmdSet_For_dr()
    End Sub


    Sub SQL_工作修改()

        ConnOpen()
        ' Renames the title in the text box to PA.
        SQL1 = "UPDATE 工作職務 SET 職務 = N'" & SqlText(PA) & "' WHERE 職務 = @職務"
        CmdSet_For_dr("@職務", 系統設定.職務_tb.Text)
    End Sub

    Sub SQL_工作刪除()
        ConnOpen()

        ' Removes rows whose 職務 equals the text box value exactly.
        SQL1 = "DELETE FROM 工作職務   WHERE 職務 = @職務"
        CmdSet_For_dr("@職務", 系統設定.職務_tb.Text)
    End Sub
#End Region

#Region "門診資料"
    Sub SQL_門診修改()
        ConnOpen()

        ' PA, PA1 and PA2 fill the morning, midday and evening columns. The row is selected by
        ' weekday in PA3 and clinic type in PA4.
        SQL1 = "UPDATE 門診資料 SET 早 = N'" & SqlText(PA) & "', 中 = N'" & SqlText(PA1) & "', 晚 = N'" & SqlText(PA2) & "' 
                WHERE 星期 LIKE N'" & SqlText(PA3) & "' AND 診別 LIKE N'" & SqlText(PA4) & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "年份清單"

    Sub SQL_年份清單()
        ConnOpen()
        ' Listed newest first because of the descending sort.
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"

        CmdSet_For_DGV()
    End Sub

    Sub SQL_年份清單查詢()
        ConnOpen()
        ' Used to check whether the year in PA already exists; the result is read through
        ' CmdSet_For_dr.
        SQL1 = "SELECT 年份 FROM 年份清單 WHERE 年份 LIKE '" & SqlText(PA) & "'"

        CmdSet_For_dr()
    End Sub

    Sub SQL_年份清單新增()

        ' Only sets SQL1 and does not open a connection or run anything, so the caller has to
        ' execute it. The same applies to the modify and delete methods below.
        SQL1 = "INSERT INTO 年份清單 (年份) VALUES (N'" & SqlText(PA) & "')"
    End Sub


    Sub SQL_年份清單修改()
        ' PA is the new year and PA1 is the year being replaced.
        SQL1 = "UPDATE 年份清單 SET 年份 = N'" & SqlText(PA) & "' WHERE 年份 LIKE N'" & SqlText(PA1) & "'"
    End Sub

    Sub SQL_年份清單刪除()
        SQL1 = "DELETE FROM 年份清單 WHERE (年份 = N'" & SqlText(PA) & "')"
    End Sub
#End Region

#Region "更新備份"

    Sub SQL_系統版本號驗證()
        ConnOpen()
        ' Has no WHERE clause, so every stored version row is returned.
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理 "

        CmdSet_For_dr()
    End Sub


    Sub SQL_FTP資料夾路徑分配()
        ConnOpen()
        SQL1 = "SELECT 資料夾名稱, 指定頁面, 備註, 指定 FROM FTP資料夾管理"

        CmdSet_For_DGV()
    End Sub

    Sub SQL_門診資料()
        ConnOpen()
        SQL1 = "SELECT 星期, 診別, 早, 中, 晚 FROM 門診資料"

        CmdSet_For_DGV()
    End Sub

    Sub SQL_FTP資料夾管理新增()
        ConnOpen()
        SQL1 = "INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) 
                VALUES (N'" & SqlText(系統設定.資料夾名稱_tb.Text) & "',N'" & SqlText(系統設定.指定頁面_tb.Text) & "',N'" & SqlText(系統設定.備註_tb.Text) & "',N'" & SqlText(系統設定.指定_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    Sub SQL_FTP資料夾管理修改()
        ConnOpen()
        ' 資料夾名稱 is the key, so renaming a folder here is not possible; that needs a delete
        ' followed by an insert.
        SQL1 = "UPDATE FTP資料夾管理 SET 指定頁面 = N'" & SqlText(系統設定.指定頁面_tb.Text) & "', 備註 = N'" & SqlText(系統設定.備註_tb.Text) & "', 指定 = N'" & SqlText(系統設定.指定_tb.Text) & "' 
                WHERE (資料夾名稱 = N'" & SqlText(系統設定.資料夾名稱_tb.Text) & "')"

        CmdSet_For_dr()
    End Sub

    Sub SQL_FTP資料夾管理刪除()
        ConnOpen()
        SQL1 = "DELETE FROM FTP資料夾管理 WHERE (資料夾名稱 = N'" & SqlText(系統設定.資料夾名稱_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub


    Sub SQL_版本號管理修改()
        ConnOpen()
        ' Right keeps the last 10 characters of the label, so the label must end with the stored
        ' version. For a 15-character label, characters 6 to 15 are used; a label shorter than 10
        ' characters is used whole.
        SQL1 = "UPDATE 版本號管理 SET 系統認證版本號 = N'" & SqlText(系統設定.版本號_tb.Text) & "' WHERE (系統認證版本號 = N'" & SqlText(Right(系統設定.資料庫版本號_lb.Text, 10)) & "')"
        CmdSet_For_dr()
    End Sub

#End Region

    Sub SQL_系統使用者密碼顯示()
        ConnOpen()

        ' Only enrollment rows with BackupNumber 10 are read. The LEFT OUTER JOIN keeps users who
        ' have no permission row.
        SQL1 = "SELECT      ras_Enroll.Password
                FROM        ras_Enroll INNER JOIN ras_Users ON ras_Enroll.DIN = ras_Users.DIN LEFT OUTER JOIN
                            使用者權限管理表 ON ras_Users.DIN = 使用者權限管理表.DIN
                WHERE      (ras_Enroll.BackupNumber = 10) AND (ras_Users.UserName = @UserName)
                ORDER BY    ras_Users.UserName"

        CmdSet_For_dr("@UserName", 系統使用者管理.姓名_tb.Text)
    End Sub

    Sub SQL_系統使用者管理清單()
        ConnOpen()

        ' The ras_Users DIN is aliased as DIN_O because the permission table's DIN is NULL for
        ' users without a permission row. 登入權限 is inserted straight after that column, so its text
        ' must continue the select list. Locked-out users are excluded.
        SQL1 = "SELECT      ras_Users.DIN AS DIN_O, ras_Users.UserName, ras_Enroll.Password, 使用者權限管理表.DIN " & 登入權限 & "
                FROM        ras_Enroll INNER JOIN
                            ras_Users ON ras_Enroll.DIN = ras_Users.DIN LEFT OUTER JOIN
                            使用者權限管理表 ON ras_Users.DIN = 使用者權限管理表.DIN
                WHERE      (ras_Enroll.BackupNumber = 10) AND (ras_Users.IsLockedOut = 0)
                ORDER BY    ras_Users.UserName"

        CmdSet_For_DGV()
    End Sub
    Sub SQL_系統使用者權限新增()

        ConnOpen()

        ' Concatenating a Boolean gives the text True or False, so each CC column receives 'True'
        ' or 'False'. CheckBox1 to CheckBox18 map in order to CC01 to CC18, after the escaped DIN.
        SQL1 = "INSERT INTO 使用者權限管理表 (DIN, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18)" &
                                    " VALUES ('" & SqlText(系統使用者管理.編號_tb.Text) & "', '" & 系統使用者管理.CheckBox1.Checked & "', '" & 系統使用者管理.CheckBox2.Checked & "', '" & 系統使用者管理.CheckBox3.Checked & "', '" & 系統使用者管理.CheckBox4.Checked & "', '" & 系統使用者管理.CheckBox5.Checked & "', '" & 系統使用者管理.CheckBox6.Checked & "', '" & 系統使用者管理.CheckBox7.Checked & "', '" & 系統使用者管理.CheckBox8.Checked & "', '" & 系統使用者管理.CheckBox9.Checked & "', '" & 系統使用者管理.CheckBox10.Checked & "', '" & 系統使用者管理.CheckBox11.Checked & "', '" & 系統使用者管理.CheckBox12.Checked & "', '" & 系統使用者管理.CheckBox13.Checked & "', '" & 系統使用者管理.CheckBox14.Checked & "', '" & 系統使用者管理.CheckBox15.Checked & "', '" & 系統使用者管理.CheckBox16.Checked & "', '" & 系統使用者管理.CheckBox17.Checked & "', '" & 系統使用者管理.CheckBox18.Checked & "')"

        CmdSet_For_dr()
    End Sub
    Sub SQL_系統使用者權限修改()

        ConnOpen()

        ' Uses the same checkbox-to-column mapping as the insert. If the user has no row in
        ' 使用者權限管理表, nothing is updated, so that row has to be created first with SQL_系統使用者權限新增.
        SQL1 = "UPDATE 使用者權限管理表 SET  CC01 = '" & 系統使用者管理.CheckBox1.Checked & "', CC02 = '" & 系統使用者管理.CheckBox2.Checked & "', CC03 = '" & 系統使用者管理.CheckBox3.Checked & "'," &
               " CC04 = '" & 系統使用者管理.CheckBox4.Checked & "', CC05 = '" & 系統使用者管理.CheckBox5.Checked & "', CC06 = '" & 系統使用者管理.CheckBox6.Checked & "'," &
               " CC07 = '" & 系統使用者管理.CheckBox7.Checked & "', CC08 = '" & 系統使用者管理.CheckBox8.Checked & "', CC09 = '" & 系統使用者管理.CheckBox9.Checked & "'," &
               " CC10 = '" & 系統使用者管理.CheckBox10.Checked & "', CC11 = '" & 系統使用者管理.CheckBox11.Checked & "', CC12 = '" & 系統使用者管理.CheckBox12.Checked & "'," &
               " CC13 = '" & 系統使用者管理.CheckBox13.Checked & "', CC14 = '" & 系統使用者管理.CheckBox14.Checked & "', CC15 = '" & 系統使用者管理.CheckBox15.Checked & "'," &
               " CC16 = '" & 系統使用者管理.CheckBox16.Checked & "', CC17 = '" & 系統使用者管理.CheckBox17.Checked & "', CC18 = '" & 系統使用者管理.CheckBox18.Checked & "'" &
               " WHERE (DIN = '" & SqlText(系統使用者管理.編號_tb.Text) & "')"

        CmdSet_For_dr()
    End Sub

End Module
