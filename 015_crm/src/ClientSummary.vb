Imports System.Diagnostics.Process
Imports crmLinks
Imports crmLinks.crmCommon

Public Class ClientSummary

    ''' <summary>
    ''' Fills the summary labels from the first client record when the form loads; with no client
    ''' data loaded, the labels are left as designed.
    ''' </summary>
    Private Sub ClientSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If GlobalApp.ClientData Is Nothing Then
            Exit Sub
        End If
        With GlobalApp.ClientData

            Me.BackColor = Colours.Getcolor(UIColours.GridCaptionBackColour)
            ' Each name line joins title, first name and surname with single spaces, so empty
            ' parts leave extra spaces rather than being skipped.
            Me.lblName1.Text = .DB.Client(0).Title_1 & " " & .DB.Client(0).FirstName_1 & " " & .DB.Client(0).Surname_1
            Me.lblName2.Text = .DB.Client(0).Title_2 & " " & .DB.Client(0).FirstName_2 & " " & .DB.Client(0).Surname_2
            Me.Address1.Text = .DB.Client(0).PresentAddress_Line1_1 & "," & .DB.Client(0).PresentAddress_Line2_1 & "," & .DB.Client(0).PresentAddress_PostCode_1
            Me.Email.Text = .DB.Client(0).Email_1
            Me.Email2.Text = .DB.Client(0).Email_2
            ' Builds two lines of phone numbers, the first person's on the first line and the
            ' second person's on the next, each as labelled entries such as "H:123, W:456".
            Dim tel As String = ""

            If .DB.Client(0).Home_Tel_No_1 <> "" Then
                tel &= "H:" & .DB.Client(0).Home_Tel_No_1 & ", "
            End If

            If .DB.Client(0).Mobile_Tel_No_1 <> "" Then
                tel &= "M:" & .DB.Client(0).Mobile_Tel_No_1 & ", "
            End If

            If .DB.Client(0).Work_Tel_No_1 <> "" Then
                tel &= "W:" & .DB.Client(0).Work_Tel_No_1 & ", "
            End If

            If tel <> "" Then
                ' Spaces are trimmed before the comma because each entry ends in ", ", so "H:123,
                ' W:456, " becomes "H:123, W:456," and then "H:123, W:456".
                tel = tel.TrimEnd(" "c)
            End If

            ' The newline is appended even when the first person has no numbers, so the second
            ' person's numbers still start on the second line.
            tel = tel.TrimEnd(","c) & vbNewLine

            If .DB.Client(0).Home_Tel_No_2 <> "" Then
                tel &= "H:" & .DB.Client(0).Home_Tel_No_2 & ", "
            End If

            If .DB.Client(0).Mobile_Tel_No_2 <> "" Then
                tel &= "M:" & .DB.Client(0).Mobile_Tel_No_2 & ", "
            End If

            If .DB.Client(0).Work_Tel_No_2 <> "" Then
                tel &= "W:" & .DB.Client(0).Work_Tel_No_2 & ", "
            End If

            If tel <> "" Then
                tel = tel.TrimEnd(" "c)
                tel = tel.TrimEnd(","c)
                Me.lblTel.Text = tel
            End If

            '*** Tel No ******************************************************************'
        End With
    End Sub

    Private Sub Email_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Email.LinkClicked
        If GlobalApp.Links.OUTLOOK_enabled Then
            ' The reference argument is "C/" plus the client reference, or just "C/" when no
            ' client data is loaded.
            GlobalApp.Outlook.CreateEmail(Me.Email.Text, "", "", "", "C/" & If(GlobalApp.ClientData Is Nothing, "", GlobalApp.ClientData.ClientRef), "", False)
        Else
            ' Without the Outlook link, a mailto URI hands the address to the system's default
            ' mail handler.
            Process.Start("mailto:" & Me.Email.Text)
        End If

    End Sub

    Private Sub Email2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Email2.LinkClicked
        If GlobalApp.Links.OUTLOOK_enabled Then
            GlobalApp.Outlook.CreateEmail(Me.Email2.Text, "", "", "", "C/" & If(GlobalApp.ClientData Is Nothing, "", GlobalApp.ClientData.ClientRef), "", False)
        Else
            Process.Start("mailto:" & Me.Email2.Text)
        End If

    End Sub

End Class
