' Wraps a task editor control in a modal dialog that loads, validates and saves one admin template
' item row, passing data, dirty state and read-only state straight through to that control. The
' FormClosing handler decides how the dialog ends. An OK click sets a flag so that the close
' reports OK at once. Any other close with unsaved edits asks whether to save them. The caller
' checks DialogResult after ShowDialog and only then calls SaveData.
#Region " Imports "
Imports System.Windows.Forms
Imports crmDBA.UserData
Imports Microsoft.VisualBasic
#End Region


Namespace Config.Workflow.Worklist
Public Class WorkListTaskDetaiDisplay : Implements IDetailInterface(Of AdminTemplateItemsRow)

    ''' <summary>
    ''' Set by the OK button and never cleared, so once OK has been clicked every later close of
    ''' this form reports OK.
    ''' </summary>
    Private _DoSaveWithoutConformation As Boolean = False

#Region " Public Properties "
    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of AdminTemplateItemsRow).isDirty
        Get
            Return TaskItem.isDirty
        End Get
    End Property
#End Region

#Region " Public Methods "
    Public Sub LoadData(ByVal Data As AdminTemplateItemsRow) Implements IDetailInterface(Of AdminTemplateItemsRow).LoadData
        TaskItem.LoadData(Data)
    End Sub

    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of AdminTemplateItemsRow).ReadOnly
        Get
            Return TaskItem.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            ' OK is disabled while read-only; the DataIsValid handler below re-enables it whenever
            ' the task editor raises that event.
            ButtonOk.Enabled = Not value
            TaskItem.ReadOnly = value
        End Set
    End Property

    Public Sub SaveData(ByVal Data As AdminTemplateItemsRow) Implements IDetailInterface(Of AdminTemplateItemsRow).SaveData
        TaskItem.SaveData(Data)
    End Sub

    Public WriteOnly Property SetProductTypeIndex() As Integer
        Set(ByVal value As Integer)
            TaskItem.ProductTypeIndex = value
        End Set
    End Property
#End Region

#Region " Private methods "
    Private Sub TaskDisplay_FormClosing(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                        Handles MyBase.FormClosing
        ' The OK path forces the result to OK without checking IsValid.
        ' OK's DialogResult may close the form before its Click handler has run (Mono does).
        If _DoSaveWithoutConformation OrElse Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Else
            ' A form with no changes closes with its DialogResult left untouched.
            If isDirty Then
                If GlobalFunctions.MsgBox("You have made changes to this Task would you like to save them ?", _
                          MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then

                    Me.DialogResult = Windows.Forms.DialogResult.OK

                    ' Invalid data keeps the dialog open with DialogResult already set to OK, so
                    ' the user can correct the fields and close again.
                    If TaskItem.IsValid = False Then e.Cancel = True

                Else
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            End If
        End If

    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ButtonOk.Click
        _DoSaveWithoutConformation = True
    End Sub

    Private Sub TaskItem_DataIsValid() Handles TaskItem.DataIsValid
        ButtonOk.Enabled = True
    End Sub

    Private Sub WorkListTaskDetaiDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TaskItem.TextBoxDescription.Focus()
    End Sub
#End Region

End Class
End Namespace
