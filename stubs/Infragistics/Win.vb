' Stand-in for the Infragistics WinForms library (Infragistics.Win), an outside library no package
' registry serves: the shared appearance, border and list types the controls use.
Imports System.Drawing

Namespace Infragistics.Win

    Public Enum UIElementBorderStyle
        None
        Solid
    End Enum

    Public Enum DropDownStyle
        DropDown
        DropDownList
    End Enum

    Public Enum ValueListSortStyle
        Ascending
    End Enum

    ''' <summary>
    ''' Colours of the Office 2003 look.
    ''' </summary>
    Public NotInheritable Class Office2003Colors
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property OutlookNavPaneBorder() As Color
            Get
                Return Color.FromArgb(0, 45, 150)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Colours a control or part of one is drawn in; a change is reported so the control redraws.
    ''' </summary>
    Public Class Appearance
        Private m_BackColor As Color = Color.Empty
        Private m_BorderColor As Color = Color.Empty

        Public Event Changed As EventHandler

        Public Property BackColor() As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                m_BackColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return m_BorderColor
            End Get
            Set(ByVal value As Color)
                m_BorderColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The list of a drop-down tool.
    ''' </summary>
    Public Class ValueList
        Public Sub New(ByVal key As Integer)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Integer
        ''' <summary>
        ''' Narrowest width of the open list, in pixels; 0 fits the list to its tool.
        ''' </summary>
        Public Property DropDownListMinWidth As Integer
    End Class

End Namespace
