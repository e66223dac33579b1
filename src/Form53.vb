''' <summary>
''' Form13 for Form51's problem, with one more button that opens its graph Form56.
''' </summary>
Public Class Form53
    Protected Overrides Function mondai() As Form
        Return Form51
    End Function

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Form56 reads the problem on Load, so a window left open from an earlier problem is
        ' closed first.
        Form56.Close()
        Form56.Show()
    End Sub
End Class
