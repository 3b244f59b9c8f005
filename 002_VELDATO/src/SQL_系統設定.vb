Module SQL_系統設定
    '=========================================================================(人員資料設定)
    Friend Sub SQL_人員資料()   '(顯示所有人員資料)
        Call ConnOpen()
        SQL1 = "SELECT     UID, DIN, PIN, UserName, Sex, Password, PasswordQuestion, PasswordAnswer, IsApproved, IsLockedOut, 
                           CreateDate, LastLoginDate, DeptId, AttId, RuleId, WeekendId, LastUpdatedUID, LastUpdatedDate, Comment
                FROM       ras_Users " & SQL2 & "
                ORDER BY   UID DESC"
        Call CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_人員修改()   '(人員資料修改)
        Call ConnOpen()
        SQL1 = "UPDATE  ras_Users  SET  UserName = @UserName, Sex = @Sex, Password = @Password, PasswordQuestion = @PasswordQuestion, PasswordAnswer = @PasswordAnswer, 
                                        IsApproved = @IsApproved, IsLockedOut = @IsLockedOut, CreateDate = @CreateDate, LastLoginDate = @LastLoginDate, DeptId = @DeptId, 
                                        AttId = @AttId, RuleId = @RuleId, WeekendId = @WeekendId, LastUpdatedUID = @LastUpdatedUID, LastUpdatedDate = @LastUpdatedDate, 
                                        Comment  = @Comment, PIN  = @PIN
                WHERE DIN LIKE @DIN"
        Call CmdSet_For_dr("@UserName", PA1, "@Sex", PA2, "@Password", PA3, "@PasswordQuestion", PA4, "@PasswordAnswer", PA5,
                           "@IsApproved", PA6, "@IsLockedOut", PA7, "@CreateDate", PA8, "@LastLoginDate", PA9, "@DeptId", PA10,
                           "@AttId", PA11, "@RuleId", PA12, "@WeekendId", PA13, "@LastUpdatedUID", PA14, "@LastUpdatedDate", PA15,
                           "@Comment", PA16, "@PIN", PA17, "@DIN", PA)
    End Sub

    Friend Sub SQL_人員新增()   '(人員資料新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO ras_Users (UID, DIN, PIN, UserName, Sex, Password, PasswordQuestion, PasswordAnswer, IsApproved, IsLockedOut, 
                                       CreateDate, LastLoginDate, DeptId, AttId, RuleId, WeekendId, LastUpdatedUID, LastUpdatedDate, Comment) 
                VALUES (@UID, @DIN, @PIN, @UserName, @Sex, @Password, @PasswordQuestion, @PasswordAnswer, @IsApproved, 
                        @IsLockedOut, @CreateDate, @LastLoginDate, @DeptId, @AttId, @RuleId, @WeekendId, @LastUpdatedUID, @LastUpdatedDate, 
                        @Comment)"
        Call CmdSet_For_dr("@UID", PA18, "@DIN", PA, "@PIN", PA17, "@UserName", PA1, "@Sex", PA2, "@Password", PA3,
                           "@PasswordQuestion", PA4, "@PasswordAnswer", PA5, "@IsApproved", PA6, "@IsLockedOut", PA7, "@CreateDate", PA8,
                           "@LastLoginDate", PA9, "@DeptId", PA10, "@AttId", PA11, "@RuleId", PA12, "@WeekendId", PA13,
                           "@LastUpdatedUID", PA14, "@LastUpdatedDate", PA15, "@Comment", PA16)
        '-----------------------------------------------------------------------------------------------
        Call ConnOpen()
        SQL1 = "INSERT INTO ras_UserEx (UID, Email, Title, RegisterDate, IDNumber, HomeAddress, PhoneNumber, AttType, AccessControl, ValidityPeriod, UseUserGroupACTZ, 
                                        UseUserGroupVM, Department, AccessTimeZone, ValidDate, InvalidDate, UserGroup)
                VALUES (@UID, N'', N'', @RegisterDate, N'', N'', N'', N'0', N'0', N'0', N'0', N'0', N'0', N'0', 
                        N'2010-01-01 00:00:00.000', N'2099-12-31 23:59:59.000', N'0')"
        Call CmdSet_For_dr("@UID", PA18, "@RegisterDate", PA8)
        '-----------------------------------------------------------------------------------------------
        Call ConnOpen()
        SQL1 = "INSERT INTO ras_Enroll (DIN, BackupNumber, Privilege, Password, Fingerprint, Enable, AccessTimeZone, ValidDate, InvalidDate, 
                                        UnlockGroup)
                VALUES (@DIN, N'10', N'1', @Password, N'', N'1', N'0', N'2000-01-01 00:00:00.000', N'2099-12-31 00:00:00.000', N'0')"
        Call CmdSet_For_dr("@DIN", PA, "@Password", PA17 & PA17)
    End Sub

    Friend Sub SQL_人員資料確認()   '(人員資料確認)
        Call ConnOpen()
        SQL1 = "SELECT     UID, DIN, PIN, UserName, Sex, Password, PasswordQuestion, PasswordAnswer, IsApproved, IsLockedOut, 
                           CreateDate, LastLoginDate, DeptId, AttId, RuleId, WeekendId, LastUpdatedUID, LastUpdatedDate, Comment
                FROM       ras_Users
                WHERE      UID like N'" & PA18 & "'
                ORDER BY   UID DESC"
        Call CmdSet_For_dr()
    End Sub

    '=========================================================================(休假申請核准修改)(請假類別選擇)
    Friend Sub SQL_核准修改()   '(核准修改)
        Call ConnOpen()
        SQL1 = "UPDATE  人事請假單  SET   核准人= @核准人,核准日期= @核准日期,是否生效= @是否生效
                Where 日期 Like @日期 AND 員工編號 = @員工編號"
        Call CmdSet_For_dr("@核准人", gUserName, "@核准日期", DTP, "@是否生效", PA, "@日期", 休假核准.請假日期_tb.Text, "@員工編號", 休假核准.員工編號_tb.Text)
    End Sub

    Friend Sub SQL_核准修改_班表變動() '核准後，在班表變動中，應使用該時段明細內容
        Call ConnOpen()
        SQL1 = "UPDATE   排班資料表  SET " & SQL2 & " WHERE 姓名 = @姓名 AND 日期 LIKE @日期"
        Call CmdSet_For_dr("@姓名", 休假核准.申請人_tb.Text, "@日期", 休假核准.請假日期_tb.Text)
    End Sub

    Friend Sub SQL_請假申請讀取()   '(請假申請讀取)
        Call ConnOpen()
        SQL1 = "SELECT 員工編號 FROM 人事請假單 WHERE 日期 LIKE @日期 AND 員工編號 = @員工編號"
        Call CmdSet_For_dr("@日期", 休假申請.特假日期_tb.Text, "@員工編號", 休假申請.員工編號_tb.Text)
    End Sub
    Friend Sub SQL_請假申請修改()   '(請假申請修改)
        Call ConnOpen()
        SQL1 = "UPDATE  人事請假單  SET   請假類別= @請假類別,事由= @事由, 
                        圖片資料庫 = @圖片資料庫, 圖片編號 = @圖片編號, 
                        申請時數 = @申請時數
                Where   日期 Like @日期 AND 員工編號 = @員工編號"
        Call CmdSet_For_dr("@請假類別", 休假申請.請假類別_cb.Text, "@事由", 休假申請.事由_tb.Text, "@圖片資料庫", 休假申請.資料指定圖庫_tb.Text,
                           "@圖片編號", 休假申請.圖片流水號_tb.Text, "@申請時數", 休假申請.請休假時數_cb.Text,
                           "@日期", 休假申請.特假日期_tb.Text, "@員工編號", 休假申請.員工編號_tb.Text)
    End Sub

    Friend Sub SQL_請假申請新增() '(請假申請新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO 人事請假單  ( 員工編號, 日期, 請假類別,事由,是否生效, 圖片資料庫, 圖片編號, 申請時數, 申請時間)
                VALUES (@員工編號,@日期,
                        @請假類別 , @事由,'申請中', 
                        @圖片資料庫, @圖片編號, 
                        @申請時數, @申請時間)"
        Call CmdSet_For_dr("@員工編號", 休假申請.員工編號_tb.Text, "@日期", 休假申請.特假日期_tb.Text, "@請假類別", 休假申請.請假類別_cb.Text,
                           "@事由", 休假申請.事由_tb.Text, "@圖片資料庫", 休假申請.資料指定圖庫_tb.Text, "@圖片編號", 休假申請.圖片流水號_tb.Text,
                           "@申請時數", 休假申請.請休假時數_cb.Text, "@申請時間", Format(Today, "yyyy/MM/dd"))
    End Sub

    Friend Sub SQL_申請刪除()  '  (請假申請刪除)
        Call ConnOpen()
        SQL1 = "DELETE FROM  人事請假單  WHERE 日期 LIKE @日期 AND 員工編號 = @員工編號"
        Call CmdSet_For_dr("@日期", 休假申請.特假日期_tb.Text, "@員工編號", 休假申請.員工編號_tb.Text)
    End Sub

    Friend Sub SQL_到離職申請新增() '(請假申請新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO 人事請假單  (員工編號, 日期, 請假類別,事由,是否生效)
                VALUES (@員工編號,@日期,
                 @請假類別 , @事由,'申請中')"
        Call CmdSet_For_dr("@員工編號", 到離職管理.員工編號_tb.Text, "@日期", 到離職管理.特假日期_tb.Text,
                           "@請假類別", 到離職管理.請假類別_cb.Text, "@事由", 到離職管理.事由_tb.Text)
    End Sub

    Friend Sub SQL_到離職申請刪除()  '  (離職者人事測試、申請底刪除)
        Call ConnOpen()
        SQL1 = "DELETE FROM  人事請假單  WHERE 日期 LIKE @日期 AND 員工編號 = @員工編號"
        Call CmdSet_For_dr("@日期", 到離職管理.特假日期_tb.Text, "@員工編號", 到離職管理.員工編號_tb.Text)
    End Sub

    '=========================================================================(系統設定)
    Friend Sub SQL_時段設定()   '(顯示所有時段設定資料)
        Call ConnOpen()
        SQL1 = "SELECT   ID, 時段, 時段1, 時段2, 時段3, 時段4, 時段5, 時段6, 時段7, 時段8, 上午上班, 下午上班, 加班上班, 一段休息, 二段休息  FROM  時段設定  ORDER BY ID"
        Call CmdSet_For_DGV()
    End Sub

    '=========================================================================(業務清單設定)
    Friend Sub SQL_業務控制()   '(顯示業務銷售控制清單)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  流水號, 日期, 醫師, 病歷號, 銷售人員, 銷售指定 AS 指定日期, 銷售成功, 備註 FROM  業務銷售控制表 " & SQL2 & "  ORDER BY 日期 DESC, 醫師"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_業務明細()   '(顯示業務銷售明細)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  適應症號 AS 建議治療, 症狀, 備註  FROM  業務銷售明細表  WHERE  (流水號 LIKE @流水號) 
                GROUP BY 症狀, 適應症號, 備註 ORDER BY 症狀, 適應症號"
        Call CmdSet_For_DGV("@流水號", 業務銷售控制表.流水號_bt.Text)
    End Sub
    Friend Sub SQL_保養品明細()   '(顯示建議產品明細)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  產品 AS 建議產品, 品牌, 備註  FROM  業務銷售產品表  WHERE  (流水號 LIKE @流水號) 
                GROUP BY 品牌, 產品, 備註 ORDER BY 品牌, 產品"
        Call CmdSet_For_DGV("@流水號", 業務銷售控制表.流水號_bt.Text)
    End Sub
    Friend Sub SQL_業務控制指定銷售()  '  (業務銷售人員指定設定)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  銷售人員 FROM  業務銷售控制表 WHERE 流水號 LIKE @流水號"
        Call CmdSet_For_dr("@流水號", 業務銷售控制表.流水號_bt.Text)
        If dr.Read Then
            If dr.Item("銷售人員").ToString = "" Then
                Call ConnOpen_ERP()
                SQL1 = "UPDATE  業務銷售控制表 SET 銷售人員 = @銷售人員, 銷售指定 = @銷售指定 
                        WHERE 流水號 LIKE @流水號"
                Call CmdSet_For_dr("@銷售人員", 業務銷售控制表.銷售人員_tb.Text, "@銷售指定", Format(Today, "yyyy/MM/dd"), "@流水號", 業務銷售控制表.流水號_bt.Text)
            Else
                MsgBox("已有指定的銷售人員，如要修改請洽主管!!")
            End If
        End If
    End Sub
    Friend Sub SQL_業務控制指定銷售完成()  '  (業務銷售人員指定設定、成功案例)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  銷售人員 FROM  業務銷售控制表 WHERE 流水號 LIKE @流水號"
        Call CmdSet_For_dr("@流水號", 業務銷售控制表.流水號_bt.Text)
        If dr.Read Then
            If dr.Item("銷售人員").ToString = "" Then
                Call ConnOpen_ERP()
                SQL1 = "UPDATE  業務銷售控制表 SET 銷售人員 = @銷售人員, 銷售指定 = @銷售指定 
                        WHERE 流水號 LIKE @流水號"
                Call CmdSet_For_dr("@銷售人員", 業務銷售控制表.銷售人員_tb.Text, "@銷售指定", Format(Today, "yyyy/MM/dd"), "@流水號", 業務銷售控制表.流水號_bt.Text)
            End If
            Call ConnOpen_ERP()
            SQL1 = "UPDATE  業務銷售控制表 SET 銷售狀態 = @銷售狀態, 銷售成功 = @銷售成功 WHERE 流水號 LIKE @流水號"
            Call CmdSet_For_dr("@銷售狀態", PA1, "@銷售成功", PA2, "@流水號", 業務銷售控制表.流水號_bt.Text)
        End If
    End Sub

    Friend Sub SQL_業務控制備註存檔()  '  (業務銷售備註存檔)
        Call ConnOpen_ERP()
        SQL1 = "UPDATE  業務銷售控制表 SET 備註 = @備註 WHERE 流水號 LIKE @流水號"
        Call CmdSet_For_dr("@備註", 業務銷售控制表.備註_tb.Text, "@流水號", 業務銷售控制表.流水號_bt.Text)
    End Sub

    '=========================================================================(適應症設定)
    Friend Sub SQL_適應症主清單1()   '(顯示所有存檔資料)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  適應症  FROM  適應症 GROUP BY 適應症  ORDER BY   適應症"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_適應症主清單2()   '(顯示所有存檔資料)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  治療建議  FROM  適應症  WHERE 適應症 = @適應症  ORDER BY   治療建議"
        Call CmdSet_For_dr("@適應症", 適應症選擇.病症_cb.Text)
    End Sub
    Friend Sub SQL_適應症設定()   '(顯示所有存檔資料)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  流水號, 適應症, 治療建議, 治療建議 AS 備註  FROM  適應症  ORDER BY   適應症, 治療建議"
        Call CmdSet_For_DGV()
    End Sub


    '=========================================================================(保養品設定)
    Friend Sub SQL_保養品設定()   '(顯示所有存檔資料)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  流水號, 品牌, 產品, 產品 AS 備註  FROM  適應產品  ORDER BY   品牌, 產品"
        Call CmdSet_For_DGV()
    End Sub

    '=========================================================================(保養品設定)
    Friend Sub SQL_保養品主清單1()   '(顯示所有存檔資料)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  品牌  FROM  適應產品 GROUP BY 品牌  ORDER BY   品牌"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_保養品主清單2()   '(顯示所有存檔資料)
        Call ConnOpen_ERP()
        SQL1 = "SELECT  產品  FROM  適應產品  WHERE 品牌 = @品牌  ORDER BY   產品"
        Call CmdSet_For_dr("@品牌", 適應症選擇.品牌_cb.Text)
    End Sub
    Friend Sub SQL_查詢最後一筆適應症()   '(顯示最後一筆的編號)
        Call ConnOpen_ERP()
        SQL1 = "SELECT TOP(1) 編號 FROM 業務對應適應症 ORDER BY 編號 DESC"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_適應症流水()   '(查詢適應症的流水號)
        Call ConnOpen_ERP()
        SQL1 = "SELECT 流水號 FROM 適應症 WHERE 適應症 = @適應症 AND  治療建議 = @治療建議"
        Call CmdSet_For_dr("@適應症", 適應症選擇.病症_cb.Text, "@治療建議", 適應症選擇.療程_cb.Text)
    End Sub

    Friend Sub SQL_保養品流水()   '(查詢保養品的流水號)
        Call ConnOpen_ERP()
        SQL1 = "SELECT 流水號 FROM 適應產品 WHERE 品牌 = @品牌 AND  產品 = @產品"
        Call CmdSet_For_dr("@品牌", 適應症選擇.品牌_cb.Text, "@產品", 適應症選擇.保養品_cb.Text)
    End Sub

    Friend Sub SQL_適應症刪除()   '(適應症刪除)
        Call ConnOpen_ERP()
        SQL1 = "DELETE 適應症 WHERE 適應症 = @適應症 AND  治療建議 = @治療建議"
        Call CmdSet_For_dr("@適應症", 適應症選擇.病症_cb.Text, "@治療建議", 適應症選擇.療程_cb.Text)
    End Sub
    Friend Sub SQL_保養品刪除()   '(保養品刪除)
        Call ConnOpen_ERP()
        SQL1 = "DELETE 適應產品 WHERE 品牌 = @品牌 AND  產品 = @產品"
        Call CmdSet_For_dr("@品牌", 適應症選擇.品牌_cb.Text, "@產品", 適應症選擇.保養品_cb.Text)
    End Sub

    Friend Sub SQL_適應症最後流水號()   '(顯示最後一筆的編號)
        Call ConnOpen_ERP()
        SQL1 = "SELECT TOP(1) 流水號 FROM 適應症 ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_保養品最後流水號()   '(顯示最後一筆的編號)
        Call ConnOpen_ERP()
        SQL1 = "SELECT TOP(1) 流水號 FROM 適應產品 ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_適應症新增()    '(適應症新增)
        Call ConnOpen_ERP()
        SQL1 = "INSERT INTO  適應症 (流水號, 適應症, 治療建議)  VALUES (@流水號, @適應症,@治療建議)"
        Call CmdSet_For_dr("@流水號", PA, "@適應症", 適應症選擇.病症_cb.Text, "@治療建議", 適應症選擇.療程_cb.Text)
    End Sub
    Friend Sub SQL_保養品新增()    '(保養品新增)
        Call ConnOpen_ERP()
        SQL1 = "INSERT INTO  適應產品 (流水號, 品牌, 產品)  VALUES (@流水號, @品牌,@產品)"
        Call CmdSet_For_dr("@流水號", PA, "@品牌", 適應症選擇.品牌_cb.Text, "@產品", 適應症選擇.保養品_cb.Text)
    End Sub

    '=========================================================================(系統設定)
    Friend Sub SQL_時段新增()   '(時段設定新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO  時段設定 (ID, 時段, 時段1, 時段2, 時段3, 時段4, 時段5, 時段6, 時段7, 時段8,
                                                     上午上班, 下午上班, 加班上班, 一段休息,  二段休息)
                                         VALUES (@ID,@時段,@時段1,
                                              @時段2,@時段3,@時段4,
                                              @時段5,@時段6,@時段7,
                                              @時段8,@上午上班,@下午上班,
                                              @加班上班, @一段休息,@二段休息)"
        Call CmdSet_For_dr("@ID", 系統設定.ID_tb.Text, "@時段", 系統設定.時段_tb.Text, "@時段1", 系統設定.時段1_tb.Text,
                           "@時段2", 系統設定.時段2_tb.Text, "@時段3", 系統設定.時段3_tb.Text, "@時段4", 系統設定.時段4_tb.Text,
                           "@時段5", 系統設定.時段5_tb.Text, "@時段6", 系統設定.時段6_tb.Text, "@時段7", 系統設定.時段7_tb.Text,
                           "@時段8", 系統設定.時段8_tb.Text, "@上午上班", 系統設定.上午上班_tb.Text, "@下午上班", 系統設定.下午上班_tb.Text,
                           "@加班上班", 系統設定.加班上班_tb.Text, "@一段休息", 系統設定.一段休息_tb.Text, "@二段休息", 系統設定.二段休息_tb.Text)
    End Sub

    Friend Sub SQL_時段修改()   '(時段設定修改)
        Call ConnOpen()
        SQL1 = "UPDATE  時段設定   SET   ID = @ID, 時段1 = @時段1 ,  時段2 = @時段2 , 時段3 = @時段3, 時段4 = @時段4,
                                         時段5 = @時段5, 時段6 = @時段6 , 時段7 =  @時段7,時段8 = @時段8,
                                         上午上班 = @上午上班,下午上班 = @下午上班,加班上班 = @加班上班,一段休息 = @一段休息,二段休息 = @二段休息
                WHERE 時段 = @時段"
        Call CmdSet_For_dr("@ID", PA, "@時段1", PA2, "@時段2", PA3, "@時段3", PA4, "@時段4", PA5, "@時段5", PA6, "@時段6", PA7, "@時段7", PA8, "@時段8", PA9,
                           "@上午上班", PA10, "@下午上班", PA11, "@加班上班", PA12, "@一段休息", PA13, "@二段休息", PA14, "@時段", 系統設定.時段_tb.Text)
    End Sub

    Friend Sub SQL_時段刪除()   '(系統設定刪除)
        Call ConnOpen()
        SQL1 = "DELETE FROM  時段設定  WHERE 時段 = @時段"
        Call CmdSet_For_dr("@時段", 系統設定.時段_tb.Text)
    End Sub

    '----------------------------------------------------------------------------------------(工作設定)
    Friend Sub SQL_工作職務()  '(顯示所有存檔資料)
        Call ConnOpen()
        SQL1 = "SELECT  職務 FROM  工作職務 ORDER BY 職務"
        Call CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_工作新增()   '(工作職務新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO 工作職務 (職務) VALUES (N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_工作修改()  '(工作職務修改)
        Call ConnOpen()
        SQL1 = "UPDATE 工作職務 SET 職務 = @新職務 WHERE 職務 = @職務"
        Call CmdSet_For_dr("@新職務", PA, "@職務", 系統設定.職務_tb.Text)
    End Sub

    Friend Sub SQL_工作刪除()   '(系統設定刪除)
        Call ConnOpen()
        SQL1 = "DELETE FROM 工作職務   WHERE 職務 = @職務"
        Call CmdSet_For_dr("@職務", 系統設定.職務_tb.Text)
    End Sub
    '----------------------------------------------------------------------------------------(年份清單)
    Friend Sub SQL_年份清單()  '(顯示所有年份)
        Call ConnOpen()
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_年份清單查詢()   '(年份清單查詢)
        Call ConnOpen()
        SQL1 = "SELECT 年份 FROM 年份清單 WHERE 年份 LIKE N'" & PA & "'"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_年份清單新增()   '(年份清單新增)
        SQL1 = "INSERT INTO 年份清單 (年份) VALUES (N'" & PA & "')"
    End Sub
    Friend Sub SQL_年份清單修改()  '(年份清單修改)
        SQL1 = "UPDATE 年份清單 SET 年份 = N'" & PA & "' WHERE 年份 LIKE N'" & PA1 & "'"
    End Sub
    Friend Sub SQL_年份清單刪除()   '(年份清單刪除)
        SQL1 = "DELETE FROM 年份清單 WHERE (年份 = N'" & PA & "')"
    End Sub
    '----------------------------------------------------------------------------------------(版本號驗證)
    Friend Sub SQL_系統版本號驗證()   '(系統版本號驗證)
        Call ConnOpen()
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理 "
        Call CmdSet_For_dr()
    End Sub
    '-----------------------------------------------------------------------------------------------
    Friend Sub SQL_FTP資料夾路徑分配()   '(檔案資料顯示.資料)
        Call ConnOpen()
        SQL1 = "SELECT 資料夾名稱, 指定頁面, 備註, 指定 FROM FTP資料夾管理"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_門診資料()   '(門診資料顯示)
        Call ConnOpen()
        SQL1 = "SELECT 日期, 星期, 診別, 早, 中, 晚 FROM 門診資料 ORDER BY 日期 DESC , 診別"
        Call CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_門診資料_讀取()   '(門診資料讀取)
        Call ConnOpen()
        SQL1 = "SELECT 日期 FROM 門診資料 WHERE 日期 LIKE N'" & PA5 & "' AND 診別 LIKE N'" & PA4 & "'"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_新增門診()   '(門診資料新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO 門診資料 (日期, 星期, 診別, 早, 中, 晚) VALUES (@日期, @星期, @診別, @早, @中, @晚)"
        Call CmdSet_For_dr("@日期", PA5, "@星期", PA3, "@診別", PA4, "@早", PA, "@中", PA1, "@晚", PA2)
    End Sub
    Friend Sub SQL_刪除門診()   '(門診資料刪除)
        Call ConnOpen()
        SQL1 = "DELETE 門診資料 WHERE 日期 LIKE N'" & PA5 & "' AND 診別 LIKE N'" & PA4 & "'"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_門診修改()  '(門診資料修改)
        Call ConnOpen()
        SQL1 = "UPDATE 門診資料 SET 星期 = @星期, 早 = @早, 中 = @中, 晚 = @晚 WHERE 日期 LIKE @日期 AND 診別 LIKE @診別"
        Call CmdSet_For_dr("@星期", PA3, "@早", PA, "@中", PA1, "@晚", PA2, "@日期", PA5, "@診別", PA4)
    End Sub

    Friend Sub SQL_版本號管理修改()  '(版本號管理修改)
        Call ConnOpen()
        SQL1 = "UPDATE 版本號管理 SET 系統認證版本號 = @版本號 WHERE (系統認證版本號 = @資料庫版本號)"
        Call CmdSet_For_dr("@版本號", 系統設定.版本號_tb.Text, "@資料庫版本號", Right(系統設定.資料庫版本號_lb.Text, 10))
    End Sub
    Friend Sub SQL_系統使用者密碼顯示()   '(顯示使用者密碼)
        Call ConnOpen()
        SQL1 = "SELECT      ras_Enroll.Password
                FROM        ras_Enroll INNER JOIN ras_Users ON ras_Enroll.DIN = ras_Users.DIN LEFT OUTER JOIN
                            使用者權限管理表 ON ras_Users.DIN = 使用者權限管理表.DIN
                WHERE      (ras_Enroll.BackupNumber = 10) AND (ras_Users.UserName = @UserName)
                ORDER BY    ras_Users.UserName"
        Call CmdSet_For_dr("@UserName", 系統使用者管理.姓名_tb.Text)
    End Sub
    Friend Sub SQL_系統使用者管理清單()   '(顯示員工清單)
        Call ConnOpen()
        SQL1 = "SELECT      ras_Users.DIN AS DIN_O, ras_Users.UserName, ras_Enroll.Password, 使用者權限管理表.DIN " & 登入權限 & "
                FROM        ras_Enroll INNER JOIN
                            ras_Users ON ras_Enroll.DIN = ras_Users.DIN LEFT OUTER JOIN
                            使用者權限管理表 ON ras_Users.DIN = 使用者權限管理表.DIN
                WHERE      (ras_Enroll.BackupNumber = 10) AND (ras_Users.IsLockedOut = 0)
                ORDER BY    ras_Users.UserName"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統使用者權限新增()   '(使用者權限新增)
        Call ConnOpen()
        SQL1 = "INSERT INTO 使用者權限管理表 (DIN, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19, CC20, CC21, CC22, CC23, 
                                              CC24, CC25, CC26, CC27, CC28, CC29) VALUES (@DIN, N'" & 系統使用者管理.CheckBox1.Checked & "', N'" & 系統使用者管理.CheckBox2.Checked & "', N'" & 系統使用者管理.CheckBox3.Checked & "', N'" & 系統使用者管理.CheckBox4.Checked & "', N'" & 系統使用者管理.CheckBox5.Checked & "', N'" & 系統使用者管理.CheckBox6.Checked & "', N'" & 系統使用者管理.CheckBox7.Checked & "', N'" & 系統使用者管理.CheckBox8.Checked & "', N'" & 系統使用者管理.CheckBox9.Checked & "', N'" & 系統使用者管理.CheckBox10.Checked & "', N'" & 系統使用者管理.CheckBox11.Checked & "', N'" & 系統使用者管理.CheckBox12.Checked & "', N'" & 系統使用者管理.CheckBox13.Checked & "', N'" & 系統使用者管理.CheckBox14.Checked & "', N'" & 系統使用者管理.CheckBox15.Checked & "', N'" & 系統使用者管理.CheckBox16.Checked & "', N'" & 系統使用者管理.CheckBox17.Checked & "', N'" & 系統使用者管理.CheckBox18.Checked & "', N'" & 系統使用者管理.CheckBox19.Checked & "', N'" & 系統使用者管理.CheckBox20.Checked & "', N'" & 系統使用者管理.CheckBox21.Checked & "', N'" & 系統使用者管理.CheckBox22.Checked & "', N'" & 系統使用者管理.CheckBox23.Checked & "', N'" & 系統使用者管理.CheckBox24.Checked & "', N'" & 系統使用者管理.CheckBox25.Checked & "', N'" & 系統使用者管理.CheckBox26.Checked & "', N'" & 系統使用者管理.CheckBox27.Checked & "', N'" & 系統使用者管理.CheckBox28.Checked & "', N'" & 系統使用者管理.CheckBox29.Checked & "')"
        Call CmdSet_For_dr("@DIN", 系統使用者管理.編號_tb.Text)
    End Sub
    Friend Sub SQL_系統使用者權限修改()   '(使用者權限修改)
        Call ConnOpen()
        SQL1 = "UPDATE 使用者權限管理表 SET  CC01 = N'" & 系統使用者管理.CheckBox1.Checked & "', CC02 = N'" & 系統使用者管理.CheckBox2.Checked & "', CC03 = N'" & 系統使用者管理.CheckBox3.Checked & "', CC04 = N'" & 系統使用者管理.CheckBox4.Checked & "', CC05 = N'" & 系統使用者管理.CheckBox5.Checked & "', CC06 = N'" & 系統使用者管理.CheckBox6.Checked & "', CC07 = N'" & 系統使用者管理.CheckBox7.Checked & "', CC08 = N'" & 系統使用者管理.CheckBox8.Checked & "', CC09 = N'" & 系統使用者管理.CheckBox9.Checked & "', CC10 = N'" & 系統使用者管理.CheckBox10.Checked & "', CC11 = N'" & 系統使用者管理.CheckBox11.Checked & "', CC12 = N'" & 系統使用者管理.CheckBox12.Checked & "', CC13 = N'" & 系統使用者管理.CheckBox13.Checked & "', CC14 = N'" & 系統使用者管理.CheckBox14.Checked & "', CC15 = N'" & 系統使用者管理.CheckBox15.Checked & "', CC16 = N'" & 系統使用者管理.CheckBox16.Checked & "', CC17 = N'" & 系統使用者管理.CheckBox17.Checked & "', CC18 = N'" & 系統使用者管理.CheckBox18.Checked & "', CC19 = N'" & 系統使用者管理.CheckBox19.Checked & "', CC20 = N'" & 系統使用者管理.CheckBox20.Checked & "', CC21 = N'" & 系統使用者管理.CheckBox21.Checked & "', CC22 = N'" & 系統使用者管理.CheckBox22.Checked & "', CC23 = N'" & 系統使用者管理.CheckBox23.Checked & "', CC24 = N'" & 系統使用者管理.CheckBox24.Checked & "', CC25 = N'" & 系統使用者管理.CheckBox25.Checked & "', CC26 = N'" & 系統使用者管理.CheckBox26.Checked & "', CC27 = N'" & 系統使用者管理.CheckBox27.Checked & "', CC28 = N'" & 系統使用者管理.CheckBox28.Checked & "', CC29 = N'" & 系統使用者管理.CheckBox29.Checked & "' WHERE (DIN = @DIN)"
        Call CmdSet_For_dr("@DIN", 系統使用者管理.編號_tb.Text)
    End Sub
    Friend Sub SQL_系統使用者修改()   '(使用者薪資資料修改)
        Call ConnOpen()
        SQL1 = "UPDATE  使用者權限管理表 SET  CC18 = N'" & PA1 & "', 月薪 = N'" & PA2 & "', 時薪 = N'" & PA3 & "', 主管加級 = N'" & PA4 & "', 職務加級 = N'" & PA5 & "', 
                        勞保費 = N'" & PA6 & "', 健保費 = N'" & PA7 & "', 到職日 = N'" & PA8 & "' 
                WHERE  (DIN = N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub

    '=========================================================================(薪資表)
    Friend Sub SQL_薪資表流水號()   '(顯示最後一筆的編號)
        Call ConnOpen_ERP()
        SQL1 = "SELECT TOP(1) 流水號 FROM 員工薪資表 ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_薪資表確認()   '(確認是否有相同的列表)
        Call ConnOpen_ERP()
        SQL1 = "SELECT 流水號 FROM 員工薪資表 WHERE 日期 LIKE N'" & PA1 & "' AND 姓名 LIKE N'" & PA3 & "'"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_薪資表修改()  '  (薪資表修改)
        Call ConnOpen_ERP()
        SQL1 = "UPDATE 員工薪資表 SET 日期 = N'" & PA1 & "', 到職日 = N'" & PA2 & "', 姓名 = N'" & PA3 & "', 當月天數 = N'" & PA4 & "', 實上基數 = N'" & PA5 & "', 
                       實上工時 = N'" & PA6 & "', 薪資 = N'" & PA7 & "', 轉時薪 = N'" & PA8 & "', 全勤 = N'" & PA9 & "', 主管加給 = N'" & PA10 & "', 執照 = N'" & PA11 & "', 
                       特休未修 = N'" & PA12 & "', 特修補錢 = N'" & PA13 & "', 時薪特休 = N'" & PA14 & "', 婚假 = N'" & PA15 & "', 喪假 = N'" & PA16 & "', 其他說明 = N'" & PA17 & "', 
                       其他 = N'" & PA18 & "', 未到離職 = N'" & PA19 & "', 月薪 = N'" & PA20 & "', 時薪 = N'" & PA21 & "', 本薪 = N'" & PA22 & "', 一段加班 = N'" & PA23 & "', 
                       二段加班 = N'" & PA24 & "', 國定假日1 = N'" & PA25 & "', 超時或不足 = N'" & PA26 & "', 加項小計 = N'" & PA27 & "', 一段加班2 = N'" & PA28 & "', 
                       二段加班2 = N'" & PA29 & "', 國定假日2 = N'" & PA30 & "', 超時或不足2 = N'" & PA31 & "', 加項小計2 = N'" & PA32 & "', 勞保費 = N'" & PA33 & "', 
                       健保費 = N'" & PA34 & "', 事假 = N'" & PA35 & "', 病假 = N'" & PA36 & "', 其他說明減 = N'" & PA37 & "', 其他減 = N'" & PA38 & "', 減項小計1 = N'" & PA39 & "', 
                       減項小計2 = N'" & PA40 & "', 實付小計1 = N'" & PA41 & "', 實付小計2 = N'" & PA42 & "' WHERE 流水號 LIKE N'" & PA & "'"
        Call CmdSet_For_dr()
    End Sub


    Friend Sub SQL_薪資表新增()      '(薪資表新增)
        Call ConnOpen_ERP()
        SQL1 = "INSERT INTO 員工薪資表 (流水號, 日期, 到職日, 姓名, 當月天數, 實上基數, 實上工時, 薪資, 轉時薪, 全勤, 主管加給, 
                                        執照, 特休未修, 特修補錢, 時薪特休, 婚假, 喪假, 其他說明, 其他, 未到離職, 月薪, 時薪, 本薪, 一段加班, 
                                        二段加班, 國定假日1, 超時或不足, 加項小計, 一段加班2, 二段加班2, 國定假日2, 超時或不足2, 加項小計2, 
                                        勞保費, 健保費, 事假, 病假, 其他說明減, 其他減, 減項小計1, 減項小計2, 實付小計1, 實付小計2)
                 VALUES (N'" & PA & "', N'" & PA1 & "', N'" & PA2 & "', N'" & PA3 & "', N'" & PA4 & "', N'" & PA5 & "', N'" & PA6 & "', N'" & PA7 & "', N'" & PA8 & "', 
                         N'" & PA9 & "', N'" & PA10 & "', N'" & PA11 & "', N'" & PA12 & "', N'" & PA13 & "', N'" & PA14 & "', N'" & PA15 & "', N'" & PA16 & "', N'" & PA17 & "', 
                         N'" & PA18 & "', N'" & PA19 & "', N'" & PA20 & "', N'" & PA21 & "', N'" & PA22 & "', N'" & PA23 & "', N'" & PA24 & "', N'" & PA25 & "', N'" & PA26 & "', 
                         N'" & PA27 & "', N'" & PA28 & "', N'" & PA29 & "', N'" & PA30 & "', N'" & PA31 & "', N'" & PA32 & "', N'" & PA33 & "', N'" & PA34 & "', N'" & PA35 & "', 
                         N'" & PA36 & "', N'" & PA37 & "', N'" & PA38 & "', N'" & PA39 & "', N'" & PA40 & "', N'" & PA41 & "', N'" & PA42 & "')"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_薪資表讀取()   '(顯示薪資表)
        Call ConnOpen_ERP()
        SQL1 = "SELECT      流水號 AS 項, 日期, 到職日, 姓名, 當月天數, 實上基數, 實上工時, 薪資 AS 基本月薪, 轉時薪 AS 基本時薪, 全勤, 主管加給 AS 主管加級, 
                            執照 AS 職務加級, 特休未修, 特修補錢 AS 特休補錢, 時薪特休, 婚假, 喪假, 其他說明, 其他, 未到離職, 月薪, 時薪, 本薪, 
                            一段加班 AS 一段加班1, 二段加班 AS 二段加班1, 國定假日1, 超時或不足 AS 加班費1, 加項小計 AS 應付小計1, 
                            一段加班2, 二段加班2, 國定假日2, 超時或不足2 AS 加班費2, 加項小計2 AS 應付小計2, 勞保費, 健保費, 事假, 病假, 
                            其他說明減, 其他減, 減項小計1, 減項小計2, 實付小計1, 實付小計2
                FROM        員工薪資表 WHERE 日期 LIKE N'" & PA1 & "' ORDER BY 流水號"
        Call CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_薪資表讀取_合計()   '(顯示薪資表)
        Call ConnOpen_ERP()
        SQL1 = "SELECT TOP(1) 流水號 AS 項, 日期, 到職日, 姓名, 當月天數, 實上基數, 實上工時, 薪資 AS 基本月薪, 轉時薪 AS 基本時薪, 全勤, 主管加給 AS 主管加級, 
                            執照 AS 職務加級, 特休未修, 特修補錢 AS 特休補錢, 時薪特休, 婚假, 喪假, 其他說明, 其他, 未到離職, 月薪, 時薪, 本薪, 
                            一段加班 AS 一段加班1, 二段加班 AS 二段加班1, 國定假日1, 超時或不足 AS 加班費1, 加項小計 AS 應付小計1, 
                            一段加班2, 二段加班2, 國定假日2, 超時或不足2 AS 加班費2, 加項小計2 AS 應付小計2, 勞保費, 健保費, 事假, 病假, 
                            其他說明減, 其他減, 減項小計1, 減項小計2, 實付小計1, 實付小計2
                FROM        員工薪資表 WHERE 日期 LIKE N'" & PA1 & "' ORDER BY 流水號"
        Call CmdSet_For_DGV()
    End Sub
End Module
