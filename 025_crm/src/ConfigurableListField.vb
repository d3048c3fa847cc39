Imports crmLinks.DB
''' <summary>
''' Binds one list column to a screen control and label. It holds its optionality, the database
''' field name, and whether the value is a plain column or stored in XML.
''' </summary>
Public Class ConfigurableListField
    Implements IDisposable
    Private mScreenLabel As String
	Private mScreenControl As Control
    Private mScreenLabelControl As Control
	Private mOptionality As ListsDetailFieldOptionality
	Private mFieldData As FieldDbDataType = FieldDbDataType.IsColumnData
    Private mDbFieldName As String

    ''' <summary>
    ''' Private so every field is built with all its settings.
    ''' </summary>
    Private Sub New()

    End Sub
    Public Sub New(ByVal ScreenLabel As String, ByVal ScreenControl As Control, ByVal Optionality As ListsDetailFieldOptionality, ByVal DbFieldName As String, ByVal FieldData As FieldDbDataType)
        mScreenLabel = ScreenLabel
        Me.ScreenControl = ScreenControl 'look at this instance, not the memory location
        Me.Optionality = Optionality
        mDbFieldName = DbFieldName
		mFieldData = FieldData
    End Sub
    Public ReadOnly Property ScreenLabelText() As String
        Get
            Return mScreenLabel
        End Get
    End Property
    Public Property ScreenControl() As Control
        Get
            Return mScreenControl
        End Get
        Set(ByVal Value As Control)
            mScreenControl = Value
        End Set
    End Property
    ''' <summary>
    ''' The constructor does not set this, so it is Nothing until assigned.
    ''' </summary>
    Public Property ScreenLabelControl() As Control
        Get
            Return mScreenLabelControl
        End Get
        Set(ByVal Value As Control)
            mScreenLabelControl = Value
        End Set
    End Property
    Public Property Optionality() As ListsDetailFieldOptionality
        Get
            Return mOptionality
        End Get
        Set(ByVal Value As ListsDetailFieldOptionality)
            mOptionality = Value
        End Set
    End Property
	Public ReadOnly Property DbDataType() As FieldDbDataType
		Get
			Return mFieldData
		End Get
	End Property
    Public ReadOnly Property IsXmlData() As Boolean
        Get
            ' Any value other than IsXmlData counts as column data.
            Return mFieldData = FieldDbDataType.IsXmlData
        End Get
    End Property
    Public ReadOnly Property DbDataName() As String
        Get
            Return mDbFieldName
        End Get
    End Property

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' The field owns its screen control, so disposing the field disposes the control.
                ' The label control is left alone.
                If Not IsNothing(mScreenControl) Then mScreenControl.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
