' Partial user control for an insurance needs form, declaring the designer-built controls: quote
' buttons, will yes/no options, paired life, buildings, contents and ASU text boxes, applicant
' panels and buildings-and-contents tabs. It also keeps an insurance-needs controller, a fact-find
' controller and a mortgage amount. It raises validation, field-change and mortgage-term events.
' Dispose tears down the designer components first, then detaches from the controller and disposes
' it.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports CRM.FactFindNew.Insurance
Imports crm.FactFindNew

Imports crm.FactFindNew.Insurance.Sesame
Imports crm.FactFindNew.Insurance.Lanvalor


Namespace FactFindNew.Insurance
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InsuranceNeeds
	Inherits System.Windows.Forms.UserControl
	Implements IFieldBinding

#Region " Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally block makes sure the base control is disposed even if releasing the
		' components or the controller throws.
		Try
			If disposing Then
				If Not (components Is Nothing) Then
					components.Dispose()
				End If
      End If
      If disposing Then
        If Not Controller Is Nothing Then
          ' The handler is removed only when the controller also implements IFieldBinding, so its
          ' FieldChange event stops referencing this control.
          If TypeOf _objController Is IFieldBinding Then
            RemoveHandler DirectCast(_objController, IFieldBinding).FieldChange, AddressOf Me.FieldChangeHandler
          End If
          ' The disposing flag is passed through so the controller follows the same dispose path
          ' as this control.
          Controller.Dispose(disposing)
          ' Clearing the reference means a repeated Dispose call skips this block and does not
          ' dispose the controller twice.
          Controller = Nothing
        End If
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  Private components As System.ComponentModel.IContainer

  Friend WithEvents ButtonLifeQuote As System.Windows.Forms.Button
  Friend WithEvents LabelMadeWill As System.Windows.Forms.Label
  Friend WithEvents optWill1 As crm.OptionYesNo
  Friend WithEvents optWill2 As crm.OptionYesNo
  Friend WithEvents MandatoryExtender As crm.MandatoryExtender
  Friend WithEvents TabLanvalorBC As System.Windows.Forms.TabPage
  Friend WithEvents BuildingsContentsLanvalor As crm.FactFindNew.Insurance.Lanvalor.BuildingsContents
  Friend WithEvents txtLife1 As System.Windows.Forms.TextBox
  Friend WithEvents txtLife2 As System.Windows.Forms.TextBox
  Friend WithEvents txtContents1 As System.Windows.Forms.TextBox
  Friend WithEvents txtBuild1 As System.Windows.Forms.TextBox
  Friend WithEvents txtASU1 As System.Windows.Forms.TextBox
  Friend WithEvents txtBuild2 As System.Windows.Forms.TextBox
  Friend WithEvents txtContents2 As System.Windows.Forms.TextBox
  Friend WithEvents txtASU2 As System.Windows.Forms.TextBox
  Friend WithEvents pnlJointContainer As System.Windows.Forms.Panel
  Friend WithEvents pnlApp1 As System.Windows.Forms.Panel
  Friend WithEvents pnlApp1Dock As System.Windows.Forms.Panel
  Friend WithEvents ButtonCriticalIllnessQuote As System.Windows.Forms.Button
  Friend WithEvents ButtonIncomeProtectionQuote As System.Windows.Forms.Button
  Friend WithEvents TabBC As System.Windows.Forms.TabPage
  Friend WithEvents BuildingsContents_1 As crm.BuildingsContentsCtl
  Friend WithEvents CombineCILabel As System.Windows.Forms.Label
  Friend WithEvents CombineCIOptionYesNo As crm.OptionYesNo

#End Region
  ''' <summary>
  ''' Controller whose FieldChange subscription Dispose removes before disposing it.
  ''' </summary>
  Private _objController As IInsuranceNeedsController
  Private _lngMortgageAmount As Long
  Private _FactFindController As IFactFindController

  Public Event FactFindControlValidating As FactFindControlValidatingEventHandler
  ''' <summary>
  ''' Declared through IFieldBinding, so callers holding only the interface can subscribe to field
  ''' changes.
  ''' </summary>
  Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements IFieldBinding.FieldChange
  Public Event GetNewMortgageTerm As GetNewMortgageTermEventHandler
End Class
End Namespace
