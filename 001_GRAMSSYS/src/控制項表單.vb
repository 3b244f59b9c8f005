'-- SQL_系統設定 讀取這些表單的控制項;此程式只用到下列控制項的值
Public Class 系統設定
    Inherits Form
    Friend ID_tb, 時段_tb, 時段1_tb, 時段2_tb, 時段3_tb, 時段4_tb, 時段5_tb, 時段6_tb, 時段7_tb, 時段8_tb,
           上午上班_tb, 下午上班_tb, 加班上班_tb, 一段休息_tb, 二段休息_tb, 地址_tb, 帳號_tb, 密碼_tb, 地區_tb, 位置_tb,
           職務_tb, 資料夾名稱_tb, 指定頁面_tb, 備註_tb, 指定_tb, 版本號_tb As New TextBox
    Friend 資料庫版本號_lb As New Label
End Class

Public Class 系統使用者管理
    Inherits Form
    Friend 姓名_tb, 編號_tb As New TextBox
    Friend CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9,
           CheckBox10, CheckBox11, CheckBox12, CheckBox13, CheckBox14, CheckBox15, CheckBox16, CheckBox17, CheckBox18 As New CheckBox
End Class

Public Class 休假核准
    Inherits Form
    Friend 請假日期_tb, 員工編號_tb As New TextBox
End Class
