''' <summary>
''' Shared form helpers: ShowNotes runs the modal notes editor and disposes it, and the Is*
''' functions classify a product text by substring or exact match.
''' </summary>
Public Module FormValidate


    Private m_ErrorList As String
    Private m_ErrorErr As New System.Windows.Forms.ErrorProvider

    Public g_ffClientData As crmDBA.Client
#Region "Private functions"
    Public Sub ShowNotes(ByRef ClientData As crmDBA.Client, ByVal notesRef As String, ByVal description As String, Optional ByVal SalesInfoUID As String = "")
        Dim frm As New ffNotes(ClientData, notesRef, description, SalesInfoUID)
        ' ShowDialog blocks until the editor closes, and the editor saves its note in its Closing
        ' handler before Dispose runs.
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Public Function IsMortgage(ByVal value As String) As Boolean
        ' The match is case-sensitive, a value without it falls through to the default False, and
        ' a Nothing value throws.
        If value.IndexOf("Mortgage") <> -1 Then
            Return True
        End If
    End Function

    Public Function IsProtection(ByVal value As String) As Boolean
        ' Matches "GI" anywhere, so "ProtGI" gives True but "Prot" gives False.
        If value.IndexOf("GI") <> -1 Then
            Return True
        End If
    End Function

    Public Function IsProtectionOnly(ByVal value As String) As Boolean
        ' Only exact values count, so "GI " or "gi" give False.
        Return value.Equals("GI") Or value.Equals("Prot") Or value.Equals("ProtGI")
    End Function


    Public Function IsSecuredLoan(ByVal value As String) As Boolean
        If value.IndexOf("Secured Loan") <> -1 Then
            Return True
        End If

    End Function
#End Region


End Module
