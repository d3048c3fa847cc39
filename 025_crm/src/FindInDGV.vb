''' <summary>
''' Provides a shared find facility for a DataGridView. One lazily created frmFindInDGV collects the
''' search text, column and direction, and its find requests are routed into FindText. FindText
''' scans the chosen column row by row and reports a hit through the shared OnFound event. All state
''' lives in shared fields, chiefly one FindInDGVParams object that the form and FindText both read
''' and update, so StartRow and FoundRow carry over from one search to the next.
''' </summary>
Public Class FindInDGV

#Region "Events"
    Public Shared Event OnColumnChanged(ByVal Params As FindInDGVParams)
    Public Shared Event OnFound(ByVal Params As FindInDGVParams)
#End Region

#Region "Constructor"

    Private Sub New()
    End Sub

    Public Sub Dispose()
        On Error Resume Next
        mfrmFindInDGV.Dispose()
    End Sub


#End Region 'Constructor

    Private Shared WithEvents mfrmFindInDGV As frmFindInDGV

    ''' <summary>
    ''' Creates the single shared form on first use and returns the same instance afterwards, so the
    ''' form is only built when first needed.
    ''' </summary>
    Private Shared Function frmFindInDGV() As frmFindInDGV
        If mfrmFindInDGV Is Nothing Then
            mfrmFindInDGV = New frmFindInDGV()
        End If
        Return mfrmFindInDGV
    End Function

    Private Shared Sub mfrmFindInDGV_OnColumnChanged(ByVal Params As FindInDGVParams) Handles mfrmFindInDGV.OnColumnChanged
        RaiseEvent OnColumnChanged(Params)
    End Sub

    Private Shared Sub mfrmFindInDGV_OnFindText(ByVal Params As FindInDGVParams) Handles mfrmFindInDGV.OnFindText
        FindText(Params)
    End Sub

    ''' <summary>
    ''' Setting Params may already redisplay a visible form, and Display then shows it modeless if
    ''' it is hidden. Focus ends on the text box with its text selected, overriding the button focus
    ''' that Display sets, so the user can type at once.
    ''' </summary>
    Public Shared Sub ShowDialog(ByVal Params As FindInDGVParams, Optional ByVal Owner As Windows.Forms.Form = Nothing)
        FindInDGV.Params = Params
        frmFindInDGV.Display(mParams, Owner)

        FindInDGV.frmFindInDGV.txtFindValue.Focus()
        FindInDGV.frmFindInDGV.txtFindValue.SelectAll()
    End Sub

    Public Shared Sub HideDialog()
        If FindInDGV.frmFindInDGV IsNot Nothing Then
            FindInDGV.frmFindInDGV.Visible = False
        End If
    End Sub

    Private Shared mParams As FindInDGVParams = Nothing
    Public Shared Property Params() As FindInDGVParams
        Get
            Return mParams
        End Get
        Set(ByVal Value As FindInDGVParams)
            ' Rejects a missing params object or grid before storing it, because FindText and
            ' Display both use DataGridView without further checks.
            If Value Is Nothing Then
                Throw New NullReferenceException("Params must be specified")
            ElseIf Value.DataGridView Is Nothing Then
                Throw New NullReferenceException("Params.DataGridView must be specified")
            End If
            mParams = Value
            RaiseEvent OnColumnChanged(mParams)
            If mfrmFindInDGV IsNot Nothing AndAlso mfrmFindInDGV.Visible Then
                mfrmFindInDGV.Display(mParams)
            End If
        End Set
    End Property

    Public Shared Sub FindText(ByVal Params As FindInDGVParams)
        FindInDGV.Params = Params
        If String.IsNullOrEmpty(mParams.FindValue) = False Then
            Dim bWrapped As Boolean = False
            Dim iStopRow As Integer = 0
            Dim iLastRow As Integer = mParams.DataGridView.Rows.Count - 1
            'Work out where our search should end
            Dim iEndRow As Integer = iLastRow
            Dim iCurrentRow As Integer = 0
            ' Only iEndRow decides the scan here: it is the last row when moving forwards and row
            ' 0 when moving backwards, while iCurrentRow is reset from StartRow inside the loop.
            Select Case mParams.Direction
                Case FindInDGVDirection.Forwards
                    iEndRow = iLastRow
                    iCurrentRow = Math.Min(Math.Max(iCurrentRow, iStopRow), iLastRow)
                Case FindInDGVDirection.Backwards
                    iEndRow = iStopRow
                    iCurrentRow = Math.Max(Math.Min(iCurrentRow, iLastRow), iStopRow)
            End Select
            Dim bFinished As Boolean = False
            Do Until bFinished
                iCurrentRow = mParams.StartRow
                mParams.FoundRow = -1
                ' When StartRow already equals the end row there is nothing left to scan, so
                ' FoundRow stays -1 and the wrap prompt below follows.
                If iEndRow <> iCurrentRow Then
                    'Some rows have been selected for searching
                    'OK so now we have the range in which to search for a matching row
                    Dim sQuery As String = mParams.FindValue.Trim
                    ' The match uses the VB Like operator. A value without a leading or trailing
                    ' asterisk is wrapped, so smith becomes *smith* and matches John Smith, while
                    ' smi* is left as is and matches only values starting with smi.
                    If (Left(sQuery, 1) = "*") = False And (Right(sQuery, 1) = "*") = False Then
                        ' Autoincluded wildcards in the beginning and in the end
                        sQuery = "*" & sQuery & "*"
                    End If
                    ' The scan begins one step past StartRow, so a row found by the previous call
                    ' is skipped. For example, after a match at row 3 the next search starts from
                    ' 3 plus the Direction value.
                    iCurrentRow += mParams.Direction
                    For i As Integer = iCurrentRow To iEndRow Step mParams.Direction
                        With mParams.DataGridView.Rows(i)
                            If .Visible = True Then
                                ' Both sides are upper-cased, so case is ignored. Hidden rows are
                                ' skipped, and Convert.ToString turns a null cell value into an
                                ' empty string.
                                If Convert.ToString(.Cells.Item(mParams.ColumnIndex).Value).ToUpper Like sQuery.ToUpper Then
                                    mParams.FoundRow = i
                                    mParams.StartRow = i
                                    Exit For
                                End If
                            End If
                        End With
                    Next
                End If
                If mParams.FoundRow >= 0 Then
                    bFinished = True
                Else
                    If bWrapped = True Then
                        If mParams.ShowNotFoundMsgs Then
                            MessageBox.Show("The text could not be found.", "Text Not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        bFinished = True
                    Else
                        Select Case mParams.Direction
                            Case FindInDGVDirection.Forwards
                                ' With messages off the search wraps silently. StartRow becomes
                                ' -1, so adding the step makes the next pass begin at the top, and
                                ' bWrapped allows only this one wrap.
                                If mParams.ShowNotFoundMsgs = False OrElse DialogResult.Yes = MessageBox.Show("The text could not be found." & vbNewLine & vbNewLine & "Do you want to continue from the top of the list?", "Text Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) Then
                                    'Wrap search: this means that we will start at the top and finish where we were started from
                                    mParams.StartRow = iStopRow - 1
                                    bWrapped = True
                                Else
                                    bFinished = True
                                End If
                            Case FindInDGVDirection.Backwards
                                ' The backwards wrap sets StartRow to the row count, one past the
                                ' last row, so the next pass starts from the bottom.
                                If mParams.ShowNotFoundMsgs = False OrElse DialogResult.Yes = MessageBox.Show("The text could not be found." & vbNewLine & vbNewLine & "Do you want to continue from the bottom of the list?", "Text Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) Then
                                    'Wrap search: this means that we will start at the bottom and finish where we were started from
                                    mParams.StartRow = iLastRow + 1
                                    bWrapped = True
                                Else
                                    bFinished = True
                                End If
                        End Select
                    End If
                End If
            Loop
            ' OnFound fires only on a match; by then FoundRow and StartRow both hold the matching
            ' row index in the shared params object.
            If mParams.FoundRow >= 0 Then
                RaiseEvent OnFound(mParams)
            End If
        End If
    End Sub
End Class
