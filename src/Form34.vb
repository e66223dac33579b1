''' <summary>
''' On load, asks whether to continue or quit. Yes shows Form32, blanks its picture with a white
''' bitmap and sets Form31.monsu to 1; No closes Form31. This form then closes itself either way.
''' </summary>
Public Class Form34
    Private Sub form34_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ret As DialogResult
        Dim temp As Bitmap

        ret = MessageBox.Show("・続ける時は，「はい」を" & vbLf _
                              & "　ただし，記録は消去されます。" & vbLf _
                              & vbLf & "・終了するときは「いいえ」を" & vbLf _
                              & "　ただし，関係のフォームは全てクローズされます。", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If ret = System.Windows.Forms.DialogResult.Yes Then
            Form32.Show()
            ' A fresh bitmap the box's size, painted white, replaces the old drawing.
            temp = New Bitmap(Form32.PictureBox1.Width, Form32.PictureBox1.Height)      '画面消去してから
            Dim g As Graphics = Graphics.FromImage(temp)
            g.FillRectangle(Brushes.White, 0, 0, Form32.PictureBox1.Width, Form32.PictureBox1.Height)
            Form32.PictureBox1.Image = temp
            ' Only the Graphics is disposed; the bitmap stays in use by the picture box.
            g.Dispose()
            Form31.monsu = 1
        ElseIf ret = System.Windows.Forms.DialogResult.No Then
            Form31.Close()
        End If

        Me.Close()
    End Sub
End Class
