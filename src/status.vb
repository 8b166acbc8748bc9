''' <summary>
''' An empty class with no members, state or behavior.
''' </summary>
Public Class status

End Class
