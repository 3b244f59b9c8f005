' Finds the users who hold a given notification right, builds a message from that right's
' template, and then either posts it to a LINE webhook or queues it as rows in LINE_通知設定表. The
' same module also has queries that list, add and delete users, rights and chat records. LIN訊息通知X
' and LIN訊息通知_溫控 store their arguments in module fields, and the search, content and insert
' queries read those fields instead of taking parameters. Each query routine reopens the shared
' conn, sets the shared SQL1 and passes it to CmdSet_For_DGV or CmdSet_For_dr, and the
' notification routines then read the rows through da. Because all of this state is shared, calls
' must run one at a time, and PA201 to PA205 must be set before SQL_LINE_新增發送通知 runs.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Module SQL_LINE_溫控
    Public LINE_公司名稱 As String = "TORRIDOR"
    ''' <summary>
    ''' Sent as robotID on every webhook post made by LINE_新通知模塊.
    ''' </summary>
    Public LINE_機器人代號 As String = "RB-0002"
    Public 發送對象, LINE_權限代號 As String
    ''' <summary>
    ''' Equals the number of codes in LINE_系統權限, because CC200 through CC260 inclusive is 61
    ''' columns.
    ''' </summary>
    Public LINE_權限數量 As Integer = 61
    Public PA201, PA202, PA203, PA204, PA205 As String
    Public 通知變數X, 通知變數Y As String
    Public ConStringLINE As String
    ''' <summary>
    ''' Index n holds the flag for column CC(200+n), so linecc(5) fills CC205. SQL_LINE_新增發送通知's
    ''' sibling insert reads indexes 0 to 60 only, and the caller must fill them before
    ''' SQL_LINE_新增使用者資料 runs.
    ''' </summary>
    Public linecc(61) As Boolean
    ''' <summary>
    ''' Holds the recipients found by the last notification run and is replaced with a new table on
    ''' each run.
    ''' </summary>
    Public LINE_需通知清單_dgv As DataTable = New DataTable
    Public LINE_通知內容清單_dgv As DataTable = New DataTable

    ''' <summary>
    ''' The line breaks and indentation inside this multi-line literal become part of the string,
    ''' and SQL treats them as whitespace between column names.
    ''' </summary>
    Public LINE_系統權限 As String = "CC200,CC201,CC202,CC203,CC204,CC205,CC206,CC207,CC208,CC209,CC210,CC211,CC212,CC213,CC214,CC215,CC216,CC217,
                                            CC218,CC219,CC220,CC221,CC222,CC223,CC224,CC225,CC226,CC227,CC228,CC229,CC230,CC231,CC232,CC233,CC234,CC235,CC236,CC237,
                                            CC238,CC239,CC240,CC241,CC242,CC243,CC244,CC245,CC246,CC247,CC248,CC249,CC250,CC251,CC252,CC253,CC254,CC255,CC256,CC257,
                                            CC258,CC259,CC260"
    ''' <summary>
    ''' Aliases 帳號 as 公司名稱, while the _IN list below keeps the plain column name.
    ''' </summary>
    Public LINE_登入權限 As String = "姓名, 帳號 AS 公司名稱,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message," & LINE_系統權限
    Public LINE_登入權限_IN As String = "姓名, 帳號 ,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message," & LINE_系統權限
    ''' <summary>
    ''' Only the leading columns are qualified with the two table names, and the CC columns appended
    ''' from LINE_系統權限 stay unqualified.
    ''' </summary>
    Public LINE_登入權限2 As String = "使用者權限管理表_1.姓名, 使用者權限管理表_1.帳號, 使用者權限管理表.token, 使用者權限管理表.通知語言, 使用者權限管理表.電話號碼1, 
                                       使用者權限管理表.電話號碼2, 使用者權限管理表.電話號碼3, 使用者權限管理表.Line, 使用者權限管理表.WhatsApp, 使用者權限管理表.Message," & LINE_系統權限
    ''' <summary>
    ''' Doubles each single quote so the value stays inside an N'...' literal, for example O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SQL_字串轉義(ByVal 值 As String) As String
        Return Replace(值, "'", "''")
    End Function
    Friend Sub SQL_連線字串_測試_LINE_SQL()
        '伺服器在香港
        ConStringLINE = "Data Source=sql-server.example,12711;Initial Catalog=TORRIDOR-SCADA;Persist Security Info=True;User ID=<USER_ID>;Password=<PASSWORD>;Max pool size = 200; Connection Timeout=0"
    End Sub
    Friend Sub ConnOpen_LINE_SQL()
        SQL_連線字串_測試_LINE_SQL()
        ' Closing first makes the state check pass, and ADO.NET only accepts a new
        ' ConnectionString while the connection is closed.
        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConStringLINE
            conn.Open()
        End If

    End Sub

    ''' <summary>
    ''' Stores the arguments in module fields and then runs the routine that queues one row per
    ''' channel in LINE_通知設定表.
    ''' </summary>
    Sub LIN訊息通知X(ByVal 代號 As String, ByVal 對象 As String, Optional 變數X As String = "", Optional 變數Y As String = "")
        LINE_權限代號 = 代號
        發送對象 = 對象
        通知變數X = 變數X
        通知變數Y = 變數Y
        LINE_通知模塊()
    End Sub
    ''' <summary>
    ''' Same hand-off as LIN訊息通知X, but the routine it calls posts straight to the webhook, and only
    ''' for users whose Line flag is set.
    ''' </summary>
    Public Sub LIN訊息通知_溫控(ByVal 代號 As String, ByVal 對象 As String, Optional 變數X As String = "", Optional 變數Y As String = "")
        LINE_權限代號 = 代號
        發送對象 = 對象
        通知變數X = 變數X
        通知變數Y = 變數Y
        LINE_新通知模塊()
    End Sub
    Friend Sub SQL_系統使用者_清單()
        ' Opens through ConnOpen rather than ConnOpen_LINE_SQL, so this list does not use
        ' ConStringLINE.
        ConnOpen()
        SQL1 = "SELECT   姓名 FROM    使用者權限管理表   ORDER BY   姓名"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_LINE_使用者管理表_清單載入()
        ConnOpen_LINE_SQL()
        ' Only the rows whose 帳號 matches LINE_公司名稱 are listed, and this is the same value that
        ' SQL_LINE_新增使用者資料 writes into 帳號.
        SQL1 = "SELECT   姓名, UserID, CC200, CC201, CC202, CC203, CC204, CC205, CC206, CC207, CC208, CC209, CC210, 
                            CC211, CC212, CC213, CC214, CC215, CC216, CC217, CC218, CC219, CC220, CC221, CC222, CC223, CC224, CC225, 
                            CC226, CC227, CC228, CC229, CC230, CC231, CC232, CC233, CC234, CC235, CC236, CC237, CC238, CC239, CC240, 
                            CC241, CC242, CC243, CC244, CC245, CC246, CC247, CC248, CC249, CC250, CC251, CC252, CC253, CC254, CC255, 
                            CC256, CC257, CC258, CC259, CC260, 通知語言, Line, WhatsApp, Message, 電話號碼1, 電話號碼2, 電話號碼3
                        FROM LINE_使用者權限管理表  WHERE 帳號 LIKE N'" & SQL_字串轉義(LINE_公司名稱) & "'  ORDER BY  姓名 "
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE權限一覽_dgv_清單()
        ConnOpen_LINE_SQL()
        ' Keeps only the rights whose names begin with WS or with the second literal prefix.
        SQL1 = "SELECT   權限代號, 權限名稱  FROM LINE_權限一覽表 WHERE (權限名稱 LIKE N'WS%') OR (權限名稱 LIKE N'TORRIDOR%') ORDER BY 權限代號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_未綁定LINEid清單載入()
        ConnOpen_LINE_SQL()
        ' A user qualifies when it has no named row in LINE_使用者權限管理表 and is either in no group or
        ' in a group whose robot differs from RB-0001. The explicit IS NULL test is needed because
        ' NOT LIKE on a NULL RobotID is unknown, and users without a group would be dropped
        ' without it.
        SQL1 = "SELECT DISTINCT LINE_使用者資料表.UserID
                        FROM              LINE_使用者資料表 LEFT OUTER JOIN
                                                    LINE_群組控制表 ON LINE_使用者資料表.GroupID = LINE_群組控制表.GroupID LEFT OUTER JOIN
                                                    LINE_使用者權限管理表 ON LINE_使用者資料表.UserID = LINE_使用者權限管理表.UserID
                        WHERE          (LINE_使用者資料表.UserID IS NOT NULL) AND (LINE_使用者權限管理表.姓名 IS NULL OR
                                                    LINE_使用者權限管理表.姓名 LIKE N'') AND (LINE_群組控制表.RobotID NOT LIKE N'RB-0001' OR
                                                    LINE_群組控制表.RobotID IS NULL)
                        ORDER BY   LINE_使用者資料表.UserID"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_個人對話紀錄(ByVal user_id As String)
        ConnOpen_LINE_SQL()
        ' Newest messages come first, and because the match uses LIKE, a % or _ in user_id matches
        ' more than one user.
        SQL1 = "SELECT createtime AS 日期, text AS 內容   FROM LINE_個人紀錄表  WHERE (UserID LIKE N'" & SQL_字串轉義(user_id) & "' )  ORDER BY createtime DESC"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_群組對話紀錄(ByVal user_id As String)
        ConnOpen_LINE_SQL()
        ' UNION ALL keeps duplicate rows from the two group tables, and the final ORDER BY sorts
        ' the combined rows.
        SQL1 = "SELECT         createtime AS 日期,  text AS 內容
                        FROM              LINE_WS群組紀錄表
                        WHERE          (UserID LIKE N'" & SQL_字串轉義(user_id) & "')
                        UNION ALL
                        SELECT          createtime AS 日期, text AS 內容
                        FROM              LINE_MCD群組紀錄表
                        WHERE           (UserID LIKE N'" & SQL_字串轉義(user_id) & "')
                        ORDER BY          createtime DESC"
        CmdSet_For_DGV()
    End Sub


    Friend Sub SQL_確認是否有重複名稱(ByVal 姓名 As String, ByVal UserID As String)
        ConnOpen_LINE_SQL()
        ' Matches on either the name or the UserID, so a clash on either one returns a row.
        SQL1 = "SELECT 姓名, 帳號, token, CC200, CC201, CC202, CC203, CC204, CC205, CC206, CC207, CC208, CC209, CC210, 
                            CC211, CC212, CC213, CC214, CC215, CC216, CC217, CC218, CC219, CC220, CC221, CC222, CC223, CC224, CC225, 
                            CC226, CC227, CC228, CC229, CC230, CC231, CC232, CC233, CC234, CC235, CC236, CC237, CC238, CC239, CC240, 
                            CC241, CC242, CC243, CC244, CC245, CC246, CC247, CC248, CC249, CC250, CC251, CC252, CC253, CC254, CC255, 
                            CC256, CC257, CC258, CC259, CC260, 通知語言, Line, WhatsApp, Message, 電話號碼1, 電話號碼2, 電話號碼3, 
                            UserID  FROM LINE_使用者權限管理表 
                        WHERE (姓名 LIKE N'" & SQL_字串轉義(姓名) & "' OR UserID LIKE N'" & SQL_字串轉義(UserID) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_LINE_新增使用者資料(ByVal 姓名 As String, ByVal 通知語言 As String, ByVal Line As Boolean, ByVal WhatsApp As Boolean, ByVal Message As Boolean, ByVal 電話號碼1 As String, ByVal 電話號碼2 As String, ByVal 電話號碼3 As String, ByVal UserID As String)
        ConnOpen_LINE_SQL()
        ' 帳號 is this company's LINE_公司名稱, the account SQL_LINE_使用者管理表_清單載入 lists, and token
        ' is empty for every row added here.
        SQL1 = "INSERT INTO LINE_使用者權限管理表 (姓名, 帳號, token, CC200, CC201, CC202, CC203, CC204, CC205, CC206, CC207, CC208, CC209, CC210, 
                            CC211, CC212, CC213, CC214, CC215, CC216, CC217, CC218, CC219, CC220, CC221, CC222, CC223, CC224, CC225, 
                            CC226, CC227, CC228, CC229, CC230, CC231, CC232, CC233, CC234, CC235, CC236, CC237, CC238, CC239, CC240, 
                            CC241, CC242, CC243, CC244, CC245, CC246, CC247, CC248, CC249, CC250, CC251, CC252, CC253, CC254, CC255, 
                            CC256, CC257, CC258, CC259, CC260, 通知語言, Line, WhatsApp, Message, 電話號碼1, 電話號碼2, 電話號碼3, 
                            UserID) 
                VALUES (N'" & SQL_字串轉義(姓名) & "', @帳號, N'','" & linecc(0) & "','" & linecc(1) & "','" & linecc(2) & "','" & linecc(3) & "','" & linecc(4) & "','" & linecc(5) & "','" & linecc(6) & "','" & linecc(7) & "','" & linecc(8) & "','" & linecc(9) & "','" & linecc(10) & "','" & linecc(11) & "','" & linecc(12) & "','" & linecc(13) & "','" & linecc(14) & "','" & linecc(15) & "','" & linecc(16) & "','" & linecc(17) & "','" & linecc(18) & "','" & linecc(19) & "','" & linecc(20) & "','" & linecc(21) & "','" & linecc(22) & "','" & linecc(23) & "','" & linecc(24) & "','" & linecc(25) & "','" & linecc(26) & "','" & linecc(27) & "','" & linecc(28) & "','" & linecc(29) & "','" & linecc(30) & "','" & linecc(31) & "','" & linecc(32) & "','" & linecc(33) & "','" & linecc(34) & "','" & linecc(35) & "','" & linecc(36) & "','" & linecc(37) & "','" & linecc(38) & "','" & linecc(39) & "','" & linecc(40) & "','" & linecc(41) & "','" & linecc(42) & "','" & linecc(43) & "','" & linecc(44) & "','" & linecc(45) & "','" & linecc(46) & "','" & linecc(47) & "','" & linecc(48) & "','" & linecc(49) & "','" & linecc(50) & "','" & linecc(51) & "','" & linecc(52) & "','" & linecc(53) & "','" & linecc(54) & "','" & linecc(55) & "','" & linecc(56) & "','" & linecc(57) & "','" & linecc(58) & "','" & linecc(59) & "','" & linecc(60) & "',N'" & SQL_字串轉義(通知語言) & "',N'" & Line & "',N'" & WhatsApp & "',N'" & Message & "',N'" & SQL_字串轉義(電話號碼1) & "',N'" & SQL_字串轉義(電話號碼2) & "',N'" & SQL_字串轉義(電話號碼3) & "',N'" & SQL_字串轉義(UserID) & "')"
        ' Only 帳號 goes in as a parameter, while all the other values are already inlined in SQL1.
        CmdSet_For_dr("@帳號", LINE_公司名稱)
    End Sub

    Friend Sub SQL_LINE_使用者資料刪除(ByVal 帳號 As String, ByVal 姓名 As String, ByVal token As String)
        ConnOpen_LINE_SQL()
        ' All three values must match exactly, using = rather than LIKE, for a row to be removed.
        SQL1 = "DELETE FROM LINE_使用者權限管理表 WHERE (帳號 = @帳號 AND 姓名 = @姓名 AND token = @token)"
        CmdSet_For_dr("@帳號", 帳號, "@姓名", 姓名, "@token", token)
    End Sub

    Friend Sub SQL_LINE_新增發送通知()
        ConnOpen_LINE_SQL()
        ' PA201 is the token or phone number, PA202 the text, PA203 the random code, PA204 the
        ' language and PA205 the app name. All five are read from module fields at call time.
        SQL1 = "INSERT INTO LINE_通知設定表 (token,發送內容,隨機碼,通知語言,發送APP) VALUES (N'" & SQL_字串轉義(PA201) & "',N'" & SQL_字串轉義(PA202) & "',N'" & SQL_字串轉義(PA203) & "',N'" & SQL_字串轉義(PA204) & "',N'" & SQL_字串轉義(PA205) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_LINE_搜尋符合通知對象()
        ConnOpen_LINE_SQL()
        ' LINE_權限代號 names the column to test, with any ] doubled inside the brackets. For example,
        ' CC205 gives [CC205]='True', and 發送對象 is matched with LIKE.
        SQL1 = "SELECT  UserID,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message  FROM LINE_使用者權限管理表 WHERE([" & Replace(LINE_權限代號, "]", "]]") & "]='True' and 姓名 LIKE N'" & SQL_字串轉義(發送對象) & "')"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_LINE_通知內容清單載入()
        ConnOpen_LINE_SQL()
        ' The INNER JOIN drops content rows whose 權限代號 has no entry in LINE_權限一覽表.
        SQL1 = "SELECT     LINE_通知內容設定表.權限代號, LINE_權限一覽表.權限名稱, LINE_通知內容設定表.通知內容, LINE_通知內容設定表.通知格式, 
                           LINE_通知內容設定表.變數位置, LINE_通知內容設定表.通知內容1, LINE_通知內容設定表.通知內容2, LINE_通知內容設定表.通知內容3, 
                           LINE_通知內容設定表.已使用
                FROM       LINE_通知內容設定表 INNER JOIN
                           LINE_權限一覽表 ON LINE_通知內容設定表.權限代號 = LINE_權限一覽表.權限代號
                ORDER BY   LINE_通知內容設定表.權限代號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_通知內容()
        ConnOpen_LINE_SQL()
        ' The column order matters here, because the notification routines read Item 1 to 4 as
        ' 變數位置 and 通知內容1 to 3.
        SQL1 = "SELECT  通知格式,變數位置,通知內容1,通知內容2,通知內容3  FROM LINE_通知內容設定表 WHERE (權限代號='" & SQL_字串轉義(LINE_權限代號) & "')"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_權限清單載入()

        ConnOpen_LINE_SQL()
        ' The LEFT JOIN lists every right, and 已使用 is NULL where a right has no content row.
        SQL1 = "SELECT   LINE_權限一覽表.權限代號, LINE_權限一覽表.權限名稱, LINE_通知內容設定表.已使用
                FROM     LINE_權限一覽表 LEFT OUTER JOIN LINE_通知內容設定表 ON LINE_權限一覽表.權限代號 = LINE_通知內容設定表.權限代號
                ORDER BY LINE_權限一覽表.權限代號"
        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Sends the notification as a direct LINE post for each matching recipient, using 發送對象,
    ''' LINE_權限代號 and 通知變數X/Y as set by LIN訊息通知_溫控.
    ''' </summary>
    Friend Sub LINE_新通知模塊()
        Dim 變數位置 As String
        Dim 通知內容1 As String
        Dim 通知內容2 As String
        Dim 通知內容3 As String
        Dim ds_需通知清單 = New DataSet
        Dim ds_通知內容 = New DataSet
        ds_需通知清單.Clear()
        ds_通知內容.Clear()
        ' Reads 發送對象 and LINE_權限代號, so these fields must be set before this call.
        SQL_LINE_搜尋符合通知對象()
        da.Fill(ds_需通知清單)  'da是SQL_Module.vb設定的 from SQL_Module.vb
        LINE_需通知清單_dgv = ds_需通知清單.Tables(0)
        ' Closed here so that the next query routine can reopen conn with its own command.
        conn.Close()
        Dim 發送Line As Boolean
        Dim 發送WhatsApp As Boolean
        Dim 發送Message As Boolean
        Dim 通知文字 As String
        ' Empty caller values are replaced by placeholder text, so the template still yields a
        ' message.
        Dim 變數X As String
        '如果變數x沒設定，就显示“未设定"
        If 通知變數X = "" Then
            變數X = "未設定通知變數X"
        Else
            變數X = 通知變數X
        End If
        '如果變數y沒設定，就显示“未设定"
        Dim 變數Y As String
        If 通知變數Y = "" Then
            變數Y = "未設定通知變數Y"
        Else
            變數Y = 通知變數Y
        End If

        ' The content query depends only on LINE_權限代號, so every pass reads the same template
        ' settings.
        For i = 0 To LINE_需通知清單_dgv.Rows.Count - 1
            發送Line = LINE_需通知清單_dgv.Rows(i)("Line")
            發送WhatsApp = LINE_需通知清單_dgv.Rows(i)("WhatsApp")
            發送Message = LINE_需通知清單_dgv.Rows(i)("Message")
            'LINE
            SQL_LINE_通知內容()
            da.Fill(ds_通知內容)  'da是SQL_Module.vb設定的 from SQL_Module.vb
            LINE_通知內容清單_dgv = ds_通知內容.Tables(0)
            conn.Close()

            ' With no template row the loop ends, so no recipient is sent anything.
            If LINE_通知內容清單_dgv.Rows.Count = 0 Then Exit For
            變數位置 = LINE_通知內容清單_dgv.Rows(0).Item(1).ToString
            通知內容1 = LINE_通知內容清單_dgv.Rows(0).Item(2).ToString
            通知內容2 = LINE_通知內容清單_dgv.Rows(0).Item(3).ToString
            通知內容3 = LINE_通知內容清單_dgv.Rows(0).Item(4).ToString
            通知文字 = "這是一則來自智能小幫手的通知訊息"
            ' 變數位置 is Item 1 in SQL_LINE_通知內容's column order. A, B and C are
            ' 通知內容1 to 3, and X and Y are the caller's values or their placeholders. For example,
            ' "A+X+B" with A="Tank ", X="3", B=" over" gives "Tank 3 over". An unknown pattern
            ' keeps the default text.
            If 變數位置 = "A" Then
                通知文字 = 通知內容1
            ElseIf 變數位置 = "X" Then
                通知文字 = 變數X
            ElseIf 變數位置 = "A+X" Then
                通知文字 = 通知內容1 & 變數X
            ElseIf 變數位置 = "X+A" Then
                通知文字 = 變數X & 通知內容1
            ElseIf 變數位置 = "X+A+Y" Then
                通知文字 = 變數X & 通知內容1 & 變數Y
            ElseIf 變數位置 = "A+X+B" Then
                通知文字 = 通知內容1 & 變數X & 通知內容2
            ElseIf 變數位置 = "X+A+Y+B" Then
                通知文字 = 變數X & 通知內容1 & 變數Y & 通知內容2
            ElseIf 變數位置 = "A+X+B+Y" Then
                通知文字 = 通知內容1 & 變數X & 通知內容2 & 變數Y
            ElseIf 變數位置 = "A+X+B+Y+C" Then
                通知文字 = 通知內容1 & 變數X & 通知內容2 & 變數Y & 通知內容3
            End If

            ' Only the Line flag decides whether a message is sent here, and rows with an empty
            ' UserID are skipped.
            Dim UserID As String = LINE_需通知清單_dgv.Rows(i)("UserID").ToString
            If 發送Line = True Then
                If UserID = "" Then
                    ' Do nothing
                Else
                    PostData(UserID, 通知文字, LINE_機器人代號)
                End If
            End If
        Next

        ' The X/Y fields are reset so that a later call without variables gets the placeholders,
        ' but LINE_權限代號 and 發送對象 keep their values.
        ds_需通知清單.Clear()
        ds_通知內容.Clear()
        通知變數X = ""
        通知變數Y = ""

    End Sub
    ''' <summary>
    ''' Posts a JSON object with the userID, text and robotID keys, for example
    ''' {"userID":"U1","text":"Tank 3 over","robotID":"RB-0002"}, and only writes the outcome to the
    ''' console.
    ''' </summary>
    Sub PostData(ByVal userID As String, ByVal text As String, ByVal robotID As String)
        Dim url As String = "https://line-notify.example/wsw/webhook"
        Dim data As New Dictionary(Of String, String) From {
        {"userID", userID},
        {"text", text},
        {"robotID", robotID}
    }
        ' Serializing a Dictionary yields a flat JSON object whose keys are exactly these three
        ' names.
        Dim jsonData As String = JsonConvert.SerializeObject(data)

        ' 设置HTTP请求
        Dim request As HttpWebRequest = WebRequest.Create(url)
        request.Method = "POST"
        request.ContentType = "application/json"
        ' The length is a UTF-8 byte count, not a character count, because Chinese characters take
        ' three bytes each. StreamWriter's default UTF-8 output without a BOM matches this count.
        request.ContentLength = Encoding.UTF8.GetByteCount(jsonData)

        ' 发送POST数据
        Try
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(jsonData)
                writer.Flush()
            End Using

            ' 获取响应
            Dim response As HttpWebResponse = request.GetResponse()
            ' A response is only read after the request stream has been written and flushed.
            Using reader As New StreamReader(response.GetResponseStream())
                Dim responseText As String = reader.ReadToEnd()
                Console.WriteLine("回應內容: " & responseText)
            End Using
        Catch ex As WebException
            ' When no HTTP response exists, as with a connection failure, only the message is
            ' printed; otherwise the status code is printed, such as 404. Exceptions other than
            ' WebException reach the caller.
            Dim httpResponse As HttpWebResponse = ex.Response
            If httpResponse Is Nothing Then
                Console.WriteLine("錯誤: " & ex.Message)
            Else
                Console.WriteLine("錯誤: " & CInt(httpResponse.StatusCode))
                httpResponse.Close()
            End If
        End Try
    End Sub
    Public Function SQL_LINE_隨機碼() As Object
        ' Static keeps one generator across calls, so calls made close together do not reseed it.
        Static random As New Random
        Dim 亂數 As String
        亂數 = Str(Date.Now.Year).Trim.PadLeft(4, "0") + Str(Date.Now.Month).Trim.PadLeft(2, "0") + Str(Date.Now.Day).Trim.PadLeft(2, "0") + Str(Date.Now.Hour).Trim.PadLeft(2, "0") + Str(Date.Now.Minute).Trim.PadLeft(2, "0") + Str(Date.Now.Second).Trim.PadLeft(2, "0") + Str(random.Next(1000)).Trim.PadLeft(4, "0")
        Return 亂數
    End Function
    ''' <summary>
    ''' Uses the same lookup and template as LINE_新通知模塊, but it writes rows to LINE_通知設定表 for each
    ''' enabled channel instead of posting them.
    ''' </summary>
    Friend Sub LINE_通知模塊()
        Dim 變數位置 As String
        Dim 通知內容1 As String
        Dim 通知內容2 As String
        Dim 通知內容3 As String
        Dim ds_需通知清單 = New DataSet
        Dim ds_通知內容 = New DataSet
        ds_需通知清單.Clear()
        ds_通知內容.Clear()
        SQL_LINE_搜尋符合通知對象()
        da.Fill(ds_需通知清單)  'da是SQL_Module.vb設定的 from SQL_Module.vb
        LINE_需通知清單_dgv = ds_需通知清單.Tables(0)
        conn.Close()
        Dim 發送Line As Boolean
        Dim 發送WhatsApp As Boolean
        Dim 發送Message As Boolean
        Dim 變數X As String
        '如果變數x沒設定，就显示“未设定"
        If 通知變數X = "" Then
            變數X = "未設定通知變數X"
        Else
            變數X = 通知變數X
        End If
        '如果變數y沒設定，就显示“未设定"
        Dim 變數Y As String
        If 通知變數Y = "" Then
            變數Y = "未設定通知變數Y"
        Else
            變數Y = 通知變數Y
        End If

        For i = 0 To LINE_需通知清單_dgv.Rows.Count - 1
            發送Line = LINE_需通知清單_dgv.Rows(i)("Line")
            發送WhatsApp = LINE_需通知清單_dgv.Rows(i)("WhatsApp")
            發送Message = LINE_需通知清單_dgv.Rows(i)("Message")
            'LINE
            SQL_LINE_通知內容()
            da.Fill(ds_通知內容)  'da是SQL_Module.vb設定的 from SQL_Module.vb
            LINE_通知內容清單_dgv = ds_通知內容.Tables(0)
            conn.Close()

            ' As in LINE_新通知模塊, a missing template ends the loop before any row is queued.
            If LINE_通知內容清單_dgv.Rows.Count = 0 Then Exit For
            變數位置 = LINE_通知內容清單_dgv.Rows(0).Item(1).ToString
            通知內容1 = LINE_通知內容清單_dgv.Rows(0).Item(2).ToString
            通知內容2 = LINE_通知內容清單_dgv.Rows(0).Item(3).ToString
            通知內容3 = LINE_通知內容清單_dgv.Rows(0).Item(4).ToString
            ' An unmatched pattern queues the default text, as LINE_新通知模塊 sends it.
            PA202 = "這是一則來自智能小幫手的通知訊息"
            If 變數位置 = "A" Then
                PA202 = 通知內容1
            ElseIf 變數位置 = "X" Then
                PA202 = 變數X
            ElseIf 變數位置 = "A+X" Then
                PA202 = 通知內容1 & 變數X
            ElseIf 變數位置 = "X+A" Then
                PA202 = 變數X & 通知內容1
            ElseIf 變數位置 = "X+A+Y" Then
                PA202 = 變數X & 通知內容1 & 變數Y
            ElseIf 變數位置 = "A+X+B" Then
                PA202 = 通知內容1 & 變數X & 通知內容2
            ElseIf 變數位置 = "X+A+Y+B" Then
                PA202 = 變數X & 通知內容1 & 變數Y & 通知內容2
            ElseIf 變數位置 = "A+X+B+Y" Then
                PA202 = 通知內容1 & 變數X & 通知內容2 & 變數Y
            ElseIf 變數位置 = "A+X+B+Y+C" Then
                PA202 = 通知內容1 & 變數X & 通知內容2 & 變數Y & 通知內容3
            End If

            ' PA204 is the recipient's own 通知語言.
            PA204 = LINE_需通知清單_dgv.Rows(i)("通知語言").ToString
            ' A Line row is queued even when the token is empty, and each queued row gets a fresh
            ' PA203.
            If 發送Line = True Then
                PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                PA201 = LINE_需通知清單_dgv.Rows(i)("token").ToString
                PA205 = "Line"
                SQL_LINE_新增發送通知()
            End If

            ' For each non-empty phone column, WhatsApp queues one row. For example, with phones 1
            ' and 3 set, it adds two rows, and with the Line flag also on the recipient gets
            ' three.
            If 發送WhatsApp = True Then
                If LINE_需通知清單_dgv.Rows(i)("電話號碼1").ToString = "" Then

                Else
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i)("電話號碼1").ToString
                    PA205 = "WhatsApp"
                    SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i)("電話號碼2").ToString = "" Then

                Else
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i)("電話號碼2").ToString
                    PA205 = "WhatsApp"
                    SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i)("電話號碼3").ToString = "" Then

                Else
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i)("電話號碼3").ToString
                    PA205 = "WhatsApp"
                    SQL_LINE_新增發送通知()
                End If
            End If

            ' Message follows the same per-phone rule, so WhatsApp and Message together can queue
            ' up to six rows for one recipient.
            If 發送Message = True Then
                If LINE_需通知清單_dgv.Rows(i)("電話號碼1").ToString = "" Then

                Else
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i)("電話號碼1").ToString
                    PA205 = "Message"
                    SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i)("電話號碼2").ToString = "" Then

                Else
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i)("電話號碼2").ToString
                    PA205 = "Message"
                    SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i)("電話號碼3").ToString = "" Then

                Else
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i)("電話號碼3").ToString
                    PA205 = "Message"
                    SQL_LINE_新增發送通知()
                End If
            End If
        Next
        ' Clears the tables and the X/Y fields just as LINE_新通知模塊 does, while PA201 to PA205 keep
        ' the values of the last queued row.
        ds_需通知清單.Clear()
        ds_通知內容.Clear()
        通知變數X = ""
        通知變數Y = ""
    End Sub
End Module
