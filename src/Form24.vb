''' <summary>
''' Asks on load whether to continue: Yes shows Form22 with a blank white picture and sets
''' Form21.monsu to 1, No closes Form21, and any answer then closes this form.
''' </summary>
Public Class Form24

    Private Sub form24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dr As DialogResult

        'メッセージボックス
        dr = MessageBox.Show("・続ける時は，「はい」を" & vbLf & "　ただし，記録は消去されます。" & vbLf & vbLf & "・終了するときは「いいえ」を" & vbLf &
                        "　ただし，関係のフォームは全てクローズされます。", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        '何を押したかによって動きを変える
        If dr = DialogResult.Yes Then
            Form22.Show()

            ' The bitmap takes the picture box's size, so the white fill covers it completely.
            Dim bmp As New Bitmap(Form22.PictureBox1.Width, Form22.PictureBox1.Height)

            Dim grap As Graphics = Graphics.FromImage(bmp)

            grap.FillRectangle(Brushes.White, 0, 0, Form22.PictureBox1.Width, Form22.PictureBox1.Height)

            Form22.PictureBox1.Image = bmp

            grap.Dispose()

            Form21.monsu = 1
        ElseIf dr = DialogResult.No Then
            Form21.Close()
        End If

        Me.Close()
    End Sub
End Class
