Module 全域變數
    Friend PA, PA1, PA2, PA3, PA4, PA5, PA6, PA7, PA8, PA9, PA10, PA11, PA12, PA13, PA14 As String
    Friend gUserName As String
    Friend DTP As String
    Friend DTPS(4) As String
    Friend 登入人IP, 登入人SQL As String
    Friend 登入權限 As String = ""
    Friend CC(18) As Boolean
    Friend Do1, Do2 As Double
    Friend BL1 As Boolean
    Friend NU1 As Integer
End Module
