' Stand-in for the Infragistics editor library (Infragistics.Win.UltraWinEditors), an outside
' library no package registry serves: the combo editor, on the WinForms ComboBox.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>
    ''' A combo box whose ValueChanged is raised whenever its value (text or chosen item) changes.
    ''' </summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Private m_AutoComplete As Boolean

        Public Event ValueChanged As EventHandler

        ''' <summary>
        ''' Completes typed text from the list.
        ''' </summary>
        Public Property AutoComplete() As Boolean
            Get
                Return m_AutoComplete
            End Get
            Set(ByVal value As Boolean)
                m_AutoComplete = value
                AutoCompleteSource = If(value, System.Windows.Forms.AutoCompleteSource.ListItems, System.Windows.Forms.AutoCompleteSource.None)
                AutoCompleteMode = If(value, System.Windows.Forms.AutoCompleteMode.SuggestAppend, System.Windows.Forms.AutoCompleteMode.None)
            End Set
        End Property

        Public Shadows Property DropDownStyle() As Infragistics.Win.DropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, Infragistics.Win.DropDownStyle.DropDownList, Infragistics.Win.DropDownStyle.DropDown)
            End Get
            Set(ByVal value As Infragistics.Win.DropDownStyle)
                Dim text As String = Me.Text
                MyBase.DropDownStyle = If(value = Infragistics.Win.DropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                ' A list-only box keeps the value when it is in the list.
                If MyBase.DropDownStyle = ComboBoxStyle.DropDownList Then
                    SelectedIndex = FindStringExact(text)
                Else
                    Me.Text = text
                End If
            End Set
        End Property

        Public Property SortStyle() As Infragistics.Win.ValueListSortStyle
            Get
                Return Infragistics.Win.ValueListSortStyle.Ascending
            End Get
            Set(ByVal value As Infragistics.Win.ValueListSortStyle)
                Sorted = (value = Infragistics.Win.ValueListSortStyle.Ascending)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

End Namespace
