''' <summary>
''' Form51's record sheet: Form12's picture box, inherited; this class adds no code.
''' </summary>
Public Class Form52

End Class
