''' <summary>
''' Form31's record sheet: Form12's picture box, inherited; this class adds no code.
''' </summary>
Public Class Form32

End Class
