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

        ' White text by default, as a glass button shows on the program's black forms.
        Public Sub New()
            ForeColor = Color.White
        End Sub

        ' Mono's Button drops a caption that its padded text box can't hold, as on these 20-pixel
        ' high buttons, so the stand-in draws the caption over the face itself.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

    End Class

End Namespace
