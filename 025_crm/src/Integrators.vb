Imports GalnoRix.Intergration

''' <summary>
''' Picks, for one kind of integration (life, home, conveyancing, card payments...), which of the
''' integrations installed in InsuranceConfig.xml the firm offers. The choice is kept in the system
''' settings as one "INTL:" entry per integration, which the product and fact find screens read
''' back (SystemData.GetList); the button label is the caption of the matching quote button.
''' </summary>
Public Class Integrators

    Private m_Type As eIntegrationType
    Private m_Loaded As Boolean = False

    <System.ComponentModel.DefaultValue("")> _
    Public Property ButtonLabel() As String
        Get
            Return txtButtonLabel.Text
        End Get
        Set(ByVal Value As String)
            txtButtonLabel.Text = Value
            ' The label is edited only where a quote button uses it.
            txtButtonLabel.Visible = Value <> ""
            lbltxtButtonLabel.Visible = txtButtonLabel.Visible
        End Set
    End Property

    Private Function SettingPrefix() As String
        Return "INTL:" & m_Type.ToString & ":"
    End Function

    ''' <summary>
    ''' Lists the installed integrations of this type, ticking those the firm offers.
    ''' </summary>
    Public Sub SetUpList(ByVal IntegrationType As eIntegrationType)
        m_Type = IntegrationType
        lstIntegrations.Items.Clear()
        Dim offered As Hashtable = GlobalApp.User.GetList(m_Type)
        Try
            Dim config As New GalnoRix.IntergrationSDK.Integrations
            config.Load()
            For Each detail As GalnoRix.IntergrationSDK.IntegrationDetail In config.IntegrationDetails
                If detail.IntegrationType = m_Type AndAlso Not lstIntegrations.Items.Contains(detail.IntegrationName) Then
                    lstIntegrations.Items.Add(detail.IntegrationName, offered.ContainsValue(detail.IntegrationName))
                End If
            Next
        Catch ex As Exception
            GlobalFunctions.LogError("Unable to read " & GalnoRix.IntergrationSDK.Integrations.FILENAME & " " & ex.Message, False, False)
        End Try
        m_Loaded = True
    End Sub

    ''' <summary>
    ''' Replaces the firm's offered integrations of this type with those ticked.
    ''' </summary>
    Public Sub Save()
        If Not m_Loaded Then Exit Sub
        Dim offered As Hashtable = GlobalApp.User.GetList(m_Type)
        For Each key As String In New ArrayList(offered.Keys)
            If Not lstIntegrations.CheckedItems.Contains(offered(key)) Then GlobalApp.User.DeleteValue(key)
        Next
        For Each name As String In lstIntegrations.CheckedItems
            If Not offered.ContainsValue(name) Then GlobalApp.User.SetValue(SettingPrefix() & name, name)
        Next
    End Sub

End Class
