' Shows any unhandled thread exception to the user, then calls GlobalApp.ClientData.Save with
' fixed arguments.
Option Strict On
Imports System.Threading.Thread
Imports System.Threading

Class CustomExceptionHandler
    Public Sub OnThreadException(ByVal sender As Object, ByVal t As ThreadExceptionEventArgs)
        GlobalFunctions.ShowError(t.Exception, "")
        GlobalApp.ClientData.Save(False, "", True)
    End Sub
End Class
