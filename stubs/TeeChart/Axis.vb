' Stand-in for Steema TeeChart (no registry serves it): a chart axis with fixed or automatic range,
' its ticks, labels and the pixel/value conversion.
Namespace Global.Steema.TeeChart

    Public Class Axis
        Friend chart As TChart
        Public ReadOnly AxisPen As New ChartPen
        Public ReadOnly Grid As New ChartPen With {.Color = Color.Gray, .Style = DashStyle.Dot}
        Public ReadOnly MinorTicks As New ChartPen
        Public ReadOnly Ticks As New ChartPen
        Public ReadOnly TicksInner As New ChartPen With {.Visible = False}
        Public ReadOnly Labels As New AxisLabels
        Public ReadOnly Title As New ChartTitle
        Public Horizontal As Boolean
        ''' <summary>A vertical axis on the right of the chart.</summary>
        Public OtherSide As Boolean
        ''' <summary>Where a vertical axis starts, in percent of the chart height from the top.</summary>
        Public StartPosition As Double
        ''' <summary>Shift of the axis line in percent of the chart width; negative moves it outwards.</summary>
        Public RelativePosition As Double
        Private min, max As Double, auto As Boolean = True
        ' Set by the chart's layout: drawn range and pixel span (left/top to right/bottom).
        Friend lo, hi As Double, startPos, endPos, pos As Integer, isDate As Boolean

        Public ReadOnly Property Minimum As Double
            Get
                Return min
            End Get
        End Property

        Public ReadOnly Property Maximum As Double
            Get
                Return max
            End Get
        End Property

        Public Property Automatic As Boolean
            Get
                Return auto
            End Get
            Set(value As Boolean)
                auto = value
                chart?.Changed()
            End Set
        End Property

        Public Sub SetMinMax(minimum As Double, maximum As Double)
            min = minimum : max = maximum : auto = False
            chart?.Changed()
        End Sub

        Public Sub SetMinMax(minimum As Date, maximum As Date)
            SetMinMax(minimum.ToOADate(), maximum.ToOADate())
        End Sub

        ''' <summary>The axis value at a pixel position of the chart (as last drawn).</summary>
        Public Function CalcPosPoint(p As Integer) As Double
            If endPos = startPos Then Return lo
            Dim f = (p - startPos) / (endPos - startPos)
            Return If(Horizontal, lo + f * (hi - lo), hi - f * (hi - lo))
        End Function

        Friend Function CalcPosValue(v As Double) As Single
            Dim f = (v - lo) / (hi - lo)
            If Not Horizontal Then f = 1 - f
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, startPos + f * (endPos - startPos))))
        End Function

        ''' <summary>Fixes the drawn range: automatic axes take the extent of their visible series.</summary>
        Friend Sub Adjust(values As IEnumerable(Of Double))
            If auto Then
                min = 0 : max = 0
                If values.Any() Then min = values.Min() : max = values.Max()
            End If
            lo = Math.Min(min, max) : hi = Math.Max(min, max)
            If hi = lo Then lo -= 1 : hi += 1
        End Sub

        ''' <summary>Tick values at a round step, at most one per pixelsPerLabel pixels.</summary>
        Friend Function TickValues(pixelsPerLabel As Double) As List(Of Double)
            Dim n = Math.Max(1, Math.Abs(endPos - startPos) / pixelsPerLabel)
            Dim raw = (hi - lo) / n, stp As Double
            If isDate Then
                stp = {1 / 86400, 2 / 86400, 5 / 86400, 10 / 86400, 15 / 86400, 30 / 86400, 1 / 1440, 2 / 1440, 5 / 1440,
                       10 / 1440, 15 / 1440, 30 / 1440, 1 / 24, 2 / 24, 3 / 24, 6 / 24, 12 / 24, 1, 2, 7, 14, 30, 61, 91, 182, 365}.
                       Concat({Math.Ceiling(raw / 365) * 365}).First(Function(s) s >= raw)
            Else
                Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
                stp = {1, 2, 5, 10}.Select(Function(m) m * mag).First(Function(s) s >= raw * 0.999999)
            End If
            Dim ticks As New List(Of Double)
            Dim first = Math.Ceiling(lo / stp - 0.000001)
            Dim i = 0
            Do While (first + i) * stp <= hi + stp * 0.000001
                ticks.Add((first + i) * stp)
                i += 1
            Loop
            Return ticks
        End Function

        Friend Function LabelText(v As Double, ticks As List(Of Double)) As String
            If isDate Then
                Dim s = DateTime.FromOADate(v).ToString(Labels.DateTimeFormat)
                Return If(Labels.MultiLine, s.Replace(" ", vbLf), s)
            End If
            Dim stp = If(ticks.Count > 1, ticks(1) - ticks(0), 1)
            Dim decimals = CInt(Math.Max(0, Math.Min(6, -Math.Floor(Math.Log10(stp)))))
            Return (Math.Round(v / stp) * stp).ToString("N" & decimals)
        End Function
    End Class

End Namespace
