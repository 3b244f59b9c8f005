Imports Newtonsoft.Json
Imports System.Net
Imports System.IO


Module SQL_LINE

#Region "【設定字串】"
    Public LINE_公司名稱 As String = "HS"
    Public LINE_機器人代號 As String = "RB-0005"

#End Region

#Region "【權限設定】"
    Public LINE_權限數量 As Integer = 61
    ''' <summary>
    ''' Indexes 0 to 60 map to columns CC200 to CC260, e.g. linecc(5) is written to CC205.
    ''' </summary>
    Public linecc(61) As Boolean
    ''' <summary>
    ''' This is a multi-line literal, so line breaks and spaces end up in the column list. SQL
    ''' ignores them there.
    ''' </summary>
    Public LINE_系統權限 As String =
        "CC200,CC201,CC202,CC203,CC204,CC205,CC206,CC207,CC208,CC209,CC210,CC211,CC212,CC213,CC214,CC215,CC216,CC217,
                                            CC218,CC219,CC220,CC221,CC222,CC223,CC224,CC225,CC226,CC227,CC228,CC229,CC230,CC231,CC232,CC233,CC234,CC235,CC236,CC237,
                                            CC238,CC239,CC240,CC241,CC242,CC243,CC244,CC245,CC246,CC247,CC248,CC249,CC250,CC251,CC252,CC253,CC254,CC255,CC256,CC257,
                                            CC258,CC259,CC260"

    Public LINE_登入權限 As String = "姓名, 帳號 AS 公司名稱,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message," & LINE_系統權限
    Public LINE_登入權限_IN As String = "姓名, 帳號 ,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message," & LINE_系統權限

    Public LINE_登入權限2 As String = "使用者權限管理表_1.姓名, 使用者權限管理表_1.帳號, 使用者權限管理表.token, 使用者權限管理表.通知語言, 使用者權限管理表.電話號碼1, 
                                       使用者權限管理表.電話號碼2, 使用者權限管理表.電話號碼3, 使用者權限管理表.Line, 使用者權限管理表.WhatsApp, 使用者權限管理表.Message," & LINE_系統權限


#Region "【LINE未通知清單】"
    Public LINE_需通知清單_dgv As DataTable = New DataTable
    Public LINE_通知內容清單_dgv As DataTable = New DataTable
#End Region

#End Region

#Region "【SQL設定】"

    Public ConStringLINE As String
    Friend Sub SQL_連線字串_測試_LINE_SQL()
        ' Connection Timeout=0 makes opening a connection wait with no time limit.
        ConStringLINE = "Data Source=sql-server.example,12711;Initial Catalog=TORRIDOR-SCADA;Persist Security Info=True;User ID=YOUR_USER_ID;Password=YOUR_PASSWORD;Max pool size = 200; Connection Timeout=0"
    End Sub

    Friend Sub ConnOpen_LINE_SQL()
        SQL_連線字串_測試_LINE_SQL()
        ' Closing first means the state is always Closed here. The shared conn is then reopened on
        ' the LINE connection string, even if ConnOpen had pointed it at another database.
        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConStringLINE
            conn.Open()
        End If
    End Sub

    Private Function SQL_文字(值 As String) As String
        ' Doubles single quotes for a T-SQL string literal: O'Neil becomes O''Neil. Only quotes
        ' are escaped, so % and _ still act as wildcards in the LIKE filters.
        Return Replace(值, "'", "''")
    End Function

    Private Function SQL_欄位(值 As String) As String
        ' Wraps a value as a SQL identifier: a]b becomes [a]]b].
        Return "[" & Replace(值, "]", "]]") & "]"
    End Function
#End Region

    ''' <summary>
    ''' These module fields are the inputs to SQL_LINE_搜尋符合通知對象 and SQL_LINE_通知內容. A second
    ''' notification started before the first finishes would overwrite them.
    ''' </summary>
    Public 發送對象, LINE_權限代號, 通知變數X, 通知變數Y As String

    ''' <summary>
    ''' Queues rows in LINE_通知設定表 for later delivery. LIN訊息通知_新 posts straight to the webhook
    ''' instead.
    ''' </summary>
    Public Sub LIN訊息通知X(代號 As String, 對象 As String, Optional 變數X As String = "", Optional 變數Y As String = "")
        LINE_權限代號 = 代號
        發送對象 = 對象
        通知變數X = 變數X
        通知變數Y = 變數Y
        LINE_通知模塊()
    End Sub
    Public Sub LIN訊息通知_新(代號 As String, 對象 As String, Optional 變數X As String = "", Optional 變數Y As String = "")
        LINE_權限代號 = 代號
        發送對象 = 對象
        通知變數X = 變數X
        通知變數Y = 變數Y
        LINE_新通知模塊()
    End Sub


#Region "【通用模塊】"
    Friend Sub SQL_LOG檔清除()
        ConnOpen_LINE_SQL()

        ' Switching to SIMPLE truncates the log before the shrink, aiming for 1 MB. After
        ' returning to FULL, log backups need a new full or differential backup first.
        SQL1 = "ALTER DATABASE [TORRIDOR-SCADA] SET RECOVERY SIMPLE WITH NO_WAIT
                DBCC SHRINKFILE(N'TORRIDOR-SCADA_log', 1)
                ALTER DATABASE [TORRIDOR-SCADA] SET RECOVERY FULL WITH NO_WAIT"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_系統使用者_清單()
        ' This reads 使用者權限管理表 on the connection set by ConnOpen, not the LINE connection.
        ConnOpen()
        SQL1 = "SELECT   姓名 FROM    使用者權限管理表   ORDER BY   姓名"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_使用者管理表_清單載入()
        ConnOpen_LINE_SQL()
        SQL1 = "SELECT   姓名, UserID, CC200, CC201, CC202, CC203, CC204, CC205, CC206, CC207, CC208, CC209, CC210, 
                            CC211, CC212, CC213, CC214, CC215, CC216, CC217, CC218, CC219, CC220, CC221, CC222, CC223, CC224, CC225, 
                            CC226, CC227, CC228, CC229, CC230, CC231, CC232, CC233, CC234, CC235, CC236, CC237, CC238, CC239, CC240, 
                            CC241, CC242, CC243, CC244, CC245, CC246, CC247, CC248, CC249, CC250, CC251, CC252, CC253, CC254, CC255, 
                            CC256, CC257, CC258, CC259, CC260, 通知語言, Line, WhatsApp, Message, 電話號碼1, 電話號碼2, 電話號碼3
                        FROM LINE_使用者權限管理表  WHERE 帳號 LIKE N'" & SQL_文字(LINE_公司名稱) & "'  ORDER BY  姓名 "
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE權限一覽_dgv_清單()
        ConnOpen_LINE_SQL()
        SQL1 = "SELECT   權限代號, 權限名稱  FROM LINE_權限一覽表 WHERE (權限名稱 LIKE N'WS%') OR (權限名稱 LIKE N'TORRIDOR%') ORDER BY 權限代號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_未綁定LINEid清單載入()
        ConnOpen_LINE_SQL()
        ' Lists UserIDs that have no named permission row. A NULL RobotID means no group row, and
        ' NOT LIKE alone would drop those, hence the IS NULL test.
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


    Friend Sub SQL_LINE_個人對話紀錄(user_id As String)
        ConnOpen_LINE_SQL()
        SQL1 = "SELECT createtime AS 日期, text AS 內容   FROM LINE_個人紀錄表  WHERE (UserID LIKE N'" & SQL_文字(user_id) & "' )  ORDER BY createtime DESC"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_群組對話紀錄(user_id As String)
        ConnOpen_LINE_SQL()
        SQL1 = "SELECT         createtime AS 日期,  text AS 內容
                        FROM              LINE_WS群組紀錄表
                        WHERE          (UserID LIKE N'" & SQL_文字(user_id) & "')
                        UNION ALL
                        SELECT          createtime AS 日期, text AS 內容
                        FROM              LINE_MCD群組紀錄表
                        WHERE           (UserID LIKE N'" & SQL_文字(user_id) & "')
                        ORDER BY          createtime DESC"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_確認是否有重複名稱(姓名 As String, UserID As String)
        ConnOpen_LINE_SQL()
        SQL1 = "SELECT 姓名, 帳號, token, CC200, CC201, CC202, CC203, CC204, CC205, CC206, CC207, CC208, CC209, CC210, 
                            CC211, CC212, CC213, CC214, CC215, CC216, CC217, CC218, CC219, CC220, CC221, CC222, CC223, CC224, CC225, 
                            CC226, CC227, CC228, CC229, CC230, CC231, CC232, CC233, CC234, CC235, CC236, CC237, CC238, CC239, CC240, 
                            CC241, CC242, CC243, CC244, CC245, CC246, CC247, CC248, CC249, CC250, CC251, CC252, CC253, CC254, CC255, 
                            CC256, CC257, CC258, CC259, CC260, 通知語言, Line, WhatsApp, Message, 電話號碼1, 電話號碼2, 電話號碼3, 
                            UserID  FROM LINE_使用者權限管理表 
                        WHERE (姓名 LIKE N'" & SQL_文字(姓名) & "' OR UserID LIKE N'" & SQL_文字(UserID) & "')"
        ' A row matching either the name or the UserID counts as a duplicate.
        CmdSet_For_dr()
    End Sub


    Friend Sub SQL_LINE_新增使用者資料(
                                       姓名 As String, 通知語言 As String,
                                       Line As Boolean, WhatsApp As Boolean,
                                       Message As Boolean, 電話號碼1 As String,
                                       電話號碼2 As String, 電話號碼3 As String,
                                       UserID As String
                                       )
        ConnOpen_LINE_SQL()
        ' 帳號 is this company's LINE_公司名稱, the account SQL_LINE_使用者管理表_清單載入 lists, and token
        ' is empty. The Boolean arguments are concatenated as 'True'/'False'.
        SQL1 = "INSERT INTO LINE_使用者權限管理表 (姓名, 帳號, token, CC200, CC201, CC202, CC203, CC204, CC205, CC206, CC207, CC208, CC209, CC210, 
                            CC211, CC212, CC213, CC214, CC215, CC216, CC217, CC218, CC219, CC220, CC221, CC222, CC223, CC224, CC225, 
                            CC226, CC227, CC228, CC229, CC230, CC231, CC232, CC233, CC234, CC235, CC236, CC237, CC238, CC239, CC240, 
                            CC241, CC242, CC243, CC244, CC245, CC246, CC247, CC248, CC249, CC250, CC251, CC252, CC253, CC254, CC255, 
                            CC256, CC257, CC258, CC259, CC260, 通知語言, Line, WhatsApp, Message, 電話號碼1, 電話號碼2, 電話號碼3, 
                            UserID) 
                VALUES (N'" & SQL_文字(姓名) & "', @帳號, N'','" & linecc(0) & "','" & linecc(1) & "','" & linecc(2) & "','" & linecc(3) & "','" & linecc(4) & "','" & linecc(5) & "','" _
                                                            & linecc(6) & "','" & linecc(7) & "','" & linecc(8) & "','" & linecc(9) & "','" & linecc(10) & "','" & linecc(11) & "','" & linecc(12) & "','" _
                                                            & linecc(13) & "','" & linecc(14) & "','" & linecc(15) & "','" & linecc(16) & "','" & linecc(17) & "','" _
                                                            & linecc(18) & "','" & linecc(19) & "','" & linecc(20) & "','" & linecc(21) & "','" & linecc(22) & "','" _
                                                            & linecc(23) & "','" & linecc(24) & "','" & linecc(25) & "','" & linecc(26) & "','" & linecc(27) & "','" _
                                                            & linecc(28) & "','" & linecc(29) & "','" & linecc(30) & "','" & linecc(31) & "','" & linecc(32) & "','" _
                                                            & linecc(33) & "','" & linecc(34) & "','" & linecc(35) & "','" & linecc(36) & "','" & linecc(37) & "','" _
                                                            & linecc(38) & "','" & linecc(39) & "','" & linecc(40) & "','" & linecc(41) & "','" & linecc(42) & "','" _
                                                            & linecc(43) & "','" & linecc(44) & "','" & linecc(45) & "','" & linecc(46) & "','" & linecc(47) & "','" _
                                                            & linecc(48) & "','" & linecc(49) & "','" & linecc(50) & "','" & linecc(51) & "','" & linecc(52) & "','" _
                                                            & linecc(53) & "','" & linecc(54) & "','" & linecc(55) & "','" & linecc(56) & "','" & linecc(57) & "','" _
                                                            & linecc(58) & "','" & linecc(59) & "','" & linecc(60) & "',N'" _
                                                            & SQL_文字(通知語言) & "',N'" & Line & "',N'" & WhatsApp & "',N'" & Message & "',N'" & SQL_文字(電話號碼1) & "',N'" & SQL_文字(電話號碼2) & "',N'" & SQL_文字(電話號碼3) & "',N'" & SQL_文字(UserID) & "')"
        CmdSet_For_dr("@帳號", LINE_公司名稱)
    End Sub

    Friend Sub SQL_LINE_使用者資料刪除(帳號 As String, 姓名 As String, token As String)
        ConnOpen_LINE_SQL()
        SQL1 = "DELETE FROM LINE_使用者權限管理表 WHERE (帳號 = @帳號 AND 姓名 = @姓名 AND token = @token)"
        CmdSet_For_dr("@帳號", 帳號, "@姓名", 姓名, "@token", token)
    End Sub

    Public PA201 As String
    Public PA202 As String
    Public PA203 As String
    Public PA204 As String
    Public PA205 As String
    Friend Sub SQL_LINE_新增發送通知()
        ConnOpen_LINE_SQL()
        ' Field order: PA201 recipient (token or phone), PA202 text, PA203 code, PA204 language,
        ' PA205 channel.
        SQL1 = "INSERT INTO LINE_通知設定表 (token,發送內容,隨機碼,通知語言,發送APP) VALUES (N'" & SQL_文字(PA201) & "',N'" & SQL_文字(PA202) & "',N'" & SQL_文字(PA203) & "',N'" & SQL_文字(PA204) & "',N'" & SQL_文字(PA205) & "')"
        CmdSet_For_dr()
    End Sub

#End Region


#Region "【LINE通知模塊】"
    Friend Sub SQL_LINE_搜尋符合通知對象()
        ConnOpen_LINE_SQL()
        ' The code becomes a bracketed column name, e.g. CC205 gives [CC205]. SQL Server converts
        ' 'True' to 1 when comparing with a bit column. 發送對象 goes through LIKE, so % or _ in it
        ' can match several people.
        SQL1 = "SELECT  UserID,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message  FROM LINE_使用者權限管理表 WHERE(" + SQL_欄位(LINE_權限代號) + "='True' and 姓名 LIKE N'" & SQL_文字(發送對象) & "')"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_通知內容清單載入()
        ConnOpen_LINE_SQL()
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
        SQL1 = "SELECT  通知格式,變數位置,通知內容1,通知內容2,通知內容3  FROM LINE_通知內容設定表 WHERE (權限代號='" + SQL_文字(LINE_權限代號) + "')"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_LINE_權限清單載入()
        ConnOpen_LINE_SQL()
        SQL1 = "SELECT   LINE_權限一覽表.權限代號, LINE_權限一覽表.權限名稱, LINE_通知內容設定表.已使用
                FROM     LINE_權限一覽表 LEFT OUTER JOIN LINE_通知內容設定表 ON LINE_權限一覽表.權限代號 = LINE_通知內容設定表.權限代號
                ORDER BY LINE_權限一覽表.權限代號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub LINE_新通知模塊()
        Dim LINE_需通知清單_ds As DataSet = New DataSet
        Dim LINE_通知內容_ds As DataSet = New DataSet

        LINE_需通知清單_ds.Clear()
        LINE_通知內容_ds.Clear()

        Call SQL_LINE_搜尋符合通知對象()
        da.Fill(LINE_需通知清單_ds)
        LINE_需通知清單_dgv = LINE_需通知清單_ds.Tables(0)
        conn.Close()

        Dim LINE變數位置 As String
        Dim LINE內容1 As String
        Dim LINE內容2 As String
        Dim LINE內容3 As String

        Dim 變數X As String
        ' An empty variable is replaced by marker text, so a missing argument shows up in the
        ' delivered message instead of leaving a gap.
        If 通知變數X = "" Then
            變數X = "未設定通知變數X"
        Else
            變數X = 通知變數X
        End If
        Dim 變數Y As String
        If 通知變數Y = "" Then
            變數Y = "未設定通知變數Y"
        Else
            變數Y = 通知變數Y
        End If

        Dim L, W, M As Boolean
        For i = 0 To LINE_需通知清單_dgv.Rows.Count - 1
            ' These columns must be non-null: DBNull cannot be converted to Boolean and would
            ' throw.
            L = LINE_需通知清單_dgv.Rows(i).Item("Line")
            W = LINE_需通知清單_dgv.Rows(i).Item("WhatsApp")
            M = LINE_需通知清單_dgv.Rows(i).Item("Message")

            ' This query does not depend on i and returns the same template on every pass. Fill
            ' adds into the same DataSet each time, so Rows(0) stays the row from the first fill.
            Call SQL_LINE_通知內容()
            da.Fill(LINE_通知內容_ds)
            LINE_通知內容清單_dgv = LINE_通知內容_ds.Tables(0)
            conn.Close()

            ' With no template row for this code, nobody in the list is notified.
            If LINE_通知內容清單_dgv.Rows.Count = 0 Then Continue For

            LINE變數位置 = LINE_通知內容清單_dgv.Rows(0)(1).ToString
            LINE內容1 = LINE_通知內容清單_dgv.Rows(0)(2).ToString
            LINE內容2 = LINE_通知內容清單_dgv.Rows(0)(3).ToString
            LINE內容3 = LINE_通知內容清單_dgv.Rows(0)(4).ToString

            ' Used when the stored format matches none of the forms below.
            Dim 通知內容 As String = "這是一則來自FH智能小幫手的通知訊息"
            ' A, B and C are 通知內容1, 2 and 3; X and Y are the caller's variables. Example: "A+X+B"
            ' with 內容1 "Tank ", X "T3", 內容2 " full" gives "Tank T3 full".
            If LINE變數位置 = "A" Then 通知內容 = LINE內容1
            If LINE變數位置 = "X" Then 通知內容 = 變數X
            If LINE變數位置 = "A+X" Then 通知內容 = LINE內容1 & 變數X
            If LINE變數位置 = "X+A" Then 通知內容 = 變數X & LINE內容1
            If LINE變數位置 = "X+A+Y" Then 通知內容 = 變數X & LINE內容1 & 變數Y
            If LINE變數位置 = "A+X+B" Then 通知內容 = LINE內容1 & 變數X & LINE內容2
            If LINE變數位置 = "X+A+Y+B" Then 通知內容 = 變數X & LINE內容1 & 變數Y & LINE內容2
            If LINE變數位置 = "A+X+B+Y" Then 通知內容 = LINE內容1 & 變數X & LINE內容2 & 變數Y
            If LINE變數位置 = "A+X+B+Y+C" Then 通知內容 = LINE內容1 & 變數X & LINE內容2 & 變數Y & LINE內容3

            Dim userID As String = LINE_需通知清單_dgv.Rows(i).Item("UserID").ToString

            If L = True Then
                ' This path only sends on the LINE channel, and only to recipients that have a
                ' UserID.
                If userID = "" Then
                    Continue For
                Else

                    PostData(userID, 通知內容, LINE_機器人代號)
                End If

            End If
        Next


        LINE_需通知清單_ds.Clear()
        LINE_通知內容_ds.Clear()
        通知變數X = ""
        通知變數Y = ""
    End Sub

    Sub PostData(userID As String, text As String, robotID As String)
        Dim url As String = "https://notify-bot.example/wsw/webhook"

        Dim newMessage As New Dictionary(Of String, String) From {
            {"userID", userID},
            {"text", text},
            {"robotID", robotID}
        }

        Dim json As String = JsonConvert.SerializeObject(newMessage)
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)

        request.Method = "POST"
        request.ContentType = "application/json"
        ' ContentLength must be the UTF-8 byte count, not the character count: "通知" is 2
        ' characters but 6 bytes. StreamWriter over a raw stream writes UTF-8 with no BOM, so the
        ' bytes sent match this count.
        request.ContentLength = System.Text.Encoding.UTF8.GetByteCount(json)

        Try
            Using streamWriter As New StreamWriter(request.GetRequestStream())
                streamWriter.Write(json)
                streamWriter.Flush()
            End Using

            Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
            Using streamReader As New StreamReader(response.GetResponseStream())
                Dim responseText As String = streamReader.ReadToEnd()
                Console.WriteLine("回應內容: " & responseText)
            End Using
        Catch ex As WebException
            Dim errorResponse As HttpWebResponse = DirectCast(ex.Response, HttpWebResponse)
            If errorResponse Is Nothing Then
                Console.WriteLine("錯誤: " & ex.Message)
            Else
                Console.WriteLine("錯誤: " & CInt(errorResponse.StatusCode))
                errorResponse.Close()
            End If
        End Try
    End Sub

    Public Function SQL_LINE_隨機碼()
        ' One Random for all calls, so codes made within the same second still differ.
        Static rand As New Random()
        Dim DateText As String

        ' Str() puts a leading space before positive numbers, hence each Trim. Result: 14
        ' timestamp digits plus rand.Next(1000) padded to 4, so 7 becomes "0007" and the first of
        ' those four digits is always 0.
        DateText = Str(Date.Now.Year).Trim.PadLeft(4, "0") & Str(Date.Now.Month).Trim.PadLeft(2, "0") &
        Str(Date.Now.Day).Trim.PadLeft(2, "0") & Str(Date.Now.Hour).Trim.PadLeft(2, "0") &
        Str(Date.Now.Minute).Trim.PadLeft(2, "0") & Str(Date.Now.Second).Trim.PadLeft(2, "0") &
        Str(rand.Next(1000)).Trim.PadLeft(4, "0")


        Return DateText
    End Function


    Friend Sub LINE_通知模塊()
        Dim LINE_需通知清單_ds As DataSet = New DataSet
        Dim LINE_通知內容_ds As DataSet = New DataSet

        LINE_需通知清單_ds.Clear()
        LINE_通知內容_ds.Clear()

        Call SQL_LINE_搜尋符合通知對象()
        da.Fill(LINE_需通知清單_ds)
        LINE_需通知清單_dgv = LINE_需通知清單_ds.Tables(0)
        conn.Close()

        Dim LINE變數位置 As String
        Dim LINE內容1 As String
        Dim LINE內容2 As String
        Dim LINE內容3 As String

        Dim 變數X As String
        If 通知變數X = "" Then
            變數X = "未設定通知變數X"
        Else
            變數X = 通知變數X
        End If
        Dim 變數Y As String
        If 通知變數Y = "" Then
            變數Y = "未設定通知變數Y"
        Else
            變數Y = 通知變數Y
        End If

        Dim L, W, M As Boolean
        For i = 0 To LINE_需通知清單_dgv.Rows.Count - 1
            L = LINE_需通知清單_dgv.Rows(i).Item("Line")
            W = LINE_需通知清單_dgv.Rows(i).Item("WhatsApp")
            M = LINE_需通知清單_dgv.Rows(i).Item("Message")

            Call SQL_LINE_通知內容()
            da.Fill(LINE_通知內容_ds)
            LINE_通知內容清單_dgv = LINE_通知內容_ds.Tables(0)
            conn.Close()

            If LINE_通知內容清單_dgv.Rows.Count = 0 Then Continue For

            LINE變數位置 = LINE_通知內容清單_dgv.Rows(0)(1).ToString
            LINE內容1 = LINE_通知內容清單_dgv.Rows(0)(2).ToString
            LINE內容2 = LINE_通知內容清單_dgv.Rows(0)(3).ToString
            LINE內容3 = LINE_通知內容清單_dgv.Rows(0)(4).ToString

            ' If the format matches none of the listed forms, PA202 is not assigned. The row is
            ' then queued with whatever PA202 held from the previous send.
            If LINE變數位置 = "A" Then PA202 = LINE內容1
            If LINE變數位置 = "X" Then PA202 = 變數X
            If LINE變數位置 = "A+X" Then PA202 = LINE內容1 & 變數X
            If LINE變數位置 = "X+A" Then PA202 = 變數X & LINE內容1
            If LINE變數位置 = "X+A+Y" Then PA202 = 變數X & LINE內容1 & 變數Y
            If LINE變數位置 = "A+X+B" Then PA202 = LINE內容1 & 變數X & LINE內容2
            If LINE變數位置 = "X+A+Y+B" Then PA202 = 變數X & LINE內容1 & 變數Y & LINE內容2
            If LINE變數位置 = "A+X+B+Y" Then PA202 = LINE內容1 & 變數X & LINE內容2 & 變數Y
            If LINE變數位置 = "A+X+B+Y+C" Then PA202 = LINE內容1 & 變數X & LINE內容2 & 變數Y & LINE內容3

            PA204 = LINE_需通知清單_dgv.Rows(i).Item("通知語言").ToString

            If L = True Then
                ' Every queued row gets its own code, prefixed with the company name, e.g. "HS-"
                ' followed by 18 digits.
                PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                PA201 = LINE_需通知清單_dgv.Rows(i).Item("token").ToString
                PA205 = "Line"

                Call SQL_LINE_新增發送通知()
            End If
            If W = True Then
                ' One row is queued per non-empty number per channel. With WhatsApp and Message
                ' both on and two numbers filled in, four rows are queued, plus one if Line is on.
                If LINE_需通知清單_dgv.Rows(i).Item("電話號碼1").ToString <> "" Then
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i).Item("電話號碼1").ToString
                    PA205 = "WhatsApp"

                    Call SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i).Item("電話號碼2").ToString <> "" Then
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i).Item("電話號碼2").ToString
                    PA205 = "WhatsApp"

                    Call SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i).Item("電話號碼3").ToString <> "" Then
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i).Item("電話號碼3").ToString
                    PA205 = "WhatsApp"

                    Call SQL_LINE_新增發送通知()
                End If
            End If

            If M = True Then
                If LINE_需通知清單_dgv.Rows(i).Item("電話號碼1").ToString <> "" Then
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i).Item("電話號碼1").ToString
                    PA205 = "Message"

                    Call SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i).Item("電話號碼2").ToString <> "" Then
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i).Item("電話號碼2").ToString
                    PA205 = "Message"

                    Call SQL_LINE_新增發送通知()
                End If
                If LINE_需通知清單_dgv.Rows(i).Item("電話號碼3").ToString <> "" Then
                    PA203 = LINE_公司名稱 & "-" & SQL_LINE_隨機碼()
                    PA201 = LINE_需通知清單_dgv.Rows(i).Item("電話號碼3").ToString
                    PA205 = "Message"

                    Call SQL_LINE_新增發送通知()
                End If
            End If
        Next


        LINE_需通知清單_ds.Clear()
        LINE_通知內容_ds.Clear()
        通知變數X = ""
        通知變數Y = ""
    End Sub


#End Region

End Module
