' A tree node that shows its text as the label and carries a separate error message, set once in
' the constructor and read back through Message.
Namespace ErrorFileObserver
Friend Class ErrorTreeNode
    Inherits TreeNode

    Private _Message As String
    Public ReadOnly Property Message() As String
        Get
            Return Me._Message
        End Get
    End Property
    

    Public Sub New(ByVal text As String, ByVal errormessage As String)
        MyBase.New(text)
        Me._Message = errormessage
    End Sub


End Class
End Namespace
