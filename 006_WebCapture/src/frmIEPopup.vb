Imports Microsoft
''' <summary>
''' The browser docks to fill, so resizing the window resizes the page.
''' </summary>
Public Class frmIEPopup
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
End Class
