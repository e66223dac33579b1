''' <summary>
''' Works only as a prompt on load, asking whether to continue (which erases the record) or stop
''' (which closes the related forms). Yes shows Form42, blanks its picture with a white bitmap of
''' the box's size and sets Form41.monsu back to 1. No closes Form41. Either way the prompt then
''' closes itself.
''' </summary>
Public Class Form44
    Private Sub form44_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim result = MessageBox.Show("・続ける時は，「はい」を" & vbLf & "　ただし，記録は消去されます。" & vbLf & vbLf &
                                     "・終了するときは「いいえ」を" & vbLf & "　ただし，関係のフォームは全てクローズされます。",
                                     "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If result = DialogResult.Yes Then
            Form42.Show()
            Dim bmp As New Bitmap(Form42.PictureBox1.Width, Form42.PictureBox1.Height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.FillRectangle(Brushes.White, 0, 0, Form42.PictureBox1.Width, Form42.PictureBox1.Height)
            Form42.PictureBox1.Image = bmp
            g.Dispose()
            ' With monsu at 1, the next problem is written into the sheet's first cell again.
            Form41.monsu = 1
        ElseIf result = DialogResult.No Then
            Form41.Close()
        End If
        Me.Close()
    End Sub
End Class
