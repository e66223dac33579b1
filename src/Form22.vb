''' <summary>
''' Form21's record sheet: Form12's picture box, inherited; this class adds no code.
''' </summary>
Public Class Form22

End Class
