' Stand-in for Microsoft Office Excel automation (Microsoft.Office.Interop.Excel), because Excel is a host
' program that is not to be had here, and its interop package is not served. 002_VELDATO's bonus slip
' (業績獎金計算表_新) starts Excel with CreateObject("Excel.Application"), which makes the class below
' through its ProgId. It keeps workbooks, sheets and cell values, and since no window shows them, it writes
' every sheet of the program to a UTF-8 CSV file each time the program is shown (Visible = True) or its
' window state changes: into the folder named by the environment variable EXCEL_STANDIN_DIR, else into
' ExcelStandIn under the temp folder, as <workbook>_<sheet>.csv (e.g. Book1_Sheet1.csv). There is no printer:
' Worksheet.PrintOut writes the printed sheet to <workbook>_<sheet>_PrintOut.csv in the same folder.
' Only the members the program calls are here.

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Private _visible As Boolean
        Private _windowState As XlWindowState = XlWindowState.xlNormal
        Private ReadOnly _workbooks As Workbooks
        Friend ActiveWorkbook As Workbook
        Friend ReadOnly Written As New Dictionary(Of Worksheet, String)

        Public Sub New()
            _workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        Public Property DisplayAlerts As Boolean = True

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then WriteCsv()
            End Set
        End Property

        Public Property WindowState As XlWindowState
            Get
                Return _windowState
            End Get
            Set(value As XlWindowState)
                _windowState = value
                WriteCsv()
            End Set
        End Property

        ' The sheets of the active workbook.
        Public ReadOnly Property Sheets As Sheets
            Get
                Return ActiveWorkbook.Sheets
            End Get
        End Property

        ' All cells of the active sheet.
        Public ReadOnly Property Cells As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Cells
            End Get
        End Property

        ' The folder the CSV files go to.
        Public Shared ReadOnly Property CsvFolder As String
            Get
                Dim dir = Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR")
                If String.IsNullOrEmpty(dir) Then dir = Path.Combine(Path.GetTempPath(), "ExcelStandIn")
                Return dir
            End Get
        End Property

        ' Writes each sheet of each workbook to <folder>/<workbook>_<sheet>.csv; a file written earlier for a
        ' sheet since renamed is removed.
        Private Sub WriteCsv()
            Dim dir = CsvFolder
            Directory.CreateDirectory(dir)
            For Each book In _workbooks.Items
                For Each sheet In book.Sheets.Items
                    Dim file = Path.Combine(dir, book.Name & "_" & sheet.Name & ".csv")
                    Dim old As String = Nothing
                    If Written.TryGetValue(sheet, old) AndAlso old <> file AndAlso IO.File.Exists(old) Then IO.File.Delete(old)
                    IO.File.WriteAllText(file, sheet.ToCsv(), New UTF8Encoding(False))
                    Written(sheet) = file
                Next
            Next
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly Items As New List(Of Workbook)

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        ' A new workbook named Book<n> with one sheet, Sheet1; it becomes the active workbook.
        Public Function Add() As Workbook
            Dim book As New Workbook(app, "Book" & (Items.Count + 1).ToString(CultureInfo.InvariantCulture))
            Items.Add(book)
            app.ActiveWorkbook = book
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly app As Application
        Private ReadOnly _sheets As Sheets
        Friend ReadOnly Name As String
        Friend ActiveSheet As Worksheet

        Friend Sub New(app As Application, name As String)
            Me.app = app
            Me.Name = name
            _sheets = New Sheets()
            Dim first As New Worksheet(Me, "Sheet1")
            _sheets.Items.Add(first)
            ActiveSheet = first
        End Sub

        Public ReadOnly Property Sheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        Public Sub Activate()
            app.ActiveWorkbook = Me
        End Sub

        Friend Sub Activate(sheet As Worksheet)
            app.ActiveWorkbook = Me
            ActiveSheet = sheet
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)

        ' A sheet by its 1-based number or by its name.
        Default Public ReadOnly Property Item(index As Object) As Object
            Get
                If TypeOf index Is String Then
                    For Each s In Items
                        If String.Equals(s.Name, CStr(index), StringComparison.OrdinalIgnoreCase) Then Return s
                    Next
                    Throw New COMException("Subscript out of range")
                End If
                Dim i = CInt(index)
                If i < 1 OrElse i > Items.Count Then Throw New COMException("Subscript out of range")
                Return Items(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly book As Workbook
        Friend ReadOnly Values As New Dictionary(Of Long, Object)
        Private ReadOnly _pageSetup As New PageSetup()

        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Friend Sub New(book As Workbook, name As String)
            Me.book = book
            Me.Name = name
        End Sub

        Public Property Name As String

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns)
            End Get
        End Property

        ' A range by an A1 reference ("B1", "A1:C3"), or by two corners (references or ranges).
        Public ReadOnly Property Range(cell1 As Object, Optional cell2 As Object = Nothing) As Range
            Get
                Dim a = ToRange(cell1)
                If cell2 Is Nothing Then Return a
                Dim b = ToRange(cell2)
                Return New Range(Me, Math.Min(a.Row1, b.Row1), Math.Min(a.Col1, b.Col1), Math.Max(a.Row2, b.Row2), Math.Max(a.Col2, b.Col2))
            End Get
        End Property

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return _pageSetup
            End Get
        End Property

        Public Sub Activate()
            book.Activate(Me)
        End Sub

        Public Sub [Select]()
            book.Activate(Me)
        End Sub

        ' Prints the sheet: writes its used area to <workbook>_<sheet>_PrintOut.csv.
        Public Sub PrintOut()
            Directory.CreateDirectory(Application.CsvFolder)
            IO.File.WriteAllText(Path.Combine(Application.CsvFolder, book.Name & "_" & Name & "_PrintOut.csv"), ToCsv(), New UTF8Encoding(False))
        End Sub

        Private Function ToRange(cell As Object) As Range
            If TypeOf cell Is Range Then Return DirectCast(cell, Range)
            Dim parts = CStr(cell).Replace("$", "").Split(":"c)
            Dim r1 = 0, c1 = 0, r2 = 0, c2 = 0
            ParseA1(parts(0), r1, c1)
            If parts.Length > 1 Then ParseA1(parts(1), r2, c2) Else r2 = r1 : c2 = c1
            Return New Range(Me, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2))
        End Function

        Private Shared Sub ParseA1(text As String, ByRef row As Integer, ByRef col As Integer)
            Dim m = RegularExpressions.Regex.Match(text.Trim(), "^([A-Za-z]{1,3})([0-9]{1,7})$")
            If Not m.Success Then Throw New COMException("Exception from HRESULT: 0x800A03EC")
            col = 0
            For Each ch In m.Groups(1).Value.ToUpperInvariant()
                col = col * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            row = Integer.Parse(m.Groups(2).Value, CultureInfo.InvariantCulture)
            If row < 1 OrElse row > MaxRows OrElse col > MaxColumns Then Throw New COMException("Exception from HRESULT: 0x800A03EC")
        End Sub

        Friend Shared Function Key(row As Integer, col As Integer) As Long
            Return CLng(row) * (MaxColumns + 1) + col
        End Function

        ' The used area (A1 to the last row and column holding a value) as CSV lines.
        Friend Function ToCsv() As String
            Dim lastRow = 0, lastCol = 0
            For Each k In Values.Keys
                lastRow = Math.Max(lastRow, CInt(k \ (MaxColumns + 1)))
                lastCol = Math.Max(lastCol, CInt(k Mod (MaxColumns + 1)))
            Next
            Dim sb As New StringBuilder()
            For r = 1 To lastRow
                For c = 1 To lastCol
                    If c > 1 Then sb.Append(","c)
                    Dim v As Object = Nothing
                    If Values.TryGetValue(Key(r, c), v) Then sb.Append(CsvField(Convert.ToString(v, CultureInfo.InvariantCulture)))
                Next
                sb.Append(vbCrLf)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function CsvField(s As String) As String
            If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return s
            Return """" & s.Replace("""", """""") & """"
        End Function
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer

        Friend Sub New(sheet As Worksheet, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
            Me.sheet = sheet
            Me.Row1 = row1 : Me.Col1 = col1 : Me.Row2 = row2 : Me.Col2 = col2
        End Sub

        ' The cell at (RowIndex, ColumnIndex) counted from this range's top-left cell; setting it sets
        ' that cell's value.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return CellAt(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                CellAt(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        ' The value of the top-left cell; setting it sets every cell of the range.
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                sheet.Values.TryGetValue(Worksheet.Key(Row1, Col1), v)
                Return v
            End Get
            Set(value As Object)
                If TypeOf value Is Range Then value = DirectCast(value, Range).Value
                For r = Row1 To Row2
                    For c = Col1 To Col2
                        If value Is Nothing Then
                            sheet.Values.Remove(Worksheet.Key(r, c))
                        Else
                            sheet.Values(Worksheet.Key(r, c)) = value
                        End If
                    Next
                Next
            End Set
        End Property

        Public Sub [Select]()
            sheet.Activate()
        End Sub

        Private Function CellAt(rowIndex As Object, columnIndex As Object) As Range
            Dim r, c As Integer
            If columnIndex Is Nothing Then
                ' A single index counts across the range's rows, left to right.
                Dim width = Col2 - Col1 + 1
                Dim i = CInt(rowIndex) - 1
                r = Row1 + i \ width : c = Col1 + i Mod width
            Else
                r = Row1 + CInt(rowIndex) - 1 : c = Col1 + CInt(columnIndex) - 1
            End If
            If r < 1 OrElse r > Worksheet.MaxRows OrElse c < 1 OrElse c > Worksheet.MaxColumns Then Throw New COMException("Exception from HRESULT: 0x800A03EC")
            Return New Range(sheet, r, c, r, c)
        End Function
    End Class

    Public Class PageSetup
        Public Property PrintArea As String = ""
    End Class

End Namespace
