''' <summary>
''' Binds one configurable list entry between a ListsRow and its on-screen controls. The detail
''' holds a normalised group name, a title, instruction texts and an ordered list of
''' ConfigurableListField objects. Each field pairs a database name, either a real column or a key
''' inside the row's XML data, with a screen control. PopulateFieldsFromDbRow copies row values onto
''' the controls and PopulateDbRowFromFields copies them back; both walk Fields in order and skip
''' fields without a control. Disposing the detail disposes every field it holds.
''' </summary>
Public Class ConfigurableListDetail
    Implements IDisposable

    Private mGroupName As String
    Private mTitle As String
    Private mFields As List(Of ConfigurableListField)
    Private mListInstructions As String
    Private mDetailInstructions As String
    Private mConfigurableListDetailDisposeDelegate As ConfigurableListDetailDisposeDelegate

    Private Sub New()
        ' so we must have a group name
    End Sub

    Public Sub New(ByVal GroupName As String, ByVal Title As String)

        ' Normalised here, so " Sales " and "SALES" both become "sales"; the title is kept exactly
        ' as given.
        mGroupName = GroupName.Trim.ToLower
        mTitle = Title

    End Sub

    Public ReadOnly Property GroupName() As String
        Get
            Return mGroupName
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return mTitle
        End Get
    End Property

    Public Property Fields() As List(Of ConfigurableListField)
        Get
            ' Created on first read, so callers can add fields without assigning a list; setting
            ' Nothing just means the next read starts a fresh empty list.
            If mFields Is Nothing Then mFields = New List(Of ConfigurableListField)
            Return mFields
        End Get
        Set(ByVal value As List(Of ConfigurableListField))
            mFields = value
        End Set
    End Property


    Public Property ListInstructions() As String
        Get
            Return mListInstructions
        End Get
        Set(ByVal value As String)
            mListInstructions = value
        End Set
    End Property

    Public Property DetailInstructions() As String
        Get
            Return mDetailInstructions
        End Get
        Set(ByVal value As String)
            mDetailInstructions = value
        End Set
    End Property

    Public Property ConfigurableListDetailDisposeDelegate() As ConfigurableListDetailDisposeDelegate
        Get
            Return mConfigurableListDetailDisposeDelegate
        End Get
        Set(ByVal Value As ConfigurableListDetailDisposeDelegate)
            mConfigurableListDetailDisposeDelegate = Value
        End Set
    End Property

    Public Sub SetDisplaySequenceField(ByVal DisplaySequence As Integer)
        ' When the detail has no field with this label, nothing happens.
        Dim DisplaySequenceField As ConfigurableListField = GetFieldByScreenLabelText(ConfigurableListFactory.DisplaySequenceScreenLabel)
        ' Assumes the field's control is a TextBox; the integer is converted to its text, e.g. 3
        ' becomes "3".
        If DisplaySequenceField IsNot Nothing Then CType(DisplaySequenceField.ScreenControl, TextBox).Text = DisplaySequence
    End Sub

    ''' <summary>
    ''' Returns the Field with the given ScreenLabelText, nothing if not found.
    ''' </summary>
    ''' <param name="ScreenLabelText"></param>
    ''' <returns></returns>
    Public Function GetFieldByScreenLabelText(ByVal ScreenLabelText As String) As ConfigurableListField

        Dim D As ConfigurableListField = Nothing
        ' Linear scan in field order with an exact label comparison; when labels repeat, the first
        ' match wins.
        For Each P As ConfigurableListField In Fields
            If P.ScreenLabelText = ScreenLabelText Then D = P : Exit For
        Next P
        Return D

    End Function

    Public Sub PopulateFieldsFromDbRow(ByVal row As crmDBA.userdata.ListsRow)

        If row Is Nothing Then Exit Sub

        Dim tb As TextBox = Nothing
        Dim cb As ComboBox = Nothing
        Dim chk As CheckBox = Nothing
        Dim FieldValue As String

        For Each f As ConfigurableListField In Fields

            ' get the value from the db row.
            FieldValue = ""
            ' FieldValue stays empty unless a stored value is present: XML-backed fields read the
            ' row's XML data when that column is not null, others read the named column when it is
            ' not DBNull.
            Select Case f.IsXmlData
                Case True
                    ' value is in xmldata
                    With row
                        Select Case .IsXmlDataNull
                            Case False
                                FieldValue = .XmlDataValue(f.DbDataName)
                        End Select
                    End With
                Case Else
                    ' take value from db row.
                    With row
                        Select Case IsDBNull(.Item(f.DbDataName))
                            Case False
                                FieldValue = .Item(f.DbDataName)
                        End Select
                    End With

            End Select

            ' set the value from the db row on the screen field.
            If f.ScreenControl IsNot Nothing Then
                Select Case True
                    ' A NumberBox takes the raw stored text just like a TextBox.
                    Case TypeOf f.ScreenControl Is TextBox, TypeOf f.ScreenControl Is crm.NumberBox
                        tb = f.ScreenControl
                        Select Case IsDBNull(FieldValue)
                            Case True
                                tb.Text = ""
                            Case Else
                                tb.Text = FieldValue
                        End Select
                    Case TypeOf f.ScreenControl Is ComboBox
                        cb = f.ScreenControl
                        Select Case IsDBNull(FieldValue)
                            Case True
                                cb.SelectedIndex = -1
                            Case Else
                                ' An empty value clears the selection; otherwise the first item
                                ' whose ToString equals the value is selected, and if no item
                                ' matches, the previous selection is left untouched.
                                If FieldValue <> "" Then
                                    For Each tObject As Object In cb.Items
                                        If tObject.ToString = FieldValue Then
                                            cb.SelectedItem = tObject
                                            Exit For
                                        End If
                                    Next tObject
                                Else
                                    cb.SelectedIndex = -1
                                End If
                        End Select
                    Case TypeOf f.ScreenControl Is CheckBox
                        chk = f.ScreenControl
                        Select Case IsDBNull(FieldValue)
                            Case True
                                chk.CheckState = IIf(f.Optionality = ListsDetailFieldOptionality.Required, CheckState.Indeterminate, CheckState.Unchecked)
                            Case Else
                                ' Numeric text maps straight onto the CheckState enum, e.g. "1"
                                ' gives Checked and "2" Indeterminate, the same numbers
                                ' PopulateDbRowFromFields writes back.
                                Select Case IsNumeric(FieldValue)
                                    Case True
                                        chk.CheckState = FieldValue
                                    Case False
                                        ' Non-numeric text, including the empty default, falls
                                        ' back so that Required fields show the indeterminate
                                        ' state and read as neither ticked nor unticked, while
                                        ' other fields show unchecked.
                                        chk.CheckState = IIf(f.Optionality = ListsDetailFieldOptionality.Required, CheckState.Indeterminate, CheckState.Unchecked)
                                End Select
                        End Select
                    Case Else
                        ' Any other control type raises an exception, which stops the remaining
                        ' fields from being filled.
                        Throw New Exception(String.Format("Controls of type '{0}' are not handled", TypeName(f.ScreenControl)))
                End Select
            End If

        Next f

    End Sub

    Public Sub PopulateDbRowFromFields(ByVal row As crmDBA.userdata.ListsRow)

        If row Is Nothing Then Exit Sub

        Dim tb As TextBox = Nothing
        Dim cb As ComboBox = Nothing
        Dim chk As CheckBox = Nothing
        Dim nb As NumberBox = Nothing

        For Each f As ConfigurableListField In Fields

            ' Fields without a screen control are left out, so their stored values are not
            ' touched.
            If f.ScreenControl IsNot Nothing Then

                Select Case True
                    ' Select Case True runs only the first matching case, so NumberBox is tested
                    ' ahead of the plain TextBox case and its value goes through the numeric
                    ' conversion.
                    Case TypeOf f.ScreenControl Is crm.NumberBox
                        nb = f.ScreenControl
                        Dim ControlValue As Double
                        ' Text that is not numeric, including an empty box, is saved as 0; "12.5"
                        ' is saved as 12.5.
                        If IsNumeric(nb.Text) Then
                            ControlValue = nb.Text
                        Else
                            ControlValue = 0
                        End If
                        ' XML-backed fields are written into the row's XML data under DbDataName;
                        ' others go straight to the column of that name.
                        Select Case True
                            Case f.IsXmlData = True
                                row.XmlDataValue(f.DbDataName) = ControlValue
                            Case Else
                                row.Item(f.DbDataName) = ControlValue
                        End Select
                    Case TypeOf f.ScreenControl Is TextBox
                        tb = f.ScreenControl
                        Select Case True
                            Case f.IsXmlData = True
                                row.XmlDataValue(f.DbDataName) = tb.Text
                            Case Else
                                row.Item(f.DbDataName) = tb.Text
                        End Select
                    Case TypeOf f.ScreenControl Is ComboBox
                        cb = f.ScreenControl
                        Select Case True
                            Case f.IsXmlData = True
                                ' The combo's Text is saved, which is the displayed or typed text
                                ' rather than the selected item object.
                                row.XmlDataValue(f.DbDataName) = cb.Text
                            Case Else
                                row.Item(f.DbDataName) = cb.Text
                        End Select
                    Case TypeOf f.ScreenControl Is CheckBox
                        chk = f.ScreenControl
                        Select Case True
                            Case f.IsXmlData = True
                                ' The CheckState enum value is saved (Unchecked 0, Checked 1,
                                ' Indeterminate 2), the numeric form PopulateFieldsFromDbRow turns
                                ' back into a state.
                                row.XmlDataValue(f.DbDataName) = chk.CheckState
                            Case Else
                                row.Item(f.DbDataName) = chk.CheckState
                        End Select
                    Case Else
                        Throw New Exception(String.Format("Controls of type '{0}' are not handled", TypeName(f.ScreenControl)))
                End Select

            End If

        Next f

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only the first call does any work, and fields are disposed only when that call passes
        ' disposing True.
        If Not Me.disposedValue Then
            If disposing Then
                ' Reading Fields here creates an empty list if none was assigned, so a detail with
                ' no fields simply loops over nothing.
                For Each F As ConfigurableListField In Fields
                    F.Dispose()
                Next F
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.	Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.	Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class


Public Class ConfigurableListName
    Public GroupName As String
    Public Title As String
    Public Sub New(ByVal GroupName As String, ByVal Description As String)
        ' MyClass qualifies the field because the parameter of the same name hides it; the
        ' Description argument becomes Title.
        MyClass.GroupName = GroupName
        Me.Title = Description
    End Sub
End Class
