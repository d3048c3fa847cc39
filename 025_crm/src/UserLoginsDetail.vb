''' <summary>
''' One stored login of a user for an outside service. The account list offers the services that
''' read a login (the integrations of InsuranceConfig.xml that need one, Exchange, MTE, Legal &amp;
''' General); picking one names the fields the way that service uses them.
''' </summary>
Public Class UserLoginsDetail

    ''' <summary>
    ''' The account the login is stored under; any name may be typed.
    ''' </summary>
    Public Property AccountName() As String
        Get
            Return cboAccount.Text.Trim
        End Get
        Set(ByVal Value As String)
            cboAccount.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills the account list: the fixed services first, then every configured integration that
    ''' asks for a user name or password, each name once.
    ''' </summary>
    Public Sub LoadDescriptions()
        cboAccount.Items.Clear()
        AddDescription(New UserLoginDescription With {.Name = "Exchange", .Username = "User name", .Password = "Password", .Website = "Exchange mailbox"})
        AddDescription(New UserLoginDescription With {.Name = "MTE", .Username = "User name", .Password = "Password"})
        AddDescription(New UserLoginDescription With {.Name = "Legal & General", .Username = "Life agency number", .Password = "GI agency number"})

        Try
            Dim config As New GalnoRix.IntergrationSDK.Integrations
            config.Load()
            For Each detail As GalnoRix.IntergrationSDK.IntegrationDetail In config.IntegrationDetails
                If detail.UserNameRequired OrElse detail.PasswordRequired Then
                    AddDescription(New UserLoginDescription With {.Name = detail.IntegrationName, .Username = "User name", .Password = "Password", .Website = detail.Url})
                End If
            Next
        Catch ex As Exception
            ' Without InsuranceConfig.xml only the fixed services are offered.
        End Try
    End Sub

    Private Sub AddDescription(ByVal description As UserLoginDescription)
        For Each item As Object In cboAccount.Items
            If String.Compare(item.ToString, description.Name, True) = 0 Then Exit Sub
        Next
        cboAccount.Items.Add(description)
    End Sub

    Private Sub cboAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAccount.SelectedIndexChanged
        Dim description As UserLoginDescription = TryCast(cboAccount.SelectedItem, UserLoginDescription)
        If description Is Nothing Then Exit Sub
        lblUserName.Text = description.Username
        lblPassword.Text = description.Password
        If description.OtherData <> "" Then lblOther.Text = description.OtherData
        If description.Notes <> "" Then lblNotes.Text = description.Notes
    End Sub

    ''' <summary>
    ''' A login needs an account name; OK is refused without one.
    ''' </summary>
    Private Sub UserLoginsDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = DialogResult.OK AndAlso AccountName = "" Then
            GlobalFunctions.MsgBox("Please enter the account name", MsgBoxStyle.Information, "The Key", False)
            e.Cancel = True
        End If
    End Sub

End Class
