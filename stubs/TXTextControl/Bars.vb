' Stand-in for the outside TX Text Control library: the formatting button bar and the ruler
' that a TextControl is joined to through its ButtonBar and RulerBar properties.
Imports System.Drawing
Imports System.Windows.Forms

Namespace TXTextControl

    Public Enum ButtonBarBorderStyle
        Etched
    End Enum

    Public Enum RulerBarBorderStyle
        Etched
    End Enum

    Public Enum ButtonStyle
        Office2003
    End Enum

    ''' <summary>
    ''' Bold, italic, underline, bullets and alignment for the joined TextControl's selection.
    ''' </summary>
    Public Class ButtonBar
        Inherits ToolStrip

        Private m_TextControl As TextControl

        ''' <summary>
        ''' This stub offers only these seven buttons; the library's bar also has lists for the font
        ''' name and size.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            AddButton("B", "Bold", Sub() ToggleStyle(FontStyle.Bold))
            AddButton("I", "Italic", Sub() ToggleStyle(FontStyle.Italic))
            AddButton("U", "Underline", Sub() ToggleStyle(FontStyle.Underline))
            Items.Add(New ToolStripSeparator)
            AddButton("•", "Bullets", Sub() m_TextControl.SelectionBullet = Not m_TextControl.SelectionBullet)
            AddButton("L", "Align left", Sub() m_TextControl.SelectionAlignment = HorizontalAlignment.Left)
            AddButton("C", "Centre", Sub() m_TextControl.SelectionAlignment = HorizontalAlignment.Center)
            AddButton("R", "Align right", Sub() m_TextControl.SelectionAlignment = HorizontalAlignment.Right)
        End Sub

        ''' <summary>
        ''' Both styles are kept but never read, so the bar looks the same whatever is set; in the
        ''' library they change how the bar is drawn.
        ''' </summary>
        Public Property BorderStyle As ButtonBarBorderStyle
        Public Property ButtonStyle As ButtonStyle

        Friend Property TextControl() As TextControl
            Get
                Return m_TextControl
            End Get
            Set(ByVal value As TextControl)
                m_TextControl = value
                Enabled = Not value Is Nothing
            End Set
        End Property

        Private Sub AddButton(ByVal caption As String, ByVal tip As String, ByVal action As Action)
            Dim button As New ToolStripButton(caption)
            button.ToolTipText = tip
            AddHandler button.Click, Sub()
                                         If m_TextControl Is Nothing Then Exit Sub
                                         action()
                                         m_TextControl.Focus()
                                     End Sub
            Items.Add(button)
        End Sub

        Private Sub ToggleStyle(ByVal style As FontStyle)
            Dim current As Font = If(m_TextControl.SelectionFont, m_TextControl.Font)
            m_TextControl.SelectionFont = New Font(current, current.Style Xor style)
        End Sub
    End Class

    ''' <summary>
    ''' A centimetre ruler showing the page margins and the caret paragraph's indent.
    ''' </summary>
    Public Class RulerBar
        Inherits Control

        Private m_TextControl As TextControl

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Height = 25
        End Sub

        Public Property BorderStyle As RulerBarBorderStyle

        Friend Property TextControl() As TextControl
            Get
                Return m_TextControl
            End Get
            Set(ByVal value As TextControl)
                If Not m_TextControl Is Nothing Then RemoveHandler m_TextControl.SelectionChanged, AddressOf TextControl_SelectionChanged
                m_TextControl = value
                If Not value Is Nothing Then AddHandler value.SelectionChanged, AddressOf TextControl_SelectionChanged
                Invalidate()
            End Set
        End Property

        Private Sub TextControl_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            Invalidate()
        End Sub

        ''' <summary>
        ''' This ruler only paints, so indents and tabs cannot be dragged as they can on the
        ''' library's ruler. The border is always etched, whatever BorderStyle holds.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.Control)
            ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Etched)
            Dim pixelsPerCm As Single = g.DpiX / 2.54F
            If Not m_TextControl Is Nothing Then
                Using paper As New SolidBrush(Color.White)
                    g.FillRectangle(paper, 2, 4, Width - 4, Height - 8)
                End Using
            End If
            Using pen As New Pen(SystemColors.ControlDarkDark), brush As New SolidBrush(ForeColor)
                Dim cm As Integer = 0
                Dim x As Single = 0
                While x < Width
                    Dim tick As Integer = If(cm Mod 2 = 0, 8, 4)
                    g.DrawLine(pen, x, Height - 4 - tick, x, Height - 4)
                    If cm > 0 AndAlso cm Mod 2 = 0 Then g.DrawString(CStr(cm), Font, brush, x + 1, 2)
                    cm += 1
                    x = cm * pixelsPerCm
                End While
                If Not m_TextControl Is Nothing Then
                    Dim indent As Single = m_TextControl.SelectionIndent
                    g.FillPolygon(Brushes.DimGray, New PointF() {New PointF(indent - 4, Height - 4), New PointF(indent + 4, Height - 4), New PointF(indent, Height - 10)})
                End If
            End Using
        End Sub
    End Class

End Namespace
