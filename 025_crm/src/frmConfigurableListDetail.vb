''' <summary>
''' Builds a modal edit form at run time from a ConfigurableListDetail that a handler of OnLoadData
''' supplies, with one label and one input control per supported field. Display clears the previous
''' controls and handlers, lays out the new controls, and shows the dialog. SetError marks each
''' required control by putting a RequiredFieldTag in its Tag. Change handlers then re-validate that
''' control, and CheckMandatoryFields enables OK only while no tag holds a message. OK raises
''' OnSaveData, and in batch mode a successful save reloads the detail and leaves the dialog open;
''' closing detaches handlers, runs the detail's dispose delegate and clears the factory's
''' being-edited reference.
''' </summary>
Public Class frmConfigurableListDetail

#Region "Members"
    ''' <summary>
    ''' A control's Tag holding this type marks it as required. An empty ErrorMsg means its current
    ''' value is acceptable.
    ''' </summary>
    Private Class RequiredFieldTag
        Public ErrorMsg As String

        Public Sub New(ByVal ErrorMsg As String)
            Me.ErrorMsg = ErrorMsg
        End Sub

    End Class
#Region "Constants"
    Const REQUIRED_FIELD_MSG As String = "This item requires a value"
    ''' <summary>
    ''' Pixel spacing. YGAP is also used as the horizontal gap between the label column and the
    ''' input controls.
    ''' </summary>
    Const XMARGIN As Integer = 5
    Const YMARGIN As Integer = 10
    Const XGAP = 10
    Const YGAP = 10
#End Region

#End Region

#Region "Events"
    Public Event OnLoadData(ByRef ListDetail As ConfigurableListDetail)  'With reference to a ConfigurableListDetail, load all associated ConfigurablelistFields
    ''' <summary>
    ''' Success starts False and is passed ByRef. The handler must set it True, or the dialog warns
    ''' and stays open.
    ''' </summary>
    Public Event OnSaveData(ByRef ListDetail As ConfigurableListDetail, ByRef Success As Boolean)
#End Region

#Region "Member variables"
    Private mListDetail As ConfigurableListDetail = Nothing
    ''' <summary>
    ''' Set once layout is finished so that only the first Paint after showing moves focus. Every
    ''' Paint clears it, so later repaints leave focus alone.
    ''' </summary>
    Dim mFirstDisplayPaint As Boolean = False
#End Region

#Region "Methods"
    Public Sub Display(Optional ByVal AllowBatchMode As Boolean = False, Optional ByVal BatchMode As Boolean = False)
        'Point here is to get the listdetail to edit. Eventually we can override this and create a different windows form 
        'for every different listdetail type.
        RaiseEvent OnLoadData(Me.mListDetail)
        ' Held for as long as the dialog is open and reset to Nothing in FormClosed.
        ConfigurableListFactory.ConfigurableListDetailBeingEdited = Me.mListDetail
        'Remove all existing control handlers
        RemoveAllControlHandlers()
        SuspendLayout()
        ' RemoveAllControlHandlers walks Me.Controls, so it has to run before this call. Once the
        ' old field controls leave the collection, their handlers could no longer be found.
        RemoveAllControls()
        CreateAllControls(Me.mListDetail)
        cbxBatchMode.Visible = AllowBatchMode
        cbxBatchMode.Checked = BatchMode
        ResumeLayout()
        mFirstDisplayPaint = True
        ' Blocks until the dialog closes, so Display returns only after FormClosed has done its
        ' cleanup.
        Me.ShowDialog()

    End Sub
    Private Sub frmConfigurableListDetail_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If mFirstDisplayPaint Then
            SetFocusToFirstField()
        End If
        mFirstDisplayPaint = False
    End Sub
    Private Sub SetFocusToFirstField()

        'Locate focus on first user control 
        Dim ctl As Control = Me.mListDetail.Fields(0).ScreenControl
        ' Focus goes to the control of the first entry in Fields, whether or not layout placed it.
        ' The detail therefore needs at least one field.
        ctl.Focus()
        ' Select Case True runs the first case whose test is True. Selecting all existing text
        ' means the first keystroke replaces it.
        Select Case True
            Case TypeOf ctl Is TextBox
                CType(ctl, TextBox).SelectAll()
            Case TypeOf ctl Is ComboBox
                CType(ctl, ComboBox).SelectAll()
            Case Else
                '..Do nothing
        End Select

    End Sub
    ''' <summary>
    ''' Lays out the dynamic controls top to bottom, tracking the rightmost and lowest edges to size
    ''' the form. For example, with right edge 300, lowest edge 200, 2 px 3D borders, a 23 px OK
    ''' button and a 23 px caption, the size becomes 300+5+4+5+10 = 324 by 200+20+10+23+23+4 = 280.
    ''' </summary>
    Private Sub CreateAllControls(ByVal ListDetail As ConfigurableListDetail)

        Dim lbl As Label
        Dim aSize As Integer
        Dim yPos As Integer = frmConfigurableListDetail.YMARGIN
        Dim tabIndex As Integer
        Dim max As Integer
        Dim maxLabelWidth As Integer
        Dim maxRightControlEnd As Integer
        Dim maxBottomControlEnd As Integer
        'Create Ok/Cancel
        tabIndex = 0
        ' These tab indexes apply when there is no detail. Otherwise the buttons are renumbered
        ' after the fields.
        cbxBatchMode.TabIndex = tabIndex
        tabIndex += 1
        Me.btnOK.TabIndex = tabIndex
        tabIndex += 1
        Me.btnCancel.TabIndex = tabIndex
        tabIndex += 1
        If Not ListDetail Is Nothing Then

            ' VB compares Nothing as equal to "", so a null title also gets the default caption.
            If ListDetail.Title <> "" Then
                Me.Text = ListDetail.Title
            Else
                Me.Text = "Configurable List Item"
            End If
            'Set instructions
            If ListDetail.DetailInstructions <> "" Then
                lbl = New Label
                Me.Controls.Add(lbl)
                With lbl
                    .Text = ListDetail.DetailInstructions
                    .AutoSize = True
                    .Location = New Point(frmConfigurableListDetail.XMARGIN, yPos)
                    .ForeColor = SystemColors.ActiveCaption
                    Using g As Graphics = Me.CreateGraphics
                        ' MeasureString returns a Single, which is implicitly narrowed to the
                        ' Integer Width.
                        .Width = g.MeasureString(.Text, Me.Font).Width
                    End Using
                    yPos += (.Size.Height + frmConfigurableListDetail.YGAP)
                    .TabIndex = tabIndex
                    tabIndex += 1
                End With
                ' Seeds the widest edge so that the form is at least as wide as the instructions.
                maxRightControlEnd = lbl.Right
            End If

            'Display fields
            ' Here we do two passes and get the width of the maximum label text width
            Dim blnResetPosition As Boolean
            ' Pass 1 only measures the widest label text, and pass 2 places the controls. With
            ' labels measuring 60 and 85 px, every control starts at x = 5 + 85 + 10 = 100.
            For intPass As Integer = 1 To 2
                Select Case intPass
                    Case 2
                        blnResetPosition = True
                End Select
                For Each objListField As ConfigurableListField In ListDetail.Fields
                    Select Case True
                        ' Only these four control kinds are laid out. Any other field is skipped
                        ' in both passes and never added to the form.
                        Case TypeOf objListField.ScreenControl Is TextBox, TypeOf objListField.ScreenControl Is NumberBox, TypeOf objListField.ScreenControl Is ComboBox, TypeOf objListField.ScreenControl Is CheckBox
                        Case Else 'do nothing
                            Continue For
                    End Select

                    If Not objListField.ScreenControl Is Nothing Then
                        '..Measure maximum label width if label exists on control
                        If blnResetPosition = False Then
                            'Get the maximum label width
                            Using g As Graphics = Me.CreateGraphics
                                aSize = g.MeasureString(objListField.ScreenLabelText.ToString, Me.Font).Width
                            End Using
                            If aSize > maxLabelWidth Then
                                maxLabelWidth = aSize
                            End If
                        Else 'Change position of all component
                            lbl = New Label
                            Me.Controls.Add(lbl)
                            With lbl
                                .Text = objListField.ScreenLabelText
                                .AutoSize = True
                                ' The label sits 3 px below its control's top edge.
                                .Location = New Point(frmConfigurableListDetail.XMARGIN, yPos + 3)
                                .TabIndex = tabIndex
                                tabIndex += 1
                            End With
                            objListField.ScreenLabelControl = lbl
                            ' Field controls belong to the field objects. RemoveAllControls later
                            ' detaches them from the form without disposing them.
                            Me.Controls.Add(objListField.ScreenControl)
                            With objListField.ScreenControl
                                .Location = New Point(frmConfigurableListDetail.XMARGIN + maxLabelWidth + frmConfigurableListDetail.YGAP, yPos)
                                ' Rows advance by the control's height only; the label's height is
                                ' not counted.
                                yPos += (.Size.Height + YGAP)
                                .TabIndex = tabIndex
                                tabIndex += 1
                            End With
                            'Set maximum horizontal value
                            If objListField.ScreenControl.Right > maxRightControlEnd Then
                                maxRightControlEnd = objListField.ScreenControl.Right
                            End If
                            'Set maximum vertical value for OK button
                            If objListField.ScreenControl.Bottom > maxBottomControlEnd Then
                                maxBottomControlEnd = objListField.ScreenControl.Bottom
                            End If

                            'Create an error flag if required. This flag will be used by the Save function
                            If objListField.Optionality = ListsDetailFieldOptionality.Required Then
                                ' SetError with an empty message first puts the RequiredFieldTag
                                ' in place, which the check methods require. AddControlHandlers
                                ' then runs the first check, so a blank required field disables OK
                                ' right away.
                                SetError(objListField.ScreenControl, "")
                                AddControlHandlers(objListField.ScreenControl)
                            End If
                        End If
                    End If

                Next
            Next

            ' Renumbered so that tabbing reaches the batch box and the buttons after all the
            ' fields.
            cbxBatchMode.TabIndex = tabIndex
            tabIndex += 1
            Me.btnOK.TabIndex = tabIndex
            tabIndex += 1
            Me.btnCancel.TabIndex = tabIndex
            tabIndex += 1
        End If
        'Finally resize form

        Me.Size = New Size(maxRightControlEnd + XMARGIN + 2 * SystemInformation.Border3DSize.Width + XMARGIN + XGAP, maxBottomControlEnd + 2 * YMARGIN + YGAP + Me.btnOK.Height + SystemInformation.CaptionHeight + 2 * SystemInformation.Border3DSize.Height)
    End Sub
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox_CheckRequiredValue(sender)
    End Sub
    ''' <summary>
    ''' A NumberBox also arrives here through AddControlHandlers. Whitespace-only text counts as
    ''' missing.
    ''' </summary>
    Private Sub TextBox_CheckRequiredValue(ByVal sender As TextBox)
        Dim errorMsg = ""
        ' Controls without a RequiredFieldTag are not validated.
        If TypeOf sender.Tag Is RequiredFieldTag Then
            If sender.Text.Trim = "" Then
                errorMsg = REQUIRED_FIELD_MSG
            End If
            SetError(sender, errorMsg)
            ' Re-evaluates the whole form after this control's state is updated.
            CheckMandatoryFields()
        End If
    End Sub
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckBox_CheckRequiredValue(sender)
    End Sub
    Private Sub CheckBox_CheckRequiredValue(ByVal sender As CheckBox)
        Dim errorMsg = ""
        If TypeOf sender.Tag Is RequiredFieldTag Then
            ' Unchecked is an accepted answer; only the Indeterminate state counts as missing.
            If sender.CheckState = CheckState.Indeterminate Then
                errorMsg = REQUIRED_FIELD_MSG
            End If
            SetError(sender, errorMsg)
            CheckMandatoryFields()
        End If
    End Sub
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ComboBox_CheckRequiredValue(sender)
    End Sub
    Private Sub ComboBox_CheckRequiredValue(ByVal sender As ComboBox)
        Dim errorMsg = ""
        If TypeOf sender.Tag Is RequiredFieldTag Then
            ' Validates the displayed Text, so a selection whose text is blank counts as missing.
            If sender.Text.Trim = "" Then
                errorMsg = REQUIRED_FIELD_MSG
            End If
            SetError(sender, errorMsg)
            CheckMandatoryFields()
        End If
    End Sub
    Private Sub CheckMandatoryFields()
        'Iterate over all controls checking that if they are Mandatory,
        'they have something in them.
        'Unmandatory fields blank are ok so we will only check real data coming in
        'For multiselect lookups, the recursive relation will need to be checked
        Dim errorWasFound As Boolean = False
        ' Scans only the form's direct children and stops at the first control that still has a
        ' message.
        For Each item As Control In Me.Controls
            If TypeOf item.Tag Is RequiredFieldTag Then
                If CType(item.Tag, RequiredFieldTag).ErrorMsg <> "" Then
                    errorWasFound = True
                    Exit For
                End If
            End If
        Next
        Me.btnOK.Enabled = Not errorWasFound
    End Sub
    ''' <summary>
    ''' Overwrites any previous Tag. Even an empty message leaves the control marked as required,
    ''' while the message itself goes to ep.
    ''' </summary>
    Public Sub SetError(ByVal ctl As Control, ByVal ErrorMsg As String)

        Me.ep.SetError(ctl, ErrorMsg)
        ctl.Tag = New RequiredFieldTag(ErrorMsg)
    End Sub
    Private Sub AddControlHandlers(ByVal ctl As Control)
        Select Case True
            ' The cast requires NumberBox to derive from TextBox.
            Case TypeOf ctl Is TextBox, TypeOf ctl Is NumberBox
                AddHandler CType(ctl, TextBox).TextChanged, AddressOf TextBox_TextChanged
                TextBox_CheckRequiredValue(ctl)
            Case TypeOf ctl Is ComboBox
                AddHandler CType(ctl, ComboBox).SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
                ComboBox_CheckRequiredValue(ctl)
            Case TypeOf ctl Is CheckBox
                With CType(ctl, CheckBox)
                    AddHandler .CheckedChanged, AddressOf CheckBox_CheckedChanged
                End With
                CheckBox_CheckRequiredValue(ctl)
        End Select
    End Sub
    Private Sub frmListDetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Detaching prevents the field controls, which outlive the form, from calling back into
        ' it.
        RemoveAllControlHandlers()
        If Not Me.mListDetail Is Nothing Then
            If Not Me.mListDetail.ConfigurableListDetailDisposeDelegate Is Nothing Then
                Me.mListDetail.ConfigurableListDetailDisposeDelegate.Invoke()
            End If
        End If
        ConfigurableListFactory.ConfigurableListDetailBeingEdited = Nothing
    End Sub
    Private Sub RemoveAllControlHandlers()
        Dim ctl As Control
        ' Only tagged controls had handlers attached, so untagged ones are skipped.
        For Each ctl In Me.Controls
            If TypeOf ctl.Tag Is RequiredFieldTag Then
                Select Case True
                    Case TypeOf ctl Is TextBox, TypeOf ctl Is NumberBox
                        RemoveHandler CType(ctl, TextBox).TextChanged, AddressOf TextBox_TextChanged
                    Case TypeOf ctl Is ComboBox
                        RemoveHandler CType(ctl, ComboBox).SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
                    Case TypeOf ctl Is CheckBox
                        RemoveHandler CType(ctl, CheckBox).CheckedChanged, AddressOf CheckBox_CheckedChanged
                End Select
            End If
        Next
    End Sub

    Private Sub RemoveAllControls()
        ' Iterates backwards because each removal shifts the indexes of later controls; a forward
        ' loop would skip the control that follows each removed one.
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            Select Case True
                ' The empty cases keep the designer's OK, Cancel and batch controls on the form.
                Case Me.Controls(i) Is btnOK
                Case Me.Controls(i) Is btnCancel
                Case Me.Controls(i) Is cbxBatchMode
                Case Else
                    Me.Controls.Remove(Me.Controls(i))
            End Select
        Next
    End Sub
#End Region

#Region "Event Handlers"
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Create events/form to allow the layout to be transfered to the final object
        Dim Success As Boolean = False
        RaiseEvent OnSaveData(Me.mListDetail, Success)
        If Success Then
            If cbxBatchMode.Checked Then
                ' Reloads the detail for the next entry and refocuses the first field. The
                ' controls are not rebuilt, and the dialog stays open.
                RaiseEvent OnLoadData(Me.mListDetail)
                SetFocusToFirstField()
            Else
                ' Setting DialogResult closes the modal dialog, which raises FormClosed.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Else
            ' The dialog stays open so the user can retry or cancel.
            MessageBox.Show("Data may not have saved properly.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If

    End Sub
#End Region

End Class
