''' <summary>
''' Offers a single link that, when clicked, starts the system's default handler on a fixed
''' installer download address.
''' </summary>
Public Class CrystalReportsNotFound

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://downloads.example/CrystalReports/CRRedist2008_x86.msi")
    End Sub
End Class
