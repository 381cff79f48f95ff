' Stand-in for the vendor's vision library (FVIL): display settings and the drawing objects that the
' main form's designer sets. They only hold their values; CFviImageView paints from CFviDisplay.
Namespace FVIL.GDI

    ' What every object of the library carries.
    Public Class CFviGdiBase
        Public Property AllocateOption As Byte
        Public Property DenyDisposeBody As Boolean
        Public Property ErrorCode As Integer
    End Class

    Public Class CFviDisplay
        Inherits CFviGdiBase
        Public Property BackBufferMode As Byte
        Public Property BackBufferSize As Size
        Public Property Background As New CFviGdiBrush
        Public Property BkColor As Color = Color.White
        Public Property BkMode As Byte
        Public Property DisplayChannel As Integer
        Public Property DisplayRect As Rectangle
        Public Property EssentialMaskColor As Color
        Public Property EssentialMaskEnable As Boolean
        Public Property HalftoneMode As Boolean
        Public Property ImageSize As Size
        Public Property Magnification As Double = 1.0
        Public Property MaskAlpha As Byte
        Public Property MaskColor As Color
        Public Property MaskEnable As Boolean
        Public Property OverlayAscope As New CFviDrawAscope
        Public Property OverlayGrid As New CFviDrawGrid
        Public Property OverlayPatternModify As New CFviDrawPatternModify
        Public Property OverlayPatternRegist As New CFviDrawPatternRegist
        Public Property OverlayProcarea As New CFviDrawProcarea
        Public Property PixelMode As Byte
    End Class

    ' What every overlay carries: Enable shows it.
    Public Class CFviDrawBase
        Inherits CFviGdiBase
        Public Property Active As Boolean
        Public Property Enable As Boolean
        Public Property Scaling As Boolean
        Public Property ScalingMode As Byte
    End Class

    Public Class CFviDrawAscope
        Inherits CFviDrawBase
    End Class

    Public Class CFviDrawGrid
        Inherits CFviDrawBase
    End Class

    Public Class CFviDrawProcarea
        Inherits CFviDrawBase
    End Class

    Public Class CFviDrawPatternModify
        Inherits CFviDrawBase
        Public Property ColorEssential As Color
        Public Property ColorMask As Color
        Public Property MaskBit As Byte
        Public Property MaskCursorMode As Byte
        Public Property MaskCursorSize As Size
    End Class

    Public Class CFviDrawPatternRegist
        Inherits CFviDrawBase
        Public Property CenterMark As CFviGdiPoint
        Public Property RegistRect As CFviGdiRectangle
    End Class

    Public Class CFviGdiBrush
        Inherits CFviGdiBase
        Public Property Color As Color
        Public Property Hatch As Byte
        Public Property Style As Byte
    End Class

    Public Class CFviGdiPen
        Inherits CFviGdiBase
        Public Property Color As Color
        Public Property Style As Byte
        Public Property Width As UInteger
    End Class

    ' What the point and the rectangle both carry.
    Public Class CFviGdiFigure
        Inherits CFviGdiBase
        Public Property BkColor As Color
        Public Property BkMode As Byte
        Public Property Brush As CFviGdiBrush
        Public Property Enable As Boolean
        Public Property Pen As CFviGdiPen
        Public Property [Select] As Boolean
    End Class

    Public Class CFviGdiPoint
        Inherits CFviGdiFigure
        Public Property Size As Size
        Public Property Style As Byte
        Public Property X As Integer
        Public Property Y As Integer
    End Class

    Public Class CFviGdiRectangle
        Inherits CFviGdiFigure
        Public Property Bottom As Integer
        Public Property FillAlpha As Byte
        Public Property FillColor As Color
        Public Property FillEnable As Boolean
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property RoundSize As Size
        Public Property Top As Integer
    End Class

End Namespace
