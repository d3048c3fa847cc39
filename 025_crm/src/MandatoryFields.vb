''' <summary>
''' The mandatory questions of one screen (or tab), as listed in Config\mandatory.xml. A control
''' inside another is named by its path, "Outer.Inner", as Main.FindControl reads it.
''' </summary>
<Serializable()> _
Public Class MandatoryFields
    Public ScreenName As String
    Public Fields() As String

    <NonSerialized()> _
    Private m_Marks As ErrorProvider

    ''' <summary>
    ''' True when every listed control found on the screen has an answer.
    ''' </summary>
    Public Function IsMandatoryComplete(ByVal screen As Control) As Boolean
        For Each ctrl As Control In FindFields(screen)
            If Not IsAnswered(ctrl) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Marks the listed controls still unanswered, when the user shows mandatory indicators.
    ''' </summary>
    Public Sub ShowMandatory(ByVal screen As Control)
        If Not GlobalApp.ShowMandatoryIndicator Then Exit Sub
        m_Marks = New ErrorProvider
        m_Marks.BlinkStyle = ErrorBlinkStyle.NeverBlink
        For Each ctrl As Control In FindFields(screen)
            If Not IsAnswered(ctrl) Then m_Marks.SetError(ctrl, "Mandatory question")
        Next
    End Sub

    Private Function FindFields(ByVal screen As Control) As List(Of Control)
        Dim found As New List(Of Control)
        If Fields Is Nothing Then Return found
        For Each name As String In Fields
            Dim ctrl As Control = Main.FindControl(name, screen)
            If Not ctrl Is Nothing Then found.Add(ctrl)
        Next
        Return found
    End Function

    Private Shared Function IsAnswered(ByVal ctrl As Control) As Boolean
        If TypeOf ctrl Is CheckBox Then Return DirectCast(ctrl, CheckBox).CheckState <> CheckState.Indeterminate
        If TypeOf ctrl Is ComboBox Then Return DirectCast(ctrl, ComboBox).Text.Trim <> ""
        Return ctrl.Text.Trim <> ""
    End Function

End Class
