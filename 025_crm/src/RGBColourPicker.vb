Imports crmLinks.crmCommon

''' <summary>
''' Edits one of the program's interface colours (a field of UIColours' AppColours, picked by
''' name) as red, green and blue, or through the colour dialog. Each change is written straight
''' into the colour settings, which their owner saves.
''' </summary>
Public Class RGBColourPicker

    Private m_Colour As Color = Color.Empty
    Private m_Description As String
    Private m_ReadOnly As Boolean
    Private m_Field As Reflection.FieldInfo
    Private m_Updating As Boolean

    Public Property Colour() As Color
        Get
            Return m_Colour
        End Get
        Set(ByVal Value As Color)
            m_Colour = Value
            ShowColour()
        End Set
    End Property

    ''' <summary>
    ''' The name of the colour setting shown above the sliders.
    ''' </summary>
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
            lblName.Text = Value
        End Set
    End Property

    Public Property [ReadOnly]() As Boolean
        Get
            Return m_ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            m_ReadOnly = Value
            For Each ctl As Control In New Control() {TrackRed, TrackGreen, TrackBlue, NumRed, NumGreen, NumBlue, btnChoose}
                ctl.Enabled = Not Value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Shows the colour setting of that name; an unknown name leaves the picker empty.
    ''' </summary>
    Public Sub LoadData(ByVal SettingName As String)
        m_Field = GetType(UIColours.AppColours).GetField(SettingName)
        Description = SettingName
        If m_Field Is Nothing Then
            Colour = Color.Empty
            Exit Sub
        End If
        Dim rgb As UIColours.RGB = CType(m_Field.GetValue(UIColours.GetInstance), UIColours.RGB)
        Colour = Color.FromArgb(rgb.R, rgb.G, rgb.B)
    End Sub

    Private Sub ShowColour()
        m_Updating = True
        Preview.BackColor = IIf(m_Colour.IsEmpty, SystemColors.Control, m_Colour)
        TrackRed.Value = m_Colour.R : NumRed.Value = m_Colour.R
        TrackGreen.Value = m_Colour.G : NumGreen.Value = m_Colour.G
        TrackBlue.Value = m_Colour.B : NumBlue.Value = m_Colour.B
        m_Updating = False
    End Sub

    ''' <summary>
    ''' Takes the new colour and stores it in the setting being edited.
    ''' </summary>
    Private Sub SetColour(ByVal NewColour As Color)
        m_Colour = NewColour
        ShowColour()
        If m_Field Is Nothing Then Exit Sub
        Dim rgb As New UIColours.RGB
        rgb.Load(NewColour)
        m_Field.SetValue(UIColours.GetInstance, rgb)
    End Sub

    Private Sub Track_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackRed.Scroll, TrackGreen.Scroll, TrackBlue.Scroll
        If Not m_Updating Then SetColour(Color.FromArgb(TrackRed.Value, TrackGreen.Value, TrackBlue.Value))
    End Sub

    Private Sub Num_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumRed.ValueChanged, NumGreen.ValueChanged, NumBlue.ValueChanged
        If Not m_Updating Then SetColour(Color.FromArgb(CInt(NumRed.Value), CInt(NumGreen.Value), CInt(NumBlue.Value)))
    End Sub

    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        ColorDialog1.Color = m_Colour
        If ColorDialog1.ShowDialog(Me.FindForm) = DialogResult.OK Then SetColour(ColorDialog1.Color)
    End Sub

End Class
