' Converts between System.Drawing.Color and UIColours.RGB, and sets the background of each page of
' a TabControl to the base colour; SetTabColour passes any exception to ShowError instead of
' throwing.
Imports crmLinks.crmCommon
Public Module Colours

    Public Sub SetTabColour(ByRef c As TabControl)
        Try
            For Each tp As TabPage In c.TabPages
                tp.BackColor = Getcolor(UIColours.BaseBackColor)
            Next
        Catch er As Exception
            ShowError(er, "Error in SetTabColour")
        End Try
    End Sub

    Public Function Getcolor(ByVal c As UIColours.RGB) As System.Drawing.Color
        ' Alpha is always fully opaque here, and Setcolor copies only R, G and B, so any
        ' transparency is lost on a round trip.
        Return System.Drawing.Color.FromArgb(c.R, c.G, c.B)
    End Function
    Public Function Setcolor(ByVal c As Drawing.Color) As UIColours.RGB
        Dim rgb As UIColours.RGB = New UIColours.RGB
        rgb.R = c.R
        rgb.G = c.G
        rgb.B = c.B
        Return rgb
    End Function
End Module
