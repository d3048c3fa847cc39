Public Class TabControlManager
    Private mPages As New List(Of TabPage)
    Private mTabControl As TabControl
    Private mTabPageToFind As TabPage

    ''' <summary>
    ''' Used for cool hide/show of TabPages
    ''' </summary>
    ''' <param name="TabControl"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef TabControl As TabControl)
        Dim TP As TabPage
        mTabControl = TabControl
        ' The original page order is recorded here, and Show relies on it to put a page back in
        ' its old slot. Tag is overwritten to mean visible.
        For Each TP In TabControl.TabPages
            TP.Tag = True
            mPages.Add(TP)
        Next
    End Sub

    ''' <summary>
    ''' Used to hide tabpage.
    ''' </summary>
    ''' <param name="TabPage"></param>
    ''' <remarks></remarks>
    Public Sub Hide(ByRef TabPage As TabPage)
        If mTabControl.Contains(TabPage) Then
            TabPage.Tag = False
            mTabControl.TabPages.Remove(TabPage)
        End If
    End Sub

    ''' <summary>
    ''' Used to show tabpage.
    ''' </summary>
    ''' <param name="TabPage"></param>
    ''' <remarks></remarks>
    Public Sub Show(ByRef TabPage As TabPage)
        If Not mTabControl.Contains(TabPage) Then
            Dim iCount As Integer
            Dim i As Integer

            iCount = mPages.Count

            If iCount > 0 Then

                'Remove all visible pages where the page index is higher than the index of the page being inserted

                While mTabControl.TabPages.Count > 0 AndAlso PageIndex(mTabControl.TabPages(mTabControl.TabPages.Count - 1)) > PageIndex(TabPage)
                    ' Removing from the end keeps the lower-index pages in place. With A,B,C,D and
                    ' C hidden, showing C removes D, and the loop below adds C then D.
                    mTabControl.TabPages.Remove(mTabControl.TabPages(mTabControl.TabPages.Count - 1))
                End While

                TabPage.Tag = True

                'Loop through the remaining pages and reinsert them if they where visible but not inserted and if the index is higher than the page being inserted

                For i = 0 To iCount - 1
                    ' Pages are added in their original order and hidden ones (Tag False) are
                    ' skipped, so the visible pages fall back into sequence.
                    If mPages(i).Tag And Not mTabControl.TabPages.Contains(mPages(i)) Then
                        mTabControl.TabPages.Add(mPages(i))
                    End If
                Next

            End If

        End If

    End Sub

    Private Function PageIndex(ByVal TabPage As TabPage) As Integer
        ' FindTabPage compares against this field, so it must be set before FindIndex runs. The
        ' result is -1 for a page that is not in the list.
        mTabPageToFind = TabPage
        Return mPages.FindIndex(AddressOf FindTabPage)
    End Function

    Private Function FindTabPage(ByVal TabPage As TabPage) As Boolean
        If TabPage Is mTabPageToFind Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
