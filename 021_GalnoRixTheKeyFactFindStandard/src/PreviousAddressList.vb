' Declares a public class with no members, fields or methods.
Imports crm.Data
Imports crm

Public Class PreviousAddressList

End Class
