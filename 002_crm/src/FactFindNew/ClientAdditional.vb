' A fact-find section for additional client details that hands loading, saving, field binding and
' the completeness check to a ClientAdditionalController created in the constructor. It re-raises
' the controller's FieldChange events as its own, so the hosting form sees them coming from this
' control. Two tax combo boxes are filled from the application's tax rate list and take only
' numeric and control keys. Setting ReadOnly passes this control and the two previous-address
' buttons to SetReadOnly.
Option Strict On
Option Explicit On 

Namespace FactFindNew
Public Class ClientAdditional
    Implements IFieldBinding

    Private _objController As ClientAdditionalController

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The controller must be created before any property or method below is used. Assigning it
        ' through the Controller property also wires up its FieldChange forwarding.
        Me.Controller = New ClientAdditionalController(Me)
        cboTax1.Items.AddRange(crm.GlobalApp.TaxRates)
        cboTax2.Items.AddRange(crm.GlobalApp.TaxRates)

    End Sub

    Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.FieldChange

    Public Event FactFindControlValidating()

    Private Property Controller() As ClientAdditionalController
        Get
            Return _objController
        End Get
        Set(ByVal Value As ClientAdditionalController)
            _objController = Value
            ' Each controller assigned here has its FieldChange events routed through
            ' FieldChangeHandler and raised again from this control.
            AddHandler _objController.FieldChange, AddressOf FieldChangeHandler
        End Set
    End Property

    Public Property FactFindType() As String
        Get
            Return Controller.FactFindType
        End Get
        Set(ByVal Value As String)
            ' A Nothing value is ignored, so the controller keeps its current fact-find type.
            If Value Is Nothing Then
                Exit Property
            End If

            Controller.FactFindType = Value
        End Set
    End Property

    Public ReadOnly Property IsComplete() As Boolean
        Get
            Return Controller.IsComplete
        End Get
    End Property

    Private mReadOnly As Boolean = False

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            SetReadOnly(mReadOnly, Me, btnPrevAddr1, btnPrevAddr2)


        End Set
    End Property

    Public Sub LoadData(ByRef pobjClientData As crmDBA.Client)
        Controller.LoadData(pobjClientData)
    End Sub

    Public Sub SaveData()
        Controller.SaveData()
    End Sub

    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
        Controller.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)

    End Sub

    Private Sub FieldChangeHandler(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
        RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
    End Sub

    ''' <summary>
    ''' Lets outside code raise FactFindControlValidating on demand; nothing else in this class
    ''' raises it.
    ''' </summary>
    Public Sub ForceFactFindControlValidating()
        RaiseEvent FactFindControlValidating()
    End Sub

    Private Sub cboTax1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTax1.KeyPress, cboTax2.KeyPress

        ' Keys that are neither numeric nor control characters are discarded. For example, '7' and
        ' Backspace reach the combo box, but 'a' is swallowed.
        If Not IsNumeric(e.KeyChar) And (Char.IsControl(e.KeyChar) = False) Then
            e.Handled = True
        End If

    End Sub

    Private Sub btnPrevAddr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevAddr1.Click

    End Sub
End Class
End Namespace
