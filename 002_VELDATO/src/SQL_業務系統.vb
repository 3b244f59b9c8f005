''' <summary>
''' Builds the SQL statements behind the sales, bonus, visitor, product-category, doctor and
''' sales-control screens, and runs them through shared helpers. Nearly every procedure follows the
''' same order: it calls ConnOpen_ERP, writes its statement into the shared SQL1, then calls
''' CmdSet_For_DGV for grid results or CmdSet_For_dr for reader results and writes. SQL_獎金計算_人員 is
''' the one exception, and it uses ConnOpen instead. Inputs come from procedure parameters, controls
''' on several forms, the shared values PA through PA14, and the raw SQL2 fragment. Text values pass
''' through SQL文字 and one column name passes through SQL識別字; two procedures instead hand named
''' parameters to the Cmd helpers. Because SQL1 is shared, each call replaces the statement left by
''' the call before it.
''' </summary>
Module SQL_業務系統

    ''' <summary>
    ''' Turns a value into the body of a quoted SQL literal by doubling each single quote, so O'Neil
    ''' becomes O''Neil. The surrounding N'...' quotes are added by the callers. Only quotes change,
    ''' so a % or _ in the value still acts as a wildcard in the LIKE tests that use it.
    ''' </summary>
    Private Function SQL文字(值 As String) As String
        Return Replace(值, "'", "''")
    End Function

    ''' <summary>
    ''' Wraps a name in square brackets so it can be used as a column identifier, doubling any
    ''' closing bracket inside it. For example, a]b becomes [a]]b]. It is used where the column
    ''' itself is chosen at run time and cannot be sent as a parameter.
    ''' </summary>
    Private Function SQL識別字(名稱 As String) As String
        Return "[" & Replace(名稱, "]", "]]") & "]"
    End Function

    Friend Sub SQL_銷售空白清空()
        ConnOpen_ERP()
        ' LIKE '' with no wildcard matches only rows whose 銷售日期 is an empty string. Rows where the
        ' date is NULL fail the test and are kept.
        SQL1 = "DELETE 客戶交易明細表 WHERE 銷售日期 LIKE ''"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_導入資料清單(銷售日期 As String)
        ConnOpen_ERP()
        ' The trailing % makes 銷售日期 a prefix match, so a date string selects every row whose date
        ' begins with it. 單價 is returned a second time under the name 小記, and results are sorted
        ' by 銷售日期 as text.
        SQL1 = "SELECT  流水號, 銷售日期, 客戶編號, 客戶名稱, 生日, 品項, 品名, 單價, 數量, 單價 AS 小記, 折比, 折讓, 業績, 備註, 批價備註, 
                        醫師, 排程人員, 操作人員, 產品銷售, 收款人員, 其他備註 
                FROM    客戶交易明細表 WHERE 銷售日期 LIKE N'" & SQL文字(銷售日期) & "%' ORDER BY 銷售日期"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_客戶交易明細表流水查詢()
        ConnOpen_ERP()
        ' Reads the single highest 流水號 in the transaction table. Comparison follows the column's
        ' stored type.
        SQL1 = "SELECT TOP(1) 流水號 FROM 客戶交易明細表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_導入銷售清單(銷售日期 As String)
        ConnOpen_ERP()
        ' No wildcard is appended here, so 日期 must equal the given text exactly, not just begin
        ' with it.
        SQL1 = "SELECT  商品類別, 人數, 總銷售, 平均  FROM  產品銷售分析紀錄  WHERE  (日期 LIKE N'" & SQL文字(銷售日期) & "')  ORDER BY  商品類別"
        CmdSet_For_DGV()
    End Sub

#Region "原本模組"

#Region "報表計算"

    Friend Sub SQL_客戶交易明細表1_清單()
        ConnOpen_ERP()
        ' Lists one row per transaction for up to three month prefixes taken from the three combo
        ' boxes on 人員貢獻分析表, with the product's 類別 attached. The LEFT JOIN to 診所員工 plus the IS NULL
        ' test removes rows whose 客戶名稱 matches a staff name. An empty combo yields LIKE N'%',
        ' which matches every non-NULL date.
        SQL1 = "SELECT      客戶交易明細表.流水號, 客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱, 
                            客戶交易明細表.生日, 客戶交易明細表.品項, 客戶交易明細表.品名, 客戶交易明細表.單價, 客戶交易明細表.數量, 
                            客戶交易明細表.折比, 客戶交易明細表.折讓, 客戶交易明細表.業績, 客戶交易明細表.備註, 客戶交易明細表.批價備註, 
                            客戶交易明細表.醫師, 客戶交易明細表.排程人員, 客戶交易明細表.操作人員, 客戶交易明細表.產品銷售, 
                            客戶交易明細表.收款人員, 客戶交易明細表.其他備註, 產品類別表.類別
                FROM        客戶交易明細表 LEFT OUTER JOIN
                            產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名 LEFT OUTER JOIN
                            診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE      (客戶交易明細表.銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份_cb.Text) & "%' OR 
                            客戶交易明細表.銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份1_cb.Text) & "%' OR 
                            客戶交易明細表.銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份2_cb.Text) & "%') AND(診所員工.診所員工 IS NULL)
                ORDER BY    客戶交易明細表.銷售日期, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub


    Friend Sub SQL_獎金計算1_清單()
        ConnOpen_ERP()
        ' Produces one row per staff member who appears in the selected months' transactions. A
        ' staff member counts when characters 4 to 8 of 產品銷售, 操作人員 or 排程人員 equal their name; for
        ' example, SUBSTRING of ABCDEFGH from 4 for 5 gives DEFGH. Every column aliased from
        ' 資料延伸用.數值 carries the same value, and 時薪 is repeated as 獎金比. The RIGHT JOIN keeps
        ' transactions that match no staff member, and the GROUP BY collapses them into a row
        ' whose 人員 is NULL.
        SQL1 = "SELECT      診所員工.診所員工 AS 人員, 診所員工.時薪, 資料延伸用.數值 AS 一般產品業績, 資料延伸用.數值 AS 美療排程, 資料延伸用.數值 AS 美療操作, 
                            資料延伸用.數值 AS 排程業績, 資料延伸用.數值 AS 操作業績, 資料延伸用.數值 AS 手術排程,  資料延伸用.數值 AS 手術操作, 資料延伸用.數值 AS [植髮/電波業績], 
                            資料延伸用.數值 AS 預購療程, 
                            資料延伸用.數值 AS 一般產品獎金, 資料延伸用.數值 AS 美療獎金, 資料延伸用.數值 AS 排程獎金, 資料延伸用.數值 AS 操作獎金, 資料延伸用.數值 AS 手術排程獎金, 
                            資料延伸用.數值 AS 手術操作獎金, 資料延伸用.數值 AS [植髮/電波獎金], 資料延伸用.數值 AS 預購獎金, 資料延伸用.數值 AS 總獎金, 
                            資料延伸用.數值 AS 一般產品, 資料延伸用.數值 AS 美療, 資料延伸用.數值 AS [雷射/治療], 資料延伸用.數值 AS 手術, 資料延伸用.數值 AS [植髮/電波], 
                            資料延伸用.數值 AS 實收業績, 資料延伸用.數值 AS 償還業績, 資料延伸用.數值 AS 總業績, 診所員工.時薪 AS 獎金比
                FROM        診所員工 LEFT OUTER JOIN
                            資料延伸用 ON 診所員工.流水號 = 資料延伸用.字串 RIGHT OUTER JOIN
                                (SELECT     流水號, 銷售日期, 客戶編號, 客戶名稱, 生日, 品項, 品名, 單價, 數量, 折比, 折讓, 業績, 備註, 
                                                              批價備註, 醫師, 排程人員, 操作人員, 產品銷售, 收款人員, 其他備註
                                  FROM      客戶交易明細表
                                  WHERE    (銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份_cb.Text) & "%' OR
                                            銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份1_cb.Text) & "%' OR
                                            銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份2_cb.Text) & "%')) AS QQQ ON 診所員工.診所員工 = SUBSTRING(QQQ.產品銷售, 4, 5) OR
                            診所員工.診所員工 = SUBSTRING(QQQ.操作人員, 4, 5) OR
                            診所員工.診所員工 = SUBSTRING(QQQ.排程人員, 4, 5)
                GROUP BY    診所員工.診所員工, 診所員工.時薪, 資料延伸用.數值
                ORDER BY    診所員工.時薪 DESC, 人員"
        CmdSet_For_DGV()
    End Sub


    Friend Sub SQL_客戶交易明細表2_清單()
        ConnOpen_ERP()
        ' Lists one person's non-zero sales within a category for the three selected months. PA is
        ' the category, compared with LIKE. PA1 names the staff column to read, and characters 4
        ' to 6 of that column must equal 姓名_tb. Staff purchases are excluded by the same anti-join
        ' used above.
        SQL1 = "SELECT     客戶交易明細表.銷售日期, 客戶交易明細表.品名, 客戶交易明細表.業績, 客戶交易明細表.備註
                FROM       客戶交易明細表 LEFT OUTER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名 LEFT OUTER JOIN
                           診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE     (診所員工.診所員工 IS NULL) AND 
                          (客戶交易明細表.銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份_cb.Text) & "%' OR
                           客戶交易明細表.銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份1_cb.Text) & "%' OR
                           客戶交易明細表.銷售日期 LIKE N'" & SQL文字(人員貢獻分析表.月份2_cb.Text) & "%') AND (產品類別表.類別 LIKE N'" & SQL文字(PA) & "') AND 
                          (SUBSTRING(客戶交易明細表." & SQL識別字(PA1) & ", 4, 3) LIKE N'" & SQL文字(人員貢獻分析表.姓名_tb.Text) & "') AND (客戶交易明細表.業績 <> 0)
                ORDER BY   客戶交易明細表.銷售日期 DESC, 產品類別表.類別"

        CmdSet_For_DGV()
    End Sub

#End Region

    Friend Sub SQL_客戶交易明細表_月份()
        ConnOpen_ERP()
        ' Returns distinct five-character prefixes of 銷售日期 under the name 月份. SQL2 is inserted raw
        ' between FROM and GROUP BY, so it must be empty or a complete WHERE clause.
        SQL1 = "SELECT LEFT(銷售日期, 5) AS 月份 FROM 客戶交易明細表 " & SQL2 & " GROUP BY LEFT(銷售日期, 5) ORDER BY   月份"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_客戶交易明細表_清單()
        ConnOpen_ERP()
        ' Same row shape as SQL_客戶交易明細表1_清單, but filtered on the single month prefix from
        ' 業績獎金計算表_新.月份_cb.
        SQL1 = "SELECT      客戶交易明細表.流水號, 客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱, 
                            客戶交易明細表.生日, 客戶交易明細表.品項, 客戶交易明細表.品名, 客戶交易明細表.單價, 客戶交易明細表.數量, 
                            客戶交易明細表.折比, 客戶交易明細表.折讓, 客戶交易明細表.業績, 客戶交易明細表.備註, 客戶交易明細表.批價備註, 
                            客戶交易明細表.醫師, 客戶交易明細表.排程人員, 客戶交易明細表.操作人員, 客戶交易明細表.產品銷售, 
                            客戶交易明細表.收款人員, 客戶交易明細表.其他備註, 產品類別表.類別
                FROM        客戶交易明細表 LEFT OUTER JOIN
                            產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名 LEFT OUTER JOIN
                            診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE      (客戶交易明細表.銷售日期 LIKE N'" & SQL文字(業績獎金計算表_新.月份_cb.Text) & "%') AND (診所員工.診所員工 IS NULL)
                ORDER BY    客戶交易明細表.銷售日期, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_客戶交易明細表_清單新(日期 As String)
        ConnOpen_ERP()
        ' Unlike the other lists, this one has no join to 診所員工, so rows with staff names stay in.
        ' Rows with an empty 客戶編號 are dropped, and so are NULL ones, since NULL NOT LIKE '' is not
        ' true. Several columns are renamed for display: 單價 as 小記, 批價備註 as 預售業績, 其他備註 as 使用狀態.
        SQL1 = "SELECT      客戶交易明細表.流水號, 客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱, 
                            客戶交易明細表.生日, 客戶交易明細表.品項, 客戶交易明細表.品名, 客戶交易明細表.單價, 客戶交易明細表.數量, 客戶交易明細表.單價 AS 小記, 
                            客戶交易明細表.折比, 客戶交易明細表.折讓, 客戶交易明細表.業績, 客戶交易明細表.批價備註 AS 預售業績, 客戶交易明細表.備註, 
                            客戶交易明細表.醫師, 客戶交易明細表.排程人員, 客戶交易明細表.操作人員, 客戶交易明細表.產品銷售, 
                            客戶交易明細表.收款人員, 客戶交易明細表.其他備註 AS 使用狀態, 產品類別表.新類別
                FROM        客戶交易明細表 LEFT OUTER JOIN
                            產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE      (客戶交易明細表.銷售日期 LIKE N'" & SQL文字(日期) & "%') AND 
                           (客戶交易明細表.客戶編號 NOT LIKE '')
                ORDER BY    客戶交易明細表.銷售日期, 產品類別表.新類別"
        CmdSet_For_DGV()
    End Sub


    Friend Sub SQL_獎金計算_清單()
        ConnOpen_ERP()
        ' CInt parses the combo text as a number. Text that is empty or not numeric raises
        ' InvalidCastException before any SQL is built.
        Select Case CInt(業績獎金計算表_新.月份_cb.Text)
            ' Months numbered above 11212 match staff on the first three characters of each staff
            ' column; for example, LEFT of ABCDEFGH for 3 gives ABC. Months up to and including
            ' 11212 fall to Case Else and use characters 4 to 8 instead. Apart from this match,
            ' the two statements are identical.
            Case Is > 11212
                SQL1 = "SELECT  診所員工.診所員工 AS 人員, 診所員工.時薪, 資料延伸用.數值 AS 一般產品業績, 資料延伸用.數值 AS 美療排程, 資料延伸用.數值 AS 美療操作, 
                            資料延伸用.數值 AS 排程業績, 資料延伸用.數值 AS 操作業績, 資料延伸用.數值 AS 手術排程,  資料延伸用.數值 AS 手術操作, 資料延伸用.數值 AS [植髮/電波業績], 
                            資料延伸用.數值 AS 預購療程, 
                            資料延伸用.數值 AS 一般產品獎金, 資料延伸用.數值 AS 美療獎金, 資料延伸用.數值 AS 排程獎金, 資料延伸用.數值 AS 操作獎金, 資料延伸用.數值 AS 手術排程獎金, 
                            資料延伸用.數值 AS 手術操作獎金, 資料延伸用.數值 AS [植髮/電波獎金], 資料延伸用.數值 AS 預購獎金, 資料延伸用.數值 AS 總獎金, 
                            資料延伸用.數值 AS 一般產品, 資料延伸用.數值 AS 美療, 資料延伸用.數值 AS [雷射/治療], 資料延伸用.數值 AS 手術, 資料延伸用.數值 AS [植髮/電波], 
                            資料延伸用.數值 AS 實收業績, 資料延伸用.數值 AS 償還業績, 資料延伸用.數值 AS 總業績, 診所員工.時薪 AS 獎金比
                FROM        診所員工 LEFT OUTER JOIN
                            資料延伸用 ON 診所員工.流水號 = 資料延伸用.字串 RIGHT OUTER JOIN
                                (SELECT     流水號, 銷售日期, 客戶編號, 客戶名稱, 生日, 品項, 品名, 單價, 數量, 折比, 折讓, 業績, 備註, 
                                                              批價備註, 醫師, 排程人員, 操作人員, 產品銷售, 收款人員, 其他備註
                                  FROM      客戶交易明細表
                                  WHERE    (銷售日期 LIKE N'" & SQL文字(業績獎金計算表_新.月份_cb.Text) & "%')) AS QQQ ON 診所員工.診所員工 = LEFT(QQQ.產品銷售, 3) OR
                            診所員工.診所員工 = LEFT(QQQ.操作人員, 3) OR 診所員工.診所員工 = LEFT(QQQ.排程人員, 3)
                GROUP BY    診所員工.診所員工, 診所員工.時薪, 資料延伸用.數值
                ORDER BY    診所員工.時薪 DESC, 人員"
            Case Else
                SQL1 = "SELECT  診所員工.診所員工 AS 人員, 診所員工.時薪, 資料延伸用.數值 AS 一般產品業績, 資料延伸用.數值 AS 美療排程, 資料延伸用.數值 AS 美療操作, 
                            資料延伸用.數值 AS 排程業績, 資料延伸用.數值 AS 操作業績, 資料延伸用.數值 AS 手術排程,  資料延伸用.數值 AS 手術操作, 資料延伸用.數值 AS [植髮/電波業績], 
                            資料延伸用.數值 AS 預購療程, 
                            資料延伸用.數值 AS 一般產品獎金, 資料延伸用.數值 AS 美療獎金, 資料延伸用.數值 AS 排程獎金, 資料延伸用.數值 AS 操作獎金, 資料延伸用.數值 AS 手術排程獎金, 
                            資料延伸用.數值 AS 手術操作獎金, 資料延伸用.數值 AS [植髮/電波獎金], 資料延伸用.數值 AS 預購獎金, 資料延伸用.數值 AS 總獎金, 
                            資料延伸用.數值 AS 一般產品, 資料延伸用.數值 AS 美療, 資料延伸用.數值 AS [雷射/治療], 資料延伸用.數值 AS 手術, 資料延伸用.數值 AS [植髮/電波], 
                            資料延伸用.數值 AS 實收業績, 資料延伸用.數值 AS 償還業績, 資料延伸用.數值 AS 總業績, 診所員工.時薪 AS 獎金比
                FROM        診所員工 LEFT OUTER JOIN
                            資料延伸用 ON 診所員工.流水號 = 資料延伸用.字串 RIGHT OUTER JOIN
                                (SELECT     流水號, 銷售日期, 客戶編號, 客戶名稱, 生日, 品項, 品名, 單價, 數量, 折比, 折讓, 業績, 備註, 
                                                              批價備註, 醫師, 排程人員, 操作人員, 產品銷售, 收款人員, 其他備註
                                  FROM      客戶交易明細表
                                  WHERE    (銷售日期 LIKE N'" & SQL文字(業績獎金計算表_新.月份_cb.Text) & "%')) AS QQQ ON 診所員工.診所員工 = SUBSTRING(QQQ.產品銷售, 4, 5) OR
                            診所員工.診所員工 = SUBSTRING(QQQ.操作人員, 4, 5) OR 診所員工.診所員工 = SUBSTRING(QQQ.排程人員, 4, 5)
                GROUP BY    診所員工.診所員工, 診所員工.時薪, 資料延伸用.數值
                ORDER BY    診所員工.時薪 DESC, 人員"
        End Select
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_獎金計算_清單新(日期 As String)
        ConnOpen_ERP()
        ' Produces the newer bonus layout for one month prefix, matching staff on the first three
        ' characters of 產品銷售, 操作人員 or 排程人員. All the amount and bonus columns are copies of
        ' 資料延伸用.數值. Rows are grouped by staff, 時薪 and that value, then ordered by 時薪 descending
        ' and then by name.
        SQL1 = "SELECT  診所員工.診所員工 AS 人員, 資料延伸用.數值 AS 產品業績, 資料延伸用.數值 AS 藥品業績, 資料延伸用.數值 AS 雷射銷售, 資料延伸用.數值 AS 雷射排程, 
                        資料延伸用.數值 AS 雷射操作, 資料延伸用.數值 AS 植髮排程, 資料延伸用.數值 AS 手術排程, 資料延伸用.數值 AS 手術操作, 資料延伸用.數值 AS 美療業績, 
                        資料延伸用.數值 AS 海菲秀業績, 
                        資料延伸用.數值 AS 產品獎金, 資料延伸用.數值 AS 藥品獎金, 資料延伸用.數值 AS 雷銷獎金, 資料延伸用.數值 AS 雷排獎金, 
                        資料延伸用.數值 AS 雷操獎金, 資料延伸用.數值 AS 植排獎金, 資料延伸用.數值 AS 手排獎金, 資料延伸用.數值 AS 手操獎金, 資料延伸用.數值 AS 美療獎金, 
                        資料延伸用.數值 AS 海菲秀獎金, 
                        資料延伸用.數值 AS 總獎金
                FROM        診所員工 LEFT OUTER JOIN
                            資料延伸用 ON 診所員工.流水號 = 資料延伸用.字串 RIGHT OUTER JOIN
                                (SELECT     流水號, 銷售日期, 客戶編號, 客戶名稱, 生日, 品項, 品名, 單價, 數量, 折比, 折讓, 業績, 備註, 
                                                              批價備註, 醫師, 排程人員, 操作人員, 產品銷售, 收款人員, 其他備註
                                  FROM      客戶交易明細表
                                  WHERE    (銷售日期 LIKE N'" & SQL文字(日期) & "%')) AS QQQ ON 診所員工.診所員工 = LEFT(QQQ.產品銷售, 3) OR
                            診所員工.診所員工 = LEFT(QQQ.操作人員, 3) OR 診所員工.診所員工 = LEFT(QQQ.排程人員, 3)
                GROUP BY    診所員工.診所員工, 診所員工.時薪, 資料延伸用.數值
                ORDER BY    診所員工.時薪 DESC, 人員"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_獎金計算_清單新_和(日期 As String)
        ConnOpen_ERP()
        ' Same statement as SQL_獎金計算_清單新 with TOP (1). Only the first row of that ordering comes
        ' back: the highest 時薪, then the first name.
        SQL1 = "SELECT  TOP (1) 診所員工.診所員工 AS 人員, 資料延伸用.數值 AS 產品業績, 資料延伸用.數值 AS 藥品業績, 資料延伸用.數值 AS 雷射銷售, 資料延伸用.數值 AS 雷射排程, 
                        資料延伸用.數值 AS 雷射操作, 資料延伸用.數值 AS 植髮排程, 資料延伸用.數值 AS 手術排程, 資料延伸用.數值 AS 手術操作, 資料延伸用.數值 AS 美療業績, 
                        資料延伸用.數值 AS 海菲秀業績, 
                        資料延伸用.數值 AS 產品獎金, 資料延伸用.數值 AS 藥品獎金, 資料延伸用.數值 AS 雷銷獎金, 資料延伸用.數值 AS 雷排獎金, 
                        資料延伸用.數值 AS 雷操獎金, 資料延伸用.數值 AS 植排獎金, 資料延伸用.數值 AS 手排獎金, 資料延伸用.數值 AS 手操獎金, 資料延伸用.數值 AS 美療獎金, 
                        資料延伸用.數值 AS 海菲秀獎金, 
                        資料延伸用.數值 AS 總獎金
                FROM        診所員工 LEFT OUTER JOIN
                            資料延伸用 ON 診所員工.流水號 = 資料延伸用.字串 RIGHT OUTER JOIN
                                (SELECT     流水號, 銷售日期, 客戶編號, 客戶名稱, 生日, 品項, 品名, 單價, 數量, 折比, 折讓, 業績, 備註, 
                                                              批價備註, 醫師, 排程人員, 操作人員, 產品銷售, 收款人員, 其他備註
                                  FROM      客戶交易明細表
                                  WHERE    (銷售日期 LIKE N'" & SQL文字(日期) & "%')) AS QQQ ON 診所員工.診所員工 = LEFT(QQQ.產品銷售, 3) OR
                            診所員工.診所員工 = LEFT(QQQ.操作人員, 3) OR 診所員工.診所員工 = LEFT(QQQ.排程人員, 3)
                GROUP BY    診所員工.診所員工, 診所員工.時薪, 資料延伸用.數值
                ORDER BY    診所員工.時薪 DESC, 人員"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_獎金計算_人員()
        ConnOpen()
        ' The only procedure that opens the connection through ConnOpen, and it reads ras_Users.
        ' Accounts with IsLockedOut not equal to 0 are left out.
        SQL1 = "SELECT  UserName AS 員工, DIN  FROM  ras_Users  WHERE  (IsLockedOut = 0)"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_業績彙總判斷()
        ConnOpen_ERP()
        ' Reads the summary row whose 日期 equals the selected month text; there is no wildcard, so
        ' this is an exact match.
        SQL1 = "SELECT 日期, 實收業績, 償還業績, 總業績 FROM 業績彙總 WHERE 日期 LIKE N'" & SQL文字(業績獎金計算表_新.月份_cb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_業績彙總_新增()
        ConnOpen_ERP()
        ' PA13, PA12, PA11 and PA10 fill 日期, 實收業績, 償還業績 and 總業績 in that order. Each value is
        ' quoted as text.
        SQL1 = "INSERT INTO 業績彙總 (日期, 實收業績, 償還業績, 總業績) VALUES (N'" & SQL文字(PA13) & "', N'" & SQL文字(PA12) & "', N'" & SQL文字(PA11) & "', N'" & SQL文字(PA10) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_業績彙總_修改()
        ConnOpen_ERP()
        ' Uses the same PA10 to PA13 mapping as SQL_業績彙總_新增. Here PA13 picks which row to update
        ' instead of being written.
        SQL1 = "UPDATE  業績彙總   SET   實收業績 = N'" & SQL文字(PA12) & "', 償還業績 = N'" & SQL文字(PA11) & "', 總業績 = N'" & SQL文字(PA10) & "' WHERE 日期 LIKE N'" & SQL文字(PA13) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_來客資料1()
        ConnOpen_ERP()
        ' Lists distinct visits, one row per date, customer code and customer name, with names
        ' that match staff removed.
        SQL1 = "SELECT     客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱
                FROM       客戶交易明細表 LEFT OUTER JOIN
                           診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE     (診所員工.診所員工 IS NULL)
                GROUP BY   客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱
                ORDER BY   客戶交易明細表.銷售日期"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_來客資料2()
        ConnOpen_ERP()
        ' Same visit list limited to one month: the first five characters of 銷售日期 must equal the
        ' combo text. 客戶名稱 is repeated as 新舊客.
        SQL1 = "SELECT     客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱, 客戶交易明細表.客戶名稱 AS 新舊客
                FROM       客戶交易明細表 LEFT OUTER JOIN
                           診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE     (診所員工.診所員工 IS NULL) AND (LEFT(客戶交易明細表.銷售日期, 5) LIKE N'" & SQL文字(來客資料分析表.月份_cb.Text) & "')
                GROUP BY   客戶交易明細表.銷售日期, 客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱
                ORDER BY   客戶交易明細表.銷售日期"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_來客資料3()
        ConnOpen_ERP()
        ' The inner query groups non-staff transactions by month prefix and by any 資料延伸用.數值 equal
        ' to the row's 數量. A month can therefore yield several rows, or one row whose values are
        ' NULL when nothing matches. The INNER JOIN keeps only months that have a 業績彙總 row, and
        ' 空白圖片用 is attached by month for the image columns.
        SQL1 = "SELECT     TTT.月份, TTT.新客, TTT.新客比, 空白圖片用.圖片 AS 新客比例, TTT.舊客, TTT.舊客比, 空白圖片用.圖片 AS 舊客比例, 
                           TTT.總來客數, TTT.總來客比, 空白圖片用.圖片 AS 來客情況, 業績彙總.實收業績, 空白圖片用.圖片 AS 業績比, 業績彙總.實收業績 AS [實收/客], 業績彙總.償還業績, 
                           業績彙總.償還業績 AS [償還/客], 業績彙總.總業績, 業績彙總.總業績 AS [業績/客], 業績彙總.實收業績 AS 業績比例
                FROM       業績彙總 INNER JOIN
                                (SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 月份, 資料延伸用.數值 AS 新客, 資料延伸用.數值 AS 新客比, 
                                            資料延伸用.數值 AS 舊客, 資料延伸用.數值 AS 舊客比, 資料延伸用.數值 AS 總來客數, 
                                            資料延伸用.數值 AS 總來客比
                                  FROM      客戶交易明細表 LEFT OUTER JOIN
                                            資料延伸用 ON 客戶交易明細表.數量 = 資料延伸用.數值 LEFT OUTER JOIN
                                            診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                                  WHERE    (診所員工.診所員工 IS NULL)
                                  GROUP BY  LEFT(客戶交易明細表.銷售日期, 5), 資料延伸用.數值) AS TTT ON 
                           業績彙總.日期 = TTT.月份 LEFT OUTER JOIN
                           空白圖片用 ON TTT.月份 = 空白圖片用.連接
                ORDER BY   TTT.月份 DESC"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_來客資料5()
        ConnOpen_ERP()
        ' Same column layout as SQL_來客資料3, but read from 來客分析歷史資料. The LEFT JOINs keep every
        ' stored month even when 業績彙總 or 空白圖片用 has no match.
        SQL1 = "SELECT      來客分析歷史資料.月份, 來客分析歷史資料.新客, 來客分析歷史資料.新客比, 空白圖片用.圖片 AS 新客比例, 
                            來客分析歷史資料.舊客, 來客分析歷史資料.舊客比, 空白圖片用.圖片 AS 舊客比例, 來客分析歷史資料.總來客數, 
                            來客分析歷史資料.總來客比, 空白圖片用.圖片 AS 來客情況, 業績彙總.實收業績, 空白圖片用.圖片 AS 業績比, 
                            業績彙總.實收業績 AS [實收/客], 業績彙總.償還業績, 業績彙總.償還業績 AS [償還/客], 業績彙總.總業績, 
                            業績彙總.總業績 AS [業績/客], 業績彙總.實收業績 AS 業績比例
                FROM        來客分析歷史資料 LEFT OUTER JOIN
                            業績彙總 ON 來客分析歷史資料.月份 = 業績彙總.日期 LEFT OUTER JOIN
                            空白圖片用 ON 來客分析歷史資料.月份 = 空白圖片用.連接
                ORDER BY    來客分析歷史資料.月份 DESC"
        CmdSet_For_DGV()
    End Sub


    Friend Sub SQL_來客資料4()
        ConnOpen_ERP()
        ' Lists each distinct customer code and name pair that is not a staff name, sorted by
        ' code.
        SQL1 = "SELECT     客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱
                FROM       客戶交易明細表 LEFT OUTER JOIN
                           診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE     (診所員工.診所員工 IS NULL)
                GROUP BY   客戶交易明細表.客戶編號, 客戶交易明細表.客戶名稱
                ORDER BY   客戶交易明細表.客戶編號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_來客資料_刪除()
        ConnOpen_ERP()
        ' Has no WHERE clause, so every row of 來客分析歷史資料 is removed.
        SQL1 = "DELETE  來客分析歷史資料"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_來客資料_新增()
        ConnOpen_ERP()
        ' PA through PA6 fill 月份, 新客, 新客比, 舊客, 舊客比, 總來客數 and 總來客比 in that order, all quoted as
        ' text.
        SQL1 = "INSERT INTO 來客分析歷史資料 (月份, 新客, 新客比, 舊客, 舊客比, 總來客數, 總來客比) 
                                      VALUES (N'" & SQL文字(PA) & "', N'" & SQL文字(PA1) & "', N'" & SQL文字(PA2) & "', N'" & SQL文字(PA3) & "', N'" & SQL文字(PA4) & "', N'" & SQL文字(PA5) & "', N'" & SQL文字(PA6) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_客戶交易明細表_無類別資料()
        ConnOpen_ERP()
        ' Lists product names whose join to 產品類別表 finds no row, or finds one with a NULL 類別. The
        ' join to 診所員工 adds no filter because nothing tests it.
        SQL1 = "SELECT     客戶交易明細表.品名, 產品類別表.類別
                FROM       客戶交易明細表 LEFT OUTER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名 LEFT OUTER JOIN
                           診所員工 ON 客戶交易明細表.客戶名稱 = 診所員工.診所員工
                WHERE     (產品類別表.類別 IS NULL)
                GROUP BY   客戶交易明細表.品名, 產品類別表.類別
                ORDER BY   產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_客戶交易明細表_無類別資料新()
        ConnOpen_ERP()
        ' SQL2 is appended right after the IS NULL test, so it must be empty or begin with a
        ' connective such as AND.
        SQL1 = "SELECT    客戶交易明細表.品名, 產品類別表.新類別, 產品類別表.類別
                FROM      客戶交易明細表 LEFT OUTER JOIN
                          產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE    (產品類別表.新類別 IS NULL) " & SQL2 & "
                GROUP BY  客戶交易明細表.品名, 產品類別表.新類別, 產品類別表.類別
                ORDER BY  產品類別表.新類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_客戶交易明細表_集合資料()
        ConnOpen_ERP()
        ' The name filter is sent as the parameter @品名 and wrapped in % on both sides, so it is a
        ' contains match. Because the WHERE clause tests the transaction side, category rows with
        ' no transactions are dropped despite the FULL OUTER JOIN. An empty text box matches every
        ' non-NULL 品名.
        SQL1 = "SELECT     客戶交易明細表.品名, 產品類別表.類別, 產品類別表.新類別
                FROM       客戶交易明細表 FULL OUTER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.品名 LIKE N'%' + @品名 + N'%')
                GROUP BY   客戶交易明細表.品名, 產品類別表.類別, 產品類別表.新類別
                ORDER BY   客戶交易明細表.品名"
        ' CmdSet_For_DGV receives the parameter name followed by its value.
        CmdSet_For_DGV("@品名", 業務系統資庫管理.品名2_tb.Text)
    End Sub

    Friend Sub SQL_產品類別表()
        ConnOpen_ERP()
        ' Contains match on 品名 using PA14.
        SQL1 = "SELECT 流水號, 品名, 類別, 新類別 FROM 產品類別表 WHERE 品名 LIKE N'%" & SQL文字(PA14) & "%'"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品類別表_修改1(新類別 As String, 品名 As String)
        ConnOpen_ERP()
        ' Sets 新類別 on every category row whose 品名 equals the given name, since there is no
        ' wildcard.
        SQL1 = "UPDATE 產品類別表 SET 新類別 = N'" & SQL文字(新類別) & "' WHERE 品名 LIKE N'" & SQL文字(品名) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表_新增(新類別 As String)
        ConnOpen_ERP()
        ' PA, PA1 and PA2 supply 流水號, 品名 and 類別, and the parameter supplies 新類別.
        SQL1 = "INSERT INTO 產品類別表 (流水號, 品名, 類別, 新類別) VALUES (N'" & SQL文字(PA) & "', N'" & SQL文字(PA1) & "', N'" & SQL文字(PA2) & "', N'" & SQL文字(新類別) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表_查詢(品名 As String)
        ConnOpen_ERP()
        ' This overload takes a name; the parameterless SQL_產品類別表_查詢 below lists categories
        ' instead. Returns the 流水號 of rows with that exact 品名, highest first.
        SQL1 = "SELECT 流水號 FROM 產品類別表 WHERE 品名 LIKE N'" & SQL文字(品名) & "' ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表_最後一筆資料()
        ConnOpen_ERP()
        ' Reads the single highest 流水號 in 產品類別表.
        SQL1 = "SELECT TOP(1) 流水號 FROM 產品類別表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表_修改()
        ConnOpen_ERP()
        ' Writes the 類別 combo's text into the row whose 流水號 equals 流水號1_tb.
        SQL1 = "UPDATE  產品類別表   SET   類別 = N'" & SQL文字(業務系統資庫管理.類別_cb.Text) & "' WHERE 流水號 LIKE N'" & SQL文字(業務系統資庫管理.流水號1_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表_查詢()
        ConnOpen_ERP()
        ' GROUP BY with no aggregate returns each distinct 類別 once, including one NULL group if
        ' any exist.
        SQL1 = "SELECT  類別  FROM  產品類別表  GROUP BY  類別"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表新_查詢()
        ConnOpen_ERP()
        ' Same distinct listing for 新類別.
        SQL1 = "SELECT  新類別  FROM  產品類別表  GROUP BY  新類別"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_產品類別表_刪除()
        ConnOpen_ERP()
        ' Deletes the category row whose 流水號 equals 流水號1_tb.
        SQL1 = "DELETE  產品類別表  WHERE 流水號 LIKE N'" & SQL文字(業務系統資庫管理.流水號1_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_人員資料1()
        ConnOpen_ERP()
        ' Lists staff with their 流水號 and 時薪, sorted by name.
        SQL1 = "SELECT 流水號, 診所員工, 時薪 FROM 診所員工 ORDER BY 診所員工"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_商品類別資料1()
        ConnOpen_ERP()
        ' Totals 人數 and 總銷售 per category, and 平均 is their ratio. For example, 900 over 3 gives
        ' 300. If a category's 人數 sums to zero, SQL Server raises a divide-by-zero error.
        SQL1 = "SELECT  商品類別, SUM(人數) AS 人數, SUM(總銷售) AS 總銷售, SUM(總銷售) / SUM(人數) AS 平均  FROM  產品銷售分析紀錄  GROUP BY  商品類別  ORDER BY   商品類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_客戶資料1()
        ConnOpen_ERP()
        ' Finds each customer name's earliest 銷售日期 and keeps its first five characters. MIN
        ' compares as the column's type, which for text means character order. The fixed names and
        ' substrings listed are excluded from the results.
        SQL1 = "SELECT    客戶名稱, LEFT(MIN(銷售日期),5) AS 第一次銷售日期
                FROM      客戶交易明細表
                WHERE    (客戶名稱 NOT LIKE N'') AND (客戶名稱 NOT LIKE N'0000') AND (客戶名稱 NOT LIKE N'118103') AND 
                         (客戶名稱 NOT LIKE N'137423') AND (客戶名稱 NOT LIKE N'%付款%') AND (客戶名稱 NOT LIKE N'%已匯%') AND 
                         (客戶名稱 NOT LIKE N'%匯款%') AND (客戶名稱 NOT LIKE N'%沖帳%') AND (客戶名稱 NOT LIKE N'%原名%')
                GROUP BY  客戶名稱
                ORDER BY  客戶名稱, 第一次銷售日期"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_銷售資料1()
        ConnOpen_ERP()
        ' Sums 單價 for each five-character prefix of 銷售日期. 數量 and 折讓 are not applied in this sum.
        SQL1 = "SELECT  LEFT(銷售日期, 5) AS 日期, SUM(單價) AS 總銷售  FROM  客戶交易明細表  GROUP BY  LEFT(銷售日期, 5)  ORDER BY  日期"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_客戶資料2(銷售日期 As String)
        ConnOpen_ERP()
        ' Distinct customer names for one date prefix, using the same exclusion list as SQL_客戶資料1.
        SQL1 = "SELECT    客戶名稱
                FROM      客戶交易明細表
                WHERE    (客戶名稱 NOT LIKE N'') AND (客戶名稱 NOT LIKE N'0000') AND (客戶名稱 NOT LIKE N'118103') AND 
                         (客戶名稱 NOT LIKE N'137423') AND (客戶名稱 NOT LIKE N'%付款%') AND (客戶名稱 NOT LIKE N'%已匯%') AND 
                         (客戶名稱 NOT LIKE N'%匯款%') AND (客戶名稱 NOT LIKE N'%沖帳%') AND (客戶名稱 NOT LIKE N'%原名%') AND 
                         (銷售日期 LIKE N'" & SQL文字(銷售日期) & "%')
                GROUP BY  客戶名稱"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_商品類別資料2(商品類別 As String)
        ConnOpen_ERP()
        ' Per-日期 totals for one 商品類別, matched exactly. Like SQL_商品類別資料1, a zero 人數 sum makes the
        ' division fail.
        SQL1 = "SELECT  日期, SUM(人數) AS 人數, SUM(總銷售) AS 總銷售, SUM(總銷售) / SUM(人數) AS 平均  
                FROM  產品銷售分析紀錄 WHERE 商品類別 LIKE N'" & SQL文字(商品類別) & "'  GROUP BY  日期  ORDER BY   日期"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_商品類別資料_修改(新商品類別 As String, 舊商品類別 As String)
        ConnOpen_ERP()
        ' Renames a category in every 產品銷售分析紀錄 row that carries the old name.
        SQL1 = "UPDATE 產品銷售分析紀錄 SET 商品類別 = N'" & SQL文字(新商品類別) & "' WHERE 商品類別 LIKE N'" & SQL文字(舊商品類別) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_人員資料2()
        ConnOpen_ERP()
        ' Collects candidate names from six sources and keeps those that match no staff row. The
        ' sources are the first three characters and characters 4 to 8 of 排程人員, 產品銷售 and 操作人員.
        ' Values that are blank, exactly a dot, or start with W, X or Y are filtered out, and so
        ' are rows containing a comma. Each join compares against 診所員工.診所員工, which is NULL for
        ' unmatched names, so unmatched names from different sources land on separate rows. The
        ' second ON after GGG belongs to the FFFF join that encloses the HHH–GGG group.
        SQL1 = "SELECT    診所員工.診所員工, QQQ.人員1, WWW.人員2, EEE.人員3, FFFF.人員4, GGG.人員5, HHH.人員6
                FROM     (SELECT          LEFT(排程人員, 3) AS 人員4
                          FROM      客戶交易明細表 AS 客戶交易明細表_4
                          WHERE    (LEFT(排程人員, 3) NOT LIKE N'') AND (LEFT(排程人員, 3) NOT LIKE N'W%') AND (LEFT(排程人員, 3) 
                                    NOT LIKE N'.') AND (LEFT(排程人員, 3) NOT LIKE N'X%') AND (LEFT(排程人員, 3) NOT LIKE N'Y%') AND (排程人員 NOT LIKE N'%,%')
                          GROUP BY  LEFT(排程人員, 3)) AS FFFF FULL OUTER JOIN
                         (SELECT    LEFT(產品銷售, 3) AS 人員6
                          FROM      客戶交易明細表
                          WHERE    (LEFT(產品銷售, 3) NOT LIKE N'') AND (LEFT(產品銷售, 3) NOT LIKE N'W%') AND (LEFT(產品銷售, 3) 
                                    NOT LIKE N'.') AND (LEFT(產品銷售, 3) NOT LIKE N'X%') AND (LEFT(產品銷售, 3) NOT LIKE N'Y%') AND (產品銷售 NOT LIKE N'%,%')
                          GROUP BY  LEFT(產品銷售, 3)) AS HHH FULL OUTER JOIN 診所員工 ON HHH.人員6 = 診所員工.診所員工 FULL OUTER JOIN
                         (SELECT    LEFT(操作人員, 3) AS 人員5
                          FROM      客戶交易明細表 AS 客戶交易明細表_5
                          WHERE    (LEFT(操作人員, 3) NOT LIKE N'') AND (LEFT(操作人員, 3) NOT LIKE N'W%') AND (LEFT(操作人員, 3) 
                                    NOT LIKE N'.') AND (LEFT(操作人員, 3) NOT LIKE N'X%') AND (LEFT(操作人員, 3) NOT LIKE N'Y%') AND (操作人員 NOT LIKE N'%,%')
                          GROUP BY  LEFT(操作人員, 3)) AS GGG ON 診所員工.診所員工 = GGG.人員5 ON FFFF.人員4 = 診所員工.診所員工 FULL OUTER JOIN
                         (SELECT    SUBSTRING(產品銷售, 4, 5) AS 人員3
                          FROM      客戶交易明細表 AS 客戶交易明細表_3
                          WHERE    (SUBSTRING(產品銷售, 4, 5) NOT LIKE N'') AND (SUBSTRING(產品銷售, 4, 5) NOT LIKE N'   ') AND 
                                   (SUBSTRING(產品銷售, 4, 5) NOT LIKE N' ') AND (產品銷售 NOT LIKE N'%,%')
                          GROUP BY  SUBSTRING(產品銷售, 4, 5)) AS EEE ON 診所員工.診所員工 = EEE.人員3 FULL OUTER JOIN
                                   (SELECT          SUBSTRING(操作人員, 4, 5) AS 人員2
                          FROM      客戶交易明細表 AS 客戶交易明細表_2
                          WHERE    (SUBSTRING(操作人員, 4, 5) NOT LIKE N'') AND (操作人員 NOT LIKE N'%,%')
                          GROUP BY  SUBSTRING(操作人員, 4, 5)) AS WWW ON 診所員工.診所員工 = WWW.人員2 FULL OUTER JOIN
                         (SELECT    SUBSTRING(排程人員, 4, 5) AS 人員1
                          FROM      客戶交易明細表 AS 客戶交易明細表_1
                          WHERE    (SUBSTRING(排程人員, 4, 5) NOT LIKE N'') AND (SUBSTRING(排程人員, 4, 5) NOT LIKE N'   ') AND (排程人員 NOT LIKE N'%,%')
                          GROUP BY  SUBSTRING(排程人員, 4, 5)) AS QQQ ON 診所員工.診所員工 = QQQ.人員1
                WHERE    (診所員工.診所員工 IS NULL) 
                ORDER BY  診所員工.診所員工"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_診所員工_最後一筆資料()
        ConnOpen_ERP()
        ' Reads the single highest 流水號 in 診所員工.
        SQL1 = "SELECT TOP(1) 流水號 FROM 診所員工 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_診所員工_新增()
        ConnOpen_ERP()
        ' PA, PA1 and PA2 fill 流水號, 診所員工 and 時薪, all quoted as text.
        SQL1 = "INSERT INTO 診所員工 (流水號, 診所員工, 時薪) VALUES (N'" & SQL文字(PA) & "', N'" & SQL文字(PA1) & "', N'" & SQL文字(PA2) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_診所員工_刪除()
        ConnOpen_ERP()
        ' Deletes the staff row whose 流水號 equals 流水號2_tb.
        SQL1 = "DELETE  診所員工  WHERE 流水號 LIKE N'" & SQL文字(業務系統資庫管理.流水號2_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_客戶交易明細表_品名修改()
        ConnOpen_ERP()
        ' Renames only the rows whose 品名 is exactly the text of 品名2_tb.
        SQL1 = "UPDATE  客戶交易明細表   SET   品名 = @新品名 WHERE 品名 = @品名"
        ' Parameter names and values are passed to CmdSet_For_dr in pairs: the new name first,
        ' then the name to match.
        CmdSet_For_dr("@新品名", 業務系統資庫管理.品名3_tb.Text, "@品名", 業務系統資庫管理.品名2_tb.Text)
    End Sub
#End Region

#Region "系統設定"
    Friend Sub SQL_醫生清單()
        ConnOpen_ERP()
        ' Lists every doctor name, unsorted.
        SQL1 = "SELECT  醫師 FROM  醫師名單"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_查詢醫生()
        ConnOpen_ERP()
        ' Looks up doctor names equal to the text box value, as a LIKE test without wildcards.
        SQL1 = "SELECT 醫師 FROM 醫師名單 WHERE 醫師 LIKE N'" & SQL文字(系統設定.醫師_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_醫生新增()
        ConnOpen_ERP()
        ' Inserts the text box value as a new doctor name without checking first whether it
        ' already exists.
        SQL1 = "INSERT INTO 醫師名單 (醫師) VALUES (N'" & SQL文字(系統設定.醫師_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_醫生修改()
        ConnOpen_ERP()
        ' Renames the doctor matched by the text box value to the value held in PA.
        SQL1 = "UPDATE  醫師名單   SET   醫師 = N'" & SQL文字(PA) & "' WHERE 醫師 LIKE N'" & SQL文字(系統設定.醫師_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_醫生刪除()
        ConnOpen_ERP()
        ' Deletes the doctor rows matching the text box value.
        SQL1 = "DELETE  醫師名單  WHERE 醫師 LIKE N'" & SQL文字(系統設定.醫師_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

#End Region

#Region "業績控制"

    Friend Sub SQL_查詢銷售()
        ConnOpen_ERP()
        ' Finds control rows for the entered 病歷號 on the current day. Format treats / as the
        ' culture's date separator, so the stored text and this lookup match only while that
        ' separator stays the same.
        SQL1 = "SELECT 流水號 FROM 業務銷售控制表 WHERE 病歷號 LIKE N'" & SQL文字(適應症選擇.病歷號_tb.Text) & "' AND 日期 LIKE N'" & Format(Today, "yyyy/MM/dd") & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售流水號()
        ConnOpen_ERP()
        ' Reads the single highest 流水號 in 業務銷售控制表.
        SQL1 = "SELECT TOP(1) 流水號 FROM 業務銷售控制表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售控制新增()
        ConnOpen_ERP()
        ' Stores PA as 流水號 along with today's date, in the same format SQL_查詢銷售 looks up, plus the
        ' doctor and chart number from 適應症選擇.
        SQL1 = "INSERT INTO 業務銷售控制表 (流水號, 日期, 醫師, 病歷號) 
                VALUES (N'" & SQL文字(PA) & "', N'" & Format(Today, "yyyy/MM/dd") & "', N'" & SQL文字(適應症選擇.醫生_tb.Text) & "', N'" & SQL文字(適應症選擇.病歷號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售明細刪除()
        ConnOpen_ERP()
        ' Removes all detail rows whose 流水號 equals PA.
        SQL1 = "DELETE  業務銷售明細表  WHERE 流水號 LIKE N'" & SQL文字(PA) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售保養品明細刪除()
        ConnOpen_ERP()
        ' Removes all product rows whose 流水號 equals PA.
        SQL1 = "DELETE  業務銷售產品表  WHERE 流水號 LIKE N'" & SQL文字(PA) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售明細新增()
        ConnOpen_ERP()
        ' PA through PA3 fill 流水號, 適應症號, 症狀 and 備註.
        SQL1 = "INSERT INTO 業務銷售明細表 (流水號, 適應症號, 症狀, 備註) VALUES (N'" & SQL文字(PA) & "', N'" & SQL文字(PA1) & "', N'" & SQL文字(PA2) & "', N'" & SQL文字(PA3) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售保養品明細新增()
        ConnOpen_ERP()
        ' PA through PA3 fill 流水號, 產品, 品牌 and 備註.
        SQL1 = "INSERT INTO 業務銷售產品表 (流水號, 產品, 品牌, 備註) VALUES (N'" & SQL文字(PA) & "', N'" & SQL文字(PA1) & "', N'" & SQL文字(PA2) & "', N'" & SQL文字(PA3) & "')"
        CmdSet_For_dr()
    End Sub

#End Region

#Region "資料統計"
    Friend Sub SQL_產品資料1()
        ConnOpen_ERP()
        ' Totals quantity and 業績 per category for rows whose 備註 is 預購療程 or exactly a dot.
        ' Categories named 不計算 are skipped, and groups whose total is zero or less are dropped.
        ' The INNER JOIN discards products that have no category row.
        SQL1 = "SELECT     產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算')
                GROUP BY   產品類別表.類別
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料2()
        ConnOpen_ERP()
        ' Same totals as SQL_產品資料1, split further by the five-character date prefix, newest first.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料3()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 一般產品.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'一般產品')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料4()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 人工皮.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'人工皮')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料5()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 治療.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'治療')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料6()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 雷射.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'雷射')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料7()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 手術.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'手術')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料8()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 美療.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'美療')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料9()
        ConnOpen_ERP()
        ' SQL_產品資料2 restricted to the category 植髮.
        SQL1 = "SELECT     LEFT(客戶交易明細表.銷售日期, 5) AS 日期, 產品類別表.類別, SUM(客戶交易明細表.數量) AS 數量, 
                           SUM(客戶交易明細表.業績) AS 金額
                FROM       客戶交易明細表 INNER JOIN
                           產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名
                WHERE     (客戶交易明細表.備註 LIKE N'預購療程' OR
                           客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND (產品類別表.類別 LIKE N'植髮')
                GROUP BY   產品類別表.類別, LEFT(客戶交易明細表.銷售日期, 5)
                HAVING    (SUM(客戶交易明細表.業績) > 0)
                ORDER BY   日期 DESC, 產品類別表.類別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_產品資料10()
        ConnOpen_ERP()
        ' Breaks one category and one month prefix from 產品銷售分析表 down to product level. 品名 is
        ' repeated as 項次, and 比例 comes from 資料延伸用 matched on 品名. The RIGHT JOIN keeps every
        ' product even when 空白圖片用 has no row for it, and results are sorted by 金額, largest first.
        SQL1 = "SELECT     QQQ.品名 AS 項次, QQQ.品名, QQQ.數量, QQQ.金額, QQQ.比例, 空白圖片用.圖片 AS 百分比
                FROM       空白圖片用 RIGHT OUTER JOIN
                          (SELECT      客戶交易明細表.品名, SUM(客戶交易明細表.數量) AS 數量, SUM(客戶交易明細表.業績) AS 金額, 
                                       資料延伸用.數值 AS 比例
                           FROM        客戶交易明細表 INNER JOIN
                                       產品類別表 ON 客戶交易明細表.品名 = 產品類別表.品名 LEFT OUTER JOIN
                                       資料延伸用 ON 客戶交易明細表.品名 = 資料延伸用.字串
                           WHERE      (客戶交易明細表.備註 LIKE N'預購療程' OR
                                       客戶交易明細表.備註 LIKE N'.') AND (產品類別表.類別 NOT LIKE N'不計算') AND 
                                      (產品類別表.類別 LIKE N'" & SQL文字(產品銷售分析表.類別_tb.Text) & "') AND (LEFT(客戶交易明細表.銷售日期, 5) LIKE N'" & SQL文字(產品銷售分析表.日期_tb.Text) & "')
                           GROUP BY    產品類別表.類別, 客戶交易明細表.品名, 資料延伸用.數值
                           HAVING     (SUM(客戶交易明細表.業績) > 0)) AS QQQ ON 空白圖片用.連接 = QQQ.品名
                ORDER BY   金額 DESC"
        CmdSet_For_DGV()
    End Sub

#End Region


End Module
