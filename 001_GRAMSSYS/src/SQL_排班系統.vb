''' <summary>
''' Builds the query text for the shift scheduling screens and runs it. Each routine opens the
''' connection with ConnOpen, writes its statement into the shared SQL1 and passes it to
''' CmdSet_For_DGV for grid results or to CmdSet_For_dr for a reader. Inputs are not parameters:
''' they come from shared values such as PA, PA1 to PA6, Do1, Do2, BL1 and NU1, which the caller
''' must set before the call. Dates are matched as text with LIKE, so a trailing % selects a whole
''' month and no % selects one exact day.
''' </summary>
Module SQL_排班系統

#Region "SQL_排班系統"

    ''' <summary>
    ''' Doubles single quotes so the value stays inside its quoted SQL literal. Nothing is returned
    ''' unchanged. LIKE wildcards such as % and _ pass through as they are.
    ''' </summary>
    Private Function 轉義(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Friend Sub SQL_排班系統_月份()
        Call ConnOpen()

        ' Joins calendar days to the leave types used on each day, leaving out types containing 休.
        ' A day with two leave types yields two rows, and a day with none yields a null 休假.
        SQL1 = "SELECT 萬年曆.日期, 萬年曆.星期, AQAQ.請假類別 AS 休假
                FROM   萬年曆 LEFT OUTER JOIN
                                (SELECT 日期 AS 日, 請假類別 FROM 人事請假單
                                 WHERE          (請假類別 NOT LIKE '%休%')
                                 GROUP BY    日期, 請假類別) AS AQAQ ON 萬年曆.日期 = AQAQ.日
                WHERE (萬年曆.日期 LIKE '" + 轉義(PA1) + "/" + 轉義(PA2) + "%')"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_人員排班()
        Call ConnOpen()
        ' The three hour columns all carry the same SUM(排時). Rows with a blank name or a 班別
        ' starting with 休 are excluded.
        SQL1 = "SELECT     姓名, COUNT(姓名) AS 天數, SUM(排時) AS 本月應上時數, SUM(排時) AS 已排班時數, SUM(排時) AS 未排班時數
                FROM       排班資料表
                WHERE     (日期 LIKE '" + 轉義(PA) + "%') AND (姓名 NOT LIKE '') AND (班別  NOT LIKE '休%')
                GROUP BY   姓名 ORDER BY   姓名"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_當天排班()
        Call ConnOpen()
        ' Without %, PA must match 日期 exactly, so this counts people per shift for a single day.
        SQL1 = "SELECT   班別, COUNT(姓名) AS 人數
                FROM     排班資料表
                WHERE   (日期 LIKE '" + 轉義(PA) + "') AND (姓名 NOT LIKE '')
                GROUP BY 班別 ORDER BY   班別"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_班別_下拉()
        Call ConnOpen()
        SQL1 = "SELECT 時段 FROM 時段設定 ORDER BY ID"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班系統_職務_下拉()
        Call ConnOpen()
        SQL1 = "SELECT 職務 FROM 工作職務 ORDER BY   職務"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班系統_班別_人員()
        Call ConnOpen()
        ' CAST(Password AS int) raises a conversion error if any selected row has a non-numeric
        ' Password. The same ORDER BY is used in the unlocked-only variant below.
        SQL1 = "SELECT   DIN AS [No.], DIN AS 編號, UserName AS 姓名
                FROM     ras_Users
                WHERE   (IsLockedOut = 0) AND (DIN <> 18) AND (DIN <> 19) AND (DIN <> 21)
                ORDER BY   CAST(Password AS int)"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_班別_人員_全()
        Call ConnOpen()
        SQL1 = "SELECT   DIN AS [No.], DIN AS 編號, UserName AS 姓名
                FROM     ras_Users
                WHERE   (DIN <> 18) AND (DIN <> 19) AND (DIN <> 21)
                ORDER BY   CAST(Password AS int)"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_班別_排班()
        Call ConnOpen()
        SQL1 = "SELECT   姓名, 班別, 上班時段, 時數, 半天, 休息, 一段, 二段
                FROM     排班資料表
                WHERE   (日期 LIKE '" + 轉義(PA) + "')
                ORDER BY CAST(項次 AS INT)"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_個人整月排班()
        Call ConnOpen()
        ' RIGHT(日期, 2) takes the last two characters of the date as the row number, which gives
        ' the day within the month.
        SQL1 = "SELECT   RIGHT(日期, 2) AS 項次, 姓名, 班別, 上班時段, 時數, 半天, 休息, 一段, 二段
                FROM     排班資料表
                WHERE   (日期 LIKE '" + 轉義(PA) + "%') AND (姓名 LIKE '" + 轉義(PA2) + "')
                ORDER BY 日期"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班系統_個人整月星期()
        Call ConnOpen()
        SQL1 = "SELECT 星期 FROM 萬年曆 WHERE (日期 LIKE '" + 轉義(PA) + "%') ORDER BY 日期"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_排班明細_判斷是否有資料()
        Call ConnOpen()
        ' The delete below uses the same exact 日期 pattern, so it removes exactly the rows this
        ' check finds.
        SQL1 = "SELECT 日期 FROM 排班資料表 WHERE 日期 LIKE '" + 轉義(PA) + "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班明細_刪除當天()
        Call ConnOpen()
        SQL1 = "DELETE 排班資料表 WHERE 日期 LIKE '" + 轉義(PA) + "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班明細_新增當天()
        Call ConnOpen()
        ' 時數 is quoted as text, while 休息 (Do1) is inserted unquoted as a number. BL1 is inserted
        ' as the text of a Boolean, "True" or "False".
        SQL1 = "INSERT INTO 排班資料表 (日期, 項次, 姓名, 班別, 上班時段, 時數, 半天, 休息, 一段, 二段, 排時)
                VALUES (N'" + 轉義(PA) + "', N'" + 轉義(PA1) + "', N'" + 轉義(PA2) + "', N'" + 轉義(PA3) + "', N'" + 轉義(PA4) + "', N'" + CStr(Do2) + "', '" + CStr(BL1) + "', " + CStr(Do1) + ", N'" + 轉義(PA5) + "', N'" + 轉義(PA6) + "', '" + CStr(NU1) + "')"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班明細_上午上班()
        Call ConnOpen()

        SQL1 = "SELECT 上午上班 FROM 時段設定 WHERE 時段 like N'" + 轉義(PA3) + "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_排班系統_星期()
        Call ConnOpen()

        SQL1 = "SELECT 星期 FROM   萬年曆 WHERE (萬年曆.日期 LIKE '" + 轉義(PA) + "%')"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_門診_健保()
        Call ConnOpen()
        ' The 星期 filter is read from PA6, not PA. The clinic-type test is a fixed literal, and it
        ' is the only difference from the next routine.
        SQL1 = "SELECT 星期, 診別, 早, 中, 晚 FROM 門診資料 WHERE 星期 LIKE '" + 轉義(PA6) + "' AND 診別 LIKE '健保'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_門診_美容()
        Call ConnOpen()
        SQL1 = "SELECT 星期, 診別, 早, 中, 晚 FROM 門診資料 WHERE 星期 LIKE '" + 轉義(PA6) + "' AND 診別 LIKE '美容'"

        CmdSet_For_dr()
    End Sub

#End Region

End Module
