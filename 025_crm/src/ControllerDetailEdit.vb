''' <summary>
''' Ties one detail view to an edit strip for a single row: Edit switches the view into edit mode,
''' Save hands the view's row to the owner through SaveData, and Cancel puts the loaded row back.
''' The owner decides in SaveData whether the row was stored; Data is the last row stored.
''' </summary>
Public Class ControllerDetailEdit(Of TRow As DataRow)

#Region " Private Declarations "
    Private WithEvents m_ViewDetail As IViewDetailEdit(Of TRow) = Nothing
    Private WithEvents m_ViewEditStrip As IViewEditStrip = Nothing
    Private m_Data As TRow = Nothing
#End Region

    ''' <summary>
    ''' Raised by Save with the row read from the view. Leaving Success True accepts the row; False
    ''' keeps the view in edit mode.
    ''' </summary>
    Public Event SaveData(ByRef Data As TRow, ByRef Success As Boolean)

    Public Sub New(ByVal ViewDetail As IViewDetailEdit(Of TRow), ByVal ViewEditStrip As IViewEditStrip)
        m_ViewDetail = ViewDetail
        m_ViewEditStrip = ViewEditStrip
    End Sub

    Public ReadOnly Property Data() As TRow
        Get
            Return m_Data
        End Get
    End Property

    ''' <summary>
    ''' Shows the row (Nothing gives an empty view for a new row), in edit mode unless told not
    ''' to: the detail dialogs show only Save and Cancel.
    ''' </summary>
    Public Sub LoadData(ByVal Data As TRow, Optional ByVal EditMode As Boolean = True)
        m_Data = Data
        m_ViewDetail.Data = Data
        SetEditMode(EditMode)
    End Sub

    Private Sub SetEditMode(ByVal EditMode As Boolean)
        m_ViewDetail.EditMode = EditMode
        m_ViewEditStrip.EditMode = EditMode
        m_ViewEditStrip.NewVisible = False
        m_ViewEditStrip.DeleteVisible = False
        m_ViewEditStrip.EditEnabled = Not EditMode
        m_ViewEditStrip.SaveEnabled = EditMode AndAlso m_ViewDetail.IsValid
    End Sub

    Private Sub m_ViewDetail_EditActivity() Handles m_ViewDetail.EditActivity
        m_ViewEditStrip.SaveEnabled = m_ViewDetail.IsValid
    End Sub

    Private Sub m_ViewEditStrip_OnEditClick() Handles m_ViewEditStrip.OnEditClick
        SetEditMode(True)
    End Sub

    Private Sub m_ViewEditStrip_OnSaveClick() Handles m_ViewEditStrip.OnSaveClick
        If Not m_ViewDetail.IsValid Then Return

        Dim Row As TRow = m_ViewDetail.Data
        Dim Success As Boolean = True
        RaiseEvent SaveData(Row, Success)
        If Success Then
            m_Data = Row
            SetEditMode(False)
        End If
    End Sub

    Private Sub m_ViewEditStrip_OnCancelClick() Handles m_ViewEditStrip.OnCancelClick
        ' The view is given the loaded row again, so any edits on screen are dropped.
        m_ViewDetail.Data = m_Data
        SetEditMode(False)
    End Sub

End Class
