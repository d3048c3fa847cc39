''' <summary>
''' Keeps the Years and Months inputs numeric by clearing any non-numeric text as it changes, and
''' reports completion when either one holds a number.
''' </summary>
Public Class YearsMonths

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Years_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Years.TextChanged
        If Not IsNumeric(Years.Text) Then Years.Text = ""
    End Sub

    Private Sub Months_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Months.TextChanged
        If Not IsNumeric(Months.Text) Then Months.Text = ""
    End Sub

    Public Function IsComplete() As Boolean
        ' One filled box is enough: Years "2" with Months empty returns True.
        If IsNumeric(Years.Text) Or IsNumeric(Months.Text) Then
            Return True
        End If

        Return False

    End Function


End Class
