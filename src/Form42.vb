''' <summary>
''' Form41's record sheet: Form12's picture box, inherited; this class adds no code.
''' </summary>
Public Class Form42

End Class
