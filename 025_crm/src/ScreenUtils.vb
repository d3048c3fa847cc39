''' <summary>
''' Helpers that work on every input of a screen or form: locking them for read-only use, and
''' noticing whether the user changed any of them.
''' </summary>
Public Module ScreenUtils

    ''' <summary>
    ''' Locks (value True) or unlocks every input inside container, leaving the excluded controls,
    ''' such as a Close button, as they are. Text boxes, grids and the program's own controls are
    ''' made read-only; buttons, lists and other inputs are disabled; panels, group boxes and tabs
    ''' are looked into, so their tabs and scroll bars stay usable.
    ''' </summary>
    Public Sub SetReadOnly(ByVal value As Boolean, ByVal container As Control, ByVal ParamArray excluded() As Control)
        SetReadOnly(value, container, CType(excluded, IList(Of Control)))
    End Sub

    Public Sub SetReadOnly(ByVal value As Boolean, ByVal container As Control, ByVal excluded As IList(Of Control))
        For Each ctrl As Control In container.Controls
            If Not excluded.Contains(ctrl) Then SetControlReadOnly(value, ctrl, excluded)
        Next
    End Sub

    Private Sub SetControlReadOnly(ByVal value As Boolean, ByVal ctrl As Control, ByVal excluded As IList(Of Control))
        ' The arrows of an up-down box still change it when it is only read-only.
        If TypeOf ctrl Is UpDownBase Then
            ctrl.Enabled = Not value
            Exit Sub
        End If

        Dim readOnlyProperty As Reflection.PropertyInfo = ctrl.GetType.GetProperty("ReadOnly", GetType(Boolean))
        If Not readOnlyProperty Is Nothing AndAlso readOnlyProperty.CanWrite Then
            readOnlyProperty.SetValue(ctrl, value, Nothing)
        ElseIf TypeOf ctrl Is LinkLabel Then
            ctrl.Enabled = Not value
        ElseIf TypeOf ctrl Is Label OrElse TypeOf ctrl Is PictureBox OrElse TypeOf ctrl Is ProgressBar OrElse TypeOf ctrl Is Splitter Then
            ' Nothing to lock.
        ElseIf TypeOf ctrl Is Panel OrElse TypeOf ctrl Is GroupBox OrElse TypeOf ctrl Is TabControl OrElse TypeOf ctrl Is TabPage _
            OrElse TypeOf ctrl Is SplitContainer OrElse TypeOf ctrl Is ContainerControl Then
            SetReadOnly(value, ctrl, excluded)
        Else
            ctrl.Enabled = Not value
        End If
    End Sub

    ''' <summary>
    ''' Remembers the value of every input of a form (GetValues) and tells, after CheckValues, how
    ''' many the user has changed since.
    ''' </summary>
    Public Class Validate_Form
        Private ReadOnly m_Container As Control
        Private ReadOnly m_List As New ControlValues

        Public Sub New(ByVal container As Control)
            m_Container = container
        End Sub

        Public ReadOnly Property List() As ControlValues
            Get
                Return m_List
            End Get
        End Property

        ''' <summary>
        ''' Takes the values to compare with; call it once the form is filled.
        ''' </summary>
        Public Sub GetValues()
            m_List.Clear()
            AddValues(m_Container)
        End Sub

        ''' <summary>
        ''' Marks each remembered input whose value now differs.
        ''' </summary>
        Public Sub CheckValues()
            For Each item As ControlValue In m_List
                item.Changed = Not Object.Equals(item.Value, ValueOf(item.Control))
            Next
        End Sub

        Private Sub AddValues(ByVal container As Control)
            For Each ctrl As Control In container.Controls
                Dim value As Object = ValueOf(ctrl)
                If value Is Nothing Then
                    AddValues(ctrl)
                Else
                    m_List.Add(New ControlValue(ctrl, value))
                End If
            Next
        End Sub

        ''' <summary>
        ''' The value the user can change, or Nothing for a control that holds none of its own.
        ''' </summary>
        Private Shared Function ValueOf(ByVal ctrl As Control) As Object
            If TypeOf ctrl Is TextBoxBase OrElse TypeOf ctrl Is ComboBox Then Return ctrl.Text
            If TypeOf ctrl Is CheckBox Then Return DirectCast(ctrl, CheckBox).CheckState
            If TypeOf ctrl Is RadioButton Then Return DirectCast(ctrl, RadioButton).Checked
            If TypeOf ctrl Is DateTimePicker Then Return DirectCast(ctrl, DateTimePicker).Value
            If TypeOf ctrl Is NumericUpDown Then Return DirectCast(ctrl, NumericUpDown).Value
            If TypeOf ctrl Is CheckedListBox Then
                Dim checkedItems As New System.Text.StringBuilder
                For Each index As Integer In DirectCast(ctrl, CheckedListBox).CheckedIndices
                    checkedItems.Append(index).Append(",")
                Next
                Return checkedItems.ToString
            End If
            If TypeOf ctrl Is ListBox Then Return DirectCast(ctrl, ListBox).SelectedIndex
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' One remembered input and whether it has changed.
    ''' </summary>
    Public Class ControlValue
        Public ReadOnly Control As Control
        Public ReadOnly Value As Object
        Public Changed As Boolean

        Public Sub New(ByVal ctrl As Control, ByVal value As Object)
            Me.Control = ctrl
            Me.Value = value
        End Sub
    End Class

    Public Class ControlValues
        Inherits List(Of ControlValue)

        Public ReadOnly Property CountControlsThatHaveBeenChanged() As Integer
            Get
                Return FindAll(Function(item As ControlValue) item.Changed).Count
            End Get
        End Property
    End Class

End Module
