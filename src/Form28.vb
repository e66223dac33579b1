''' <summary>
''' Explanation window opened by Form26's Button1; its Label1 then reads 解の公式.
''' </summary>
Public Class Form28

End Class
