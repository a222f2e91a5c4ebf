' Stand-in for Steema TeeChart (no registry serves it): series bound to a DataTable column or given
' their values directly, drawn as a line (FastLine) or as markers (Points).
Namespace Global.Steema.TeeChart.Styles

    Public Enum TreatNullsStyle
        ''' <summary>A null point is left out and the line joins its neighbours.</summary>
        Skip
    End Enum

    Public Enum PointerStyles
        Circle
    End Enum

    ''' <summary>The X or Y values of a series: Value holds them (it may be longer than Count).</summary>
    Public Class ValueList
        Friend series As Series
        Public Value As Double() = New Double(0) {}
        Public Count As Integer
        Public DateTime As Boolean
        Private member As String = ""

        ''' <summary>The column of the series' DataSource the values are read from.</summary>
        Public Property DataMember As String
            Get
                Return member
            End Get
            Set(value As String)
                member = value
                series.Load()
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Double
            Get
                Return Value(index)
            End Get
        End Property

        Public Function IndexOf(v As Double) As Integer
            Return Array.IndexOf(Value, v, 0, Count)
        End Function
    End Class

    Public Class Series
        Friend chart As TChart
        Public ReadOnly XValues As New ValueList, YValues As New ValueList
        Public Title As String = ""
        Public Color As Color = Drawing.Color.Black
        Public ShowInLegend As Boolean = True
        Public TreatNulls As TreatNullsStyle
        ''' <summary>The Y value a null point gets.</summary>
        Public DefaultNullValue As Double
        Public CustomVertAxis As Axis
        Private source As Object, shown As Boolean = True
        Friend nulls As Boolean() = {}

        Public Sub New()
            XValues.series = Me : YValues.series = Me
        End Sub

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                chart?.Changed()
            End Set
        End Property

        ''' <summary>A DataTable: each row gives a point from the XValues and YValues DataMember columns.</summary>
        Public Property DataSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                Load()
            End Set
        End Property

        ''' <summary>Reads the points from the DataSource, in ascending X order (as a chart keeps them).</summary>
        Friend Sub Load()
            Dim t = TryCast(source, DataTable)
            If t Is Nothing OrElse Not t.Columns.Contains(YValues.DataMember) Then Return
            Dim hasX = t.Columns.Contains(XValues.DataMember)
            Dim pts = t.Rows.Cast(Of DataRow)().Select(Function(r, i) New With {
                .x = If(Not hasX, i, If(TypeOf r(XValues.DataMember) Is Date, CDate(r(XValues.DataMember)).ToOADate(), CDbl(r(XValues.DataMember)))),
                .isNull = IsDBNull(r(YValues.DataMember)),
                .y = If(IsDBNull(r(YValues.DataMember)), DefaultNullValue, CDbl(r(YValues.DataMember)))}).OrderBy(Function(p) p.x).ToList()
            XValues.Value = pts.Select(Function(p) p.x).Concat({0.0}).ToArray()
            YValues.Value = pts.Select(Function(p) p.y).Concat({0.0}).ToArray()
            nulls = pts.Select(Function(p) p.isNull).ToArray()
            XValues.Count = pts.Count : YValues.Count = pts.Count
            chart?.Changed()
        End Sub

        Friend Function IsNull(i As Integer) As Boolean
            Return i < nulls.Length AndAlso nulls(i)
        End Function

        Friend Function Valid(v As ValueList) As IEnumerable(Of Double)
            Return Enumerable.Range(0, v.Count).Where(Function(i) Not IsNull(i)).Select(Function(i) v(i))
        End Function

        Public Function MinXValue() As Double
            Return If(Valid(XValues).Any(), Valid(XValues).Min(), 0)
        End Function

        Public Function MaxXValue() As Double
            Return If(Valid(XValues).Any(), Valid(XValues).Max(), 0)
        End Function

        Public Function MinYValue() As Double
            Return If(Valid(YValues).Any(), Valid(YValues).Min(), 0)
        End Function

        Public Function MaxYValue() As Double
            Return If(Valid(YValues).Any(), Valid(YValues).Max(), 0)
        End Function

        Public Function GetVertAxis() As Axis
            Return CustomVertAxis
        End Function

        ''' <summary>The non-null points in pixels.</summary>
        Friend Function PixelPoints(bottom As Axis) As List(Of PointF)
            Return Enumerable.Range(0, Math.Min(XValues.Count, YValues.Count)).Where(Function(i) Not IsNull(i)).
                Select(Function(i) New PointF(bottom.CalcPosValue(XValues(i)), CustomVertAxis.CalcPosValue(YValues(i)))).ToList()
        End Function

        Friend Overridable Sub Draw(g As Graphics, bottom As Axis)
        End Sub
    End Class

    Public Class FastLine
        Inherits Series
        Public ReadOnly LinePen As New ChartPen
        ''' <summary>Each value holds until the next point, then the line steps.</summary>
        Public Stairs As Boolean

        Friend Overrides Sub Draw(g As Graphics, bottom As Axis)
            Dim pts = PixelPoints(bottom)
            If Stairs Then pts = pts.SelectMany(Function(p, i) If(i = 0, {p}, {New PointF(p.X, pts(i - 1).Y), p})).ToList()
            If pts.Count < 2 Then Return
            Using p = LinePen.Make()
                g.DrawLines(p, pts.ToArray())
            End Using
        End Sub
    End Class

    Public Class Pointer
        Public Style As PointerStyles
        Public ReadOnly Brush As New ChartBrush
    End Class

    Public Class Points
        Inherits Series
        Public ReadOnly Pointer As New Pointer

        Friend Overrides Sub Draw(g As Graphics, bottom As Axis)
            Using b As New SolidBrush(Pointer.Brush.Color)
                For Each p In PixelPoints(bottom)
                    g.FillEllipse(b, p.X - 4, p.Y - 4, 9, 9)
                    g.DrawEllipse(Pens.Black, p.X - 4, p.Y - 4, 9, 9)
                Next
            End Using
        End Sub
    End Class

End Namespace
