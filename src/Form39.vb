''' <summary>
''' Explanation window opened by Button6 of Form23 and Form33; its Label1 then shows that button's
''' caption.
''' </summary>
Public Class Form39

End Class
