''' <summary>
''' Opens Form28 whenever Button1 is clicked, without closing this form.
''' </summary>
Public Class Form26
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form28.Show()
    End Sub
End Class
