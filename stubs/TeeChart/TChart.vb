' Stand-in for Steema TeeChart (no registry serves it): the chart control. It lays out and paints
' with GDI+ the header, footer, bottom axis, custom vertical axes, tools and series it is given,
' zooms the bottom axis by dragging a rectangle with the left button and exports the picture.

Namespace Global.Steema.TeeChart

    Public Class TChart
        Inherits Control
        Public ReadOnly Aspect As New Aspect
        Public ReadOnly Legend As New Legend
        Public ReadOnly Header As New ChartTitle, Footer As New ChartTitle
        Public ReadOnly Panel As New Panel
        Public ReadOnly Zoom As New Zoom
        Public ReadOnly Series As New SeriesCollection
        Public ReadOnly Axes As Axes
        Public ReadOnly Tools As New ToolsCollection
        Public ReadOnly Export As Export
        Public Event Zoomed As EventHandler
        Public Event UndoneZoom As EventHandler
        Friend ChartRect As Rectangle
        Private ReadOnly ticks As New Dictionary(Of Axis, List(Of Double))
        Private cache As Bitmap, dirty, overlayOnly, dragging As Boolean, dragStart, dragEnd As Point

        Public Sub New()
            Axes = New Axes(Me) : Export = New Export(Me)
            Series.chart = Me : Tools.chart = Me : Zoom.chart = Me
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Friend Sub RaiseZoomed()
            RaiseEvent Zoomed(Me, EventArgs.Empty)
            Changed()
        End Sub

        Friend Sub RaiseUndoneZoom()
            RaiseEvent UndoneZoom(Me, EventArgs.Empty)
            Changed()
        End Sub

        ''' <summary>The chart must be drawn anew.</summary>
        Friend Sub Changed()
            dirty = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            dirty = True
            MyBase.OnVisibleChanged(e)
        End Sub

        ''' <summary>Repaints only what moves over the chart (cursor, zoom rectangle).</summary>
        Friend Sub InvalidateOverlay()
            overlayOnly = True
            Invalidate()
            overlayOnly = False
        End Sub

        Protected Overrides Sub OnInvalidated(e As InvalidateEventArgs)
            If Not overlayOnly Then dirty = True
            MyBase.OnInvalidated(e)
        End Sub

        Friend Function TicksOf(a As Axis) As List(Of Double)
            Return If(ticks.ContainsKey(a), ticks(a), New List(Of Double))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If cache Is Nothing OrElse dirty OrElse cache.Size <> ClientSize Then
                cache?.Dispose()
                cache = New Bitmap(Math.Max(1, ClientSize.Width), Math.Max(1, ClientSize.Height))
                Using g = Graphics.FromImage(cache)
                    g.Clear(BackColor)
                    DrawChart(g, cache.Width, cache.Height)
                End Using
                dirty = False
            End If
            e.Graphics.DrawImageUnscaled(cache, 0, 0)
            For Each t In Tools
                t.Draw(e.Graphics, True)
            Next
            If dragging Then
                Dim r = Rectangle.FromLTRB(Math.Min(dragStart.X, dragEnd.X), Math.Min(dragStart.Y, dragEnd.Y), Math.Max(dragStart.X, dragEnd.X), Math.Max(dragStart.Y, dragEnd.Y))
                Using b As New SolidBrush(Color.FromArgb(60, Zoom.Brush.Color))
                    e.Graphics.FillRectangle(b, r)
                End Using
                If Zoom.Pen.Visible Then
                    Using p = Zoom.Pen.Make()
                        e.Graphics.DrawRectangle(p, r)
                    End Using
                End If
            End If
        End Sub

        ''' <summary>The whole chart at a size, with its tools (for export).</summary>
        Friend Sub Draw(g As Graphics, w As Integer, h As Integer)
            g.Clear(Color.White)
            DrawChart(g, w, h)
            For Each t In Tools
                t.Draw(g, True)
            Next
        End Sub

        Private Sub Arrange(g As Graphics, w As Integer, h As Integer)
            Dim b = Axes.Bottom, shown = Series.Where(Function(s) s.Visible).ToList()
            b.isDate = shown.Any(Function(s) s.XValues.DateTime)
            b.Adjust(shown.SelectMany(Function(s) s.Valid(s.XValues)).ToList())
            Dim top, bottom As Integer, labelSize As SizeF
            Using hf = Header.Font.Make(), ff = Footer.Font.Make(), lf = b.Labels.Font.Make()
                top = If(Header.Visible AndAlso Header.Text <> "", hf.Height + 12, 12)
                labelSize = g.MeasureString(b.LabelText(b.lo, New List(Of Double)), lf)
                Dim a = b.Labels.Angle * Math.PI / 180
                bottom = CInt(10 + labelSize.Width * Math.Sin(a) + labelSize.Height * Math.Cos(a) + If(Footer.Visible AndAlso Footer.Text <> "", ff.Height + 6, 0))
            End Using
            Dim left = CInt(w * Panel.MarginLeft / 100), right = w - CInt(w * Panel.MarginRight / 100)
            ChartRect = New Rectangle(left, top, Math.Max(10, right - left), Math.Max(10, h - bottom - top))
            b.startPos = ChartRect.Left : b.endPos = ChartRect.Right : b.pos = ChartRect.Bottom
            ticks.Clear()
            ticks(b) = b.TickValues(If(b.Labels.Angle = 0, labelSize.Width + 10, labelSize.Height / Math.Sin(b.Labels.Angle * Math.PI / 180) + 6))
            For Each a In Axes.Custom
                a.Adjust(shown.Where(Function(s) s.CustomVertAxis Is a).SelectMany(Function(s) s.Valid(s.YValues)).ToList())
                a.startPos = ChartRect.Top + CInt(a.StartPosition * ChartRect.Height / 100) : a.endPos = ChartRect.Bottom
                Dim dx = CInt(a.RelativePosition * ChartRect.Width / 100)
                a.pos = If(a.OtherSide, ChartRect.Right - dx, ChartRect.Left + dx)
                Using lf = a.Labels.Font.Make()
                    ticks(a) = a.TickValues(lf.Height * 2.5)
                End Using
            Next
        End Sub

        Private Sub DrawChart(g As Graphics, w As Integer, h As Integer)
            Arrange(g, w, h)
            Dim pb = Panel.Brush
            Using bg As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, w, h), pb.Color, If(pb.Gradient.EndColor.IsEmpty, pb.Color, pb.Gradient.EndColor), 90.0F)
                g.FillRectangle(bg, 0, 0, w, h)
            End Using
            DrawTitle(g, Header, New RectangleF(0, 6, w, h))
            Using ff = Footer.Font.Make()
                DrawTitle(g, Footer, New RectangleF(0, h - ff.Height - 4, w, ff.Height + 4))
            End Using
            g.FillRectangle(Brushes.White, ChartRect)
            For Each t In Tools
                t.Draw(g, False)
            Next
            For Each a In {Axes.Bottom}.Concat(Axes.Custom).Where(Function(x) x.Grid.Visible)
                Using p = a.Grid.Make()
                    For Each v In TicksOf(a)
                        Dim q = a.CalcPosValue(v)
                        If a.Horizontal Then g.DrawLine(p, q, ChartRect.Top, q, ChartRect.Bottom) Else g.DrawLine(p, ChartRect.Left, q, ChartRect.Right, q)
                    Next
                End Using
            Next
            g.DrawRectangle(Pens.Gray, ChartRect)
            g.SetClip(ChartRect)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' Series without a custom vertical axis are skipped, and this stub has no left or
            ' right axis. TeeChart instead draws such a series against its default left axis.
            For Each s In Series.Where(Function(x) x.Visible AndAlso x.CustomVertAxis IsNot Nothing)
                s.Draw(g, Axes.Bottom)
            Next
            g.SmoothingMode = Drawing2D.SmoothingMode.None
            g.ResetClip()
            DrawAxis(g, Axes.Bottom)
            For Each a In Axes.Custom
                DrawAxis(g, a)
            Next
        End Sub

        Private Shared Sub DrawTitle(g As Graphics, t As ChartTitle, r As RectangleF)
            If Not t.Visible OrElse t.Text = "" Then Return
            Using f = t.Font.Make(), b As New SolidBrush(t.Font.Brush.Color), sf As New StringFormat With {.Alignment = t.Alignment}
                g.DrawString(t.Text, f, b, r, sf)
            End Using
        End Sub

        Private Sub DrawAxis(g As Graphics, a As Axis)
            Dim tk = TicksOf(a), side = If(a.OtherSide, 1, -1), widest As Single
            Using p = a.AxisPen.Make(), tp = a.Ticks.Make(), f = a.Labels.Font.Make(), b As New SolidBrush(a.Labels.Font.Brush.Color)
                If a.Horizontal Then
                    g.DrawLine(p, ChartRect.Left, a.pos, ChartRect.Right, a.pos)
                    For Each v In tk
                        Dim x = a.CalcPosValue(v), text = a.LabelText(v, tk), sz = g.MeasureString(text, f)
                        If a.Ticks.Visible Then g.DrawLine(tp, x, a.pos, x, a.pos + 4)
                        Dim st = g.Save()
                        g.TranslateTransform(x, a.pos + 6)
                        g.RotateTransform(-a.Labels.Angle)
                        Using sf As New StringFormat With {.Alignment = If(a.Labels.Angle = 0, StringAlignment.Center, StringAlignment.Far)}
                            g.DrawString(text, f, b, New RectangleF(If(a.Labels.Angle = 0, -sz.Width / 2, -sz.Width), If(a.Labels.Angle = 0, 0, -sz.Height / 2), sz.Width, sz.Height), sf)
                        End Using
                        g.Restore(st)
                    Next
                    Return
                End If
                g.DrawLine(p, a.pos, a.startPos, a.pos, a.endPos)
                For Each v In tk
                    Dim y = a.CalcPosValue(v), text = a.LabelText(v, tk), sz = g.MeasureString(text, f)
                    If a.Ticks.Visible Then g.DrawLine(tp, a.pos, y, a.pos + 4 * side, y)
                    g.DrawString(text, f, b, If(a.OtherSide, a.pos + 6, a.pos - 6 - sz.Width), y - sz.Height / 2)
                    widest = Math.Max(widest, sz.Width)
                Next
            End Using
            If a.Title.Text = "" Then Return
            Using f = a.Title.Font.Make(), b As New SolidBrush(a.Title.Font.Brush.Color), sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                Dim st = g.Save()
                g.TranslateTransform(a.pos + side * (10 + widest + f.Height / 2), (a.startPos + a.endPos) / 2)
                g.RotateTransform(-a.Title.Angle)
                g.DrawString(a.Title.Text, f, b, 0, 0, sf)
                g.Restore(st)
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            ' Only a left-button drag does anything here, whereas TeeChart by default scrolls
            ' (pans) the axes when dragging with the right button.
            If e.Button = MouseButtons.Left AndAlso ChartRect.Contains(e.Location) Then
                dragging = True : dragStart = e.Location : dragEnd = e.Location
            End If
            MyBase.OnMouseDown(e)
            InvalidateOverlay()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            If dragging Then
                dragEnd = e.Location
                InvalidateOverlay()
            Else
                For Each t In Tools.ToList()
                    t.MouseMove(e)
                Next
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            If dragging Then
                dragging = False
                InvalidateOverlay()
                If Math.Abs(e.X - dragStart.X) >= Zoom.MinPixels AndAlso Math.Abs(e.Y - dragStart.Y) >= Zoom.MinPixels Then
                    ' The corners are sorted, so a drag in any direction zooms in. In TeeChart, by
                    ' default, dragging up and to the left undoes the zoom instead.
                    Zoom.x0 = Math.Min(e.X, dragStart.X) : Zoom.x1 = Math.Max(e.X, dragStart.X)
                    Zoom.y0 = Math.Min(e.Y, dragStart.Y) : Zoom.y1 = Math.Max(e.Y, dragStart.Y)
                    Zoom.Apply()
                End If
            End If
            MyBase.OnMouseUp(e)
        End Sub
    End Class

End Namespace
