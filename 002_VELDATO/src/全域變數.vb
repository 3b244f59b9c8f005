Module 全域變數
    ' Values handed between the forms and the SQL modules.
    Friend PA, PA1, PA2, PA3, PA4, PA5, PA6, PA7, PA8, PA9, PA10, PA11, PA12, PA13, PA14, PA15, PA16, PA17, PA18, PA19, PA20, PA21, PA22, PA23, PA24, PA25, PA26, PA27, PA28, PA29, PA30, PA31, PA32, PA33, PA34, PA35, PA36, PA37, PA38, PA39, PA40, PA41, PA42 As String
    Friend PA49, PA50, PA56, PA57, PA58 As String
    Friend gUserName As String
    Friend DTP As String
    Friend DTPS(4) As String
    ' CC(n) is the right in column CCnn of 使用者權限管理表, read at login.
    Friend CC(29) As Boolean
    Friend 登入權限 As String
    Friend 登入人IP, 登入人SQL, 登入人IP2, 登入人SQL2 As String
    Friend 圖片庫 As String
    Friend 圖片傳遞 As Image
    Friend 非第一次 As Boolean
    Friend 首次開啟 As Boolean
    Friend BL1, BL2, BL3 As Boolean
    Friend Do1, Do2, Do3 As Double
    Friend 資料數 As Integer
    Friend 最終數 As Integer
    Friend 分母 As Double
    Friend 分段1, 分段2, 分段3, 分段4 As Single
    Friend 進度條後綴 As String
End Module
