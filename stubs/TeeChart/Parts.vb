' Stand-in for Steema TeeChart (no registry serves it): the small parts of a chart that Zenrilin
' sets (pens, brushes, fonts, titles, panel, zoom, export), only the members it calls.
Imports System.Collections.ObjectModel
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart.Tools

Namespace Global.Steema.TeeChart

    Public Class ChartPen
        Public Color As Color = Drawing.Color.Black
        Public Visible As Boolean = True
        Public Width As Integer = 1
        Public Style As DashStyle = DashStyle.Solid
        ''' <summary>0 (opaque) to 100 (invisible).</summary>
        Public Transparency As Integer

        Friend Function Make() As Pen
            Dim p As New Pen(Drawing.Color.FromArgb(Color.A * (100 - Transparency) \ 100, Color), Width)
            p.DashStyle = Style
            Return p
        End Function
    End Class

    Public Class Gradient
        Public EndColor As Color = Drawing.Color.Empty
    End Class

    Public Class ChartBrush
        Public Color As Color = Drawing.Color.White
        Public ReadOnly Gradient As New Gradient
    End Class

    Public Class ChartFont
        Public ReadOnly Brush As New ChartBrush With {.Color = Color.Black}
        Public Bold As Boolean
        Public SizeFloat As Single = 8

        Public Property Size As Integer
            Get
                Return CInt(SizeFloat)
            End Get
            Set(value As Integer)
                SizeFloat = value
            End Set
        End Property

        Friend Function Make() As Font
            Return New Font("Verdana", SizeFloat, If(Bold, FontStyle.Bold, FontStyle.Regular))
        End Function
    End Class

    ''' <summary>Header, footer and axis titles.</summary>
    Public Class ChartTitle
        Public Text As String = ""
        Public Visible As Boolean = True
        Public ReadOnly Font As New ChartFont
        Public Alignment As StringAlignment = StringAlignment.Center
        Public Angle As Integer

        Public Property TextAlign As StringAlignment
            Get
                Return Alignment
            End Get
            Set(value As StringAlignment)
                Alignment = value
            End Set
        End Property
    End Class

    Public Class AxisLabels
        Public ReadOnly Font As New ChartFont
        Public Angle As Integer
        Public MultiLine As Boolean
        Public DateTimeFormat As String = "dd/MM/yyyy"
        Public OnAxis As Boolean = True
    End Class

    ''' <summary>
    ''' View3D and ZOffset are never read by this stub's chart, so it always draws flat, whereas
    ''' TeeChart draws the chart in 3D while View3D is True.
    ''' </summary>
    Public Class Aspect
        Public View3D As Boolean
        Public ZOffset As Integer
    End Class

    ''' <summary>
    ''' Visible is stored but never read by this stub's chart, so no legend is ever drawn, unlike
    ''' TeeChart, which draws one while Visible is True.
    ''' </summary>
    Public Class Legend
        Public Visible As Boolean = True
    End Class

    Public Class Panel
        Public ReadOnly Brush As New ChartBrush
        ''' <summary>Percent of the chart width.</summary>
        Public MarginLeft As Double = 3
        Public MarginRight As Double = 3
    End Class

    ''' <summary>Mouse zoom of the bottom axis; the Zoomed handler sets vertical axes from y0/y1.</summary>
    Public Class Zoom
        Friend chart As TChart
        Public ReadOnly Pen As New ChartPen With {.Color = Color.Black}
        Public ReadOnly Brush As New ChartBrush
        Public MinPixels As Integer = 16
        Public History As Boolean
        ''' <summary>One entry per zoom: the bottom axis before it (minimum, maximum, 1 if automatic).</summary>
        Public ReadOnly HistorySteps As New List(Of Double())
        ''' <summary>Corners of the last zoom rectangle in pixels (x0 &lt;= x1, y0 &lt;= y1).</summary>
        Public x0, y0, x1, y1 As Integer

        Friend Sub Apply()
            Dim b = chart.Axes.Bottom
            If History Then HistorySteps.Add({b.Minimum, b.Maximum, If(b.Automatic, 1, 0)})
            ' Only the bottom axis is rescaled from the dragged rectangle, unlike TeeChart, whose
            ' default zoom also rescales the vertical axes to it.
            b.SetMinMax(b.CalcPosPoint(x0), b.CalcPosPoint(x1))
            chart.RaiseZoomed()
        End Sub

        ''' <summary>Returns to the bottom axis range before the last zoom.</summary>
        Public Sub Undo()
            If HistorySteps.Count = 0 Then Return
            Dim s = HistorySteps(HistorySteps.Count - 1)
            HistorySteps.RemoveAt(HistorySteps.Count - 1)
            chart.Axes.Bottom.SetMinMax(s(0), s(1))
            chart.Axes.Bottom.Automatic = s(2) = 1
            chart.RaiseUndoneZoom()
        End Sub
    End Class

    ''' <summary>One export format: size (the chart's until set), JPEG quality, Save.</summary>
    Public Class ImageExportFormat
        Private ReadOnly chart As TChart, kind As ImageFormat
        Private w, h As Integer
        Public Quality As Integer = 95

        Friend Sub New(c As TChart, k As ImageFormat)
            chart = c : kind = k
        End Sub

        Public Property Width As Integer
            Get
                Return If(w > 0, w, chart.Width)
            End Get
            Set(value As Integer)
                w = value
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return If(h > 0, h, chart.Height)
            End Get
            Set(value As Integer)
                h = value
            End Set
        End Property

        Public Sub Save(fileName As String)
            Using bmp As New Bitmap(Width, Height)
                Using g = Graphics.FromImage(bmp)
                    chart.Draw(g, bmp.Width, bmp.Height)
                End Using
                chart.Changed()
                If kind Is Nothing Then ' PDF: one page holding the chart as a JPEG
                    Using ms As New MemoryStream
                        SaveJpeg(bmp, ms, 90)
                        WritePdf(fileName, ms.ToArray(), bmp.Width, bmp.Height)
                    End Using
                ElseIf kind.Guid = ImageFormat.Jpeg.Guid Then
                    Using fs = File.Create(fileName)
                        SaveJpeg(bmp, fs, Quality)
                    End Using
                Else
                    bmp.Save(fileName, kind)
                End If
            End Using
        End Sub

        Private Shared Sub SaveJpeg(bmp As Bitmap, s As Stream, q As Integer)
            Dim enc = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
            Dim ps As New EncoderParameters(1)
            ps.Param(0) = New EncoderParameter(Encoder.Quality, CLng(q))
            bmp.Save(s, enc, ps)
        End Sub

        ''' <summary>A PDF 1.4 file of one page (the image at 96 dpi) drawing the JPEG (DCTDecode).</summary>
        Private Shared Sub WritePdf(fileName As String, jpg As Byte(), w As Integer, h As Integer)
            Dim pw = w * 3 \ 4, ph = h * 3 \ 4
            Dim content = String.Format(CultureInfo.InvariantCulture, "q {0} 0 0 {1} 0 0 cm /Im0 Do Q", pw, ph)
            Dim objs = {"<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                String.Format(CultureInfo.InvariantCulture, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /XObject << /Im0 4 0 R >> >> /Contents 5 0 R >>", pw, ph),
                String.Format(CultureInfo.InvariantCulture, "<< /Type /XObject /Subtype /Image /Width {0} /Height {1} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {2} >>", w, h, jpg.Length),
                "<< /Length " & content.Length & " >>"}
            Dim streams = {Nothing, Nothing, Nothing, jpg, Text.Encoding.ASCII.GetBytes(content)}
            Using fs = File.Create(fileName)
                Dim put = Sub(s As String)
                              Dim b = Text.Encoding.ASCII.GetBytes(s)
                              fs.Write(b, 0, b.Length)
                          End Sub
                Dim offsets As New List(Of Long)
                put("%PDF-1.4" & vbLf)
                For i = 0 To objs.Length - 1
                    offsets.Add(fs.Position)
                    put((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf)
                    If streams(i) IsNot Nothing Then
                        put("stream" & vbLf)
                        fs.Write(streams(i), 0, streams(i).Length)
                        put(vbLf & "endstream" & vbLf)
                    End If
                    put("endobj" & vbLf)
                Next
                Dim xref = fs.Position
                put("xref" & vbLf & "0 " & (objs.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    put(o.ToString("D10") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (objs.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub
    End Class

    Public Class ImageExport
        Public ReadOnly JPEG, Bitmap, PDF As ImageExportFormat

        Friend Sub New(c As TChart)
            JPEG = New ImageExportFormat(c, ImageFormat.Jpeg)
            Bitmap = New ImageExportFormat(c, ImageFormat.Bmp)
            PDF = New ImageExportFormat(c, Nothing)
        End Sub
    End Class

    Public Class Export
        Public ReadOnly Image As ImageExport

        Friend Sub New(c As TChart)
            Image = New ImageExport(c)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Friend chart As TChart

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.chart = chart
            MyBase.InsertItem(index, item)
            chart.Changed()
        End Sub

        ''' <summary>Also lets go of the removed series in the tools that follow one.</summary>
        Public Sub RemoveAllSeries()
            For Each t In chart.Tools.OfType(Of CursorTool)()
                If Contains(t.Series) Then t.Series = Nothing
            Next
            Clear()
            chart.Changed()
        End Sub
    End Class

    Public Class CustomAxes
        Inherits Collection(Of Axis)
        Friend chart As TChart

        Protected Overrides Sub InsertItem(index As Integer, item As Axis)
            item.chart = chart
            MyBase.InsertItem(index, item)
            chart.Changed()
        End Sub

        Public Sub RemoveAll()
            Clear()
            chart.Changed()
        End Sub
    End Class

    Public Class Axes
        Public ReadOnly Bottom As New Axis With {.Horizontal = True}
        Public ReadOnly Custom As New CustomAxes

        Friend Sub New(c As TChart)
            Bottom.chart = c
            Custom.chart = c
        End Sub
    End Class

    Public Class ToolsCollection
        Inherits Collection(Of Tool)
        Friend chart As TChart

        Protected Overrides Sub InsertItem(index As Integer, item As Tool)
            item.chart = chart
            MyBase.InsertItem(index, item)
            chart.Changed()
        End Sub
    End Class

End Namespace
