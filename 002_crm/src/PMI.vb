Public Class PMI

#Region " Class Scope declarations "

    ''' <summary>
    ''' Contains all the Client Data
    ''' </summary>
    Private m_ClientData As crmDBA.Client

    ''' <summary>
    ''' Gets / Sets the Client Data object that will be used to save this UDC data 
    ''' </summary>
    Public Property ClientData() As crmDBA.Client
        Get
            Return m_ClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            m_ClientData = Value
        End Set
    End Property

    ''' <summary>
    ''' Determines whether to show the add to integration and PDP buttons
    ''' </summary>
    Private _ShowIntegrationButtons As Boolean = True

    ''' <summary>
    ''' Determines whether to show the add to integration and PDP buttons
    ''' </summary>
    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' ClientData must be set before this fires, because the read-only check uses it with no null
    ''' test.
    ''' </summary>
    Private Sub optExcess_ValueChanged(ByVal sender As Object, ByVal [value] As Boolean) Handles optExcess.ValueChanged

        'Decide whether to enable the dependants
        Dim isReadOnly As Boolean = m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        If [value] = True Then
            PanelExcess.Visible = True
            ' When read-only, accepted excess details stay visible but the panel is disabled so
            ' they cannot be edited.
            PanelExcess.Enabled = Not isReadOnly
        Else
            PanelExcess.Visible = False
            ' Hiding and disabling together match the panel's starting state from the designer.
            PanelExcess.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Set or Get whether the control is read only
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The setter pushes the read-only state to the child controls at once; setting the
            ' field alone would not.
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

#Region " Force controls to read only "

    Dim mReadOnly As Boolean = False

#End Region

End Class
