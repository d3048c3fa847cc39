Option Explicit On
Imports System.Xml.Serialization

Public Class XMLEditor

    ''' <summary>
    ''' The same path and type serve both loading and saving, so a save always overwrites the file
    ''' that was opened.
    ''' </summary>
    Private _XMLfilepath As String
    Private _TypeNameXMLObject As System.Type

    ''' <summary>
    ''' Loads the file into the property grid at construction. The file must exist and deserialize
    ''' as the given type, or construction throws.
    ''' </summary>
    Public Sub New(ByVal TypeNameOfXMLdata As Type, ByVal PathforXMLfile As String)

        InitializeComponent()

        Me._TypeNameXMLObject = TypeNameOfXMLdata
        Me._XMLfilepath = PathforXMLfile
        Fill()
        PropertyGrid1.Refresh()

    End Sub

    ''' <summary>
    ''' Serializes whatever object the grid is editing, using the type it was loaded with. The
    ''' StreamWriter overwrites the target file.
    ''' </summary>
    Private Sub WriteXMLFile(ByVal filename As String)
        Dim mySerial As XmlSerializer = New XmlSerializer(_TypeNameXMLObject)
        Dim myWriter As New IO.StreamWriter(filename)

        mySerial.Serialize(myWriter, PropertyGrid1.SelectedObject)
        myWriter.Close()
    End Sub

    Dim WithEvents mySerializer As XmlSerializer

    Public Sub Fill()

        Dim xmlSerial As XmlSerializer = New XmlSerializer(_TypeNameXMLObject)
        ' FileMode.Open throws if the file does not exist rather than creating it.
        Using fs As System.IO.FileStream = New System.IO.FileStream(_XMLfilepath, System.IO.FileMode.Open, IO.FileAccess.Read)
            PropertyGrid1.SelectedObject = xmlSerial.Deserialize(fs)
        End Using

    End Sub

    Private Sub BSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bsave.Click
        Call WriteXMLFile(Me._XMLfilepath)
        Me.Close()
    End Sub

    Private Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.Click
        ' No is the default button, so pressing Enter keeps the editor open.
        If MessageBox.Show("Are you sure you want to close this without saving anything ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
