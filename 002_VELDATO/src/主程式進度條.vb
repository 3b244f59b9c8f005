Module 主程式進度條
    ' One step of GRAMS_SYS's progress bar: 最終數 counts the steps done out of 資料數.
    Friend Sub 進度條()
        最終數 = 最終數 + 1
        GRAMS_SYS.ToolStripProgressBar1.Maximum = 資料數
        GRAMS_SYS.ToolStripProgressBar1.Value = Math.Min(最終數, 資料數)
    End Sub
End Module
