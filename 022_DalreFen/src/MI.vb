Namespace uk.co.mbl.thekey

    ''' <summary>
    ''' This part's web reference to the MI service: the same service as crmDBA's generated proxy
    ''' sollaVik.MI, whose endpoint setting it shares.
    ''' </summary>
    Public Class MI
        Inherits crmDBA.sollaVik.MI
    End Class

End Namespace
