''' <summary>
''' Drop-down that offers the active entries of the "lanvalorlenders" list belonging to the current
''' user. The Value property reports the combo box text. Setting Value fills the list first, so the
''' lookup runs against loaded items. A value that is not found is inserted at the top and selected.
''' Any change of selection is passed on as OnValueChanged.
''' </summary>
Public Class ViewLanvalorLender
    Public Event OnValueChanged()

    ''' <summary>
    ''' Guards cbo_Populate so the list is built at most once per control instance.
    ''' </summary>
    Private mPopulated As Boolean = False

    Private Sub ViewLanvalorLender_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cbo_Populate()
    End Sub

    <ComponentModel.Browsable(False)> _
    Public Property Value() As String
        Get
            Return cbo.Text
        End Get
        Set(ByVal value As String)
            ' Fills the list first, because Value can be set before Load has run.
            Me.cbo_Populate()

            If value.Trim = "" Then
                cbo.SelectedIndex = -1
            Else
                Dim Found As Boolean = False

                For Each item As String In cbo.Items
                    If item = value Then
                        cbo.SelectedItem = item
                        Found = True
                        Exit For
                    End If
                Next

                If Not Found Then
                    ' A value missing from the list still shows. For example, setting "X" when the
                    ' list holds "A" and "B" gives "X", "A", "B" with "X" selected.
                    cbo.Items.Insert(0, value)
                    cbo.SelectedItem = value
                End If
            End If
        End Set
    End Property

    Private Sub cbo_Populate()
        If Not mPopulated Then
            Dim rows() As crmDBA.UserData.ListsRow = Nothing

            cbo.Items.Clear()

            ' With no user the list stays empty, but mPopulated is still set, so later calls do
            ' not retry.
            If GlobalApp.User IsNot Nothing Then
                With GlobalApp.User
                    rows = .GetListRowsByStatus(.GetListRowsByGroupName("lanvalorlenders"), "Active")
                End With

                If Not rows Is Nothing Then
                    For Each item As crmDBA.UserData.ListsRow In rows
                        cbo.Items.Add(item.ItemValue)
                    Next
                End If
            End If

            mPopulated = True
        End If

    End Sub

    ''' <summary>
    ''' Fires for changes made in code as well as by the user, including those made by the Value
    ''' setter.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo.SelectedIndexChanged
        RaiseEvent OnValueChanged()
    End Sub
End Class
