' Shows integration and mortgage-sourcing data in a modal generic data form, but only when a
' marker file named DebugIntegration.txt exists in the application's directory. Without that file
' every Display method returns at once and leaves its argument untouched. The sent-data dialogs,
' the mortgage returned-data dialog and the DataSet dialog copy the form's CancelIntegration
' result into a shared flag, which callers read through Cancel after the display call. All state
' is Shared and the constructor is private, so the class is used only through its static members.
Imports GalnoRix.Intergration
Imports System.Collections.Generic
Imports System
Imports System.IO

Public Class IntegrationsDiagnostics
    ''' <summary>
    ''' Only the presence of this file matters, not its content; creating or deleting it switches
    ''' every dialog on or off without a rebuild.
    ''' </summary>
    Shared DebugOnFile As String = My.Application.Info.DirectoryPath & "\DebugIntegration.txt"
    ''' <summary>
    ''' Written only by the dialogs and read by Cancel; nothing resets it, so it keeps the result of
    ''' the most recent dialog that recorded one.
    ''' </summary>
    Private Shared _cancelintegration As Boolean = False
    Private Shared _loadSavedData As Boolean
    Shared _ReturnedData As GalnoRix.Intergration.IntergrationReturnedData

    Private Sub New()
    End Sub

    Private Shared Function IsForDebug() As Boolean

        ' Every debug check clears loadSavedData as a side effect, so a value set before any
        ' Display call does not survive that call.
        loadSavedData = False

        IsForDebug = IO.File.Exists(DebugOnFile)
    End Function

    Public Shared Sub DisplayClientInfoForDebugging(ByRef _ClientInfo As GalnoRix.Intergration.ClientInformation)
        Dim fdata As GenericDataForm(Of GalnoRix.Intergration.ClientInformation)

        If Not IsForDebug() Then
            Exit Sub
        End If

        fdata = New GenericDataForm(Of GalnoRix.Intergration.ClientInformation)(_ClientInfo)

        fdata.ButtonSaveReturnedData.Visible = False
        fdata.Text = "Integration Diagnostics (Sent Data) "

        fdata.ShowDialog()

        _cancelintegration = fdata.CancelIntegration()
    End Sub

    ''' <summary>
    ''' Unlike the other dialogs, this one hides the load and cancel buttons and never updates the
    ''' cancel flag, so Cancel still reports the earlier dialog's choice.
    ''' </summary>
    Public Shared Sub DisplayReturnDataForDebugging(ByRef QuoteInformation As GalnoRix.Intergration.IntergrationReturnedData)

        Dim fdata As GenericDataForm(Of GalnoRix.Intergration.IntergrationReturnedData)

        If Not IsForDebug() Then
            Exit Sub
        End If

        fdata = New GenericDataForm(Of GalnoRix.Intergration.IntergrationReturnedData)(QuoteInformation)

        fdata.ButtonLoadSavedData.Visible = False
        fdata.ToolStripButtonCancel.Visible = False
        fdata.Text = "Integration Diagnostics (Returned Data) "

        fdata.ShowDialog()
    End Sub

    Public Shared Sub DisplayMortgageSourcingSentDataDebugging(ByRef data As MortgageSourcingInfo)
        Dim fdata As GenericDataForm(Of MortgageSourcingInfo)

        If Not IsForDebug() Then
            Exit Sub
        End If

        fdata = New GenericDataForm(Of MortgageSourcingInfo)(data)

        fdata.Text = "Mortgage Sourcing Quote Diagnostics (Sent Data) "

        fdata.ShowDialog()

        _cancelintegration = fdata.CancelIntegration()
    End Sub

    Public Shared Sub DisplayMortgageSourcingReturnedDataDebugging(ByRef data As List(Of MortgageQuote))
        Dim fdata As GenericDataForm(Of List(Of MortgageQuote))

        If Not IsForDebug() Then
            Exit Sub
        End If

        ' The SourcingSystem stamp runs after the debug check, so the quotes are changed only when
        ' the marker file exists.
        For Each DataQuote As MortgageQuote In data
            DataQuote.SourcingSystem = eSourcingSystemID.Trigold
        Next

        fdata = New GenericDataForm(Of List(Of MortgageQuote))(data)

        fdata.Text = "Mortgage Sourcing Quote Diagnostics (Return Data) "

        fdata.ToolStripButtonCancel.Visible = False
        fdata.ShowDialog()

        _cancelintegration = fdata.CancelIntegration()
    End Sub

    Public Shared Sub DisplayTrigoldClientDataDebugging(ds As DataSet)
        Dim fdata As GenericDataForm(Of DataSet)

        If Not IsForDebug() Then
            Exit Sub
        End If
        fdata = New GenericDataForm(Of DataSet)(ds)

        fdata.Text = "Trigold  Client data"

        fdata.ShowDialog()

        _cancelintegration = fdata.CancelIntegration()
    End Sub

    ''' <summary>
    ''' Read this after a Display call that records the flag; it stays False until some dialog sets
    ''' it.
    ''' </summary>
    Public Shared Function Cancel() As Boolean
        Cancel = _cancelintegration
    End Function

    Public Shared Property loadSavedData() As Boolean
        Get
            Return _loadSavedData
        End Get
        Set(ByVal value As Boolean)
            _loadSavedData = value
        End Set
    End Property

    Public Shared Property ReturnedData() As GalnoRix.Intergration.IntergrationReturnedData
        Get
            Return _ReturnedData
        End Get
        Set(ByVal value As GalnoRix.Intergration.IntergrationReturnedData)
            _ReturnedData = value
        End Set
    End Property

End Class
