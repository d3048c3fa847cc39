Imports GalnoRix.Intergration

''' <summary>
''' Plug-in entry point: takes a card payment through CardDetailsForm. Start returns True when the
''' gateway answered, accepting or refusing the card; QuoteInformation.CreditCardPayment holds the
''' outcome. Without an answer (no payment made, service down) it returns False with LastError.
''' </summary>
<IntegratorStartup()> _
Public Class Main
    Implements Iintegration

    Private _LastError As String = String.Empty
    Private _QuoteInformation As IntergrationReturnedData

    Public Function Start(ByVal ClientInfo As ClientInformation) As Boolean Implements Iintegration.Start
        Using f As New CardDetailsForm(ClientInfo)
            f.ShowDialog()
            _LastError = f.LastErr
            _QuoteInformation = f.QuoteInformation
        End Using
        With _QuoteInformation.CreditCardPayment
            Return .PaymentSuccess OrElse Not String.IsNullOrEmpty(.FailureReason)
        End With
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
