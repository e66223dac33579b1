''' <summary>
''' An empty form class: this declaration adds no fields, handlers or methods.
''' </summary>
Public Class Form12

End Class
