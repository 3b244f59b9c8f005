Public Class 考勤打卡主機
    ReadOnly QRCODE As New DotNetBarcode

    Private Sub 考勤打卡主機_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        重讀_bt.PerformClick()

        讀秒.Enabled = True

    End Sub

    Private Sub 考勤打卡主機_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        讀秒.Enabled = False

        LoginForm1.Close()
    End Sub


    Private Sub 讀秒_Tick(sender As Object, e As EventArgs) Handles 讀秒.Tick
        ' Label2's text is the countdown state and the clock advances one second per tick until the
        ' redraw sets it to the system time again; any other label text halts both.
        If Label2.Text = "5 S" Then
            Label2.Text = "4 S"
            時間_DTP.Value = 時間_DTP.Value.AddSeconds(1)
        ElseIf Label2.Text = "4 S" Then
            Label2.Text = "3 S"
            時間_DTP.Value = 時間_DTP.Value.AddSeconds(1)
        ElseIf Label2.Text = "3 S" Then
            Label2.Text = "2 S"
            時間_DTP.Value = 時間_DTP.Value.AddSeconds(1)
        ElseIf Label2.Text = "2 S" Then
            Label2.Text = "1 S"
            時間_DTP.Value = 時間_DTP.Value.AddSeconds(1)
        ElseIf Label2.Text = "1 S" Then
            Label2.Text = "0 S"
            時間_DTP.Value = 時間_DTP.Value.AddSeconds(1)
        ElseIf Label2.Text = "0 S" Then
            ' The redraw comes on the tick after "0 S", so six 1000 ms ticks pass between codes.
            Label2.Text = "5 S"
            時間_DTP.Value = 時間_DTP.Value.AddSeconds(1)
            重讀_bt.PerformClick()
        End If

    End Sub

    Private Sub 重讀_bt_Click(sender As Object, e As EventArgs) Handles 重讀_bt.Click
        日期_DTP.Value = Now : 時間_DTP.Value = 日期_DTP.Value
        If QRCode_pb.Image IsNot Nothing Then QRCode_pb.Image.Dispose()
        QRCode_pb.Image = Nothing

        QRCode_pb.Image = New Bitmap(QRCode_pb.Width, QRCode_pb.Height)

        Dim g As Graphics = Graphics.FromImage(QRCode_pb.Image)


        QRCODE.Type = DotNetBarcode.Types.QRCode    '設定該物件類型為QRcode
        QRCODE.QRQuitZone = 0                                '設定靜區空白大小0
        ' The time uses 24-hour HH, as the picker displays it.
        Dim QRCODE_response = Format(日期_DTP.Value, "yyyy/MM/dd") + "-" + Format(時間_DTP.Value, "HH:mm:ss") + ",jallalin"
        QRCODE.QRWriteBar(QRCODE_response, 5, 5, 17, g)      '寫入條碼()
        g.Dispose()
        QRCode_pb.SizeMode = PictureBoxSizeMode.Zoom        '自動調整圖片大小
    End Sub

End Class
