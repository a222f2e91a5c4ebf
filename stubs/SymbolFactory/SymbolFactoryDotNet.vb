Imports System.Drawing.Drawing2D
Imports SymbolFactoryNetEngine

' Stand-in for the SymbolFactoryDotNet controls of the SymbolFactory .NET symbol library, which no
' package registry serves: only the members the Aguas forms use. StandardControl draws a plain
' symbol by its category (tank frame, round pump or sensor, box for pipes and flow meters) in its
' fill colour, or in the colour of a band switched on when its animation mode is WrOnly_4.
' CutawayControl draws a level between LevelMin and LevelMax, in the colour of the highest band
' the level has reached (when that band has a colour) or else in its fill colour.
Namespace Global.SymbolFactoryDotNet

    ' The designer's debug data of a symbol; the drawing needs none of it.
    Public Class DebugClass
        Public Sub New(ByVal Data As String)
        End Sub
    End Class

    Public MustInherit Class SymbolControl
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Public ReadOnly Property BandsCollection As BandCollection
        Public Property AnimationMode As AnimationModeOptions
        Public Property BlinkColor As Color
        Public Property FillColor As Color

        Protected Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BandsCollection = New BandCollection(Me)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' A symbol lies behind the form's other controls, so the labels placed over it show.
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            SendToBack()
        End Sub
    End Class

    Public Class StandardControl
        Inherits SymbolControl

        Public Property AnalogIntValue1 As Short
        Public Property AnalogValue1 As Double
        Public Property BackStyle As BackStyleOptions
        Public Property DebugData As DebugClass
        Public Property Flip As FlipOptions
        Public Property Stretch As Boolean
        Public Property SymbolHandle As Long
        Public Property Category As String = ""

        Private Function Shape() As GraphicsPath
            Dim Kind As String = Category.ToUpperInvariant()
            Dim p As New GraphicsPath(FillMode.Alternate)
            If Kind.Contains("TANK") Then
                p.AddRectangle(ClientRectangle)
                p.AddRectangle(Rectangle.Inflate(ClientRectangle, -6, -6))
            ElseIf Kind.Contains("PMP") Or Kind.Contains("SENS") Then
                p.AddEllipse(ClientRectangle)
            Else
                p.AddRectangle(ClientRectangle)
            End If
            Return p
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim c As Color = FillColor
            If AnimationMode = AnimationModeOptions.WrOnly_4 Then
                For Each b As Band In BandsCollection
                    If b.DiscreteValue Then c = b.Color
                Next
            End If
            Using br As New SolidBrush(c)
                e.Graphics.FillPath(br, Shape())
            End Using
        End Sub
    End Class

    Public Class CutawayControl
        Inherits SymbolControl

        Public Property EmptyColor As Color
        Private Values() As Double = {0, 0, 100}

        Private Property Value(ByVal i As Integer) As Double
            Get
                Return Values(i)
            End Get
            Set(ByVal v As Double)
                Values(i) = v
                Invalidate()
            End Set
        End Property

        Public Property Level As Double
            Get
                Return Value(0)
            End Get
            Set(ByVal v As Double)
                Value(0) = v
            End Set
        End Property

        Public Property LevelMin As Double
            Get
                Return Value(1)
            End Get
            Set(ByVal v As Double)
                Value(1) = v
            End Set
        End Property

        Public Property LevelMax As Double
            Get
                Return Value(2)
            End Get
            Set(ByVal v As Double)
                Value(2) = v
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim c As Color = FillColor
            Dim Top As Double = Double.MinValue
            For Each b As Band In BandsCollection
                If Level >= b.BandBreakPoint AndAlso b.BandBreakPoint > Top Then
                    Top = b.BandBreakPoint
                    c = If(b.Color.IsEmpty, FillColor, b.Color)
                End If
            Next
            Dim f As Double = (Level - LevelMin) / (LevelMax - LevelMin)
            If Double.IsNaN(f) Then f = 0
            Dim h As Integer = CInt(Height * Math.Max(0, Math.Min(1, f)))
            Using eb As New SolidBrush(EmptyColor), fb As New SolidBrush(c)
                e.Graphics.FillRectangle(eb, ClientRectangle)
                e.Graphics.FillRectangle(fb, 0, Height - h, Width, h)
            End Using
        End Sub
    End Class

End Namespace
