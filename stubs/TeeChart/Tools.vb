' Stand-in for Steema TeeChart (no registry serves it): the chart tools Zenrilin uses, a cursor
' line that follows the mouse and snaps to a series, and alternating bands along an axis.
Imports Steema.TeeChart.Styles

Namespace Global.Steema.TeeChart.Tools

    Public Enum CursorToolStyles
        Vertical
    End Enum

    Public Enum SnapStyle
        Vertical
    End Enum

    Public Class CursorChangeEventArgs
        Inherits EventArgs
        Public ReadOnly XValue, YValue As Double

        Public Sub New(x As Double, y As Double)
            XValue = x : YValue = y
        End Sub
    End Class

    Public Delegate Sub CursorChangeEventHandler(sender As Object, e As CursorChangeEventArgs)

    Public MustInherit Class Tool
        Friend chart As TChart
        Public Active As Boolean = True

        Friend Overridable Sub MouseMove(e As MouseEventArgs)
        End Sub

        ''' <summary>Paints behind the series (bands) or over the finished chart (cursor).</summary>
        Friend Overridable Sub Draw(g As Graphics, front As Boolean)
        End Sub
    End Class

    ''' <summary>A vertical line at the mouse; with Snap it jumps to the X of the nearest point of Series.</summary>
    Public Class CursorTool
        Inherits Tool
        Public Style As CursorToolStyles
        Public FollowMouse As Boolean
        Public Snap As Boolean
        Public SnapStyle As SnapStyle
        Private followed As Series, xValue As Double = Double.NaN
        Public Event Change As CursorChangeEventHandler

        Public Property Series As Series
            Get
                Return followed
            End Get
            Set(value As Series)
                followed = value : xValue = Double.NaN
            End Set
        End Property

        Friend Overrides Sub MouseMove(e As MouseEventArgs)
            If Not Active OrElse Not FollowMouse OrElse Not chart.ChartRect.Contains(e.Location) Then Return
            Dim x = chart.Axes.Bottom.CalcPosPoint(e.X), y = Double.NaN
            If Snap AndAlso followed IsNot Nothing AndAlso followed.XValues.Count > 0 Then
                Dim xs = followed.XValues, near = 0
                For i = 1 To xs.Count - 1
                    If Math.Abs(xs(i) - x) < Math.Abs(xs(near) - x) Then near = i
                Next
                x = xs(near) : y = followed.YValues(near)
            End If
            If x = xValue Then Return
            xValue = x
            chart.InvalidateOverlay()
            RaiseEvent Change(Me, New CursorChangeEventArgs(x, y))
        End Sub

        Friend Overrides Sub Draw(g As Graphics, front As Boolean)
            If Not front OrElse Not Active OrElse Double.IsNaN(xValue) Then Return
            Dim px = chart.Axes.Bottom.CalcPosValue(xValue)
            If px < chart.ChartRect.Left OrElse px > chart.ChartRect.Right Then Return
            g.DrawLine(Pens.Black, px, chart.ChartRect.Top, px, chart.ChartRect.Bottom)
        End Sub
    End Class

    ''' <summary>Fills the spaces between the ticks of Axis with Band1 and Band2 in turn.</summary>
    Public Class GridBand
        Inherits Tool
        Public Axis As Axis
        Public ReadOnly Band1 As New ChartBrush, Band2 As New ChartBrush

        Friend Overrides Sub Draw(g As Graphics, front As Boolean)
            If front OrElse Not Active OrElse Axis Is Nothing Then Return
            Dim edges = {Axis.lo}.Concat(chart.TicksOf(Axis)).Concat({Axis.hi}).Select(Function(v) Axis.CalcPosValue(v)).ToList()
            Dim r = chart.ChartRect
            For i = 0 To edges.Count - 2
                Using b As New SolidBrush(If(i Mod 2 = 0, Band1, Band2).Color)
                    Dim y0 = Math.Max(r.Top, Math.Min(edges(i), edges(i + 1))), y1 = Math.Min(r.Bottom, Math.Max(edges(i), edges(i + 1)))
                    If y1 > y0 Then g.FillRectangle(b, r.Left, y0, r.Width, y1 - y0)
                End Using
            Next
        End Sub
    End Class

End Namespace
