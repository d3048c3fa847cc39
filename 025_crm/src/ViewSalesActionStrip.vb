' A reusable strip of six action buttons for a sales view: each button's click is turned into a
' matching parameterless event that the hosting form handles. The host turns actions on or off
' through the Enabled properties, and hides some through the Visible properties. Every property
' reads and writes the button's own state directly, with no backing field, so the strip keeps
' nothing of its own that could go stale.
Partial Public Class ViewSalesActionStrip
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' None of these events carries arguments, so a handler gets no sender or selection and must
    ''' take the current item from its own state.
    ''' </summary>
    Public Event OnReOpen() 'open an old solution i.e. change from C to A
    Public Event OnClose() 'close a solution i.e. change status A to C
    Public Event OnCopy() 'copys the application
    Public Event OnNew() 'copys the application to a new workflow with the application form empty
    Public Event OnOpen() 'opens the selected workflow
    Public Event OnDelete()

    ''' <summary>
    ''' DefaultValue only tells the designer which value to leave out of generated code; it does not
    ''' set the button at runtime.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property ReopenEnabled() As Boolean
        Get
            ' A disabled button raises no Click, so setting this to False also stops OnReOpen from
            ' firing.
            Return btnReOpen.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnReOpen.Enabled = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Property CloseEnabled() As Boolean
        Get
            Return btnClose.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnClose.Enabled = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Property CopyEnabled() As Boolean
        Get
            Return btnCopy.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnCopy.Enabled = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Property NewEnabled() As Boolean
        Get
            Return btnNew.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnNew.Enabled = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Property OpenEnabled() As Boolean
        Get
            Return btnOpen.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnOpen.Enabled = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Property DeleteEnabled() As Boolean
        Get
            Return btnDelete.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnDelete.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Control.Visible reads False while the strip or any parent is hidden, so this getter can
    ''' return False even right after True was assigned.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property DeleteVisible() As Boolean
        Get
            Return btnDelete.Visible
        End Get
        Set(ByVal value As Boolean)
            btnDelete.Visible = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ReOpenVisible() As Boolean
        Get
            Return btnReOpen.Visible
        End Get
        Set(ByVal value As Boolean)
            btnReOpen.Visible = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Public Property CopyVisible() As Boolean
        Get
            Return btnCopy.Visible
        End Get
        Set(ByVal value As Boolean)
            btnCopy.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Each handler only relays the click; sender and e are dropped.
    ''' </summary>
    Private Sub btnReOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReOpen.Click
        RaiseEvent OnReOpen()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        RaiseEvent OnClose()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        RaiseEvent OnCopy()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        RaiseEvent OnNew()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        RaiseEvent OnOpen()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' A hidden or disabled delete button gets no clicks, so both DeleteEnabled and
        ' DeleteVisible gate this event.
        RaiseEvent OnDelete()
    End Sub
End Class
