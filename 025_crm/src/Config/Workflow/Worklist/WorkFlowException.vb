' Exception raised for workflow errors, carrying only a message.
Namespace Config.Workflow.Worklist

    Public Class WorkFlowException
        Inherits Exception

        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
