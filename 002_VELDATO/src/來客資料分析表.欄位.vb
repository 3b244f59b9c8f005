' Holds the designer-side field declarations of this partial analysis form: a grid, two buttons,
' two charts, a label and five DataSet fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 來客資料分析表
    Inherits System.Windows.Forms.Form

    'Windows Form 設計工具所需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label37 As Label
    Friend WithEvents 月份分析1_dgv As DataGridView
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 重新讀取_bt As Button
    Friend WithEvents Chart3 As DataVisualization.Charting.Chart
    Friend WithEvents Chart4 As DataVisualization.Charting.Chart

    ''' <summary>
    ''' With As New, each listed name gets its own separate DataSet; ReadOnly only fixes the
    ''' references, so their tables and rows can still change.
    ''' </summary>
    Private ReadOnly ds, ds1, ds2, ds4, ds5 As New DataSet
End Class
