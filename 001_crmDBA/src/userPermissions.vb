''' <summary>
''' collection of user permissions 
''' </summary>
''' <remarks></remarks>
Public Class UsersPermissions
    ''' <summary>
    ''' Holds every user keyed by UserRef. Only the second constructor fills it; the parameterless
    ''' one leaves it empty.
    ''' </summary>
    Private _objUserPermissions As System.Collections.Hashtable
    ''' <summary>
    ''' Set to the user whose UserRef equals the given ref, and left as Nothing if no row matches.
    ''' </summary>
    Private _objCurrentUser As UserPermissions
    Public Sub New()
        _objUserPermissions = New System.Collections.Hashtable
    End Sub
    Public Sub New(pobjUserData As UserData, pstrCurrentUserRef As String)
        Me.New()

        ' The first pass collects every user before any link is resolved, so a viewer whose row
        ' comes later is still found. Hashtable.Add throws if two rows share a UserRef.
        Dim objUsers As New System.Collections.Hashtable
        For Each objUserRow As UserData.UsersRow In pobjUserData.Users
            Dim objUser As New UserPermissions(objUserRow.UserRef, objUserRow.User_Name, objUserRow.View_OwnWorkOnly, objUserRow.View_BranchWorkOnly, objUserRow.Viewable_by_list)
            If objUser.UserRef.Equals(pstrCurrentUserRef) Then
                _objCurrentUser = objUser
            End If
            objUsers.Add(objUser.UserRef, objUser)
        Next

        For Each objEntry As System.Collections.DictionaryEntry In objUsers
            Dim strUserRef As String = Convert.ToString(objEntry.Key)
            Dim objUser As UserPermissions = CType(objEntry.Value, UserPermissions)
            ' The second pass fills Viewable with the users named in ViewableBy. Refs with no
            ' matching row are skipped, and a ref listed twice makes Viewable.Add throw.
            If objUser.ViewableBy.Count > 0 Then
                For Each strViewableUserRef As String In objUser.ViewableBy
                    If objUsers.ContainsKey(strViewableUserRef) Then
                        Dim objViewableUser As UserPermissions = objUsers.Item(strViewableUserRef)
                        objUser.Viewable.Add(objViewableUser.UserRef, objViewableUser)
                    End If
                Next
            End If
            _objUserPermissions.Add(strUserRef, objUser)
        Next

    End Sub

End Class
''' <summary>
''' individual user permission
''' </summary>
''' <remarks></remarks>
Public Class UserPermissions
    Public UserRef As String
    Public UserName As String
    Public ViewOwnWorkOnly As Boolean
    Public ViewBranchWorkOnly As Boolean
    Public ViewableBy As New System.Collections.Generic.List(Of String)
    Public Viewable As New System.Collections.Hashtable
    Public Sub New(ByVal pstrUserRef As String, pstrUserName As String, pblnViewOwnWorkOnly As Boolean, pblnViewBranchWorkOnly As Boolean, pstrViewableBy As String)
        UserRef = pstrUserRef
        UserName = pstrUserName
        ViewOwnWorkOnly = pblnViewOwnWorkOnly
        ViewBranchWorkOnly = pblnViewBranchWorkOnly
        ' The list text ends in a comma, so its last character is dropped before splitting. For
        ' example, "U1,U2," gives U1 and U2, and text of length 0 or 1 leaves the list empty.
        If pstrViewableBy.Length > 1 Then
            ViewableBy.AddRange(pstrViewableBy.Substring(0, pstrViewableBy.Length - 1).Split(New Char() {","c}))
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the text with a comma after each ref, the same form the constructor parses.
    ''' </summary>
    Public ReadOnly Property ViewableByString() As String
        Get
            Dim objStringBuilder As New System.Text.StringBuilder
            For Each strViewableRef As String In ViewableBy
                objStringBuilder.Append(strViewableRef + ",")
            Next
            Return objStringBuilder.ToString
        End Get
    End Property
End Class
