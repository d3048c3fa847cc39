''' <summary>
''' The rules the screens rest on: read-only screens, the change count before a cancel, the
''' mandatory questions before leaving a screen and the salutation of a client.
''' </summary>
Public Class ScreenRulesTests

    ''' <summary>
    ''' A read-only screen: texts become read-only, buttons and lists disabled, also inside group
    ''' boxes; the excluded button stays usable and labels are left alone. Unlocking undoes it.
    ''' </summary>
    <Fact>
    Public Sub SetReadOnlyLocksEveryInputButTheExcludedOnes()
        Dim screen As New Panel
        Dim name As New TextBox, save As New Button, close As New Button, list As New ComboBox, label As New Label
        Dim group As New GroupBox, inner As New TextBox
        group.Controls.Add(inner)
        screen.Controls.AddRange(New Control() {name, save, close, list, label, group})

        crm.ScreenUtils.SetReadOnly(True, screen, close)
        Assert.True(name.ReadOnly)
        Assert.True(inner.ReadOnly)
        Assert.False(save.Enabled)
        Assert.False(list.Enabled)
        Assert.True(close.Enabled)
        Assert.True(label.Enabled)
        Assert.True(group.Enabled)

        crm.ScreenUtils.SetReadOnly(False, screen, New List(Of Control))
        Assert.False(name.ReadOnly)
        Assert.False(inner.ReadOnly)
        Assert.True(save.Enabled)
        Assert.True(list.Enabled)
    End Sub

    ''' <summary>
    ''' The values taken once the form is filled are the ones compared: one changed box and one
    ''' ticked box count two changes; a value set back counts none.
    ''' </summary>
    <Fact>
    Public Sub ValidateFormCountsTheInputsChangedSinceItsValuesWereTaken()
        Dim form As New Form
        Dim name As New TextBox, town As New TextBox, active As New CheckBox
        Dim group As New GroupBox
        group.Controls.Add(town)
        form.Controls.AddRange(New Control() {name, group, active})
        Dim validate As New crm.ScreenUtils.Validate_Form(form)
        name.Text = "Smith"
        validate.GetValues()

        name.Text = "Jones"
        active.Checked = True
        validate.CheckValues()
        Assert.Equal(2, validate.List.CountControlsThatHaveBeenChanged)

        name.Text = "Smith"
        active.Checked = False
        validate.CheckValues()
        Assert.Equal(0, validate.List.CountControlsThatHaveBeenChanged)
    End Sub

    ''' <summary>
    ''' A screen is complete when every listed question found on it (also by a path into a
    ''' control) has an answer; a listed name the screen does not have is ignored.
    ''' </summary>
    <Fact>
    Public Sub MandatoryQuestionsAreCompleteWhenEveryListedControlIsAnswered()
        Dim screen As New Panel
        Dim name As New TextBox With {.Name = "txtName"}
        Dim address As New Panel With {.Name = "pnlAddress"}
        Dim postCode As New TextBox With {.Name = "txtPostCode"}
        address.Controls.Add(postCode)
        screen.Controls.AddRange(New Control() {name, address})
        Dim rules As New crm.MandatoryFields With {.ScreenName = "ClientContact", .Fields = New String() {"txtName", "pnlAddress.txtPostCode", "txtNotOnThisScreen"}}

        name.Text = "Smith"
        Assert.False(rules.IsMandatoryComplete(screen))
        postCode.Text = " "
        Assert.False(rules.IsMandatoryComplete(screen))
        postCode.Text = "AB1 2CD"
        Assert.True(rules.IsMandatoryComplete(screen))
    End Sub

    Private Shared Function Applicant(ByVal title As String, ByVal firstName As String, ByVal surname As String) As crm.ClientDetails
        Dim details As New crm.ClientDetails
        details.Controls.Find("Title", True)(0).Text = title
        details.Controls.Find("Firstname", True)(0).Text = firstName
        details.Controls.Find("Surname", True)(0).Text = surname
        Return details
    End Function

    ''' <summary>
    ''' The salutation: one applicant by title, a shared surname once, two surnames each with its
    ''' title; an applicant without a title by first name.
    ''' </summary>
    <Theory>
    <InlineData("Mr", "John", "Smith", "", "", "", "Mr Smith")>
    <InlineData("Mr", "John", "Smith", "Mrs", "Ann", "Smith", "Mr & Mrs Smith")>
    <InlineData("Mr", "John", "Smith", "Ms", "Ann", "Jones", "Mr Smith & Ms Jones")>
    <InlineData("", "John", "Smith", "", "", "", "John Smith")>
    Public Sub SalutationIsMadeFromBothApplicants(ByVal title1 As String, ByVal first1 As String, ByVal surname1 As String, ByVal title2 As String, ByVal first2 As String, ByVal surname2 As String, ByVal expected As String)
        Dim salutation As New TextBox
        crm.GlobalFunctions.GenSaluation(Applicant(title1, first1, surname1), Applicant(title2, first2, surname2), salutation)
        Assert.Equal(expected, salutation.Text)
    End Sub

End Class
