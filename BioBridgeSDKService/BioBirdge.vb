''' <summary>
''' Empty class with no members, fields or behavior of its own.
''' </summary>
Public Class BioBirdge

End Class
