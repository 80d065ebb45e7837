''' <summary>
''' Declares an empty form class with no fields, handlers or logic.
''' </summary>
Public Class Form1

End Class
