' Picks one integration provider name for an integration type. The constructor fixes the type.
' GetProvider loads an InsurancePicker from GetIntegrations, which takes the user's configured
' names from GetIntegrationsList and keeps only those that crmLinks resolves. It then returns the
' single entry, or the user's dialog choice. The shared HasIntegrations and GetIntegrationsList
' query the user's list without needing an instance.
Imports System.Collections.Generic
Imports GalnoRix.IntergrationSDK

Public Class IntegrationPicker
    ''' <summary>
    ''' The setter stores its value as given, so setting Type after construction bypasses the
    ''' Insurance-to-Application mapping.
    ''' </summary>
    Public Property Type() As GalnoRix.Intergration.eIntegrationType
        Get
            Return _type
        End Get
        Set(ByVal Value As GalnoRix.Intergration.eIntegrationType)
            _type = Value
        End Set
    End Property
    Private _type As GalnoRix.Intergration.eIntegrationType

    Public Sub New(ByVal type As GalnoRix.Intergration.eIntegrationType)
        If type = GalnoRix.Intergration.eIntegrationType.Insurance Then
            'this type has been depracted.
            _type = GalnoRix.Intergration.eIntegrationType.Application
        Else
            _type = type
        End If
    End Sub

    Public Function GetProvider() As String

        Using picker As New InsurancePicker
            picker.lstProvider.DataSource = GetIntegrations()
            ' With no entries the message is shown and control falls through to return an empty
            ' string. With exactly one entry no dialog is shown.
            If picker.lstProvider.Items.Count = 0 Then
                GlobalFunctions.MsgBox("Sorry no Providers have been selected. Please see system setup to configure.", MsgBoxStyle.Information, "The Key", False)
            ElseIf (picker.lstProvider.Items.Count = 1) Then
                ' The sole entry is returned untrimmed and keeps any "(WebLink)  " prefix.
                Return CStr(picker.lstProvider.Items(0))
            Else
                picker.Text = GetDialogBoxTitleText()

                If picker.ShowDialog() = DialogResult.OK Then
                    Return picker.lstProvider.SelectedItem.ToString.Trim
                End If
            End If
        End Using
        ' An empty string means either that no providers were listed or that the dialog was closed
        ' without OK.
        Return ""
    End Function

    Public Shared Function HasIntegrations(ByVal type As GalnoRix.Intergration.eIntegrationType) As Boolean
        Return GetIntegrationsList(type).Count > 0
    End Function


    Public Shared Function GetIntegrationsList(ByVal type As GalnoRix.Intergration.eIntegrationType) As Hashtable
        Return GlobalApp.User.GetList(type)
    End Function
    Private Function GetIntegrations() As List(Of String)
        Dim info As IntegrationDetail
        Dim list As New List(Of String)
        Dim names As Hashtable = GetIntegrationsList(Me._type)
        ' A missing list gives an empty result, so GetProvider shows its no-providers message.
        If names Is Nothing Then Return list

        ' The hashtable's values, not its keys, are the names, and Hashtable order is unspecified,
        ' so list order is not guaranteed.
        For Each name As String In names.Values
            info = New IntegrationDetail()
            info = crmLinks.Integrations.GetIntegration(name, Type)
            ' Names that GetIntegration cannot resolve are dropped without notice.
            If Not info Is Nothing Then
                If info.IntegrationMethod = GalnoRix.Intergration.eIntegrationMethod.Weblink Then
                    ' For example, a weblink named "X" is listed as "(WebLink)  X", with two
                    ' spaces.
                    list.Add("(WebLink)  " & info.IntegrationName)
                Else
                    list.Add(info.IntegrationName)
                End If
            End If
        Next
        Return list
    End Function

    Private Function GetDialogBoxTitleText() As String
        ' For example, AML gives "Available AML Providers.", while Application falls to the
        ' default and gives "Available Application Insurance Providers.".
        Select Case Type
            Case GalnoRix.Intergration.eIntegrationType.AML, GalnoRix.Intergration.eIntegrationType.IDAuth
                Return String.Format("Available {0} Providers.", Type.ToString)
            Case GalnoRix.Intergration.eIntegrationType.SecuredLoans
                Return "Available Secured Loan Providers"
            Case Else
                Return String.Format("Available {0} Insurance Providers.", Type.ToString)
        End Select
    End Function
End Class
