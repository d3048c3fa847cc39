''' <summary>
''' Declares an empty class that adds no fields, methods or handlers.
''' </summary>
Public Class ExternalWebInputForm

End Class
