''' <summary>
''' Carries one page change from the wizard controller to its OnPageChanging handlers and back. The
''' current page, its data and its number are read-only, while a handler may set Cancel or replace
''' the target page and data. Setting either target also records that it was set, which the
''' controller checks before trusting a new page.
''' </summary>
Public Class WizardControllerEventArgs
    ''' <summary>
    ''' When a handler sets this, NavigateToPage leaves the current page shown and raises nothing
    ''' more.
    ''' </summary>
    Public Cancel As Boolean

    Private mCurrentPage As IWizardPageControl
    Private mCurrentData As Object
    Private mCurrentPageNumber As Integer
    Private mTargetPage As IWizardPageControl
    ''' <summary>
    ''' The WasSet flags record an assignment through the setter, even of the same value; the
    ''' constructor clears both.
    ''' </summary>
    Private mTargetPageWasSet As Boolean
    Private mTargetData As Object
    Private mTargetDataWasSet As Boolean
    Private mTargetPageNumber As Integer

    Public Sub New(ByVal CurrentPage As IWizardPageControl, ByVal CurrentData As Object, ByVal CurrentPageNumber As Integer, ByVal TargetPage As IWizardPageControl, ByVal TargetData As Object, ByVal TargetPageNumber As Integer)
        mCurrentPage = CurrentPage
        mCurrentData = CurrentData
        mCurrentPageNumber = CurrentPageNumber
        mTargetPage = TargetPage
        mTargetData = TargetData
        mTargetPageWasSet = False
        mTargetDataWasSet = False
        ' Numbers are 1-based positions in the controller's list; 0 marks no page, as for the
        ' current page at Start or a finishing target.
        mTargetPageNumber = TargetPageNumber
    End Sub

    Public ReadOnly Property CurrentPage() As IWizardPageControl
        Get
            Return mCurrentPage
        End Get
    End Property

    Public ReadOnly Property CurrentData() As Object
        Get
            Return mCurrentData
        End Get
    End Property

    Public ReadOnly Property CurrentPageNumber() As Integer
        Get
            Return mCurrentPageNumber
        End Get
    End Property

    Public Property TargetPage() As IWizardPageControl
        Get
            Return mTargetPage
        End Get
        Set(ByVal value As IWizardPageControl)
            mTargetPage = value
            mTargetPageWasSet = True
        End Set
    End Property

    Public ReadOnly Property TargetPageWasSet() As Boolean
        Get
            Return mTargetPageWasSet
        End Get
    End Property

    Public Property TargetData() As Object
        Get
            Return mTargetData
        End Get
        Set(ByVal value As Object)
            mTargetData = value
            mTargetDataWasSet = True
        End Set
    End Property

    Public ReadOnly Property TargetDataWasSet() As Boolean
        Get
            Return mTargetDataWasSet
        End Get
    End Property

    Public ReadOnly Property TargetPageNumber() As Integer
        Get
            Return mTargetPageNumber
        End Get
    End Property
End Class
