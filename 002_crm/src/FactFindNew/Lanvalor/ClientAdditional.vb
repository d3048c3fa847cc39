Namespace FactFindNew.Lanvalor
''' <summary>
''' The Lanvalor client page: relationship, nationality and right to live in the UK, dependants,
''' smoking, and the present and previous addresses of both applicants. The Lanvalor
''' ClientAdditionalController wires its controls and keeps them in the client's data.
''' </summary>
Public Class ClientAdditional
    Implements IFieldBinding

    Private _objController As ClientAdditionalController
    Private mReadOnly As Boolean = False

    Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.FieldChange
    Public Event FactFindControlValidating()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The controller takes the child controls, so it comes after InitializeComponent.
        _objController = New ClientAdditionalController(Me)
        AddHandler _objController.FieldChange, AddressOf FieldChangeHandler
    End Sub

    Public Property FactFindType() As String
        Get
            Return _objController.FactFindType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Exit Property
            _objController.FactFindType = Value
        End Set
    End Property

    Friend ReadOnly Property IsComplete() As Boolean
        Get
            Return _objController.IsComplete
        End Get
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me, btnPrevAddr1, btnPrevAddr2)
        End Set
    End Property

    ''' <summary>
    ''' The type decides which questions are required, so it reaches the controller first.
    ''' </summary>
    Public Sub LoadData(ByRef pobjClientData As crmDBA.Client, ByVal pobjLanvalorFactFindType As FactFindType)
        _objController.LanvalorFactFindType = pobjLanvalorFactFindType
        _objController.LoadData(pobjClientData)
    End Sub

    Public Sub SaveData()
        _objController.SaveData()
    End Sub

    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
        _objController.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
    End Sub

    Private Sub FieldChangeHandler(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
        RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
    End Sub

    Public Sub ForceFactFindControlValidating()
        RaiseEvent FactFindControlValidating()
    End Sub

End Class
End Namespace
