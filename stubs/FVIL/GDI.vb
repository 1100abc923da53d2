' Stand-in for the FVIL image library's display settings (see the README): plain properties that
' the form's Designer sets. The image view reads BkColor, Magnification and OverlayAscope; the rest
' are held and handed back.
Namespace FVIL.GDI

    Public Enum BackBufferMode
        None
    End Enum

    Public Enum HatchStyle
        None
    End Enum

    Public Enum BrushStyle
        None
    End Enum

    Public Enum BkMode
        TRANSPARENT = 1
        OPAQUE = 2
    End Enum

    Public Enum ScalingMode
        None
    End Enum

    Public Enum MaskCursorMode
        None
    End Enum

    Public Enum PenStyle
        None
    End Enum

    Public Enum FigureStyle
        None
    End Enum

    ' What every settings object carries.
    Public MustInherit Class CFviGdiObject
        Public Property AllocateOption As AllocateOption
        Public Property DenyDisposeBody As Boolean
        Public Property ErrorCode As Integer
    End Class

    Public Class CFviGdiBrush
        Inherits CFviGdiObject
        Public Property Color As Color
        Public Property Hatch As HatchStyle
        Public Property Style As BrushStyle
    End Class

    Public Class CFviGdiPen
        Inherits CFviGdiObject
        Public Property Color As Color
        Public Property Style As PenStyle
        Public Property Width As UInteger
    End Class

    ' What points and rectangles share.
    Public MustInherit Class CFviGdiFigure
        Inherits CFviGdiObject
        Public Property BkColor As Color
        Public Property BkMode As BkMode
        Public Property Brush As CFviGdiBrush
        Public Property Pen As CFviGdiPen
        Public Property Enable As Boolean
        Public Property [Select] As Boolean
    End Class

    Public Class CFviGdiPoint
        Inherits CFviGdiFigure
        Public Property Size As Size
        Public Property Style As FigureStyle
        Public Property X As Double
        Public Property Y As Double
    End Class

    Public Class CFviGdiRectangle
        Inherits CFviGdiFigure
        Public Property Left As Double
        Public Property Top As Double
        Public Property Right As Double
        Public Property Bottom As Double
        Public Property FillAlpha As Byte
        Public Property FillColor As Color
        Public Property FillEnable As Boolean
        Public Property RoundSize As Size
    End Class

    ' What the overlays share.
    Public MustInherit Class CFviDrawOverlay
        Inherits CFviGdiObject
        Public Property Active As Boolean
        Public Property Enable As Boolean
        Public Property Scaling As Boolean
        Public Property ScalingMode As ScalingMode
    End Class

    Public Class CFviDrawAscope
        Inherits CFviDrawOverlay
    End Class

    Public Class CFviDrawGrid
        Inherits CFviDrawOverlay
    End Class

    Public Class CFviDrawProcarea
        Inherits CFviDrawOverlay
    End Class

    Public Class CFviDrawPatternModify
        Inherits CFviDrawOverlay
        Public Property ColorEssential As Color
        Public Property ColorMask As Color
        Public Property MaskBit As Data.Pattern.MaskBit
        Public Property MaskCursorMode As MaskCursorMode
        Public Property MaskCursorSize As Size
    End Class

    Public Class CFviDrawPatternRegist
        Inherits CFviDrawOverlay
        Public Property CenterMark As CFviGdiPoint
        Public Property RegistRect As CFviGdiRectangle
    End Class

    Public Class CFviDisplay
        Inherits CFviGdiObject
        Public Property BackBufferMode As BackBufferMode
        Public Property BackBufferSize As Size
        Public Property Background As CFviGdiBrush
        Public Property BkColor As Color = Color.White
        Public Property BkMode As BkMode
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
        Public Property OverlayGrid As CFviDrawGrid
        Public Property OverlayPatternModify As CFviDrawPatternModify
        Public Property OverlayPatternRegist As CFviDrawPatternRegist
        Public Property OverlayProcarea As CFviDrawProcarea
        Public Property PixelMode As PixelMode
    End Class

End Namespace
