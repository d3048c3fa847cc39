''' <summary>
''' Presents New, Delete, Edit, Save and Cancel buttons whose clicks are re-raised as interface
''' events, while its properties decide which buttons show and which can be pressed. Visibility
''' depends both on each button's own visible flag and on the edit mode: Save and Cancel show only
''' in edit mode, and New, Edit and Delete only outside it. New, Delete and Save keep their
''' requested enabled state in fields so the ReadOnly flag can mask them and later restore them.
''' Edit and Cancel write straight to their buttons and ignore ReadOnly. Setting EditMode resets
''' Save to disabled, so a host must set SaveEnabled after it.
''' </summary>
Public Class ViewEditStrip

    Implements IViewEditStrip

    Public Event OnNewClick() Implements IViewEditStrip.OnNewClick
    Public Event OnDeleteClick() Implements IViewEditStrip.OnDeleteClick
    Public Event OnEditClick() Implements IViewEditStrip.OnEditClick
    Public Event OnSaveClick() Implements IViewEditStrip.OnSaveClick
    Public Event OnCancelClick() Implements IViewEditStrip.OnCancelClick

    ''' <summary>
    ''' Requested enabled states, kept apart from the buttons so ReadOnly can switch the buttons off
    ''' and back on without losing them; for example NewEnabled True with ReadOnly True leaves
    ''' btnNew disabled, and clearing ReadOnly enables it again.
    ''' </summary>
    Private mNewEnabled As Boolean = False
    Private mDeleteEnabled As Boolean = False
    Private mSaveEnabled As Boolean = False
    Private mEditMode As Boolean = False
    ''' <summary>
    ''' Per-button visible flags; a button shows only when its flag is True and it also suits the
    ''' current edit mode, so a False flag hides it in both modes.
    ''' </summary>
    Private mNewVisible As Boolean = True
    Private mDeleteVisible As Boolean = True
    Private mEditVisible As Boolean = True
    Private mSaveCancelVisible As Boolean = True

    <System.ComponentModel.DefaultValue(False)> _
    Public Property NewEnabled() As Boolean Implements IViewEditStrip.NewEnabled
        Get
            Return mNewEnabled
        End Get
        Set(ByVal value As Boolean)
            mNewEnabled = value
            btnNew.Enabled = mNewEnabled And Not mReadOnly
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property DeleteEnabled() As Boolean Implements IViewEditStrip.DeleteEnabled
        Get
            Return mDeleteEnabled
        End Get
        Set(ByVal value As Boolean)
            mDeleteEnabled = value
            btnDelete.Enabled = mDeleteEnabled And Not mReadOnly
        End Set
    End Property

    ''' <summary>
    ''' Unlike New, Delete and Save, this reads and writes the button directly, so ReadOnly never
    ''' masks it and EditMode never resets it.
    ''' </summary>
    Public Property EditEnabled() As Boolean Implements IViewEditStrip.EditEnabled
        Get
            Return btnEdit.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnEdit.Enabled = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property SaveEnabled() As Boolean Implements IViewEditStrip.SaveEnabled
        Get
            Return mSaveEnabled
        End Get
        Set(ByVal value As Boolean)
            mSaveEnabled = value
            btnSave.Enabled = mSaveEnabled And Not mReadOnly
        End Set
    End Property

    ''' <summary>
    ''' Goes straight to the button like EditEnabled, but EditMode forces it back to True each time
    ''' EditMode is set.
    ''' </summary>
    Public Property CancelEnabled() As Boolean Implements IViewEditStrip.CancelEnabled
        Get
            Return btnCancel.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnCancel.Enabled = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property EditMode() As Boolean Implements IViewEditStrip.EditMode
        Get
            Return mEditMode
        End Get
        Set(ByVal value As Boolean)
            mEditMode = value

            ' Save and Cancel swap places with New, Edit and Delete: with value True and every
            ' visible flag True only Save and Cancel show, and with False only the other three do.
            btnSave.Visible = value And mSaveCancelVisible
            btnCancel.Visible = value And mSaveCancelVisible
            btnNew.Visible = Not value And NewVisible
            btnEdit.Visible = Not value And EditVisible
            btnDelete.Visible = Not value And mDeleteVisible

            ' Save is disabled on every mode change without touching mSaveEnabled, so SaveEnabled
            ' can still read True while the button is off; Save only becomes pressable again when
            ' SaveEnabled or ReadOnly is set afterwards. Cancel is left pressable.
            btnSave.Enabled = False
            btnCancel.Enabled = True
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property NewVisible() As Boolean Implements IViewEditStrip.NewVisible
        Get
            Return mNewVisible
        End Get
        Set(ByVal value As Boolean)
            mNewVisible = value
            btnNew.Visible = mNewVisible And Not mEditMode
        End Set
    End Property


    <System.ComponentModel.DefaultValue(True)> _
    Public Property DeleteVisible() As Boolean Implements IViewEditStrip.DeleteVisible
        Get
            Return mDeleteVisible
        End Get
        Set(ByVal value As Boolean)
            mDeleteVisible = value
            btnDelete.Visible = mDeleteVisible And Not mEditMode
        End Set
    End Property


    <System.ComponentModel.DefaultValue(True)> _
    Public Property EditVisible() As Boolean Implements IViewEditStrip.EditVisible
        Get
            Return mEditVisible
        End Get
        Set(ByVal value As Boolean)
            mEditVisible = value
            btnEdit.Visible = mEditVisible And Not mEditMode
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property SaveCancelVisible() As Boolean Implements IViewEditStrip.SaveCancelVisible
        Get
            Return mSaveCancelVisible
        End Get
        Set(ByVal value As Boolean)
            mSaveCancelVisible = value
            btnSave.Visible = mSaveCancelVisible And mEditMode
            btnCancel.Visible = mSaveCancelVisible And mEditMode
        End Set
    End Property

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        RaiseEvent OnNewClick()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        RaiseEvent OnDeleteClick()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        RaiseEvent OnEditClick()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When the parent form is exactly frmSesameInsuranceDetails (a derived form type does not
        ' match), its ValidateAPE must return True or the save event is not raised; with any other
        ' parent form the event is raised without this check.
        If (MyBase.ParentForm.[GetType]() Is GetType(frmSesameInsuranceDetails)) AndAlso Not CType(MyBase.ParentForm, frmSesameInsuranceDetails).ValidateAPE() Then Return
        RaiseEvent OnSaveClick()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent OnCancelClick()
    End Sub

    Private mReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean Implements IViewEditStrip.[ReadOnly]
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)

            ' Only New, Delete and Save are recomputed from their stored flags; Edit and Cancel
            ' keep whatever state they were last given.
            mReadOnly = value
            btnNew.Enabled = mNewEnabled And Not mReadOnly
            btnDelete.Enabled = mDeleteEnabled And Not mReadOnly
            btnSave.Enabled = mSaveEnabled And Not mReadOnly
        End Set
    End Property

    Public Property EditText() As String Implements IViewEditStrip.EditText
        Get
            Return btnEdit.Text
        End Get
        Set(ByVal value As String)
            btnEdit.Text = value
        End Set
    End Property
End Class
