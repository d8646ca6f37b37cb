' Stand-in for LidorSystems.IntegralUI.Style: the style objects that the forms' designers and the list
' items set. The list draws an item's back color from them; the rest is kept as set.
Namespace LidorSystems.IntegralUI.Style

    Public Enum CornerShape
        Square
        Squared
        Round
        Cut
        Boxed
    End Enum

    Public Enum LineStyle
        None
        [Single]
        Solid
    End Enum

    Public Enum FillStyle
        None
        SolidColor
        ColorFill
    End Enum

    Public Class BorderCornerShape
        Public Property TopLeft As CornerShape
        Public Property TopRight As CornerShape
        Public Property BottomLeft As CornerShape
        Public Property BottomRight As CornerShape
    End Class

    Public Class BackgroundStyle
        Public Property BackColor As Color = Color.Empty
        Public Property FillStyle As FillStyle = FillStyle.None
    End Class

    Public Class ControlColorStyle
        Inherits BackgroundStyle

        Public Property BorderColor As Color = Color.Empty
    End Class

    Public Class ControlFormatStyle
        Public Property BorderCornerShape As BorderCornerShape
        Public Property BorderLineStyle As LineStyle
        Public Property Font As Font
    End Class

    Public Class WatermarkImage
        Public Property Image As Image
    End Class

End Namespace
