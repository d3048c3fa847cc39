''' <summary>
''' Lets a form mark input controls as mandatory and flags the empty ones with a red background or a
''' 16x16 exclamation icon beside them. The designer stores each control's settings (mandatory flag,
''' client list, alert style, host container) through the ProvideProperty Get/Set pairs. Each
''' control gets its own MandatoryInfo record, created the first time the control is touched.
''' Creating that record also hooks the control's change events, so every edit re-runs ValidateCtrl,
''' which adds or clears the alert and raises ControlValidating. IsValid and ValidateAll walk every
''' registered control. A row in the SetupValues table can override the design-time mandatory flag,
''' and GetMandatoryStatusFromSetupValues builds that row's key from the container and control
''' names.
''' </summary>
<System.ComponentModel.ProvideProperty("Container", GetType(System.Windows.Forms.Control))> _
<System.ComponentModel.ProvideProperty("AlertStyle", GetType(System.Windows.Forms.Control))> _
<System.ComponentModel.ProvideProperty("Mandatory", GetType(System.Windows.Forms.Control))> _
<System.ComponentModel.ProvideProperty("Clients", GetType(System.Windows.Forms.Control))> _
Public Class MandatoryExtender
    Inherits System.ComponentModel.Component
    Implements System.ComponentModel.IExtenderProvider




    ''' <summary>
    ''' Maps each extended control (keyed by object reference) to its MandatoryInfo. Entries are
    ''' only added, by GetMandatoryInfo, and IsValid and ValidateAll iterate this table.
    ''' </summary>
    Private _objExtendees As Hashtable
    ''' <summary>
    ''' Client version of the current user, read once in the parameterless constructor. If no user
    ''' was logged in at that point it keeps the enum's default value and is never refreshed. A
    ''' control is checked only when its Clients list holds this value or All.
    ''' </summary>
    Private _objCurrentClient As SystemInfo.UserSettings.eCDversion
    ''' <summary>
    ''' Prefix of the SetupValues FieldName key that holds a mandatory override, e.g.
    ''' "MAN:pnlmain.txtsurname".
    ''' </summary>
    Private Const MandatoryPrefix As String = "MAN:"

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Adding the extender to the designer's container makes the form dispose it together with its
    ''' other components.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (Not container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

    'MandatoryExtender overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the designer's component container, then always lets the base Component finish
        ' disposal through the Finally block, even if the first step throws.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' Sets up the control table and takes a one-time snapshot of the user's client version.
    ''' Controls registered later are compared against that snapshot, not against the live user.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        _objExtendees = New Hashtable
        ' With no logged-in user, _objCurrentClient keeps its default value, so only controls
        ' whose Clients include All or that default value will ever be checked.
        If Not GlobalApp.User Is Nothing Then
            _objCurrentClient = GlobalApp.User.UserSettings.GetCDversion
        End If

    End Sub


    ''' <summary>
    ''' Per-control state: the designer-set options plus what is needed to undo an alert (the
    ''' original back colour and the names of any icon picture boxes created).
    ''' </summary>
    Private Class MandatoryInfo
        Public Mandatory As Boolean = False
        ''' <summary>
        ''' By default a control applies only to the Standard client, so users on other client
        ''' versions are never flagged unless Clients is changed.
        ''' </summary>
        Public Clients() As SystemInfo.UserSettings.eCDversion = New SystemInfo.UserSettings.eCDversion() {SystemInfo.UserSettings.eCDversion.Standard}
        Public AlertStyle As AlertStyle
        ''' <summary>
        ''' Back colour captured when the record is created. RemoveAlertStyle restores it after a
        ''' red alert.
        ''' </summary>
        Public BackColour As System.Drawing.Color
        ''' <summary>
        ''' Holds picture box names, not references. Nothing means no icon has been created yet, and
        ''' later calls find the icon again by name among the Container's direct children.
        ''' </summary>
        Public AlertPictureboxLeft As String
        Public AlertPictureboxRight As String
        ''' <summary>
        ''' Parent whose Controls collection receives the alert icons and whose Name forms part of
        ''' the SetupValues key. SetMandatory and both icon styles read it, so it has to be set
        ''' first.
        ''' </summary>
        Public Container As System.Windows.Forms.Control
    End Class

    ''' <summary>
    ''' BackColour turns the control red. IconRight and IconLeft place an exclamation picture box 2
    ''' pixels to the right of the control, or 18 pixels to its left (2 pixels clear of a 16-pixel
    ''' icon).
    ''' </summary>
    Public Enum AlertStyle
        BackColour
        IconRight
        IconLeft
    End Enum

    ''' <summary>
    ''' Raised from ValidateCtrl when a control's own change event triggers a check. It is not
    ''' raised by ValidateAll.
    ''' </summary>
    Public Event ControlValidating()

    ''' <summary>
    ''' Returns False if any mandatory, enabled control that applies to the current client is empty.
    ''' It only reads values and does not add or clear alerts. Unlike ValidateCtrl it does not look
    ''' at Visible, so a hidden but enabled empty control still makes the form invalid.
    ''' </summary>
    Public Function IsValid() As Boolean
        Dim blnIsValid As Boolean = True
        Dim blnEnabled As Boolean = True
        Dim objDictEntry As DictionaryEntry
        Dim objControl As System.Windows.Forms.Control
        Dim objControlInfo As MandatoryInfo

        ' Goes through every control the extender has seen, including those never marked
        ' mandatory, which the Mandatory test below skips.
        For Each objDictEntry In _objExtendees
            If TypeOf objDictEntry.Key Is System.Windows.Forms.Control Then

                objControl = CType(objDictEntry.Key, System.Windows.Forms.Control)
                objControlInfo = CType(objDictEntry.Value, MandatoryInfo)

                ' blnIsClientFound stops the Clients loop after the first match, so a list such as
                ' {All, Standard} checks the control only once.
                If objControlInfo.Mandatory Then
                    ' precondition to break loops...
                    Dim blnIsClientFound As Boolean = False

                    For Each eClient As SystemInfo.UserSettings.eCDversion In objControlInfo.Clients
                        If Not blnIsClientFound Then
                            If eClient = SystemInfo.UserSettings.eCDversion.All OrElse _
                                eClient = _objCurrentClient Then
                                blnIsClientFound = True

                                ' Only the first matching type branch runs. A control that is none
                                ' of these types counts as valid.
                                If TypeOf objControl Is System.Windows.Forms.TextBox Then
                                    Dim txt As System.Windows.Forms.TextBox = CType(objControl, System.Windows.Forms.TextBox)
                                    blnEnabled = txt.Enabled
                                    If blnEnabled Then
                                        ' The = "" comparison also matches Nothing in VB, so a
                                        ' null Text counts as empty as well.
                                        If txt.Text = "" OrElse txt.Text.Equals(String.Empty) Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf TypeOf objControl Is System.Windows.Forms.ComboBox Then
                                    Dim cbo As System.Windows.Forms.ComboBox = CType(objControl, System.Windows.Forms.ComboBox)
                                    blnEnabled = cbo.Enabled
                                    If blnEnabled Then
                                        If cbo.Text = "" OrElse cbo.Text.Equals(String.Empty) Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf TypeOf objControl Is System.Windows.Forms.CheckBox Then
                                    Dim chk As System.Windows.Forms.CheckBox = CType(objControl, System.Windows.Forms.CheckBox)
                                    blnEnabled = chk.Enabled
                                    If blnEnabled Then
                                        ' A mandatory check box must be ticked. Unchecked counts
                                        ' as missing.
                                        If Not chk.Checked Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf TypeOf objControl Is NumberBox Then
                                    Dim num As NumberBox = CType(objControl, NumberBox)
                                    blnEnabled = num.Enabled
                                    If blnEnabled Then
                                        If num.Text = "" OrElse num.Text.Equals(String.Empty) Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf TypeOf objControl Is DateLookup Then
                                    Dim dat As DateLookup = CType(objControl, DateLookup)
                                    blnEnabled = dat.Enabled
                                    If blnEnabled Then
                                        If Not dat.HasValue Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf objControl.GetType Is GetType(OptionYesNoDontKnow) Then
                                    Dim opt As OptionYesNoDontKnow = CType(objControl, OptionYesNoDontKnow)
                                    blnEnabled = opt.Enabled
                                    If blnEnabled Then
                                        ' GetState returns DBNull.Value when no option has been
                                        ' chosen, and that counts as missing.
                                        If opt.GetState Is DBNull.Value Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf objControl.GetType Is GetType(OptionYesNo) Then
                                    Dim opt As OptionYesNo = CType(objControl, OptionYesNo)
                                    blnEnabled = opt.Enabled
                                    If blnEnabled Then
                                        If opt.GetState Is DBNull.Value Then
                                            blnIsValid = False
                                        End If
                                    End If

                                ElseIf TypeOf objControl Is OptMore Then
                                    Dim opt As OptMore = CType(objControl, OptMore)
                                    blnEnabled = opt.Enabled
                                    If blnEnabled Then
                                        If opt.GetState Is DBNull.Value Then
                                            blnIsValid = False
                                        End If
                                    End If
                                ElseIf TypeOf objControl Is System.Windows.Forms.CheckedListBox Then
                                    Dim chkLst As System.Windows.Forms.CheckedListBox = CType(objControl, System.Windows.Forms.CheckedListBox)
                                    blnEnabled = chkLst.Enabled
                                    If blnEnabled Then
                                        ' A mandatory checked list box needs at least one ticked
                                        ' item. The selected item alone does not count.
                                        If chkLst.CheckedIndices.Count = 0 Then
                                            blnIsValid = False
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next
        ' Starts as True and only ever switches to False, so with no registered or no mandatory
        ' controls the result is True.
        Return blnIsValid
    End Function

    ''' <summary>
    ''' Tells the designer which controls get the four extended properties. Anything not listed,
    ''' including the extender itself, gets none.
    ''' </summary>
    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend


        Dim blnCanExtend As Boolean = False

        ' Checked first so that the extender never extends itself.
        If TypeOf extendee Is MandatoryExtender Then
            blnCanExtend = False
        ElseIf TypeOf extendee Is System.Windows.Forms.TextBox Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is System.Windows.Forms.ComboBox Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is System.Windows.Forms.CheckBox Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is DateLookup Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is NumberBox Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is OptionYesNoDontKnow Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is OptionYesNo Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is OptMore Then
            blnCanExtend = True
        ElseIf TypeOf extendee Is System.Windows.Forms.CheckedListBox Then
            blnCanExtend = True
        End If

        Return blnCanExtend
    End Function


    ''' <summary>
    ''' Returns the control's record, creating it on first use. Creation subscribes the change
    ''' handlers exactly once per control, because the record is stored before any later call can
    ''' create another. Every designer getter and setter runs through here, so simply reading a
    ''' property registers the control.
    ''' </summary>
    Private Function GetMandatoryInfo(ByVal ctrl As System.Windows.Forms.Control) As MandatoryInfo
        ' Hashtable.Item returns Nothing for a missing key instead of throwing, which is what
        ' marks a control as new.
        Dim objInfo As MandatoryInfo = _objExtendees.Item(ctrl)
        If objInfo Is Nothing Then
            objInfo = New MandatoryInfo
            ' Stored before any alert is applied, so the restore colour is the control's normal
            ' colour at registration time.
            objInfo.BackColour = ctrl.BackColor

            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                AddHandler CType(ctrl, System.Windows.Forms.TextBox).TextChanged, AddressOf Ctrl_TextChanged
            End If
            If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                AddHandler CType(ctrl, System.Windows.Forms.ComboBox).SelectedIndexChanged, AddressOf Ctrl_TextChanged
                ' Text can be typed only in Simple and DropDown styles. A DropDownList box changes
                ' value only through its selection, so SelectedIndexChanged alone covers it.
                If CType(ctrl, System.Windows.Forms.ComboBox).DropDownStyle = ComboBoxStyle.Simple OrElse _
                    CType(ctrl, System.Windows.Forms.ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then
                    AddHandler CType(ctrl, System.Windows.Forms.ComboBox).TextChanged, AddressOf Ctrl_TextChanged
                End If
            End If
            If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                AddHandler CType(ctrl, System.Windows.Forms.CheckBox).CheckedChanged, AddressOf Ctrl_CheckedChanged
            End If
            If TypeOf ctrl Is NumberBox Then
                AddHandler CType(ctrl, NumberBox).TextChanged, AddressOf Ctrl_TextChanged
            End If
            If TypeOf ctrl Is DateLookup Then
                AddHandler CType(ctrl, DateLookup).Changed, AddressOf Ctrl_Changed
            End If
            If ctrl.GetType Is GetType(OptionYesNoDontKnow) Then
                AddHandler CType(ctrl, OptionYesNoDontKnow).ValueChanged, AddressOf Ctrl_ValueChanged
            End If
            If ctrl.GetType Is GetType(OptionYesNo) Then
                AddHandler CType(ctrl, OptionYesNo).ValueChanged, AddressOf Ctrl_ValueChanged
            End If
            If TypeOf ctrl Is OptMore Then
                AddHandler CType(ctrl, OptMore).ValueChanged, AddressOf Ctrl_ValueChanged
            End If
            If TypeOf ctrl Is System.Windows.Forms.CheckedListBox Then
                ' A checked list box is revalidated when its selected index or an item's check
                ' state changes.
                AddHandler CType(ctrl, System.Windows.Forms.CheckedListBox).SelectedIndexChanged, AddressOf CtrlCheckedListBox_SelectedIndexChanged
                AddHandler CType(ctrl, System.Windows.Forms.CheckedListBox).ItemCheck, AddressOf CtrlCheckedListBox_ItemCheck
            End If

            ' Storing the record here means the next call finds it and does not subscribe the
            ' handlers a second time.
            _objExtendees.Item(ctrl) = objInfo
        End If
        Return objInfo

    End Function

    ''' <summary>
    ''' Designer getter for the Clients extended property. The ProvideProperty name "Clients" pairs
    ''' it with SetClients.
    ''' </summary>
    <System.ComponentModel.DisplayName("Clients"), _
   System.ComponentModel.Category("Mandatory Extender"), _
   System.ComponentModel.Description("List of Clients to whom the MandatoryExtender applies.")> _
   Function GetClients(ByVal ctrl As System.Windows.Forms.Control) As SystemInfo.UserSettings.eCDversion()
        Dim objInfo As MandatoryInfo
        objInfo = GetMandatoryInfo(ctrl)
        Return objInfo.Clients
    End Function

    ''' <summary>
    ''' ParamArray lets code pass single values, e.g. SetClients(ctrl, eCDversion.All). Called with
    ''' no values, VB passes an empty array rather than Nothing, so no client would match and the
    ''' control would never be flagged.
    ''' </summary>
    Sub SetClients(ByVal ctrl As System.Windows.Forms.Control, ByVal ParamArray value() As SystemInfo.UserSettings.eCDversion)
        Dim objInfo As MandatoryInfo
        objInfo = GetMandatoryInfo(ctrl)

        If Not value Is Nothing Then
            objInfo.Clients = value
        Else
            ' An explicit Nothing resets the list to the same {Standard} default that
            ' MandatoryInfo starts with.
            objInfo.Clients = New SystemInfo.UserSettings.eCDversion() {SystemInfo.UserSettings.eCDversion.Standard}
        End If
    End Sub

    ''' <summary>
    ''' Designer getter for Mandatory. DefaultValue(False) keeps the designer from serialising the
    ''' property while it is False.
    ''' </summary>
    <System.ComponentModel.Description("Is this control mandatory."), _
    System.ComponentModel.DisplayName("Mandatory"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Category("Mandatory Extender")> _
    Function GetMandatory(ByVal ctrl As System.Windows.Forms.Control) As Boolean
        Dim objInfo As MandatoryInfo
        objInfo = GetMandatoryInfo(ctrl)
        Return objInfo.Mandatory
    End Function

    ''' <summary>
    ''' An override stored in SetupValues for the container/control name pair wins over the value
    ''' passed in. The passed value is used only when no such row exists.
    ''' </summary>
    Sub SetMandatory(ByVal controlToMakeMandatory As System.Windows.Forms.Control, ByVal isMandatory As Boolean)
        Dim info As MandatoryInfo = GetMandatoryInfo(controlToMakeMandatory)
        ' Reads info.Container.Name, so SetContainer must already have run for this control, as
        ' SetMandatoryStatus does.
        Dim mandatoryStatus As Boolean? = GetMandatoryStatusFromSetupValues(controlToMakeMandatory.Name, info.Container.Name)
        ' HasValue is False only when SetupValues has no matching row or no user/database is
        ' available. A row whose value is not "true" or "false" counts as False, not as missing.
        If mandatoryStatus.HasValue Then
            info.Mandatory = mandatoryStatus.Value
        Else
            info.Mandatory = isMandatory
        End If

    End Sub

    ''' <summary>
    ''' Designer getter for the alert style. It has no DefaultValue, so the enum's first member,
    ''' BackColour, is what a new record starts with.
    ''' </summary>
    <System.ComponentModel.Description("Alert Style."), _
    System.ComponentModel.DisplayName("Alert Style"), _
     System.ComponentModel.Category("Mandatory Extender")> _
    Function GetAlertStyle(ByVal ctrl As System.Windows.Forms.Control) As AlertStyle
        Dim info As MandatoryInfo = GetMandatoryInfo(ctrl)
        Return info.AlertStyle
    End Function
    ''' <summary>
    ''' Only stores the style. An alert already shown in another style is not removed.
    ''' </summary>
    Sub SetAlertStyle(ByVal ctrl As System.Windows.Forms.Control, ByVal value As AlertStyle)
        Dim info As MandatoryInfo = GetMandatoryInfo(ctrl)
        info.AlertStyle = value
    End Sub

    ''' <summary>
    ''' Designer getter for the container that hosts the alert icons and supplies the SetupValues
    ''' key.
    ''' </summary>
    <System.ComponentModel.Category("Mandatory Extender"), _
    System.ComponentModel.DisplayName("Container"), _
    System.ComponentModel.Description("Container control hosting this control.")> _
    Function GetContainer(ByVal ctrl As System.Windows.Forms.Control) As System.Windows.Forms.Control
        Dim info As MandatoryInfo = GetMandatoryInfo(ctrl)
        Return info.Container
    End Function

    ''' <summary>
    ''' Must come before SetMandatory and before any icon alert, both of which read Container.
    ''' </summary>
    Sub SetContainer(ByVal ctrl As System.Windows.Forms.Control, ByVal value As System.Windows.Forms.Control)
        Dim info As MandatoryInfo = GetMandatoryInfo(ctrl)
        info.Container = value
    End Sub

    ''' <summary>
    ''' Re-checks the sender and raises ControlValidating.
    ''' </summary>
    Private Sub Ctrl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If TypeOf sender Is System.Windows.Forms.Control Then
            ValidateCtrl(CType(sender, System.Windows.Forms.Control), True)
        End If
    End Sub

    ''' <summary>
    ''' Signature matches the ValueChanged events of the option controls. The Boolean argument is
    ''' ignored, and the state is re-read from the control itself.
    ''' </summary>
    Private Sub Ctrl_ValueChanged(ByVal sender As Object, ByVal value As Boolean)
        If TypeOf sender Is System.Windows.Forms.Control Then
            ValidateCtrl(CType(sender, System.Windows.Forms.Control), True)
        End If
    End Sub

    ''' <summary>
    ''' Handler for DateLookup.Changed. ValidateCtrl re-reads HasValue itself.
    ''' </summary>
    Private Sub Ctrl_Changed(ByVal sender As Object)
        If TypeOf sender Is System.Windows.Forms.Control Then
            ValidateCtrl(CType(sender, System.Windows.Forms.Control), True)
        End If
    End Sub

    ''' <summary>
    ''' Shared by TextBox, NumberBox and ComboBox text and selection events.
    ''' </summary>
    Private Sub Ctrl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is System.Windows.Forms.Control Then
            ValidateCtrl(CType(sender, System.Windows.Forms.Control), True)
        End If
    End Sub

    ''' <summary>
    ''' Handler for CheckBox.CheckedChanged, raised after Checked has already changed, so it can
    ''' validate straight away.
    ''' </summary>
    Private Sub Ctrl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.Control Then
            ValidateCtrl(CType(sender, System.Windows.Forms.Control), True)
        End If
    End Sub

    ''' <summary>
    ''' Lets ValidateCtrl be queued through Control.BeginInvoke with both of its arguments.
    ''' </summary>
    Private Delegate Sub ValidateCtrlDelegate(ByVal ctrl As System.Windows.Forms.Control, ByVal pblnRaiseEvent As Boolean)

    Private Sub CtrlCheckedListBox_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        ' ItemCheck is raised before the check state changes, so the check runs afterwards.
        If TypeOf sender Is System.Windows.Forms.Control Then
            Dim ctrl As System.Windows.Forms.Control = CType(sender, System.Windows.Forms.Control)
            ' BeginInvoke needs a window handle. Without one it would throw, so this change goes
            ' unchecked until a later event.
            If ctrl.IsHandleCreated Then
                ' Queuing the call on the message loop lets the ItemCheck handler return first, so
                ' CheckedIndices already shows the new state when ValidateCtrl runs.
                ctrl.BeginInvoke(New ValidateCtrlDelegate(AddressOf ValidateCtrl), ctrl, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting an item does not change its check state, but the control is re-validated anyway.
    ''' </summary>
    Private Sub CtrlCheckedListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is System.Windows.Forms.Control Then
            ValidateCtrl(CType(sender, System.Windows.Forms.Control), True)
        End If
    End Sub

    ''' <summary>
    ''' Shows or clears the alert for one control from its current value. pblnRaiseEvent is True for
    ''' event-driven checks and False from ValidateAll. Non-mandatory controls have their alert
    ''' cleared, and controls whose Clients list does not match the current client are left
    ''' untouched.
    ''' </summary>
    Private Sub ValidateCtrl(ByVal ctrl As System.Windows.Forms.Control, ByVal pblnRaiseEvent As Boolean)
        Dim objInfo As MandatoryInfo
        objInfo = GetMandatoryInfo(ctrl)
        ' Clearing the alert when the control is not mandatory removes a leftover alert after
        ' Mandatory is switched off at run time.
        If objInfo.Mandatory Then
            Dim blnIsClientFound As Boolean = False

            For Each eClient As SystemInfo.UserSettings.eCDversion In objInfo.Clients
                If Not blnIsClientFound Then
                    ' doesn't matter waht client...
                    If eClient = SystemInfo.UserSettings.eCDversion.All OrElse _
                        eClient = _objCurrentClient Then
                        ' Only the first matching client entry is processed, so each call raises
                        ' ControlValidating at most once.
                        blnIsClientFound = True
                        Dim blnValidateMandatory As Boolean = True

                        ' if control is disabled then skip the mandatory check...

                        If Not ctrl.Enabled Then blnValidateMandatory = False
                        ' Disabled or hidden controls always have their alert cleared, even when
                        ' empty, so no icon is left next to a field the user cannot fill in.
                        If Not ctrl.Visible Then blnValidateMandatory = False

                        ' Unlike IsValid these are separate If blocks, not ElseIf, so a control
                        ' matching more than one type test would be processed once for each.
                        If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                            Dim txt As System.Windows.Forms.TextBox = CType(ctrl, System.Windows.Forms.TextBox)
                            If blnValidateMandatory Then
                                If txt.Text = "" OrElse txt.Text.Equals(String.Empty) Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If

                        If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                            Dim cbo As System.Windows.Forms.ComboBox = CType(ctrl, System.Windows.Forms.ComboBox)
                            If blnValidateMandatory Then
                                If cbo.Text = "" OrElse cbo.Text.Equals(String.Empty) Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If

                        If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                            Dim chk As System.Windows.Forms.CheckBox = CType(ctrl, System.Windows.Forms.CheckBox)
                            If blnValidateMandatory Then
                                If Not chk.Checked Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        If TypeOf ctrl Is NumberBox Then
                            Dim num As NumberBox = CType(ctrl, NumberBox)
                            If blnValidateMandatory Then
                                If num.Text = "" OrElse num.Text.Equals(String.Empty) Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        If TypeOf ctrl Is DateLookup Then
                            Dim dat As DateLookup = CType(ctrl, DateLookup)
                            If blnValidateMandatory Then
                                If Not dat.HasValue Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        If ctrl.GetType Is GetType(OptionYesNoDontKnow) Then
                            Dim opt As OptionYesNoDontKnow = CType(ctrl, OptionYesNoDontKnow)
                            If blnValidateMandatory Then
                                If opt.GetState Is DBNull.Value Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        If ctrl.GetType Is GetType(OptionYesNo) Then
                            Dim opt As OptionYesNo = CType(ctrl, OptionYesNo)
                            If blnValidateMandatory Then
                                If opt.GetState Is DBNull.Value Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        If TypeOf ctrl Is OptMore Then
                            Dim opt As OptMore = CType(ctrl, OptMore)
                            If blnValidateMandatory Then
                                If opt.GetState Is DBNull.Value Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        If TypeOf ctrl Is System.Windows.Forms.CheckedListBox Then
                            Dim chkLst As System.Windows.Forms.CheckedListBox = CType(ctrl, System.Windows.Forms.CheckedListBox)
                            If blnValidateMandatory Then
                                If chkLst.CheckedIndices.Count = 0 Then
                                    SetAlertStyle(ctrl, objInfo)
                                Else
                                    RemoveAlertStyle(ctrl, objInfo)
                                End If
                            Else
                                RemoveAlertStyle(ctrl, objInfo)
                            End If
                        End If
                        ' The event is raised only for a control whose client matched and after
                        ' its alert state has been updated.
                        If pblnRaiseEvent Then
                            RaiseEvent ControlValidating()
                        End If
                    End If
                End If
            Next
        Else
            ' Reached only when Mandatory is False. A mandatory control whose Clients do not match
            ' is not touched at all.
            RemoveAlertStyle(ctrl, objInfo)
        End If
    End Sub

    ''' <summary>
    ''' Shows the alert in the control's style. Each icon is created once and its name stored. Later
    ''' calls only toggle visibility, so repeated validations do not pile up picture boxes. Every
    ''' branch follows GlobalApp.ShowMandatoryIndicator, so with the indicator off nothing is shown,
    ''' although the control still counts as invalid in IsValid.
    ''' </summary>
    Private Sub SetAlertStyle(ByVal ctrl As System.Windows.Forms.Control, ByVal info As MandatoryInfo)
        Select Case info.AlertStyle
            Case AlertStyle.BackColour
                ' When the indicator is off the back colour is left as it is, and no red is
                ' applied.
                If GlobalApp.ShowMandatoryIndicator = True Then
                    ctrl.BackColor = Color.Red
                End If
            Case AlertStyle.IconLeft
                ' The icon is created lazily on the first failed check, so controls that are never
                ' empty never get a picture box.
                If info.AlertPictureboxLeft Is Nothing Then
                    ' Add pic...
                    Dim pic As New PictureBox
                    pic.Name = String.Format("pbx{0}Left", ctrl.Name)
                    pic.BorderStyle = BorderStyle.None
                    pic.Size = New Size(16, 16)
                    pic.BackgroundImage = My.Resources.exclamation
                    ' Centred vertically. For a control at (100,40) of height 20 this gives (82,
                    ' 42). CInt rounds half to even, so a height of 21 gives an offset of 2 and a
                    ' height of 23 gives 4.
                    pic.Location = New Point(ctrl.Location.X - 18, ctrl.Location.Y + CInt((ctrl.Size.Height - 16) / 2))
                    pic.Visible = GlobalApp.ShowMandatoryIndicator()
                    info.AlertPictureboxLeft = pic.Name
                    info.Container.Controls.Add(pic)
                Else
                    ' Find with False searches only the Container's direct children, so the icon
                    ' is found only if it is still in that same collection.
                    Dim objCtrls() As System.Windows.Forms.Control = info.Container.Controls.Find(info.AlertPictureboxLeft, False)
                    For Each ctrlPic As System.Windows.Forms.Control In objCtrls
                        ctrlPic.Visible = GlobalApp.ShowMandatoryIndicator()
                    Next
                End If
            Case AlertStyle.IconRight
                If info.AlertPictureboxRight Is Nothing Then
                    ' Add pic...
                    Dim pic As New PictureBox
                    ' Named "pbx" followed by the control name with no suffix, e.g.
                    ' "pbxtxtSurname". AddExternalAlert uses a "Right" suffix, so these are
                    ' separate picture boxes.
                    pic.Name = String.Format("pbx{0}", ctrl.Name)
                    pic.BorderStyle = BorderStyle.None
                    pic.Size = New Size(16, 16)
                    pic.BackgroundImage = My.Resources.exclamation
                    ' Placed 2 pixels to the right of the control: for X=100 and width 120 that is
                    ' X=222, with the same vertical centring as the left icon.
                    pic.Location = New Point(ctrl.Location.X + ctrl.Size.Width + 2, ctrl.Location.Y + CInt((ctrl.Size.Height - 16) / 2))
                    pic.Visible = GlobalApp.ShowMandatoryIndicator()
                    info.AlertPictureboxRight = pic.Name
                    info.Container.Controls.Add(pic)

                Else
                    Dim objCtrls() As System.Windows.Forms.Control = info.Container.Controls.Find(info.AlertPictureboxRight, False)
                    For Each ctrlPic As System.Windows.Forms.Control In objCtrls
                        ctrlPic.Visible = GlobalApp.ShowMandatoryIndicator()
                    Next
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Undoes SetAlertStyle for the control's current style. Icons are hidden rather than removed,
    ''' so they can be shown again by name.
    ''' </summary>
    Private Sub RemoveAlertStyle(ByVal ctrl As System.Windows.Forms.Control, ByVal info As MandatoryInfo)
        Select Case info.AlertStyle
            Case AlertStyle.BackColour
                ' Restores the colour captured when the record was created, even if the indicator
                ' setting never made the control red.
                ctrl.BackColor = info.BackColour
            Case AlertStyle.IconLeft
                If Not info.AlertPictureboxLeft Is Nothing Then
                    ' If the icon was never created its stored name is Nothing and this branch is
                    ' skipped, so clearing a control that was never flagged is harmless.
                    Dim objCtrls() As System.Windows.Forms.Control = info.Container.Controls.Find(info.AlertPictureboxLeft, False)
                    For Each ctrlPic As System.Windows.Forms.Control In objCtrls
                        ctrlPic.Visible = False
                    Next
                End If
            Case AlertStyle.IconRight
                If Not info.AlertPictureboxRight Is Nothing Then
                    Dim objCtrls() As System.Windows.Forms.Control = info.Container.Controls.Find(info.AlertPictureboxRight, False)
                    For Each ctrlPic As System.Windows.Forms.Control In objCtrls
                        ctrlPic.Visible = False
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Re-checks every registered control so that the alerts match the current values, e.g. after a
    ''' form is loaded, without raising ControlValidating for each one.
    ''' </summary>
    Public Sub ValidateAll()
        Dim objDictEntry As DictionaryEntry
        For Each objDictEntry In _objExtendees
            If TypeOf objDictEntry.Key Is System.Windows.Forms.Control Then
                ValidateCtrl(CType(objDictEntry.Key, System.Windows.Forms.Control), False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows an alert icon beside any control, registered or not, without checking its value. The
    ''' caller decides that it is missing. The icon is made visible only if ShowMandatoryIndicator
    ''' is on and no SetupValues row for the pair says False. BackColour does nothing here.
    ''' </summary>
    Public Sub AddExternalAlert(ByVal pobjCtrl As System.Windows.Forms.Control, ByVal pobjContainer As System.Windows.Forms.Control, ByVal pobjAlertStyle As AlertStyle)
        Dim strName As String = ""
        Dim objCtrls() As System.Windows.Forms.Control
        ' Looked up once and applied to both icon styles. Nothing (no row) leaves the indicator
        ' setting alone.
        Dim strMandatoryStatusFromSetupValues As Boolean? = GetMandatoryStatusFromSetupValues(pobjCtrl.Name, pobjContainer.Name)
        Select Case pobjAlertStyle
            Case AlertStyle.BackColour
                ' do nothing
            Case AlertStyle.IconLeft
                strName = String.Format("pbx{0}Left", pobjCtrl.Name)
                objCtrls = pobjContainer.Controls.Find(strName, False)
                ' No icon with this name yet, so one is created. With exactly one found, it is
                ' reused. With two or more the call changes nothing.
                If objCtrls.Length = 0 Then
                    ' add picture box...
                    Dim objPic As New PictureBox
                    objPic.Name = strName
                    objPic.BorderStyle = BorderStyle.None
                    objPic.Size = New Size(16, 16)
                    objPic.BackgroundImage = My.Resources.exclamation
                    objPic.Location = New Point(pobjCtrl.Location.X - 18, pobjCtrl.Location.Y + CInt((pobjCtrl.Size.Height - 16) / 2))
                    objPic.Visible = GlobalApp.ShowMandatoryIndicator()
                    ' The override can only hide an icon the indicator would show. It never shows
                    ' one while the indicator is off.
                    If objPic.Visible = True AndAlso strMandatoryStatusFromSetupValues.HasValue Then
                        objPic.Visible = strMandatoryStatusFromSetupValues.Value
                    End If

                    pobjContainer.Controls.Add(objPic)
                ElseIf objCtrls.Length = 1 Then
                    ' Recomputed on every call from the indicator, then from the override, so an
                    ' earlier hidden state does not carry over.
                    objCtrls(0).Visible = GlobalApp.ShowMandatoryIndicator
                    If objCtrls(0).Visible = True AndAlso strMandatoryStatusFromSetupValues.HasValue Then
                        objCtrls(0).Visible = strMandatoryStatusFromSetupValues.Value
                    End If
                End If
            Case AlertStyle.IconRight
                ' The "Right" suffix differs from the name SetAlertStyle gives its right-hand
                ' icon, so RemoveExternalAlert only finds icons created by AddExternalAlert.
                strName = String.Format("pbx{0}Right", pobjCtrl.Name)
                objCtrls = pobjContainer.Controls.Find(strName, False)
                If objCtrls.Length = 0 Then
                    ' add picture box...
                    Dim objPic As New PictureBox
                    objPic.Name = strName
                    objPic.BorderStyle = BorderStyle.None
                    objPic.Size = New Size(16, 16)
                    objPic.BackgroundImage = My.Resources.exclamation
                    objPic.Location = New Point(pobjCtrl.Location.X + pobjCtrl.Size.Width + 2, pobjCtrl.Location.Y + CInt((pobjCtrl.Size.Height - 16) / 2))
                    objPic.Visible = GlobalApp.ShowMandatoryIndicator

                    If objPic.Visible = True AndAlso strMandatoryStatusFromSetupValues.HasValue Then
                        objPic.Visible = strMandatoryStatusFromSetupValues.Value
                    End If
                    pobjContainer.Controls.Add(objPic)

                ElseIf objCtrls.Length = 1 Then
                    objCtrls(0).Visible = GlobalApp.ShowMandatoryIndicator
                    If objCtrls(0).Visible = True AndAlso strMandatoryStatusFromSetupValues.HasValue Then
                        objCtrls(0).Visible = strMandatoryStatusFromSetupValues.Value
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Hides the icon AddExternalAlert would have created for this control and style, looked up by
    ''' the same name among the container's direct children. If none exists nothing happens, and
    ''' BackColour is a no-op.
    ''' </summary>
    Public Sub RemoveExternalAlert(ByVal pobjCtrl As System.Windows.Forms.Control, ByVal pobjContainer As System.Windows.Forms.Control, ByVal pobjAlertStyle As AlertStyle)
        Dim strName As String = ""
        Dim objCtrls() As System.Windows.Forms.Control
        Select Case pobjAlertStyle
            Case AlertStyle.BackColour
                ' do nothing
            Case AlertStyle.IconLeft
                strName = String.Format("pbx{0}Left", pobjCtrl.Name)
                objCtrls = pobjContainer.Controls.Find(strName, False)
                For Each objCtrl As System.Windows.Forms.Control In objCtrls
                    objCtrl.Visible = False
                Next
            Case AlertStyle.IconRight
                strName = String.Format("pbx{0}Right", pobjCtrl.Name)
                objCtrls = pobjContainer.Controls.Find(strName, False)
                For Each objCtrl As System.Windows.Forms.Control In objCtrls
                    objCtrl.Visible = False
                Next
        End Select
    End Sub


    ''' <summary>
    ''' Registers every descendant of x with the extender and sets its mandatory flag. Children are
    ''' handled before their parent. Each control's Container is its direct parent, so icons land
    ''' next to it and the SetupValues key uses the parent's name.
    ''' </summary>
    Public Sub SetAllControls(ByVal x As Control, ByVal pblnMandatory As Boolean)
        Dim objChildCtrl As Control
        For Each objChildCtrl In x.Controls
            ' Recursing first means nested controls (e.g. those inside a panel) are registered
            ' with that panel as their container before the panel itself is registered under x.
            If objChildCtrl.Controls.Count > 0 Then    'If the child control has child controls recurse this procedure to get to it
                SetAllControls(objChildCtrl, pblnMandatory)
            End If
            ' Runs for every child, including labels and panels that CanExtend would reject. They
            ' still get a MandatoryInfo record, and ValidateCtrl simply finds no matching type
            ' branch for them.
            SetMandatoryStatus(objChildCtrl, x, pblnMandatory)
        Next
    End Sub

    ''' <summary>
    ''' Applies the setup used at run time: right-hand icon, every client, the given container, then
    ''' the mandatory flag, which a SetupValues row may override.
    ''' </summary>
    Public Sub SetMandatoryStatus(ByVal pobjControl As Windows.Forms.Control, ByVal pobjContainer As Windows.Forms.Control, ByVal pblnMandatory As Boolean)
        ' With an AlertStyle argument this resolves to the public designer setter, not the private
        ' overload that displays the alert.
        Me.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        Me.SetClients(pobjControl, New SystemInfo.UserSettings.eCDversion() {SystemInfo.UserSettings.eCDversion.All})
        ' Must come before SetMandatory, which reads info.Container.Name to build the SetupValues
        ' key.
        Me.SetContainer(pobjControl, pobjContainer)
        Me.SetMandatory(pobjControl, pblnMandatory)
    End Sub

    ''' <summary>
    ''' Looks up an override for the control/container pair. It returns Nothing when there is no
    ''' user, database, SetupValues table or matching row. It returns True only for a stored value
    ''' of "true" in any letter case, with surrounding spaces allowed. A null or any other stored
    ''' value returns False.
    ''' </summary>
    Public Function GetMandatoryStatusFromSetupValues(ByVal controlName As String, ByVal containerName As String) As Boolean?

        'Check if the object name and container name has a value stored in the setupvalues table
        If GlobalApp.User Is Nothing OrElse GlobalApp.User.db Is Nothing OrElse GlobalApp.User.db.SetupValues Is Nothing Then Return Nothing
        ' Both names are lower-cased, so the lookup ignores case, e.g. container "pnlMain" and
        ' control "txtSurname" give "MAN:pnlmain.txtsurname".
        Dim strFieldName As String = MandatoryPrefix & containerName.ToLower & "." & controlName.ToLower

        'Check if the SetupValues table has definition for it.
        Dim arrSetupValues() As DataRow = GlobalApp.User.db.SetupValues.Select("FieldName = '" & strFieldName.Replace("'", "''") & "'")

        ' Only the first matching row is used if the table holds duplicates for the same key.
        If arrSetupValues.Length > 0 Then
            Dim drSetupValue As DataRow = arrSetupValues(0)
            ' A row with a null value counts as "not mandatory" rather than "no override".
            If drSetupValue("FieldValue") Is DBNull.Value Then Return False

            Dim strMandatoryStatus As String = drSetupValue("FieldValue").ToString.Trim

            ' Convert.ToBoolean accepts only these two strings, so anything else, e.g. "1" or
            ' "yes", is treated as False rather than throwing.
            If strMandatoryStatus.ToLower = "true" Or strMandatoryStatus.ToLower = "false" Then
                Return Convert.ToBoolean(strMandatoryStatus)
            Else
                Return False
            End If
        End If

        'no record exists in the setupvalues table
        Return Nothing
    End Function

End Class
