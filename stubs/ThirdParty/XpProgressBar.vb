' Stand-in for the third-party Framework.Controls.XpProgressBar control, which can't be had here.
' It paints the share of Position between PositionMin and PositionMax and shows its Text, with only
' the members the program's designer files and handlers use.
Namespace Framework.Controls

    Public Enum GradientMode
        Vertical
        VerticalCenter
    End Enum

    Public Class XpProgressBar
        Inherits Control

        Private m_Position As Integer
        Private m_PositionMin As Integer
        Private m_PositionMax As Integer = 100

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property ColorBackGround As Color = Color.White
        Public Property ColorBarBorder As Color = Color.Green
        Public Property ColorBarCenter As Color = Color.LightGreen
        Public Property ColorText As Color = Color.Black
        Public Property GradientStyle As GradientMode
        Public Property SteepDistance As Byte
        Public Property SteepWidth As Byte
        Public Property TextShadowAlpha As Byte

        Public Property Position As Integer
            Get
                Return m_Position
            End Get
            Set(value As Integer)
                m_Position = Math.Max(m_PositionMin, Math.Min(m_PositionMax, value))
                Invalidate()
            End Set
        End Property

        Public Property PositionMin As Integer
            Get
                Return m_PositionMin
            End Get
            Set(value As Integer)
                m_PositionMin = value
                Invalidate()
            End Set
        End Property

        Public Property PositionMax As Integer
            Get
                Return m_PositionMax
            End Get
            Set(value As Integer)
                m_PositionMax = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        ''' <summary>
        ''' The bar is drawn as one flat rectangle in ColorBarCenter, and GradientStyle, SteepWidth
        ''' and SteepDistance are stored but never read here, unlike the real XpProgressBar, which
        ''' draws the bar as spaced steps shaded with a gradient between its bar colours.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Using back As New SolidBrush(ColorBackGround)
                g.FillRectangle(back, ClientRectangle)
            End Using
            Dim range As Integer = m_PositionMax - m_PositionMin
            If range > 0 Then
                Dim barWidth As Integer = CInt((Width - 2) * (m_Position - m_PositionMin) / range)
                If barWidth > 0 Then
                    Using bar As New SolidBrush(ColorBarCenter)
                        g.FillRectangle(bar, 1, 1, barWidth, Height - 2)
                    End Using
                End If
            End If
            Using border As New Pen(ColorBarBorder)
                g.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
            End Using
            TextRenderer.DrawText(g, Text, Font, ClientRectangle, ColorText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

    End Class

End Namespace
