' Stand-in for the DotNetBarcode library, because that library is not served by the package registry.
' 002_VELDATO's punch kiosk (考勤打卡主機) uses it only to draw a QR code onto a Graphics; this class
' has those members and encodes the text with the served QRCoder package, then draws the modules itself
' so the position, module size and quiet zone follow the caller. The class sits in the global namespace,
' where the kiosk names it without an Imports.

Public Class DotNetBarcode

    ' Symbologies; the kiosk selects QRCode only.
    Public Enum Types
        QRCode
    End Enum

    Public Property Type As Types = Types.QRCode

    ' Width of the blank margin round the symbol, in modules.
    Public Property QRQuitZone As Integer = 4

    ' Draws the QR code of data with its top-left corner at (x, y), each module dotSize pixels square,
    ' at error correction level M, with a light quiet zone of QRQuitZone modules round it.
    Public Sub QRWriteBar(data As String, x As Single, y As Single, dotSize As Single, g As Graphics)
        Using generator As New QRCodeGenerator(), code As QRCodeData = generator.CreateQrCode(data, QRCodeGenerator.ECCLevel.M)
            ' QRCoder's matrix already carries a quiet zone of 4 modules on each side.
            Const inner = 4
            Dim matrix = code.ModuleMatrix
            Dim n = matrix.Count - 2 * inner
            Dim zone = Math.Max(0, QRQuitZone)
            g.FillRectangle(Brushes.White, x, y, (n + 2 * zone) * dotSize, (n + 2 * zone) * dotSize)
            For r = 0 To n - 1
                For c = 0 To n - 1
                    If matrix(r + inner)(c + inner) Then
                        g.FillRectangle(Brushes.Black, x + (zone + c) * dotSize, y + (zone + r) * dotSize, dotSize, dotSize)
                    End If
                Next
            Next
        End Using
    End Sub

End Class
