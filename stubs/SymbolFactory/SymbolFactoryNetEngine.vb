' Stand-in for the SymbolFactoryNetEngine part of the SymbolFactory .NET symbol library, which no
' package registry serves: the bands and option enums that the Aguas forms use. A band is a
' breakpoint with a colour; DiscreteValue switches it on. A change repaints the control holding it.
Namespace Global.SymbolFactoryNetEngine

    ' Values as the designer code writes them, by name or by number. The pump's WrOnly_4 (2) is
    ' the mode that colours the symbol by the band switched on.
    Public Enum AnimationModeOptions
        WrOnly_4 = 2
    End Enum

    Public Enum BackStyleOptions
        bsTransparent = 0
    End Enum

    Public Enum BandStyleOptions
        LeftTriangleRight = 0
        LeftTriangleLeft = 1
        RightTriangleLeft = 2
        RightTriangleRight = 4
        CenterTriangle = 5
    End Enum

    Public Enum CutawayBandStyleOptions
        Plain = 0
    End Enum

    Public Enum FlipOptions
        FlipHorizontal = 1
    End Enum

    Public Class Band
        Friend Owner As Control
        Friend ReadOnly Color As Color
        Private BreakPoint As Double
        Private IsOn As Boolean

        Public Sub New(ByVal BandBreakPoint As Double, ByVal IntBreakPoint As Integer, ByVal DiscreteValue As Boolean, ByVal Style As BandStyleOptions, ByVal BandColor As Color, ByVal Name As String)
            BreakPoint = BandBreakPoint
            IsOn = DiscreteValue
            Color = BandColor
        End Sub

        Public Property DiscreteValue As Boolean
            Get
                Return IsOn
            End Get
            Set(ByVal value As Boolean)
                IsOn = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Property BandBreakPoint As Double
            Get
                Return BreakPoint
            End Get
            Set(ByVal value As Double)
                BreakPoint = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class CutawayBands
        Inherits Band

        Public Sub New(ByVal BandBreakPoint As Double, ByVal IntBreakPoint As Integer, ByVal DiscreteValue As Boolean, ByVal Style As CutawayBandStyleOptions, ByVal BandColor As Color, ByVal Name As String)
            MyBase.New(BandBreakPoint, IntBreakPoint, DiscreteValue, BandStyleOptions.LeftTriangleRight, BandColor, Name)
        End Sub
    End Class

    ' The bands of one control; each band added learns its control.
    Public Class BandCollection
        Inherits ObjectModel.Collection(Of Band)
        Private ReadOnly Owner As Control

        Friend Sub New(ByVal Owner As Control)
            Me.Owner = Owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Band)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

End Namespace
