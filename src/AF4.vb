''' <summary>
''' Class with no members: no fields, methods or event handlers.
''' </summary>
Public Class AF4

End Class
