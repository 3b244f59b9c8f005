''' <summary>
''' Builds and runs SQL Server statements for a general-affairs system: meeting records with their
''' executors, signers and pictures; document control rows with their signers and pictures; a
''' once-a-day notification marker; and temperature history. Every method follows one pattern. It
''' opens a connection with ConnOpen, ConnOpen_ERP or ConnOpen_圖庫SQL, puts the statement text in the
''' shared SQL1, and calls a CmdSet_* helper. Nothing is returned, so callers read results
''' afterwards through whatever those helpers fill. Inputs come mostly from shared globals
''' (PA1–PA10, PA56–PA58, BL1–BL3, SQL2) that the caller must set first, and one global can feed
''' different columns in different methods. Text values are spliced into the SQL after 字串跳脫 doubles
''' their quotes.
''' </summary>
Module SQL_總務系統
    '==========字串值內的單引號加倍==========
    Private Function 字串跳脫(ByVal 值 As String) As String
        ' Doubles each single quote so a value stays inside its SQL string literal; for example,
        ' it's becomes it''s, and a value with no quote comes back unchanged.
        Return Replace(值, "'", "''")
    End Function

    '==========圖片資料庫查詢==========
    Friend Sub SQL_圖片資料庫查詢()
        '圖片資料庫查詢
        ConnOpen()
        ' Takes the alphabetically first 圖片資料庫 whose 是否可用 is 0; with no such row the result is
        ' empty, so callers must handle that case.
        SQL1 = "SELECT TOP (1) 圖片資料庫, 是否可用 FROM 圖片資料庫管理 WHERE 是否可用 = 0 ORDER BY 圖片資料庫"
        CmdSet_For_dr()
    End Sub

    '==========総務_會議記錄==========
    '==========選單用的姓名下拉清單
    Friend Sub SQL_會議記錄_姓名_下拉清單()
        ConnOpen()
        ' Lists active users (IsLockedOut = 0) by name, leaving out the listed DIN values; this
        ' excluded set differs from the one in SQL_通用_人員清單.
        SQL1 = "SELECT  UserName AS 姓名  FROM  ras_Users  WHERE  (IsLockedOut = 0) AND (DIN NOT LIKE '15') AND (DIN NOT LIKE '21') AND (DIN NOT LIKE '999')  ORDER BY   UserName"
        CmdSet_For_dr()

    End Sub

    '==========選單用的執行時間下拉清單
    Friend Sub SQL_會議記錄_執行時間_下拉清單()
        ConnOpen_ERP()
        ' NOT LIKE '' drops empty strings and also NULL rows, because a comparison with NULL is
        ' never true; GROUP BY turns the column into a distinct, sorted list. SQL_會議記錄_執行情況_下拉清單
        ' uses the same shape.
        SQL1 = "SELECT 執行時間 FROM 會議記錄控制表 WHERE 執行時間 NOT LIKE '' GROUP BY 執行時間 ORDER BY 執行時間"
        CmdSet_For_dr()

    End Sub

    '==========會議資料清單
    Friend Sub SQL_會議記錄清單()
        ConnOpen_ERP()
        ' SQL2 is inserted verbatim between FROM and ORDER BY, so the caller must set it to an
        ' empty string or a clause starting with WHERE. The 通用 control-table list methods leave an
        ' " AND ..." fragment in SQL2, so it has to be set again before this method runs.
        SQL1 = "SELECT 會議編號, 時間, 地點, 會議項目, 細項說明, 執行時間, 執行情況, 預計完成, 備註, 已完成, 長期執行, 圖片庫, 核准, 核准狀態 
                FROM   會議記錄控制表 " & SQL2 & " ORDER BY 時間 DESC, 會議編號"
        CmdSet_For_DGV()
    End Sub

    '==========選單用的預計完成下拉清單
    Friend Sub SQL_會議記錄_預計完成_下拉清單()
        ConnOpen_ERP()
        ' Keeps only non-empty values whose first character is not a digit: a free-text entry such
        ' as 待定 appears, while an entry beginning with a number such as 3週內 is dropped. Duplicates
        ' collapse through GROUP BY.
        SQL1 = "SELECT 預計完成 FROM 會議記錄控制表 
                WHERE 預計完成 NOT LIKE '' AND 預計完成 NOT LIKE '1%' AND 預計完成 NOT LIKE '2%' AND 預計完成 NOT LIKE '3%' AND 預計完成 NOT LIKE '4%' AND 
                      預計完成 NOT LIKE '5%' AND 預計完成 NOT LIKE '6%' AND 預計完成 NOT LIKE '7%' AND 預計完成 NOT LIKE '8%' AND 預計完成 NOT LIKE '9%' AND 
                      預計完成 NOT LIKE '0%' GROUP BY 預計完成 ORDER BY 預計完成"
        CmdSet_For_dr()
    End Sub

    '==========選單用的執行情況下拉清單
    Friend Sub SQL_會議記錄_執行情況_下拉清單()
        ConnOpen_ERP()
        SQL1 = "SELECT 執行情況 FROM 會議記錄控制表 WHERE 執行情況 NOT LIKE '' GROUP BY 執行情況 ORDER BY 執行情況"
        CmdSet_For_dr()
    End Sub

    '==========查詢所選單號的會議決議執行人清單
    Friend Sub SQL_會議決議執行人()
        ConnOpen_ERP()
        ' PA1 holds the meeting number here, and rows come back in 項次 order.
        SQL1 = "SELECT 項次, 執行人 FROM 會議決議執行人 WHERE 會議編號 LIKE '" & 字串跳脫(PA1) & "' ORDER BY 項次"
        CmdSet_For_DGV()
    End Sub

    '==========查詢單號是否重複(回傳日期用於修改)
    Friend Sub SQL_會議記錄_單號查詢()
        ConnOpen_ERP()
        ' Only existence matters: a row means the meeting number is already taken, and no row
        ' means SQL_會議記錄新增 may use it.
        SQL1 = "SELECT TOP (1) 會議編號 FROM 會議記錄控制表 WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "')"
        CmdSet_For_dr()
    End Sub

    '==========會議資料修改
    Friend Sub SQL_會議記錄修改()
        ConnOpen_ERP()
        ' Rewrites every editable column of the meeting keyed by PA1, with PA2–PA9 mapped to the
        ' columns in order. The Boolean flags BL1–BL3 concatenate as the text True or False, which
        ' SQL Server converts when the target column is bit. 圖片庫 and 核准狀態 are left untouched.
        SQL1 = "UPDATE 會議記錄控制表 SET 時間 = N'" & 字串跳脫(PA2) & "', 地點 = N'" & 字串跳脫(PA3) & "', 會議項目 = N'" & 字串跳脫(PA4) & "', 細項說明 = N'" & 字串跳脫(PA5) & "', 執行時間 = N'" & 字串跳脫(PA6) & "', 
                                          執行情況 = N'" & 字串跳脫(PA7) & "', 預計完成 = N'" & 字串跳脫(PA8) & "', 備註 = N'" & 字串跳脫(PA9) & "', 已完成 = N'" & BL1 & "', 長期執行 = N'" & BL2 & "', 
                                          核准 = N'" & BL3 & "' 
                WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "')"
        CmdSet_For_dr()
    End Sub
    '==========會議資料修改(僅備註)
    Friend Sub SQL_會議記錄修改1()
        ConnOpen_ERP()
        ' Updates only the approval fields and 備註. Here PA10 feeds 核准狀態, while SQL_會議記錄新增 writes
        ' PA10 into 圖片庫, so callers must set PA10 for the method they call.
        SQL1 = "UPDATE 會議記錄控制表 SET  核准 = N'" & BL3 & "', 備註 = N'" & 字串跳脫(PA9) & "', 核准狀態  = N'" & 字串跳脫(PA10) & "' WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "')"
        CmdSet_For_dr()
    End Sub

    '==========會議資料新增
    Friend Sub SQL_會議記錄新增()
        ConnOpen_ERP()
        ' Inserts a full meeting row; 核准狀態 is not in the column list, so it takes the table's
        ' default or NULL.
        SQL1 = "INSERT INTO  會議記錄控制表 (會議編號, 時間, 地點, 會議項目, 細項說明, 執行時間, 執行情況, 預計完成, 備註, 已完成, 長期執行, 圖片庫, 核准) 
                VALUES (N'" & 字串跳脫(PA1) & "', N'" & 字串跳脫(PA2) & "', N'" & 字串跳脫(PA3) & "', N'" & 字串跳脫(PA4) & "', N'" & 字串跳脫(PA5) & "', N'" & 字串跳脫(PA6) & "', N'" & 字串跳脫(PA7) & "', N'" & 字串跳脫(PA8) & "', 
                        N'" & 字串跳脫(PA9) & "', N'" & BL1 & "', N'" & BL2 & "', N'" & 字串跳脫(PA10) & "', N'" & BL3 & "')"
        CmdSet_For_dr()
    End Sub

    '==========刪除該會議決議執行人
    Friend Sub SQL_會議決議執行人刪除()
        ConnOpen_ERP()
        ' Removes one executor from a meeting, matched on both the meeting number in PA1 and the
        ' name in PA3, the same slot SQL_會議決議執行人新增 writes the name from.
        SQL1 = "DELETE 會議決議執行人 WHERE 會議編號 LIKE '" & 字串跳脫(PA1) & "' AND 執行人 LIKE N'" & 字串跳脫(PA3) & "'"
        CmdSet_For_dr()
    End Sub

    '==========查詢會議決議執行人單號是否重複(回傳日期用於修改)
    Friend Sub SQL_會議決議執行人_單號查詢()
        ConnOpen_ERP()
        ' Checks the (會議編號, 項次) pair; an empty result means SQL_會議決議執行人新增 can add that item.
        SQL1 = "SELECT TOP (1) 會議編號 FROM 會議決議執行人 WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "' AND 項次 LIKE '" & 字串跳脫(PA2) & "')"
        CmdSet_For_dr()
    End Sub

    '==========會議決議執行人資料新增
    Friend Sub SQL_會議決議執行人新增()
        ConnOpen_ERP()
        SQL1 = "INSERT INTO  會議決議執行人 (會議編號, 項次, 執行人) VALUES (N'" & 字串跳脫(PA1) & "', N'" & 字串跳脫(PA2) & "', N'" & 字串跳脫(PA3) & "')"
        CmdSet_For_dr()
    End Sub

    '==========會議資料刪除
    Friend Sub SQL_會議記錄刪除()
        ConnOpen_ERP()
        ' Removal runs as three separate commands in this order: the control row, then its
        ' executor rows, then its pictures. The last one runs in the picture database through a
        ' fresh ConnOpen_圖庫SQL, and each command gets its own ConnOpen call first.
        SQL1 = "DELETE 會議記錄控制表 WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "')"
        CmdSet_For_dr()
        '刪會議記的決議執行人
        ConnOpen_ERP()
        SQL1 = "DELETE 會議決議執行人 WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "')"
        CmdSet_For_dr()
        '刪會議呢的圖片庫
        ConnOpen_圖庫SQL()
        SQL1 = "DELETE 會議記錄圖片 WHERE (會議編號 LIKE '" & 字串跳脫(PA1) & "')"
        CmdSet_For_dr()
    End Sub

    '=========會議記錄_圖片相關==========
    '==========讀取該文號已有的圖片
    Friend Sub SQL_會議圖片讀取()
        ConnOpen_圖庫SQL()
        ' Fetches the stored image of one picture item, selected by the meeting number in PA1 and
        ' the item in PA2.
        SQL1 = "SELECT 圖片 FROM 會議記錄圖片 WHERE 會議編號 LIKE '" & 字串跳脫(PA1) & "' AND 項次 LIKE '" & 字串跳脫(PA2) & "' ORDER BY 項次 DESC"
        CmdSet_For_dr()
    End Sub

    '==========圖片檔案顯示
    Friend Sub SQL_會議圖片()
        ConnOpen_圖庫SQL()
        ' Before the list is read, fills 檔案 with JPG on every picture row that lacks it, across
        ' all meetings, so the File. column never comes back NULL.
        SQL1 = "UPDATE 會議記錄圖片 SET 檔案 = 'JPG' WHERE 檔案 IS NULL"
        CmdSet_For_dr()
        ConnOpen_圖庫SQL()
        ' The aliases Item and File. are the column names the result exposes to callers.
        SQL1 = "SELECT 項次 AS Item, 檔案 AS [File.] FROM 會議記錄圖片 WHERE 會議編號 LIKE '" & 字串跳脫(PA1) & "' ORDER BY 項次"
        CmdSet_For_DGV()
    End Sub

    '==========讀取該文號已有的圖片1(DGV)
    Friend Sub SQL_會議圖片讀取1()
        ConnOpen_圖庫SQL()
        SQL1 = "SELECT 圖片 FROM 會議記錄圖片 WHERE 會議編號 LIKE '" & 字串跳脫(PA1) & "' AND 項次 LIKE '" & 字串跳脫(PA2) & "' ORDER BY 項次 DESC"
        CmdSet_For_DGV()
    End Sub

    '==========會議圖片新增
    Friend Sub SQL_會議圖片入系統()
        ConnOpen_圖庫SQL()
        ' The image bytes are not concatenated into the text; it refers to the @binary_file
        ' parameter, and the command goes to CmdSet_For_dr_pic instead of CmdSet_For_dr. PA3 holds
        ' the file type here.
        SQL1 = "INSERT INTO 會議記錄圖片 (會議編號, 項次, 檔案, 圖片) SELECT N'" & 字串跳脫(PA1) & "', N'" & 字串跳脫(PA2) & "', N'" & 字串跳脫(PA3) & "', @binary_file"
        CmdSet_For_dr_pic()
    End Sub

    '==========查詢會議編號的圖片最後一筆項次
    Friend Sub SQL_會議圖片最後一筆編號查詢()
        ConnOpen_圖庫SQL()
        ' Sorted descending, so the first row read carries the largest 項次 for the meeting; no rows
        ' means the meeting has no pictures yet.
        SQL1 = "SELECT 項次 FROM 會議記錄圖片 WHERE 會議編號 LIKE '" & 字串跳脫(PA1) & "' ORDER BY 項次 DESC"
        CmdSet_For_dr()
    End Sub

    '==========會議記錄_明細表==========
    '==========明細表座標讀取
    Friend Sub SQL_會議_明細表讀取()
        ConnOpen_ERP()
        ' The LEFT JOIN attaches the 空白圖片用 picture whose 選擇 equals the signer's 圖片資料庫 and returns
        ' it twice, as 圖片 and as 關閉. Signers with 關閉 = 1 are hidden, while NULL or 0 counts as
        ' open.
        SQL1 = "SELECT  會議記錄明細表.控制表流水號, 會議記錄明細表.人員 AS 姓名, 會議記錄明細表.圖片資料庫, 會議記錄明細表.圖片流水號 , 空白圖片用.圖片, 
                        會議記錄明細表.簽名日期, 空白圖片用.圖片 AS 關閉
                FROM    會議記錄明細表 LEFT OUTER JOIN
                         空白圖片用 ON 會議記錄明細表.圖片資料庫 = 空白圖片用.選擇
                WHERE   控制表流水號 LIKE N'" & 字串跳脫(PA57) & "' AND (會議記錄明細表.關閉 IS NULL OR 會議記錄明細表.關閉 = 0)"
        CmdSet_For_DGV()
    End Sub


    '==========關閉明細表中人員
    Friend Sub SQL_會議_明細表關閉(ByVal 控制表流水號 As String, 人員 As String)
        ConnOpen_ERP()
        ' Marks one signer of one meeting as closed rather than deleting the row, which drops that
        ' signer from the detail read and from the unsigned lists.
        SQL1 = "UPDATE 會議記錄明細表 SET 關閉 = 1 WHERE (控制表流水號 LIKE N'" & 字串跳脫(控制表流水號) & "' AND 人員 LIKE N'" & 字串跳脫(人員) & "')"
        CmdSet_For_dr()

    End Sub

    '==========明細表新增判斷相同人員是否已新增
    Friend Sub SQL_會議_明細表新增_驗證()
        ConnOpen_ERP()
        ' Call this before SQL_會議_明細表新增, because the insert does no check of its own: a returned
        ' row means the person is already on the meeting.
        SQL1 = "SELECT 人員 FROM 會議記錄明細表 WHERE 控制表流水號 LIKE N'" & 字串跳脫(PA57) & "' AND  人員 LIKE N'" & 字串跳脫(PA58) & "'"
        CmdSet_For_dr()

    End Sub

    '==========明細表新增
    Friend Sub SQL_會議_明細表新增()
        ConnOpen_ERP()
        ' A new signer row stores empty strings for the picture fields and the date. The unsigned
        ' lists look for 圖片流水號 LIKE '', so the row counts as unsigned until a signature fills it.
        SQL1 = "INSERT INTO 會議記錄明細表 (控制表流水號, 人員, 圖片資料庫, 圖片流水號,簽名日期) VALUES (N'" & 字串跳脫(PA57) & "', N'" & 字串跳脫(PA58) & "', N'', N'', N'')"
        CmdSet_For_dr()

    End Sub


    '==========圖片搬入資料庫刪除明細表人員列表
    Friend Sub SQL_會議_明細表刪除()
        ConnOpen_ERP()
        ' Clears all signer rows of the meeting. This one is keyed by PA1, while SQL_通用_明細表刪除 uses
        ' PA57.
        SQL1 = "DELETE FROM 會議記錄明細表 
                WHERE   控制表流水號 =N'" & 字串跳脫(PA1) & "'"
        CmdSet_For_dr()
    End Sub

    '==========通用_控制表==========
    Friend Sub SQL_通用_控制表清單()
        ConnOpen_ERP()
        If PA56 = "" Then
            SQL2 = ""
        Else
            ' With a keyword in PA56, the fragment matches it anywhere in 檔案名稱, 主旨, 說明 or 開單人; for
            ' example, 會議 becomes %會議%. An empty PA56 clears SQL2 so the list is unfiltered, and
            ' in both cases the previous SQL2 is overwritten.
            SQL2 = " AND (文件控制表.檔案名稱 LIKE N'%" & 字串跳脫(PA56) & "%' OR 文件控制表.主旨 LIKE N'%" & 字串跳脫(PA56) & "%' OR 文件控制表.說明 LIKE N'%" & 字串跳脫(PA56) &
                "%'
                    OR 文件控制表.開單人 Like N'%" & 字串跳脫(PA56) & "%')"
        End If
        ' Lists saved drafts: saved, not voided and not issued.
        SQL1 = "SELECT 選擇日期 AS 日期,檔案名稱,流水號,主旨,說明,已儲存,已作廢,已發行,開單人,全選,圖片庫 FROM 文件控制表
                WHERE (已儲存 = 1) AND (已作廢 = 0) AND (已發行 = 0) " & SQL2 & " 
                ORDER BY 流水號 DESC"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_通用_控制表清單1()
        ConnOpen_ERP()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (文件控制表.檔案名稱 LIKE N'%" & 字串跳脫(PA56) & "%' OR 文件控制表.主旨 LIKE N'%" & 字串跳脫(PA56) & "%' OR 文件控制表.說明 LIKE N'%" & 字串跳脫(PA56) &
                "%'
                     OR 文件控制表.開單人 Like N'%" & 字串跳脫(PA56) & "%')"
        End If
        ' Uses the same search fragment but returns voided documents, whatever their saved or
        ' issued state.
        SQL1 = "SELECT 選擇日期 AS 日期,檔案名稱,流水號,主旨,說明,已儲存,已作廢,已發行,開單人,全選,圖片庫 FROM 文件控制表
                WHERE 已作廢 = 1  " & SQL2 & " 
                ORDER BY 流水號 DESC"

        CmdSet_For_DGV()


    End Sub

    Friend Sub SQL_通用_控制表清單2()
        ConnOpen_ERP()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (文件控制表.檔案名稱 LIKE N'%" & 字串跳脫(PA56) & "%' OR 文件控制表.主旨 LIKE N'%" & 字串跳脫(PA56) & "%' OR 文件控制表.說明 LIKE N'%" & 字串跳脫(PA56) &
                "%'
                     OR 文件控制表.開單人 Like N'%" & 字串跳脫(PA56) & "%')"
        End If
        ' Returns issued documents whatever their saved state, including issued ones that were
        ' later voided.
        SQL1 = "SELECT 選擇日期 AS 日期,檔案名稱,流水號,主旨,說明,已儲存,已作廢,已發行,開單人,全選,圖片庫 FROM 文件控制表
                WHERE 已發行 = 1  " & SQL2 & " 
                ORDER BY 流水號 DESC"

        CmdSet_For_DGV()

    End Sub

    '==========查詢第一筆單號==========
    Friend Sub SQL_通用_查詢第一筆單號()
        ConnOpen_ERP()
        ' Despite the label, DESC makes this the highest 流水號 in the table; an empty table returns
        ' no row.
        SQL1 = "SELECT TOP (1)  流水號 FROM 文件控制表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    '==========離開自動將所有文件存已檔==========
    Friend Sub SQL_文件沒存檔的全部存檔()
        ConnOpen_ERP()
        ' Marks every unsaved document as saved in one statement, so drafts created with 已儲存 = 0
        ' by SQL_通用_新增一筆公函控制表 then show up in SQL_通用_控制表清單.
        SQL1 = "UPDATE  文件控制表  SET  已儲存 = 1  WHERE  (已儲存 = 0)"
        CmdSet_For_dr()
    End Sub

    '==========新增一筆公函控制表==========
    Friend Sub SQL_通用_新增一筆公函控制表(ByVal 檔案名稱 As String, 圖片庫 As String)
        ConnOpen_ERP()
        ' Starts a document as unsaved, with empty 主旨 and 說明, all three state flags at 0, 全選 at 0
        ' and gUserName as 開單人; 流水號 and 選擇日期 come from caller-set globals.
        SQL1 = "INSERT INTO 文件控制表 (流水號 ,檔案名稱,選擇日期,主旨,說明,已儲存,已作廢,已發行,開單人,全選, 圖片庫) VALUES (N'" & 字串跳脫(PA) & "', N'" & 字串跳脫(檔案名稱) & "', N'" & 字串跳脫(PA1) & "', N'', N'',0,0,0,N'" & 字串跳脫(gUserName) & "',0, N'" & 字串跳脫(圖片庫) & "')"
        CmdSet_For_dr()
    End Sub

    '==========刪除公函控制表==========
    Friend Sub SQL_通用_控制表刪除(ByVal 流水號 As String)
        ConnOpen_ERP()
        SQL1 = "DELETE FROM 文件控制表 WHERE (流水號 LIKE N'" & 字串跳脫(流水號) & "')"
        CmdSet_For_dr()
    End Sub

    '==========修改公函控制表==========
    Friend Sub SQL_通用_控制表修改(ByVal 檔案名稱 As String, ByVal 主旨 As String, ByVal 說明 As String, 流水號 As String, ByVal 全選 As Boolean)
        ConnOpen_ERP()
        ' Saving an edit also sets 已儲存 = 1; the Boolean 全選 concatenates as the text True or False.
        SQL1 = "UPDATE 文件控制表 SET 檔案名稱 = N'" & 字串跳脫(檔案名稱) & "', 主旨 = N'" & 字串跳脫(主旨) & "',  說明= N'" & 字串跳脫(說明) & "' , 已儲存 = 1  , 全選 =N'" & 全選 & "'
                 WHERE (流水號 LIKE N'" & 字串跳脫(流水號) & "')"
        CmdSet_For_dr()
    End Sub

    '==========作廢公函控制表==========
    Friend Sub SQL_通用_控制表作廢(ByVal 流水號 As String)
        ConnOpen_ERP()
        SQL1 = "UPDATE 文件控制表 SET 已作廢 = 1 WHERE (流水號 LIKE N'" & 字串跳脫(流水號) & "') "
        CmdSet_For_dr()
    End Sub

    '==========公函控制表==========
    Friend Sub SQL_通用_控制表鎖定(ByVal 流水號 As String)
        ConnOpen_ERP()
        ' Sets only 已儲存. Voiding and issuing are separate flags set by the neighbouring methods,
        ' so a document can carry several at once.
        SQL1 = "UPDATE 文件控制表 SET 已儲存 = 1 WHERE (流水號 LIKE N'" & 字串跳脫(流水號) & "') "
        CmdSet_For_dr()
    End Sub

    '==========通用_控制表發行==========
    Friend Sub SQL_通用_控制表發行(ByVal 流水號 As String)
        ConnOpen_ERP()
        SQL1 = "UPDATE 文件控制表 SET 已發行 = 1 WHERE (流水號 LIKE N'" & 字串跳脫(流水號) & "') "
        CmdSet_For_dr()
    End Sub

    '==========通用_人員下拉清單==========
    Friend Sub SQL_通用_人員清單()
        ConnOpen()
        ' The LEFT JOIN plus ISNULL gives every listed user a 選擇 value, which is 0 when 空白選擇 has
        ' no row equal to the user's DIN.
        SQL1 = "SELECT     ras_Users.DIN AS 編號, ras_Users.UserName AS 姓名 ,ISNULL(空白選擇.選擇, 0) AS 選擇
                FROM       ras_Users 
                LEFT OUTER JOIN
                         空白選擇 ON ras_Users.DIN = 空白選擇.選擇
                WHERE     (ras_Users.IsLockedOut = 0)  AND (ras_Users.DIN NOT LIKE '18') AND 
                          (ras_Users.DIN NOT LIKE '19') AND (ras_Users.DIN NOT LIKE '21') AND (ras_Users.DIN NOT LIKE '999')  
                ORDER BY   編號"
        CmdSet_For_DGV()
    End Sub


    '==========通用_明細表==========
    '==========明細表座標讀取
    Friend Sub SQL_通用_明細表讀取()
        ConnOpen_ERP()
        ' Unlike the meeting detail read, this uses = rather than LIKE and has no 關閉 filter, so
        ' every signer row of the document is returned.
        SQL1 = "SELECT  文件明細表.控制表流水號, 文件明細表.人員 AS 姓名, 文件明細表.圖片資料庫, 文件明細表.圖片流水號 , 空白圖片用.圖片, 文件明細表.簽名日期
                FROM    文件明細表 
                LEFT OUTER JOIN
                         空白圖片用 ON 文件明細表.圖片資料庫 = 空白圖片用.選擇
                WHERE   控制表流水號 =N'" & 字串跳脫(PA57) & "'"
        CmdSet_For_DGV()
    End Sub

    '==========明細表新增
    Friend Sub SQL_通用_明細表新增()
        ConnOpen_ERP()
        ' Writes the same empty placeholders as the meeting detail insert, so a new signer appears
        ' in SQL_文件未簽 until signed.
        SQL1 = "INSERT INTO 文件明細表 (控制表流水號, 人員, 圖片資料庫, 圖片流水號,簽名日期) VALUES (N'" & 字串跳脫(PA57) & "', N'" & 字串跳脫(PA58) & "', N'', N'', N'')"
        CmdSet_For_dr()

    End Sub

    '==========圖片搬入資料庫刪除明細表人員列表
    Friend Sub SQL_通用_明細表刪除()
        ConnOpen_ERP()
        SQL1 = "DELETE FROM 文件明細表 
                WHERE   控制表流水號 =N'" & 字串跳脫(PA57) & "'"
        CmdSet_For_dr()
    End Sub

    '==========通用_圖片相關==========
    '==========讀取該文號已有的圖片
    Friend Sub SQL_文件圖片讀取()
        ConnOpen_圖庫SQL()
        SQL1 = "SELECT 圖片 FROM 文件圖片庫 WHERE 文件編號 LIKE '" & 字串跳脫(PA1) & "' AND 項次 LIKE '" & 字串跳脫(PA2) & "' ORDER BY 項次 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_文件圖片()
        ConnOpen_圖庫SQL()
        ' Applies the same JPG backfill as the meeting pictures, here to all document pictures.
        SQL1 = "UPDATE 文件圖片庫 SET 檔案 = 'JPG' WHERE 檔案 IS NULL"
        CmdSet_For_dr()
        ConnOpen_圖庫SQL()
        SQL1 = "SELECT 項次 AS Item, 檔案 AS [File.] FROM 文件圖片庫 WHERE 文件編號 LIKE '" & 字串跳脫(PA1) & "' ORDER BY 項次"
        CmdSet_For_DGV()
    End Sub

    '==========讀取該文號已有的圖片1(DGV)
    Friend Sub SQL_文件圖片讀取1()
        ConnOpen_圖庫SQL()
        SQL1 = "SELECT 圖片 FROM 文件圖片庫 WHERE 文件編號 LIKE '" & 字串跳脫(PA1) & "' AND 項次 LIKE '" & 字串跳脫(PA2) & "' ORDER BY 項次 DESC"
        CmdSet_For_DGV()
    End Sub

    '==========圖片新增
    Friend Sub SQL_文件圖片入系統()
        ConnOpen_圖庫SQL()
        ' Document counterpart of SQL_會議圖片入系統, keyed by 文件編號; the image bytes again travel as
        ' @binary_file.
        SQL1 = "INSERT INTO 文件圖片庫 (文件編號, 項次, 檔案, 圖片) SELECT N'" & 字串跳脫(PA1) & "', N'" & 字串跳脫(PA2) & "', N'" & 字串跳脫(PA3) & "', @binary_file"
        CmdSet_For_dr_pic()
    End Sub


    '==========查詢文件編號的圖片最後一筆項次
    Friend Sub SQL_文件圖片最後一筆編號查詢()
        ConnOpen_圖庫SQL()
        SQL1 = "SELECT 項次 FROM 文件圖片庫 WHERE 文件編號 LIKE '" & 字串跳脫(PA1) & "' ORDER BY 項次 DESC"
        CmdSet_For_dr()
    End Sub

    '==========文件刪除圖片==========
    Friend Sub SQL_文件圖片刪除()
        ConnOpen_圖庫SQL()
        ' Deletes every picture of the document keyed by PA57, the same key the 通用 detail methods
        ' use.
        SQL1 = "DELETE 文件圖片庫 WHERE (文件編號 LIKE '" & 字串跳脫(PA57) & "')"
        CmdSet_For_dr()
    End Sub

    '==========電子會議未簽人列表
    Friend Sub SQL_會議未簽()
        ConnOpen_ERP()
        ' Rows that only the RIGHT OUTER JOIN adds carry NULL detail and control columns and fail
        ' the WHERE tests. The result is therefore one row per unsigned, open signer who is an
        ' active user, on a meeting not marked 已完成. The user table is reached through a three-part
        ' name in another database.
        SQL1 = "SELECT    會議記錄控制表.會議項目, 會議記錄明細表.人員 AS 人員集合
                FROM      會議記錄明細表 INNER JOIN
                          會議記錄控制表 ON 會議記錄明細表.控制表流水號 = 會議記錄控制表.會議編號 RIGHT OUTER JOIN
                          Landelia_PH_SYS.dbo.ras_Users ON 會議記錄明細表.人員 = Landelia_PH_SYS.dbo.ras_Users.UserName
                WHERE    (會議記錄明細表.圖片流水號 LIKE '') AND (會議記錄明細表.人員 NOT LIKE '即時清') AND 
                         (Landelia_PH_SYS.dbo.ras_Users.IsLockedOut = 0) AND (會議記錄控制表.已完成 = 0) AND (會議記錄明細表.關閉 IS NULL OR 會議記錄明細表.關閉 = 0) 
                ORDER BY  會議記錄明細表.控制表流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_會議未簽1()
        ConnOpen_ERP()
        ' GROUP BY collapses the same rows to one per meeting, listing meetings that still have at
        ' least one pending signer.
        SQL1 = "SELECT    會議記錄明細表.控制表流水號, 會議記錄控制表.會議項目
                FROM      會議記錄明細表 INNER JOIN
                          會議記錄控制表 ON 會議記錄明細表.控制表流水號 = 會議記錄控制表.會議編號 INNER JOIN
                          Landelia_PH_SYS.dbo.ras_Users ON 會議記錄明細表.人員 = Landelia_PH_SYS.dbo.ras_Users.UserName
                WHERE    (會議記錄明細表.圖片流水號 LIKE '') AND (會議記錄明細表.人員 NOT LIKE '即時清') AND 
                         (Landelia_PH_SYS.dbo.ras_Users.IsLockedOut = 0) AND (會議記錄控制表.已完成 = 0) AND (會議記錄明細表.關閉 IS NULL OR 會議記錄明細表.關閉 = 0)
                GROUP BY  會議記錄控制表.會議項目, 會議記錄明細表.控制表流水號
                ORDER BY  會議記錄明細表.控制表流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    '==========電子文件未簽人列表
    Friend Sub SQL_文件未簽()
        ConnOpen_ERP()
        ' STRING_AGG joins the unsigned names of each document with 、, so two pending signers give
        ' 甲、乙 on one row; only issued documents are considered.
        SQL1 = "SELECT    文件控制表.主旨, STRING_AGG(文件明細表.人員, '、') AS 人員列表
                FROM      文件明細表 INNER JOIN
                          Landelia_PH_SYS.dbo.ras_Users ON 文件明細表.人員 = Landelia_PH_SYS.dbo.ras_Users.UserName INNER JOIN
                          文件控制表 ON 文件明細表.控制表流水號 = 文件控制表.流水號
                WHERE    (文件明細表.圖片流水號 LIKE '') AND (Landelia_PH_SYS.dbo.ras_Users.IsLockedOut = 0) AND 
                         (文件明細表.人員 NOT LIKE '即時清') AND (文件控制表.已發行 = 1)
                GROUP BY  文件控制表.主旨, 文件明細表.控制表流水號
                ORDER BY  文件明細表.控制表流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    '==========到期LINE通知是否通知過
    Friend Sub SQL_判斷是否已經通知()
        ConnOpen_ERP()
        ' This check and the insert below both format today with the same yyyy/MM/dd pattern, and
        ' they must stay identical or the check never finds the marker. A returned row means
        ' today's notice was already recorded.
        SQL1 = "SELECT  發訊日期  FROM  到期LINE通知 WHERE 發訊日期 LIKE N'" & Format(Today(), "yyyy/MM/dd") & "'"
        CmdSet_For_dr()
    End Sub

    '==========到期LINE通知寫入
    Friend Sub SQL_到期LINE通知寫入()
        ' The insert does not test for duplicates, so calling it only after the check above
        ' returns no row keeps one marker per day.
        SQL1 = "INSERT INTO  到期LINE通知 (發訊日期) VALUES (N'" & Format(Today(), "yyyy/MM/dd") & "')"
        ConnOpen_ERP()
        CmdSet_For_dr()
    End Sub
    '==========溫控_溫度紀錄==========
    Friend Sub SQL_溫度紀錄(ByVal 年分 As String, ByVal 跨距 As String, ByVal 條件 As String)
        ConnOpen_ERP()
        ' 跨距 sets how many leading characters of 上傳時間 form a group. If that column holds text like
        ' yyyy/MM/dd HH:mm, 7 groups by month and 10 by day, and Val turns non-numeric input into
        ' 0, which puts every row in one group. Readings are cast to FLOAT, averaged and rounded
        ' to whole numbers, so 24, 25 and 25 average 24.67 and show as 25. 年分 picks the yearly
        ' table, with ] doubled so the bracketed name stays closed.
        SQL1 = "SELECT    ROUND(AVG(CAST(感測器1溫度 AS FLOAT)), 0) AS 溫度1, ROUND(AVG(CAST(感測器1濕度 AS FLOAT)), 0) AS 濕度1, 
                          ROUND(AVG(CAST(感測器1露點溫度 AS FLOAT)), 0) AS 露點1, ROUND(AVG(CAST(感測器2溫度 AS FLOAT)), 0) AS 溫度2, 
                          ROUND(AVG(CAST(感測器2濕度 AS FLOAT)), 0) AS 濕度2, ROUND(AVG(CAST(感測器2露點溫度 AS FLOAT)), 0) AS 露點2, 
                          LEFT(上傳時間, " & Val(跨距) & ") AS 日期
                FROM     [" & Replace(年分, "]", "]]") & "-溫控歷史記錄表]
                WHERE    (上傳時間 LIKE N'" & 字串跳脫(條件) & "%')
                GROUP BY  LEFT(上傳時間, " & Val(跨距) & ")
                ORDER BY  日期"
        CmdSet_For_DGV()
    End Sub

    '==========溫控_當前溫度==========
    Friend Sub SQL_當前溫度()
        ConnOpen_ERP()
        ' The year is the first four characters of today's yyyy/MM/dd text, so each new year reads
        ' a new table. The row with the newest 上傳時間 is the current reading, and before that year's
        ' first upload the query returns no row.
        Dim 年 As String = Left(Format(Today(), "yyyy/MM/dd"), 4)
        SQL1 = "SELECT  TOP (1) 感測器1溫度 AS 溫度1, 感測器1濕度 AS 濕度1, 感測器2溫度 AS 溫度2, 感測器2濕度 AS 濕度2, 感測器1露點溫度 AS 露點1, 感測器2露點溫度 AS 露點2
                FROM    [" & 年 & "-溫控歷史記錄表]  ORDER BY  上傳時間 DESC"
        CmdSet_For_dr()

    End Sub


End Module
