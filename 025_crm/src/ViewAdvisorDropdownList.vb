''' <summary>
''' Advisor drop-down that lists users through the global user object, optionally led by "All", and
''' raises OnAdvisorSelected on selection changes once its data has been loaded.
''' </summary>
Public Class ViewAdvisorDropdownList

#Region " Properties "

    Public Event OnAdvisorSelected()
    Private m_DataLoaded As Boolean = False

#End Region

#Region " Load Data "

    Public Sub LoadData(ByVal UserRef As String, ByVal IsAdvisor As Boolean, ByVal ViewOwnWorkOnly As Boolean)
        cboAdvisor.Items.Clear()
        ' "All" is offered only when the user may see work beyond their own.
        If Not ViewOwnWorkOnly Then cboAdvisor.Items.Add("All")
        ' The reference is passed to the fill call alongside the combo, so the list can be seeded
        ' with that user.
        GlobalApp.User.FillCombo(cboAdvisor, True, UserRef, False, False, False, False, False)
        ' Non-advisors get a locked list.
        cboAdvisor.Enabled = IsAdvisor
        m_DataLoaded = True
    End Sub

    Private Sub cboAdvisor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAdvisor.SelectedIndexChanged
        ' Changes made before the first LoadData raise nothing.
        If m_DataLoaded Then
            RaiseEvent OnAdvisorSelected()
        End If
    End Sub

#End Region

#Region " ReadOnly "

    Private mReadOnly As Boolean = False

    <System.ComponentModel.Browsable(True)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            cboAdvisor.Enabled = Not mReadOnly
        End Set
    End Property

#End Region

#Region " SelectedAdvisor "

    <System.ComponentModel.Browsable(False)> _
    Public Property SelectedAdvisor() As String
        Get
            Return cboAdvisor.Text
        End Get
        Set(ByVal value As String)
            cboAdvisor.Text = value
        End Set
    End Property

#End Region

End Class
