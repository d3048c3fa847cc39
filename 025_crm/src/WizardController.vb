''' <summary>
''' Runs a step-by-step wizard: it keeps an ordered list of page controls, shows one at a time
''' inside a host control, and moves between them when the button strip raises Next, Prev, Finish or
''' Cancel. Every page change raises OnPageChanging first, so a handler can cancel, pick another
''' page or swap the data. The data object is read from the page being left and handed to the page
''' being shown. Pages must be added before Start, and Start must run before any button or activity
''' event, since those handlers read the current page.
''' </summary>
Public Class WizardController
    Implements IWizardController

    Public Event OnPageChanging(ByVal sender As Object, ByVal e As WizardControllerEventArgs) Implements IWizardController.OnPageChanging
    Public Event OnFinish() Implements IWizardController.OnFinish
    Public Event OnCancel() Implements IWizardController.OnCancel

    Private WithEvents mViewWizardButtonStrip As IViewWizardButtonStrip
    Private WithEvents mHostControl As Control
    ''' <summary>
    ''' List order is page order; PageIndex finds pages by reference, so a page added twice is
    ''' always found at its first position.
    ''' </summary>
    Private mPages As New List(Of IWizardPageControl)

    Private WithEvents mCurrentPage As IWizardPageControl
    ''' <summary>
    ''' The one data object passed along from page to page.
    ''' </summary>
    Private mCurrentData As Object

    ''' <summary>
    ''' True only while SetPageData assigns Page.Data, so activity raised by that assignment does
    ''' not recompute the buttons mid-update.
    ''' </summary>
    Private mSettingData As Boolean = False

    Public Sub New(ByVal HostControl As Control, ByVal ViewWizardButtonStrip As IViewWizardButtonStrip)
        If HostControl Is Nothing Then
            Throw New Exception("HostControl cannot be nothing")
        End If

        If ViewWizardButtonStrip Is Nothing Then
            Throw New Exception("ViewWizardButtonStrip cannot be nothing")
        End If

        ' A TabControl host serves only as a layout: the first IWizardPageControl on each tab
        ' becomes a page, in tab order, and the tab control is then replaced by a Panel in the
        ' same place.
        Dim myTabControl As TabControl = TryCast(HostControl, TabControl)
        If myTabControl IsNot Nothing Then
            Dim myPage As IWizardPageControl = Nothing
            Dim HostLocation As System.Drawing.Point
            For Each TabPage As TabPage In myTabControl.TabPages
                ' After the loop this holds the last tab page's offset, which places the panel
                ' where the page content sat; with no tabs it stays at 0,0.
                HostLocation = New System.Drawing.Point(TabPage.Left, TabPage.Top)

                For Each Ctrl As Control In TabPage.Controls
                    myPage = TryCast(Ctrl, IWizardPageControl)

                    If myPage IsNot Nothing Then
                        AddPage(Ctrl)
                        Exit For
                    End If
                Next
            Next

            ' Now replace the tab control with a panel
            mHostControl = New Panel()
            mHostControl.Left = myTabControl.Left + HostLocation.X
            mHostControl.Top = myTabControl.Top + HostLocation.Y

            mHostControl.Size = myTabControl.Size

            ' The panel joins the same parent before the tab control leaves it, and BringToFront
            ' keeps it above its siblings.
            myTabControl.Parent.Controls.Add(mHostControl)
            mHostControl.Dock = myTabControl.Dock

            mHostControl.BringToFront()
            myTabControl.Parent.Controls.Remove(myTabControl)
        Else
            mHostControl = HostControl
        End If

        mViewWizardButtonStrip = ViewWizardButtonStrip
    End Sub

    Public Sub AddPage(ByVal Page As IWizardPageControl)
        mPages.Add(Page)
    End Sub

    Public Sub RemovePage(ByVal Page As IWizardPageControl)
        mPages.Remove(Page)
    End Sub

    Public Sub Start(ByVal Data As Object, Optional ByVal StartPage As IWizardPageControl = Nothing) Implements IWizardController.Start
        If mPages.Count <= 0 Then
            Throw New Exception("Cannot start wizard until a page is added")
        End If

        Dim UsePage As IWizardPageControl

        If StartPage Is Nothing Then
            UsePage = mPages(0)
        Else
            VerifyPage(StartPage)
            UsePage = StartPage
        End If

        ' Page numbers are 1-based; the current page is Nothing with number 0 because nothing is
        ' shown yet. Cancel is not consulted here, and a page chosen by a handler is not checked
        ' against the list.
        Dim myEventArgs As New WizardControllerEventArgs(Nothing, Nothing, 0, UsePage, Data, PageIndex(UsePage) + 1)

        RaiseEvent OnPageChanging(Me, myEventArgs)

        mCurrentPage = myEventArgs.TargetPage
        mCurrentData = myEventArgs.TargetData

        mHostControl.Controls.Add(mCurrentPage)
        SetPageData(mCurrentPage, mCurrentData)

        EnableButtons()
    End Sub

    Private Sub VerifyPage(ByVal Page As IWizardPageControl)
        If mPages.Contains(Page) = False Then
            Throw New Exception("Specified page is not declared to wizard controller")
        End If
    End Sub

    Private Sub mViewWizardButtonStrip_OnNextClick() Handles mViewWizardButtonStrip.OnNextClick
        Dim PageNo As Integer = PageIndex(mCurrentPage)

        ' With three pages the last index is 2, so Next from index 2 finds no page and throws.
        If PageNo < mPages.Count - 1 Then
            NavigateToPage(mPages(PageNo + 1))
        Else
            Throw New Exception("Internal error: No next wizard page to navigate to")
        End If
    End Sub

    Private Sub mViewWizardButtonStrip_OnPrevClick() Handles mViewWizardButtonStrip.OnPrevClick
        Dim PageNo As Integer = PageIndex(mCurrentPage)

        If PageNo > 0 Then
            NavigateToPage(mPages(PageNo - 1))
        Else
            Throw New Exception("Internal error: No previous wizard page to navigate to")
        End If
    End Sub

    Private Sub NavigateToPage(ByVal TargetPage As IWizardPageControl)
        ' Picks up edits from the page being left so the target receives them, unless a handler
        ' replaces TargetData.
        mCurrentData = mCurrentPage.Data
        ' A Nothing target means finish; PageIndex then returns -1, giving target number 0.
        Dim myEventArgs As New WizardControllerEventArgs(mCurrentPage, mCurrentData, PageIndex(mCurrentPage) + 1, TargetPage, IIf(TargetPage Is Nothing, Nothing, mCurrentData), PageIndex(TargetPage) + 1)

        RaiseEvent OnPageChanging(Me, myEventArgs)

        If myEventArgs.Cancel = False Then
            ' Only a page chosen by a handler is checked against the list.
            If myEventArgs.TargetPageWasSet = True AndAlso myEventArgs.TargetPage IsNot Nothing Then
                VerifyPage(myEventArgs.TargetPage)
            End If

            If myEventArgs.TargetPage Is Nothing Then
                RaiseEvent OnFinish()
            Else
                ' Layout is suspended on the form so the swap of pages is laid out once, on
                ' ResumeLayout.
                mHostControl.FindForm().SuspendLayout()

                If mCurrentPage IsNot Nothing AndAlso mHostControl.Controls.Contains(mCurrentPage) Then
                    mHostControl.Controls.Remove(mCurrentPage)
                End If

                mCurrentPage = myEventArgs.TargetPage
                mCurrentData = myEventArgs.TargetData

                mHostControl.Controls.Add(mCurrentPage)
                SetPageData(mCurrentPage, mCurrentData)

                EnableButtons()
                mHostControl.FindForm().ResumeLayout()
            End If
        End If
    End Sub

    Private Function PageIndex(ByVal Page As IWizardPageControl) As Integer
        For n As Integer = 0 To mPages.Count - 1
            If mPages.Item(n) Is Page Then
                Return n
            End If
        Next

        Return -1
    End Function

    Private Sub mViewWizardButtonStrip_OnCancelClick() Handles mViewWizardButtonStrip.OnCancelClick
        mCurrentData = mCurrentPage.Data
        RaiseEvent OnCancel()
    End Sub

    Private Sub mViewWizardButtonStrip_OnFinishClick() Handles mViewWizardButtonStrip.OnFinishClick
        mCurrentData = mCurrentPage.Data
        RaiseEvent OnFinish()
    End Sub

    Private Sub mCurrentPage_OnActivity(ByVal sender As IWizardPageControl) Handles mCurrentPage.OnActivity
        If mSettingData = False Then
            Me.EnableButtons()
        End If
    End Sub

    Private Sub EnableButtons()
        ' With three pages, page 1 disables Prev, page 2 enables Next, and page 3 enables Finish
        ' instead; Next and Finish also need the page to report IsValid.
        Dim CurrentPage As Integer = PageIndex(mCurrentPage) + 1
        Dim ValidPage As Boolean = mCurrentPage.IsValid

        mViewWizardButtonStrip.PrevEnabled = CurrentPage > 1
        mViewWizardButtonStrip.NextEnabled = (CurrentPage < mPages.Count) And ValidPage
        mViewWizardButtonStrip.FinishEnabled = (CurrentPage = mPages.Count) And ValidPage
    End Sub

    Private Sub SetPageData(ByVal Page As IWizardPageControl, ByVal Data As Object)
        mSettingData = True
        Page.Data = Data
        mSettingData = False
    End Sub
End Class
