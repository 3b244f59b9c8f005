Module SQL_休假與加班
    Friend Sub SQL_國定假日設定_月份考勤()
        ConnOpen()
        SQL1 = "SELECT      萬年曆.日期, 萬年曆.星期, AA.請假類別, AA.事由, AA.是否生效, AA.核准人, AA.核准日期, AA.圖片資料庫, AA.圖片編號, AA.申請時數, AA.申請時間
                FROM             萬年曆 LEFT OUTER JOIN
                                (SELECT           員工編號, 日期, 請假類別, 事由, 是否生效, 核准人, 核准日期, 圖片資料庫, 圖片編號, 申請時數, 申請時間
                                 FROM             人事請假單
                                 WHERE           (員工編號 LIKE N'" & PA & "') AND (日期 LIKE N'" & PA1 & "/" & PA2 & "%')) AS AA ON 萬年曆.日期 = AA.日期
                WHERE          (萬年曆.日期 LIKE N'" & PA1 & "/" & PA2 & "%')
                ORDER BY   萬年曆.日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_加班申請明細()
        ConnOpen()
        SQL1 = "SELECT      ras_Users.UserName AS 姓名, 加班申請單.員工編號, 加班申請單.日期, 萬年曆.星期, 萬年曆.下診, 加班申請單.加班狀態, 
                            加班申請單.事由紀錄, 加班申請單.核准人1, 加班申請單.核准日期1, 加班申請單.核准人2, 加班申請單.核准日期2, 
                            加班申請單.是否生效, 加班申請單.圖片資料庫, 加班申請單.圖片編號
                FROM        加班申請單 INNER JOIN
                            萬年曆 ON 加班申請單.日期 = 萬年曆.日期 LEFT OUTER JOIN
                            ras_Users ON 加班申請單.員工編號 = ras_Users.DIN
                WHERE       (加班申請單.核准人1 <> @核准人1) AND (加班申請單.是否生效 LIKE N'申請中') AND
                            ((加班申請單.核准人1 NOT LIKE N'未准%') OR
                            (加班申請單.核准人2 NOT LIKE N'未准%'))
                ORDER BY 加班申請單.日期, 加班申請單.員工編號"
        CmdSet_For_DGV("@核准人1", gUserName)
    End Sub
    Friend Sub SQL_加班審核核准()
        ConnOpen()
        SQL1 = "UPDATE  加班申請單 SET  核准人1 = @核准人1,  核准人2 = @核准人2, 是否生效 = @是否生效, 
                                        核准日期1 = @核准日期1, 核准日期2 = @核准日期2
                WHERE 日期 LIKE @日期 AND 員工編號 = @員工編號"
        CmdSet_For_dr("@核准人1", 加班審核.審核人1_tb.Text, "@核准人2", 加班審核.審核人2_tb.Text, "@是否生效", PA, "@核准日期1", PA1, "@核准日期2", PA2,
                      "@日期", 加班審核.特假日期_tb.Text, "@員工編號", 加班審核.員工編號_tb.Text)
    End Sub
    Friend Sub SQL_加班審核未准()
        ConnOpen()
        SQL1 = "UPDATE  加班申請單 SET  核准人1 = @核准人1,  核准人2 = @核准人2, 是否生效 = N'未核准', 
                                        核准日期1 = @核准日期1, 核准日期2 = N''
                WHERE 日期 LIKE @日期 AND 員工編號 = @員工編號"
        CmdSet_For_dr("@核准人1", "未准-" & 加班審核.審核人1_tb.Text, "@核准人2", "未准-" & 加班審核.審核人2_tb.Text, "@核准日期1", Format(Today(), "yyyy/MM/dd"),
                      "@日期", 加班審核.特假日期_tb.Text, "@員工編號", 加班審核.員工編號_tb.Text)
    End Sub
End Module
