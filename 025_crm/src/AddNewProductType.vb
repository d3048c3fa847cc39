' Dialog that asks for a new product type name and closes with OK only when the name is non-empty
' and not already in the list from RWL.Processing.GetPararaphSets(). On OK the caller reads the
' typed name through NewProductName.
Imports System.Windows.Forms
Imports crmCommon

Public Class AddNewProductType

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Starts as OK and drops to None when a check fails; assigning None to the form's
        ' DialogResult keeps a modal dialog open so the user can correct the name.
        Dim productType As DialogResult = [DialogResult].OK

        'Check ProductTypeName not null
        If String.IsNullOrEmpty(TextBox1.Text) Then
            GlobalFunctions.MsgBox("Please enter a Product Type.", MsgBoxStyle.Information, "The Key", False)
            productType = [DialogResult].None
        End If

        'Check ProductTypeName not already in use
        Dim allProductTypes As List(Of String) = RWL.Processing.GetPararaphSets()
        For Each pdtName As String In allProductTypes
            ' The True argument makes the match ignore case, so "widget" is rejected when "WIDGET"
            ' exists.
            If String.Compare(TextBox1.Text, pdtName, True) = 0 Then
                GlobalFunctions.MsgBox("This Product Type name already exists", MsgBoxStyle.Information, "The Key", False)
                productType = [DialogResult].None
                Exit For
            End If
        Next

        Me.DialogResult = productType
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the text box contents exactly as typed, without trimming.
    ''' </summary>
    Public ReadOnly Property NewProductName() As String
        Get
            Return TextBox1.Text
        End Get
    End Property

    Private Sub AddNewProductType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
