' Stand-in for the outside RibbonStyle library (not served by any registry): the ribbon-look
' button of the start screen, drawn on a WinForms Button with the members the screen sets.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace RibbonStyle

    ''' <summary>
    ''' A flat button with a rounded, coloured base that lights up (fading in) under the mouse
    ''' and darkens while pressed; its image sits beside the text.
    ''' </summary>
    Public Class RibbonMenuButton
        Inherits Button

        Public Enum e_arrow
            A_Down
        End Enum

        Public Enum e_groupPos
            P_Not
        End Enum

        Public Enum e_imagelocation
            P_MenuText
        End Enum

        Public Enum e_showbase
            B_auto
        End Enum

        Public Enum e_splitbutton
            S_none
        End Enum

        Private WithEvents m_FadeTimer As New Timer
        Private m_Hot As Boolean
        Private m_Down As Boolean
        ''' <summary>
        ''' 0 = base colour, 255 = full hover colour; moves by FadingSpeed per timer tick.
        ''' </summary>
        Private m_Fade As Integer

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
            m_FadeTimer.Interval = 20
        End Sub

        Public Property Arrow As e_arrow
        Public Property GroupPos As e_groupPos
        Public Property ImageLocation As e_imagelocation
        Public Property ShowBase As e_showbase
        Public Property SplitButton As e_splitbutton
        Public Property ColorBase As Color = Color.LightGray
        Public Property ColorBaseStroke As Color = Color.White
        Public Property ColorOn As Color = Color.Orange
        Public Property ColorOnStroke As Color = Color.DarkGray
        Public Property ColorPress As Color = Color.White
        Public Property ColorPressStroke As Color = Color.White
        Public Property FadingSpeed As Integer = 35
        ''' <summary>
        ''' Gap between the left edge and the image.
        ''' </summary>
        Public Property ImageOffset As Integer
        ''' <summary>
        ''' Largest image size drawn; (0, 0) draws the image at its own size.
        ''' </summary>
        Public Property MaxImageSize As Point
        ''' <summary>
        ''' Where, relative to the button, its context menu opens on a click.
        ''' </summary>
        Public Property MenuPos As Point
        Public Property Radius As Integer = 6
        Public Property SplitDistance As Integer
        ''' <summary>
        ''' Heading drawn above the text; empty for none.
        ''' </summary>
        Public Property Title As String = ""
        ''' <summary>
        ''' With KeepPress a click toggles the pressed look, kept in IsPressed.
        ''' </summary>
        Public Property KeepPress As Boolean
        Public Property IsPressed As Boolean

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            m_Hot = True
            m_FadeTimer.Start()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            m_Hot = False
            m_FadeTimer.Start()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            m_Down = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            m_Down = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If KeepPress Then IsPressed = Not IsPressed
            If Not ContextMenuStrip Is Nothing Then ContextMenuStrip.Show(Me, MenuPos)
            MyBase.OnClick(e)
        End Sub

        Private Sub m_FadeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_FadeTimer.Tick
            Dim speed As Integer = Math.Max(1, FadingSpeed)
            If m_Hot Then
                m_Fade = Math.Min(255, m_Fade + speed)
            Else
                m_Fade = Math.Max(0, m_Fade - speed)
            End If
            If m_Fade = 0 OrElse m_Fade = 255 Then m_FadeTimer.Stop()
            Invalidate()
        End Sub

        Private Shared Function Blend(ByVal fromColor As Color, ByVal toColor As Color, ByVal amount As Integer) As Color
            Return Color.FromArgb(fromColor.A + (CInt(toColor.A) - fromColor.A) * amount \ 255, _
                                  fromColor.R + (CInt(toColor.R) - fromColor.R) * amount \ 255, _
                                  fromColor.G + (CInt(toColor.G) - fromColor.G) * amount \ 255, _
                                  fromColor.B + (CInt(toColor.B) - fromColor.B) * amount \ 255)
        End Function

        Private Function RoundedRectangle(ByVal bounds As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath
            Dim d As Integer = Math.Max(1, Math.Min(Radius * 2, Math.Min(bounds.Width, bounds.Height)))
            path.AddArc(bounds.X, bounds.Y, d, d, 180, 90)
            path.AddArc(bounds.Right - d, bounds.Y, d, d, 270, 90)
            path.AddArc(bounds.Right - d, bounds.Bottom - d, d, d, 0, 90)
            path.AddArc(bounds.X, bounds.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            If Not Parent Is Nothing Then
                g.Clear(If(BackColor = Color.Transparent, Parent.BackColor, BackColor))
            Else
                g.Clear(BackColor)
            End If

            ' B_auto: the base shows only while the mouse is over the button or it is pressed.
            Dim pressed As Boolean = m_Down OrElse IsPressed
            If pressed OrElse m_Fade > 0 Then
                Dim fill As Color = If(pressed, ColorPress, Blend(ColorBase, ColorOn, m_Fade))
                Dim stroke As Color = If(pressed, ColorPressStroke, Blend(ColorBaseStroke, ColorOnStroke, m_Fade))
                Using path As GraphicsPath = RoundedRectangle(New Rectangle(0, 0, Width - 1, Height - 1)), brush As New SolidBrush(fill), pen As New Pen(stroke)
                    g.FillPath(brush, path)
                    g.DrawPath(pen, path)
                End Using
            End If

            Dim x As Integer = ImageOffset
            If Not Image Is Nothing Then
                Dim size As Size = Image.Size
                If MaxImageSize.X > 0 Then size.Width = Math.Min(size.Width, MaxImageSize.X)
                If MaxImageSize.Y > 0 Then size.Height = Math.Min(size.Height, MaxImageSize.Y)
                g.DrawImage(Image, New Rectangle(x, (Height - size.Height) \ 2, size.Width, size.Height))
                x += size.Width + 4
            End If

            Dim textBounds As New Rectangle(x, 0, Math.Max(0, Width - x - SplitDistance), Height)
            Dim flags As TextFormatFlags = TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
            If Title <> "" Then
                Using titleFont As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(g, Title, titleFont, New Rectangle(x, 0, textBounds.Width, Height \ 2), ForeColor, flags)
                End Using
                textBounds = New Rectangle(x, Height \ 2, textBounds.Width, Height - Height \ 2)
            End If
            TextRenderer.DrawText(g, Text, Font, textBounds, If(Enabled, ForeColor, SystemColors.GrayText), flags)

            If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(g, New Rectangle(2, 2, Width - 4, Height - 4))
        End Sub

    End Class

End Namespace
