''' <summary>
''' One applicant's employment on the personal screen: occupation (offered from the occupations
''' list when it is loaded), employer, time employed and the employer's address.
''' </summary>
Public Class EmploymentDetails

    ''' <summary>
    ''' Shows the whole years and remaining months from the start date to today; a start date of
    ''' 14 months ago gives 1 year 2 months.
    ''' </summary>
    Public Sub SetEmploymentLength(ByVal StartDate As Date)
        Dim months As Integer = (Now.Year - StartDate.Year) * 12 + (Now.Month - StartDate.Month)
        If Now.Day < StartDate.Day Then months -= 1
        If months < 0 Then months = 0
        CurrentYear.Text = CStr(months \ 12)
        CurrentMonth.Text = CStr(months Mod 12)
    End Sub

    Private Sub EmploymentDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalApp.OccupationsDataset.Tables.Count = 0 Then Exit Sub
        Dim current As String = Occupation.Text
        For Each row As DataRow In GlobalApp.OccupationsDataset.Tables(0).Rows
            Occupation.Items.Add(crmDBA.DataAccess.dbnonull(row("OccupationText")))
        Next
        Occupation.Text = current
    End Sub

End Class
