' Declares the designer-side half of a Windows Forms user control that implements IFieldBinding.
' It holds the control's child controls as WithEvents fields, the typed dataset rows that the
' control edits, and an event for reporting validation. The Dispose override tears down the
' designer component container before handing off to the base class.
Imports crm.FactFindNew.Validation
Imports crmDBA
Imports System.Collections.Generic
Imports crm.UK_Shared


Namespace FactFindNew

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NewMortgage
    Inherits System.Windows.Forms.UserControl
    Implements IFieldBinding

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still releases the window handle and child
        ' controls even if disposing the component container throws.
        Try
            ' The component container is touched only on an explicit Dispose. When a finalizer
            ' calls with disposing False, managed objects must be left alone, and the field stays
            ' Nothing if no components were ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events. Assigning a new instance to
    ''' a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents mandatoryExtenderNewMortgage As crm.MandatoryExtender
    Friend WithEvents lblEquitySavings As System.Windows.Forms.Label
    Friend WithEvents lblCostOfMoving As System.Windows.Forms.Label
    Friend WithEvents opt40PercentQuestion As crm.OptionYesNo
    Friend WithEvents lbl40PercentQuestion As System.Windows.Forms.Label
    Friend WithEvents lblMainReasonForBuying As System.Windows.Forms.Label
    Friend WithEvents txtMainReasonForBuying As System.Windows.Forms.TextBox
    Friend WithEvents btnCostOfMovingAnalysis As System.Windows.Forms.Button
    Friend WithEvents txtCostOfMoving As crm.NumberBox
    Friend WithEvents numDeposit As crm.NumberBox
    Friend WithEvents txtValuation As crm.NumberBox
    Friend WithEvents txtAddAmount As crm.NumberBox
    Friend WithEvents txtEquitySavingsAvailable As crm.NumberBox
    Friend WithEvents numTerm As crm.NumberBox
    Friend WithEvents numLoanAmount As crm.NumberBox
    Friend WithEvents numHouseAmount As crm.NumberBox
    Friend WithEvents txtLease As crm.NumberBox
    Friend WithEvents txtExpectedIncome As crm.NumberBox
    Friend WithEvents ButtonSecureLoans As System.Windows.Forms.Button
    Friend WithEvents LabelInterestOnlyAmount As System.Windows.Forms.Label
    Friend WithEvents LabelRepaymentMethod As System.Windows.Forms.Label
    Friend WithEvents NumberBoxInterestOnlyAmount As crm.NumberBox
    Friend WithEvents ComboBoxRepaymentMethod As System.Windows.Forms.ComboBox
    Friend WithEvents txtFlatFloor As crm.NumberBox
    Friend WithEvents txtStoreys As crm.NumberBox
    Friend WithEvents ButtonConveyancing As System.Windows.Forms.Button

    ' Shared data between client pages
    Protected m_ClientData As Client

    ' Facts Find Data
    Protected m_FactFindType As String

    ''' <summary>
    ''' Typed dataset row references stay Nothing until assigned, so code reading their columns
    ''' needs them set first.
    ''' </summary>
    Protected m_ffProp As ClientDataSet.ffPropertyRow

    Protected m_ffMort As ClientDataSet.ffMortgageRow

    ''' <summary>
    ''' Both client row types are held side by side, so one control can hold data for two client
    ''' records.
    ''' </summary>
    Protected m_Client As ClientDataSet.ClientRow
    Protected m_Client2 As ClientDataSet.Client2Row

    ' Events
    ''' <summary>
    ''' Unlike FieldChange, this event is not part of IFieldBinding, so callers that only hold the
    ''' control through that interface cannot subscribe to it.
    ''' </summary>
    Public Event FactFindControlValidating As FactFindControlValidatingEventHandler

End Class
End Namespace
