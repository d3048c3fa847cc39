Imports GalnoRix.Intergration

''' <summary>
''' Plug-in entry point: the capture form in integrated mode. It posts the client's pre-population
''' data to the configured site, reads the quote's values from the pages the adviser reaches, and
''' hands back the one quote it filled once the form is closed.
''' </summary>
<IntegratorStartup()> _
Public Class Main
    Implements Iintegration

    Private _LastError As String = String.Empty
    Private _QuoteInformation As IntergrationReturnedData

    ''' <summary>
    ''' False when the integration type is not configured in WebCapture.Settings.xml, or when the
    ''' form closed before any quote detail was collected.
    ''' </summary>
    Public Function Start(ByVal ClientInfo As ClientInformation) As Boolean Implements Iintegration.Start
        Try
            Using f As New frmMain(ClientInfo, True)
                f.ShowDialog()
                If f.bError Then
                    _LastError = f.sError
                    Return False
                End If
                _QuoteInformation = f.oIReturnedData
                Return True
            End Using
        Catch ex As Exception
            _LastError = ex.Message
            Return False
        End Try
    End Function

    Public ReadOnly Property LastError() As String Implements Iintegration.LastError
        Get
            Return _LastError
        End Get
    End Property

    Public ReadOnly Property QuoteInformation() As IntergrationReturnedData Implements Iintegration.QuoteInformation
        Get
            Return _QuoteInformation
        End Get
    End Property

End Class
