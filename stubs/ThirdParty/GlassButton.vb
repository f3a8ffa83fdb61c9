' Stand-in for the third-party EnhancedGlassButton.GlassButton control, which can't be had here.
' It is a plain clickable button that shows its Text and colours; it keeps only the members the
' program's designer files set.
Namespace EnhancedGlassButton

    Public Class GlassButton
        Inherits Button

        Public Property AlternativeFocusBorderColor As Color = Color.White
        Public Property GlowColor As Color = Color.White
        Public Property AnimateGlow As Boolean
        Public Property CornerRadius As Integer

    End Class

End Namespace
