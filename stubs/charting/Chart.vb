' Stand-in for System.Windows.Forms.DataVisualization.Charting, because Mono's own assembly of that name
' is a stub whose members throw NotImplementedException. It has the members 002_VELDATO's 來客資料分析表
' uses (a Chart control with chart areas, legends, series, titles and data points): it keeps the points and
' paints them plainly, as lines or horizontal bars per series, with axis labels and titles where set.

Namespace System.Windows.Forms.DataVisualization.Charting

    ' Chart types, with the numbers the real enumeration gives them; Column is the default.
    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Bar = 7
        Column = 10
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private initializing As Boolean
        Private ReadOnly _chartAreas As ChartAreaCollection
        Private ReadOnly _legends As LegendCollection
        Private ReadOnly _series As SeriesCollection
        Private ReadOnly _titles As TitleCollection

        Public Sub New()
            _chartAreas = New ChartAreaCollection(Me)
            _legends = New LegendCollection(Me)
            _series = New SeriesCollection(Me)
            _titles = New TitleCollection(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
            Get
                Return _chartAreas
            End Get
        End Property

        Public ReadOnly Property Legends As LegendCollection
            Get
                Return _legends
            End Get
        End Property

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return _series
            End Get
        End Property

        Public ReadOnly Property Titles As TitleCollection
            Get
                Return _titles
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            Invalidate()
        End Sub

        Friend Sub Changed()
            If Not initializing AndAlso Not IsDisposed Then Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ChartPainter.Paint(Me, e.Graphics, ClientRectangle)
        End Sub
    End Class

    ' A collection of named chart elements, reached by number or by name.
    Public MustInherit Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly chart As Chart
        Private ReadOnly prefix As String

        Friend Sub New(chart As Chart, prefix As String)
            Me.chart = chart
            Me.prefix = prefix
        End Sub

        Default Public Overloads Property Item(name As String) As T
            Get
                Dim i = IndexOf(name)
                If i < 0 Then Throw New ArgumentException(String.Format(CultureInfo.InvariantCulture, "A chart element with the name '{0}' could not be found in the '{1}'.", name, Me.GetType().Name))
                Return Me(i)
            End Get
            Set(value As T)
                Dim i = IndexOf(name)
                If i < 0 Then Add(value) Else Me(i) = value
            End Set
        End Property

        Public Overloads Function IndexOf(name As String) As Integer
            For i = 0 To Count - 1
                If Me(i).Name = name Then Return i
            Next
            Return -1
        End Function

        Public Function FindByName(name As String) As T
            Dim i = IndexOf(name)
            Return If(i < 0, Nothing, Me(i))
        End Function

        Protected MustOverride Function CreateElement(name As String) As T

        ' Adds a new element with the given name and returns it.
        Public Overloads Function Add(name As String) As T
            Dim element = CreateElement(name)
            Add(element)
            Return element
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            If String.IsNullOrEmpty(item.Name) Then
                Dim n = Count + 1
                While IndexOf(prefix & n.ToString(CultureInfo.InvariantCulture)) >= 0
                    n += 1
                End While
                item.Name = prefix & n.ToString(CultureInfo.InvariantCulture)
            ElseIf IndexOf(item.Name) >= 0 Then
                Throw New ArgumentException(String.Format(CultureInfo.InvariantCulture, "A chart element with the name '{0}' already exists in the '{1}'.", item.Name, Me.GetType().Name))
            End If
            item.Chart = chart
            MyBase.InsertItem(index, item)
            chart.Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            item.Chart = chart
            MyBase.SetItem(index, item)
            chart.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            chart.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            chart.Changed()
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "ChartArea")
        End Sub
        Protected Overrides Function CreateElement(name As String) As ChartArea
            Return New ChartArea(name)
        End Function
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Legend")
        End Sub
        Protected Overrides Function CreateElement(name As String) As Legend
            Return New Legend(name)
        End Function
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Series")
        End Sub
        Protected Overrides Function CreateElement(name As String) As Series
            Return New Series(name)
        End Function
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Title")
        End Sub
        Protected Overrides Function CreateElement(name As String) As Title
            Return New Title() With {.Name = name}
        End Function
    End Class

    Public MustInherit Class ChartNamedElement
        Private _name As String = ""
        Friend Chart As Chart

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Changed()
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Private ReadOnly _axisX As Axis
        Private ReadOnly _axisY As Axis

        Public Sub New()
            _axisX = New Axis(Me)
            _axisY = New Axis(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public ReadOnly Property AxisX As Axis
            Get
                Return _axisX
            End Get
        End Property

        Public ReadOnly Property AxisY As Axis
            Get
                Return _axisY
            End Get
        End Property
    End Class

    ' An axis; Minimum and Maximum are NaN (worked out from the points) until set.
    Public Class Axis
        Private ReadOnly area As ChartArea
        Private _minimum As Double = Double.NaN
        Private _maximum As Double = Double.NaN
        Private _title As String = ""

        Friend Sub New(area As ChartArea)
            Me.area = area
        End Sub

        Public Property Minimum As Double
            Get
                Return _minimum
            End Get
            Set(value As Double)
                _minimum = value
                area.Changed()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return _maximum
            End Get
            Set(value As Double)
                _maximum = value
                area.Changed()
            End Set
        End Property

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = If(value, "")
                area.Changed()
            End Set
        End Property
    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Title
        Inherits ChartNamedElement

        Private _text As String = ""

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Private _chartType As SeriesChartType = SeriesChartType.Column
        Private _isVisibleInLegend As Boolean = True
        Private _chartArea As String = ""
        Private _legend As String = ""
        Private ReadOnly _points As DataPointCollection

        Public Sub New()
            _points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public Property ChartType As SeriesChartType
            Get
                Return _chartType
            End Get
            Set(value As SeriesChartType)
                _chartType = value
                Changed()
            End Set
        End Property

        Public Property IsVisibleInLegend As Boolean
            Get
                Return _isVisibleInLegend
            End Get
            Set(value As Boolean)
                _isVisibleInLegend = value
                Changed()
            End Set
        End Property

        ' The name of the chart area the series is drawn in; empty means the first.
        Public Property ChartArea As String
            Get
                Return _chartArea
            End Get
            Set(value As String)
                _chartArea = If(value, "")
                Changed()
            End Set
        End Property

        ' The name of the legend the series is listed in; empty means the first.
        Public Property Legend As String
            Get
                Return _legend
            End Get
            Set(value As String)
                _legend = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property Points As DataPointCollection
            Get
                Return _points
            End Get
        End Property
    End Class

    Public Class DataPoint
        ' The X value; 0 when the point was added with a text X, which then is its AxisLabel.
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property AxisLabel As String = ""

        Public Sub New()
            YValues = {0.0}
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly series As Series

        Friend Sub New(series As Series)
            Me.series = series
        End Sub

        ' Adds a point. A text X becomes the point's axis label (the points are then placed at 1, 2, 3 …);
        ' text Y values are read as numbers, invariant culture first, then the current one, else 0.
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint()
            If TypeOf xValue Is String Then
                p.AxisLabel = DirectCast(xValue, String)
            ElseIf xValue IsNot Nothing AndAlso Not TypeOf xValue Is DBNull Then
                p.XValue = ToDouble(xValue)
            End If
            If yValue Is Nothing OrElse yValue.Length = 0 Then
                p.YValues = {0.0}
            Else
                p.YValues = yValue.Select(Function(y) ToDouble(y)).ToArray()
            End If
            Add(p)
            Return Count - 1
        End Function

        Private Shared Function ToDouble(value As Object) As Double
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0
            If TypeOf value Is String Then
                Dim d As Double
                If Double.TryParse(DirectCast(value, String), NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
                If Double.TryParse(DirectCast(value, String), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
                Return 0
            End If
            If TypeOf value Is DateTime Then Return DirectCast(value, DateTime).ToOADate()
            Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            series.Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As DataPoint)
            MyBase.SetItem(index, item)
            series.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            series.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            series.Changed()
        End Sub
    End Class

End Namespace
