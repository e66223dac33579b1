''' <summary>
''' Asks, as the form loads, whether to continue, warning that continuing erases the record. Yes
''' shows Form12, replaces its PictureBox1 image with a blank white bitmap of the same size, and
''' sets Form11.monsu to 1. No closes Form11.
''' </summary>
Public Class Form14
    Private Sub form14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim result = MessageBox.Show("・続ける時は，「はい」を" & vbLf & "　ただし，記録は消去されます。" & vbLf & vbLf &
                                     "・終了するときは「いいえ」を" & vbLf & "　ただし，関係のフォームは全てクローズされます。",
                                     "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If result = DialogResult.Yes Then
            Form12.Show()
            Dim bmp As New Bitmap(Form12.PictureBox1.Width, Form12.PictureBox1.Height) 'bmpを作る
            Dim g As Graphics = Graphics.FromImage(bmp) 'gにbmpからGraphicsを作る
            g.FillRectangle(Brushes.White, 0, 0, Form12.PictureBox1.Width, Form12.PictureBox1.Height)
            Form12.PictureBox1.Image = bmp

            ' Only the Graphics is disposed, so bmp stays usable as the PictureBox image.
            g.Dispose()
            Form11.monsu = 1
        ElseIf result = DialogResult.No Then
            Form11.Close()
        End If
        ' Runs after either answer, so this form never stays open.
        Me.Close()
    End Sub
End Class
