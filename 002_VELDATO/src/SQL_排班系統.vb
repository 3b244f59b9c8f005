''' <summary>
''' Builds the SQL text for a staff and clinic scheduling screen, covering month calendars,
''' per-person hour totals, daily rosters, clinic sessions, duty assignments, sign-off flags and
''' staff notes. Every routine follows the same steps: call ConnOpen, write the query into the
''' shared SQL1, then hand it to CmdSet_For_DGV for grid results or CmdSet_For_dr for reader results
''' and non-query statements. Inputs arrive through the shared PA, PA1 to PA14 fields, so a caller
''' must set those before calling. Dates are compared as text with LIKE, so a trailing % matches a
''' whole month and a bare value matches one day.
''' </summary>
Module SQL_排班系統
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside an N'...' literal without ending it
    ''' early.
    ''' </summary>
    Private Function 引號跳脫(value As String) As String
        Return Replace(value, "'", "''")
    End Function
    Friend Sub SQL_排班系統_月份()
        ConnOpen()
        ' The left join keeps every calendar day in the month, with 休假 left NULL when no leave
        ' matches. The filters drop 特休, any category ending in 假, 未到 and 離職. GROUP BY removes
        ' repeated requests, but a day with two distinct categories still returns two rows.
        SQL1 = "SELECT 萬年曆.日期, 萬年曆.星期, AQAQ.請假類別 AS 休假
                FROM   萬年曆 LEFT OUTER JOIN
                                (SELECT 日期 AS 日, 請假類別 FROM 人事請假單
                                 WHERE          (請假類別 NOT LIKE N'特休') AND (請假類別 NOT LIKE N'%假') AND (請假類別 NOT LIKE N'未到') AND (請假類別 NOT LIKE N'離職') 
                                 GROUP BY    日期, 請假類別) AS AQAQ ON 萬年曆.日期 = AQAQ.日
                WHERE (萬年曆.日期 LIKE N'" & 引號跳脫(PA1) & "/" & 引號跳脫(PA2) & "%')"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_人員排班()
        ConnOpen()
        ' 已排班時數 and 未排班時數 split 排時 by whether the day is a 國定假日, so together they equal 本月應上時數.
        ' Grouping the holiday subquery keeps the join to one row per date, so sums are not
        ' multiplied. Rows with an empty name or a 班別 starting with 休 are excluded.
        SQL1 = "SELECT     排班資料表.姓名, COUNT(排班資料表.姓名) AS 天數, SUM(排班資料表.排時) AS 本月應上時數, 
                           SUM(CASE WHEN AA.請假類別 IS NULL THEN 排班資料表.排時 ELSE 0 END) AS 已排班時數, 
                           SUM(CASE WHEN AA.請假類別 IS NULL THEN 0 ELSE 排班資料表.排時 END) AS 未排班時數, 
                           SUM(CASE WHEN AA.請假類別 = '國定假日' OR
                           萬年曆.星期 = '星期六' THEN 1 ELSE 0 END) AS 假日出勤, SUM(排班資料表.後段) AS 後段
                FROM       排班資料表 LEFT OUTER JOIN
                           萬年曆 ON 排班資料表.日期 = 萬年曆.日期 LEFT OUTER JOIN
                          (SELECT    日期, 請假類別
                           FROM      人事請假單
                           WHERE    (請假類別 LIKE '國定假日') AND (日期 LIKE N'" & 引號跳脫(PA) & "%')
                           GROUP BY  日期, 請假類別) AS AA ON 排班資料表.日期 = AA.日期
                WHERE     (排班資料表.日期 LIKE N'" & 引號跳脫(PA) & "%') AND (排班資料表.姓名 NOT LIKE '') AND (排班資料表.班別 NOT LIKE N'休%')
                GROUP BY   排班資料表.姓名
                ORDER BY   排班資料表.姓名"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_當天排班()
        ConnOpen()

        ' The checkboxes are tested in this order, and the first checked one wins. If none is
        ' checked, SQL1 keeps whatever it held before CmdSet_For_DGV runs.
        If 排班資料.職員_ch.Checked = True Then
            ' PA has no % here, so it must be one full date. STRING_AGG joins each shift's names
            ' with 、, giving one row per 班別.
            SQL1 = "SELECT 班別, STRING_AGG(姓名, N'、') AS 人員  FROM  排班資料表
                    WHERE  (日期 LIKE N'" & 引號跳脫(PA) & "') AND (姓名 NOT LIKE N'') AND (排班資料表.班別 NOT LIKE N'休%')
                    GROUP BY  班別 ORDER BY 班別"
        ElseIf 排班資料.請休假_ch.Checked = True Then
            SQL1 = "SELECT 人事請假單.請假類別 AS 班別, STRING_AGG(ras_Users.UserName, N'、') AS 人員
                    FROM   人事請假單 INNER JOIN ras_Users ON 人事請假單.員工編號 = ras_Users.DIN
                    WHERE          (人事請假單.請假類別 NOT LIKE '未到') AND (人事請假單.請假類別 NOT LIKE '國定假日') AND 
                            (人事請假單.請假類別 NOT LIKE '離職') AND (人事請假單.日期 LIKE N'" & 引號跳脫(PA) & "')
                    GROUP BY  人事請假單.請假類別 ORDER BY 人事請假單.請假類別"
        ElseIf 排班資料.醫生_ch.Checked = True Then
            ' The three session columns are unpivoted into rows named like 診別-早. UNION also
            ' removes identical rows. The CASE sorts by the session suffix, 早 then 中 then 晚,
            ' instead of alphabetically.
            SQL1 = "SELECT    班別, 人員
                    FROM     (SELECT  診別 + '-' + '早' AS 班別, 早 AS 人員  FROM  門診資料  WHERE  (日期 LIKE N'" & 引號跳脫(PA) & "')
                              UNION
                              SELECT  診別 + '-' + '中' AS 班別, 中 AS 人員  FROM  門診資料 AS 門診資料_2  WHERE  (日期 LIKE N'" & 引號跳脫(PA) & "')
                              UNION
                              SELECT  診別 + '-' + '晚' AS 班別, 晚 AS 人員  FROM  門診資料 AS 門診資料_1  WHERE  (日期 LIKE N'" & 引號跳脫(PA) & "')) AS SubQuery
                    ORDER BY  CASE WHEN 班別 LIKE '%早' THEN 1 WHEN 班別 LIKE '%中' THEN 2 WHEN 班別 LIKE '%晚' THEN 3 END"
        End If
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_班別_下拉()
        ConnOpen()
        SQL1 = "SELECT 時段 FROM 時段設定 ORDER BY ID"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班系統_職務_下拉()
        ConnOpen()
        SQL1 = "SELECT 職務 FROM 工作職務 ORDER BY   職務"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班系統_班別_人員()
        ConnOpen()
        ' Leaves out locked accounts and DIN 19 and 21. Ordering casts Password to int, so a
        ' non-numeric value makes the query fail.
        SQL1 = "SELECT   DIN AS [No.], DIN AS 編號, UserName AS 姓名
                FROM     ras_Users
                WHERE   (IsLockedOut = 0)  AND (DIN <> 19) AND (DIN <> 21)
                ORDER BY   CAST(Password AS int)"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_班別_人員_全()
        ConnOpen()
        ' Uses the same list as the routine above, but locked accounts are kept.
        SQL1 = "SELECT   DIN AS [No.], DIN AS 編號, UserName AS 姓名
                FROM     ras_Users
                WHERE    (DIN <> 19) AND (DIN <> 21)
                ORDER BY   CAST(Password AS int)"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_班別_排班()
        ConnOpen()
        ' The right join keeps every schedule row for the day and attaches an approved leave
        ' category by matching UserName to 姓名. The 項 column casts 項次 to INT, so 10 sorts after 9
        ' rather than after 1.
        SQL1 = "SELECT      排班資料表.姓名, 排班資料表.班別, 排班資料表.上班時段, 排班資料表.時數, 排班資料表.半天, 排班資料表.休息, 
                            排班資料表.一段, 排班資料表.二段, 排班資料表.顏色1, 排班資料表.顏色2, 排班資料表.項次, 
                            CAST(排班資料表.項次 AS INT) AS 項, AA.請假類別, 排班資料表.後段
                FROM       (SELECT   人事請假單.請假類別, ras_Users.UserName, 人事請假單.是否生效
                            FROM     人事請假單 INNER JOIN ras_Users ON 人事請假單.員工編號 = ras_Users.DIN
                            WHERE   (人事請假單.請假類別 NOT LIKE '未到') AND (人事請假單.請假類別 NOT LIKE '國定假日') AND 
                                    (人事請假單.請假類別 NOT LIKE '離職') AND (人事請假單.是否生效 NOT LIKE N'未核准') AND (人事請假單.日期 LIKE N'" & 引號跳脫(PA) & "')) 
                            AS AA RIGHT OUTER JOIN 排班資料表 ON AA.UserName = 排班資料表.姓名
                WHERE     (排班資料表.日期 LIKE N'" & 引號跳脫(PA) & "')
                ORDER BY   項"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_個人整月排班()
        ConnOpen()
        ' RIGHT(日期, 2) takes the last two characters of the date as the row's 項次. PA2 is matched
        ' exactly against one person's name.
        SQL1 = "SELECT   RIGHT(日期, 2) AS 項次, 姓名, 班別, 上班時段, 時數, 半天, 休息, 一段, 二段, 顏色1, 顏色2, 後段
                FROM     排班資料表
                WHERE   (日期 LIKE N'" & 引號跳脫(PA) & "%') AND (姓名 LIKE N'" & 引號跳脫(PA2) & "')
                ORDER BY 日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班系統_個人整月星期()
        ConnOpen()
        SQL1 = "SELECT 星期, 班表簽認 FROM 萬年曆 WHERE (日期 LIKE N'" & 引號跳脫(PA) & "%') ORDER BY 日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_排班明細_判斷是否有資料()
        ConnOpen()
        SQL1 = "SELECT 日期 FROM 排班資料表 WHERE 日期 LIKE N'" & 引號跳脫(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班明細_刪除當天()
        ConnOpen()
        ' Deletes every row for the exact date in PA, not just one person's row.
        SQL1 = "DELETE 排班資料表 WHERE 日期 LIKE N'" & 引號跳脫(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班明細_新增當天()
        ConnOpen()
        ' Do1 is inserted without quotes into 休息, while every other value, including Do2, BL1 and
        ' Do3, is wrapped as an N'' literal.
        SQL1 = "INSERT INTO 排班資料表 (日期, 項次, 姓名, 班別, 上班時段, 時數, 半天, 休息, 一段, 二段, 排時, 顏色1, 顏色2, 後段)
                VALUES (N'" & 引號跳脫(PA) & "', N'" & 引號跳脫(PA1) & "', N'" & 引號跳脫(PA2) & "', N'" & 引號跳脫(PA3) & "', N'" & 引號跳脫(PA4) & "', N'" & Do2 & "', N'" & BL1 & "', " & Do1 & ", N'" & 引號跳脫(PA5) & "', N'" & 引號跳脫(PA6) & "', N'" & Do3 & "', 
                        N'" & 引號跳脫(PA7) & "', N'" & 引號跳脫(PA8) & "', N'" & 引號跳脫(PA9) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班簽核讀取()
        ConnOpen()
        SQL1 = "SELECT 班表簽認, 值日生1, 值日生2, 位置1, 面積1, 位置2, 面積2, 位置3, 面積3, 位置4, 面積4 FROM 萬年曆 WHERE 日期 LIKE N'" & 引號跳脫(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班簽核()
        ConnOpen()
        ' Marks the day as signed off. 排班簽核讀取 and 個人整月星期 read this flag back.
        SQL1 = "UPDATE 萬年曆 SET 班表簽認 = N'Y' WHERE 日期 LIKE N'" & 引號跳脫(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_值日生存檔(位置1 As String, 面積1 As String, 位置2 As String, 面積2 As String, 位置3 As String, 面積3 As String, 位置4 As String, 面積4 As String)
        ConnOpen()
        ' The duty names come from the shared PA13 and PA14, while the four position and area
        ' pairs come in as arguments.
        SQL1 = "UPDATE 萬年曆 SET 值日生1 = N'" & 引號跳脫(PA13) & "', 值日生2 = N'" & 引號跳脫(PA14) & "', 位置1 = N'" & 引號跳脫(位置1) & "', 面積1 = N'" & 引號跳脫(面積1) & "', 位置2 = N'" & 引號跳脫(位置2) & "', 
                                  面積2 = N'" & 引號跳脫(面積2) & "', 位置3 = N'" & 引號跳脫(位置3) & "', 面積3 = N'" & 引號跳脫(面積3) & "', 位置4 = N'" & 引號跳脫(位置4) & "', 面積4 = N'" & 引號跳脫(面積4) & "' 
                WHERE 日期 LIKE N'" & 引號跳脫(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班明細_上午上班()
        ConnOpen()
        SQL1 = "SELECT 上午上班 FROM 時段設定 WHERE 時段 like N'" & 引號跳脫(PA3) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_排班系統_星期()
        ConnOpen()
        SQL1 = "SELECT 星期 FROM   萬年曆 WHERE (萬年曆.日期 LIKE N'" & 引號跳脫(PA) & "%')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_門診_健保()
        ConnOpen()
        SQL1 = "SELECT 星期, 診別, 早, 中, 晚 FROM 門診資料 WHERE 日期 LIKE N'" & 引號跳脫(PA) & "' AND 診別 LIKE N'健保'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_門診_美容()
        ConnOpen()
        SQL1 = "SELECT 星期, 診別, 早, 中, 晚 FROM 門診資料 WHERE 日期 LIKE N'" & 引號跳脫(PA) & "' AND 診別 LIKE N'醫美'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_人員備註()
        ConnOpen()
        SQL1 = "SELECT  人員備註, 職位, 性質, 早班, 晚班, 崗位01, 崗位02, 崗位03, 崗位04, 崗位05, 崗位06, 崗位07, 崗位08, 穩定  FROM  使用者權限管理表  WHERE  (DIN LIKE N'" & 引號跳脫(PA) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_人員備註修改()
        ConnOpen()
        ' The PA fields map in reverse to the post columns: PA9 goes to 崗位01, PA2 goes to 崗位08,
        ' and PA1 goes to 穩定.
        SQL1 = "UPDATE  使用者權限管理表 SET  人員備註 = N'" & 引號跳脫(PA10) & "', 職位 = N'" & 引號跳脫(PA11) & "', 性質 = N'" & 引號跳脫(PA12) & "', 早班 = N'" & 引號跳脫(PA13) & "', 晚班 = N'" & 引號跳脫(PA14) & "', 崗位01 = N'" & 引號跳脫(PA9) & "', 
                                              崗位02 = N'" & 引號跳脫(PA8) & "', 崗位03 = N'" & 引號跳脫(PA7) & "', 崗位04 = N'" & 引號跳脫(PA6) & "', 崗位05 = N'" & 引號跳脫(PA5) & "', 崗位06 = N'" & 引號跳脫(PA4) & "', 崗位07 = N'" & 引號跳脫(PA3) & "', 
                                              崗位08 = N'" & 引號跳脫(PA2) & "', 穩定 = N'" & 引號跳脫(PA1) & "'
                WHERE  (DIN LIKE N'" & 引號跳脫(PA) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_人員備註清單()
        ConnOpen()
        ' The inner join leaves out users with no row in 使用者權限管理表. Besides locked accounts, DIN
        ' 18, 19 and 21 are also excluded. The 崗位 columns are given display aliases for the grid.
        SQL1 = "SELECT    ras_Users.DIN AS [No.], ras_Users.DIN AS 編號, ras_Users.UserName AS 姓名, 使用者權限管理表.職位, 
                          使用者權限管理表.性質, 使用者權限管理表.早班, 使用者權限管理表.晚班, 使用者權限管理表.崗位01 AS [1F掛號], 
                          使用者權限管理表.崗位02 AS [1F掛號(實)], 使用者權限管理表.崗位03 AS [1F跟診], 使用者權限管理表.崗位04 AS [1F治療], 
                          使用者權限管理表.崗位05 AS [1F治療(實)], 使用者權限管理表.崗位06 AS [2F櫃台], 使用者權限管理表.崗位07 AS [2F醫美], 
                          使用者權限管理表.崗位08 AS [行政], 使用者權限管理表.穩定, 使用者權限管理表.人員備註
                FROM      ras_Users INNER JOIN 使用者權限管理表 ON ras_Users.DIN = 使用者權限管理表.DIN
                WHERE    (ras_Users.IsLockedOut = 0) AND (ras_Users.DIN <> 18) AND (ras_Users.DIN <> 19) AND (ras_Users.DIN <> 21)
                ORDER BY  CAST(ras_Users.Password AS int)"
        CmdSet_For_DGV()
    End Sub

End Module
