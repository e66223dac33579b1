''' <summary>
''' Builds pairs of linear equations in x and y that have integer solutions, draws them as an image,
''' and scores the typed answers. Button1 builds a problem and draws it into PictureBox1. It then
''' calls monde, which copies that image into a 24-slot grid in canvasall, shown on Form12. A check
''' by Enter, Button2 or Button1's Enter key runs kurikaito, which colours the answer area and
''' updates the counters. kurikaito then calls reportmondai, which overwrites the same grid slot
''' with the scored image and moves monsu on. The flags han, kaitohan and kaisetu record whether the
''' current problem is unchecked, was checked, or had Form13 opened, and Button1 reads them to
''' decide whether to skip a slot. uekai holds the input mode: 3 means the integer boxes TextBox5
''' and TextBox3, the only ones scored, and 2 means the fraction boxes TextBox6 and TextBox7.
''' </summary>
Public Class Form11
    ''' <summary>
    ''' fa and ba are the x and y coefficients of rows 1 and 2, da their right-hand sides; monsu is
    ''' the 1-based record slot, split by monde and reportmondai into column monsux and row monsuy;
    ''' yaku holds the common divisor while a row is reduced.
    ''' </summary>
    Public fa1, fa2, ba1, ba2, da1, da2, monsu, monsux, monsuy, uekai, yaku As Integer
    ''' <summary>
    ''' f1, f2, b1 and b2 are the coefficient texts drawn for each row; kotafugo is the sign text
    ''' shown in Label1 for fraction input.
    ''' </summary>
    Public kotafugo, fugo, fugof, fugob, f1, f2, b1, b2 As String
    ''' <summary>
    ''' kota1 and kota2 are the solution x and y; kotafugoa is the sign multiplier, 1 or -1, and
    ''' fukai the sign state: 1 none, 2 minus, 3 plus.
    ''' </summary>
    Public fugofa, fugoba, kota1, kota2, kotafu, kotafugoa, fukai As Integer
    ''' <summary>
    ''' Sized from Form12's picture box when this form is created, it keeps every problem drawn so
    ''' far, so it must outlive the individual problems.
    ''' </summary>
    Public canvasall As New Bitmap(Form12.PictureBox1.Width, Form12.PictureBox1.Height)
    ''' <summary>
    ''' han is True from the moment a problem is shown until it is checked, and guards every path
    ''' into kurikaito.
    ''' </summary>
    Public kirokuhyouji, han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' kaitohan is set by kurikaito after a check, kaisetu when Form13 is opened; kotafugokai
    ''' alternates on each press of the + key.
    ''' </summary>
    Public kaitohan, kaisetu, kotafugokai As Boolean
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Hiding Button2 means that, once Form13 is opened, only the next problem can follow, and
        ' kaisetu then makes Button1_Click skip this problem's unscored slot.
        Button1.Show()
        Button2.Hide()
        tokikata()
        ' With no problem drawn yet, Form13 stays closed and kaisetu stays False.
        If PictureBox1.Image Is Nothing Then
            Exit Sub
        End If
        Form13.Show()
        kaisetu = True
        Form13.Focus()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

    End Sub

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        fukai = 1
        ' uekai starts at 1, which is neither input mode, so kurikaito scores nothing until
        ' Button1 sets it to 3.
        uekai = 1
        kotafugoa = 1
        Button4.Hide()
        Button1.Text = "問題表示"
        TextBox1.Hide()
        TextBox2.Hide()
        TextBox4.Hide()
        sspeed = 0
        kaitohan = False
        kaisetu = False

        Button4.Hide()
        Button5.Hide()
        Button2.Hide()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form12.Hide()
        End If
        ' Reassigning canvasall makes the shown picture the shared record bitmap again after it
        ' was hidden.
        If kirokuhyouji = True Then
            Form12.Show()
            Form12.PictureBox1.Image = canvasall
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' han is cleared before the check so a following Enter cannot score again; kurikaito sets
        ' it back to True if the input is not numeric.
        han = False
        kurikaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A problem whose explanation was opened without a check keeps its unscored image in its
        ' slot, and advancing monsu leaves that slot behind.
        If kaitohan = False And kaisetu = True Then
            monsu += 1
        End If
        kaitohan = False
        kaisetu = False
        ' The grid holds 24 slots in three columns of 8, so the 25th problem opens Form14 instead
        ' of being built.
        If monsu > 24 Then
            Form14.Show()
            Form14.BringToFront()
            Exit Sub
        End If
        han = True
        Button2.Show()
        ' Label6 counts the problems shown and serves as the divisor of the percentage in
        ' kurikaito.
        Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox3.Text = ""
        Button1.Text = "次の問題"
        Button1.Hide()
        Form13.Close()
        fukai = 1
        kotafugo = ""
        kotafugoa = 1
        PictureBox1.BringToFront()
        uekai = 1

        ' The brace is drawn at 40 points on a wide strip and then stretched into 370 by 370 so
        ' that one glyph spans both equation rows.
        Dim bitmap1 As New Bitmap(800, 100)
        Dim g As Graphics
        g = Graphics.FromImage(bitmap1)
        g.FillRectangle(Brushes.White, 0, 0, 800, 114)
        Dim fo1 As Font = New Font("ＭＳ 明朝", 40, FontStyle.Bold)
        Dim fo2 As Font = New Font("Times New Roman", 40, FontStyle.Bold)
        Dim fo3 As Font = New Font("Palatino Linotype", 40, FontStyle.Bold Or FontStyle.Italic)
        Dim z As String = "{"
        g.DrawString(z, fo2, Brushes.Black, 0, -8)
        g.Dispose()

        PictureBox1.Image = bitmap1
        Dim bitmap As New Bitmap(PictureBox1.Image)
        Dim bitmap2 As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g2 As Graphics
        g2 = Graphics.FromImage(bitmap2)
        g2.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g2.DrawImage(bitmap, 0, 0, 370, 370)

        Dim pen1 As New Pen(Color.Black, 5)
        Dim randum As New Random()
        Dim fuh, fus As Integer
        fuh = randum.Next(0, 2)
        ' Each coefficient is 1 to 9 in size and never 0, and Next(0, 4) < 2 gives each sign half
        ' the time.
        If randum.Next(0, 4) < 2 Then
            fa1 = randum.Next(1, 10)
        Else
            fa1 = randum.Next(1, 10) * -1
        End If
        If randum.Next(0, 4) < 2 Then
            ba1 = randum.Next(1, 10)
        Else
            ba1 = randum.Next(1, 10) * -1
        End If
        ' yaku ends as the largest i up to 10 that divides both values; for fa1 = 6 and ba1 = -4
        ' it is 2 and the row becomes 3 and -2. /= divides as Double and stores an Integer, which
        ' is exact here.
        yaku = 1
        For i = 1 To 10
            If fa1 Mod i = 0 And ba1 Mod i = 0 Then
                yaku = i
            End If
        Next
        fa1 /= yaku
        ba1 /= yaku
        If randum.Next(0, 4) < 2 Then
            fa2 = randum.Next(1, 10)
        Else
            fa2 = randum.Next(1, 10) * -1
        End If
        If randum.Next(0, 4) < 2 Then
            ba2 = randum.Next(1, 10)
        Else
            ba2 = randum.Next(1, 10) * -1
        End If
        yaku = 1
        For i = 1 To 10
            If fa2 Mod i = 0 And ba2 Mod i = 0 Then
                yaku = i
            End If
        Next
        fa2 /= yaku
        ba2 /= yaku
        ' Keeps the two rows from being the same line, as when one row is the other times -1.
        ' -1 jumps to 1 so the x coefficient never becomes 0. The nudge can create a common
        ' factor, so the row is reduced again. For example, (1,2) becomes (2,2), which reduces to
        ' (1,1).
        If fa1 * ba2 = ba1 * fa2 Then
            If fa2 = -1 Then
                fa2 += 2
            Else
                fa2 += 1
            End If
        End If
        ' After the nudge fa2 can reach 10, which the loop bound still covers.
        yaku = 1
        For i = 1 To 10
            If fa2 Mod i = 0 And ba2 Mod i = 0 Then
                yaku = i
            End If
        Next
        fa2 /= yaku
        ba2 /= yaku
        '1番目の係数
        f1 = fa1.ToString
        If fa1 = 1 Then
            f1 = ""
        End If
        If fa1 = -1 Then
            f1 = "-"
        End If
        f2 = fa2.ToString
        If fa2 = 1 Then
            f2 = ""
        End If
        If fa2 = -1 Then
            f2 = "-"
        End If
        ' The y term follows the x term, so it carries its own sign: ba1 = 4 gives "+4" and ba1 =
        ' -1 gives "-". ba is never 0, so the Else branch only sees negatives, and ToString
        ' supplies their minus.
        If ba1 > 0 Then
            b1 = "+" + ba1.ToString
        Else
            b1 = ba1.ToString
        End If
        If ba1 = 1 Then
            b1 = "+"
        End If
        If ba1 = -1 Then
            b1 = "-"
        End If
        If ba2 > 0 Then
            b2 = "+" + ba2.ToString
        Else
            b2 = ba2.ToString
        End If
        If ba2 = 1 Then
            b2 = "+"
        End If
        If ba2 = -1 Then
            b2 = "-"
        End If


        '代1
        kota1 = randum.Next(0, 10)
        If kota1 = 0 Then
        Else
            If randum.Next(0, 4) < 2 Then

            Else
                kota1 = kota1 * -1
            End If
        End If
        kota2 = randum.Next(0, 10)
        If kota2 = 0 Then
        Else
            If randum.Next(0, 4) < 2 Then
            Else
                kota2 = kota2 * -1
            End If
        End If


        ' Right-hand sides come from putting the chosen solution into each row, and since the rows
        ' are never proportional this is the only solution; rows (2,3) and (1,-1) with x = 4 and y
        ' = -2 give da1 = 2 and da2 = 6.
        da1 = fa1 * kota1 + ba1 * kota2
        da2 = fa2 * kota1 + ba2 * kota2

        Dim gk As Integer
        g2.DrawString("x", fo3, Brushes.Black, 85, 10)
        ' gk moves the coefficient 28 pixels left per character so that it ends at the x at 85; f1
        ' = "-3" starts at 85 - 56 = 29. The y and the = text move right by the width of b1 in the
        ' same way.
        gk = f1.Length * 28
        g2.DrawString(f1, fo1, Brushes.Black, 85 - gk, 22)
        g2.DrawString(b1, fo1, Brushes.Black, 116, 22)
        gk = b1.Length * 28
        g2.DrawString("y", fo3, Brushes.Black, 116 + gk, 10)
        g2.DrawString("=" + da1.ToString, fo1, Brushes.Black, 147 + gk, 22)

        ' The second row repeats the layout 105 pixels lower.
        g2.DrawString("x", fo3, Brushes.Black, 85, 115)
        gk = f2.Length * 28
        g2.DrawString(f2, fo1, Brushes.Black, 85 - gk, 127)
        g2.DrawString(b2, fo1, Brushes.Black, 116, 127)
        gk = b2.Length * 28
        g2.DrawString("y", fo3, Brushes.Black, 116 + gk, 115)
        g2.DrawString("=" + da2.ToString, fo1, Brushes.Black, 147 + gk, 127)

        PictureBox1.Image = bitmap2
        ' The hidden TextBox1, TextBox2 and TextBox4 keep the solution and fa1 as text on the
        ' form.
        TextBox1.Text = kota1.ToString
        TextBox2.Text = kota2.ToString
        TextBox4.Text = fa1
        ' Integer mode is the only one kurikaito scores, so every new problem starts in it.
        uekai = 3
        fukai = 1
        Label15.BringToFront()
        Label14.BringToFront()
        TextBox5.BringToFront()
        TextBox3.BringToFront()

        TextBox5.Focus()
        ' monde must run after PictureBox1 holds the new problem, because it copies that image
        ' into slot monsu.
        kaitomae()
        monde()
        Me.BringToFront()
        Label16.BringToFront()
        Label17.BringToFront()
        Label18.BringToFront()
        Label19.BringToFront()

        If kaitohan = False And kaisetu = True Then
            monsu += 1
        End If
        kaitohan = False
        kaisetu = False

    End Sub
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Fraction boxes accept only digits and Backspace, because the sign is kept separately in
        ' Label1.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Puts the prompt to enter an answer and check it into PictureBox3.
    ''' </summary>
    Sub kaitomae()
        '解答表示
        Dim bitmap8 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g8 As Graphics = Graphics.FromImage(bitmap8)
        Dim fo8 As New Font("Arial", 20)
        Dim s8 As String = "答えを入れ"
        Dim ss8 As String = "解答クリック"
        g8.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g8.DrawString(s8, fo8, Brushes.SlateGray, 13, 25)
        g8.DrawString(ss8, fo8, Brushes.DimGray, 10, 65)
        g8.Dispose()
        fo8.Dispose()
        PictureBox3.Image = bitmap8
    End Sub
    ''' <summary>
    ''' 回答正解表示
    ''' </summary>
    Sub kaitogosei()
        '解答表示
        Dim bitmap8 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g8 As Graphics = Graphics.FromImage(bitmap8)
        Dim fo8 As New Font("Arial", 40, FontStyle.Bold)
        Dim s8 As String = "正解"
        g8.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g8.DrawString(s8, fo8, Brushes.Violet, 16, 36)
        g8.Dispose()
        fo8.Dispose()
        PictureBox3.Image = bitmap8
    End Sub

    Sub kaitogomati()
        '解答表示
        Dim bitmap8 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g8 As Graphics = Graphics.FromImage(bitmap8)
        Dim fo8 As New Font("Arial", 30)
        Dim s8 As String = "間違い"
        g8.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g8.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)

        g8.DrawString(s8, fo8, Brushes.Gray, 16, 39)
        g8.Dispose()
        fo8.Dispose()
        PictureBox3.Image = bitmap8
    End Sub

    ''' <summary>
    ''' Puts the prompt to go to the next problem into PictureBox3.
    ''' </summary>
    Sub tokikata()
        Dim bitmap8 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g8 As Graphics = Graphics.FromImage(bitmap8)
        Dim fo8 As New Font("Arial", 20)
        Dim s8 As String = "次の問題を"
        Dim ss8 As String = "　クリック"
        g8.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g8.DrawString(s8, fo8, Brushes.SlateGray, 13, 25)
        g8.DrawString(ss8, fo8, Brushes.DimGray, 20, 65)
        g8.Dispose()
        fo8.Dispose()
        PictureBox3.Image = bitmap8
    End Sub
    ''' <summary>
    ''' 問題をcanvasallに描く
    ''' </summary>
    Sub monde()
        If kirokuhyouji = True Then
            Form12.Show()
        End If
        ' Slots fill column by column, 8 to a column: monsu = 10 gives row 2 and column Ceiling(10
        ' / 8) = 2, drawn at (240, 60); monsu = 8 leaves remainder 0, which becomes row 8.
        monsuy = monsu Mod 8
        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)

        ' The record is first redrawn from a copy of Form12's picture, then the problem is scaled
        ' to 200 by 55 into its slot.
        Dim bitmap2 As New Bitmap(PictureBox1.Image)

        Dim g As Graphics
        g = Graphics.FromImage(canvasall)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        If Form12.PictureBox1.Image Is Nothing = False Then
            Dim bitmap9 As New Bitmap(Form12.PictureBox1.Image)
            g.DrawImage(bitmap9, 0, 0, Form12.PictureBox1.Width, Form12.PictureBox1.Height)
        End If
        g.DrawImage(bitmap2, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form12.PictureBox1.Image = canvasall

    End Sub
    ''' <summary>
    ''' Does the same drawing as monde but runs after the check, so the scored image replaces the
    ''' unscored one in the same slot, and then monsu moves to the next slot.
    ''' </summary>
    Sub reportmondai()
        '--------------------------（問題表示）問題をcanvasallに描く
        If kirokuhyouji = True Then
            Form12.Show()
        End If
        monsuy = monsu Mod 8
        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)

        Dim bitmap2 As New Bitmap(PictureBox1.Image)

        Dim g As Graphics
        g = Graphics.FromImage(canvasall)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        If Form12.PictureBox1.Image Is Nothing = False Then
            Dim bitmap9 As New Bitmap(Form12.PictureBox1.Image)
            g.DrawImage(bitmap9, 0, 0, Form12.PictureBox1.Width, Form12.PictureBox1.Height)
        End If
        g.DrawImage(bitmap2, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form12.PictureBox1.Image = canvasall
        monsu += 1

    End Sub
    ''' <summary>
    ''' Reads TextBox5 as x and TextBox3 as y; outside integer mode nothing is scored or printed,
    ''' and the image only goes to the record.
    ''' </summary>
    Sub kurikaito()
        Button2.Hide()
        Button1.Show()
        '答え合わせ
        Dim bitmap2 As New Bitmap(PictureBox1.Image)
        Dim g As Graphics
        g = Graphics.FromImage(bitmap2)
        Dim pen1 As New Pen(Color.Black, 5)
        Dim fo8 As New Font("ＭＳ 明朝", 40, FontStyle.Bold)
        Dim fot As Font = New Font("Palatino Linotype", 40, FontStyle.Bold Or FontStyle.Italic)
        If uekai = 3 Then


            ' Button2 was hidden above, so it must be shown again when either answer is blank or
            ' no number, such as a lone "-". Nothing is scored in that case, and Enter checks again.
            If Not IsNumeric(TextBox5.Text) OrElse Not IsNumeric(TextBox3.Text) Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If


            ' The text is compared with the Integer as a number, because VB converts the string
            ' for this comparison, so "03" and "3.0" both match 3.
            If TextBox5.Text = kota1 And TextBox3.Text = kota2 Then
                '回答合っていた時
                g.FillRectangle(Brushes.LightCyan, 370, 0, 435, 206)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                If TextBox5.Text = kota1 Then
                    g.FillRectangle(Brushes.LightCyan, 370, 0, 186, 206)
                    g.FillRectangle(Brushes.Yellow, 555, 0, 186, 206)
                Else
                    If TextBox3.Text = kota2 Then
                        g.FillRectangle(Brushes.Yellow, 370, 0, 186, 206)
                        g.FillRectangle(Brushes.LightCyan, 555, 0, 186, 206)
                    Else
                        g.FillRectangle(Brushes.Yellow, 370, 0, 435, 206)
                    End If
                End If
                kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString
                ' When CheckBox1 is ticked, a wrong answer opens the explanation on its own.
                If CheckBox1.Checked = True Then
                    Form13.Show()
                    Form13.Focus()
                End If
            End If
        End If

        ' Gives the percentage correct as a Double string, so 2 correct of 3 shown gives 66.666….
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString()
        If uekai = 3 Then
            g.DrawString("x=", fot, Brushes.Black, 400, 115)
            g.DrawString(TextBox5.Text, fo8, Brushes.Black, 470, 127)
            g.DrawString(",", fo8, Brushes.Black, 545, 127)
            g.DrawString("y=", fot, Brushes.Black, 570, 115)
            g.DrawString(TextBox3.Text, fo8, Brushes.Black, 640, 127)
        End If
        PictureBox1.Image = bitmap2
        PictureBox1.BringToFront()

        ' kaitohan tells Button1 that the slot was scored and must not be skipped, and
        ' reportmondai must come after PictureBox1 holds the scored image.
        kaitohan = True
        reportmondai()
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' han is true only until the problem is checked, by Enter or 答え合わせ. A second Enter
            ' moves focus to Button1 instead of scoring again.
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
            Exit Sub
        End If

        ' Multiply and Left move back to the x box.
        If e.KeyCode = Keys.Multiply Then
            TextBox5.Focus()

        End If
        If e.KeyCode = Keys.Left Then
            TextBox5.Focus()
        End If

    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
            Exit Sub
        End If

        ' Multiply and Right move on to the y box.
        If e.KeyCode = Keys.Multiply Then
            TextBox3.Focus()
        End If

        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If

    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown

        ' Enter follows the same han rule as in the integer boxes.
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
            Exit Sub
        End If

        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If
        '引き算　
        If e.KeyCode = Keys.Add Then
            ' The + key switches between no sign and "+" through kotafugokai, sets fukai to the
            ' matching kotafugoatai state (1 or 3), and leaves the multiplier at 1.
            uekai = 2
            If kotafugokai = True Then
                kotafugo = "+"
                kotafugoa = 1
                fukai = 3
                Label1.Text = kotafugo
                kotafugokai = False
            Else
                kotafugo = ""
                kotafugoa = 1
                fukai = 1
                Label1.Text = kotafugo
                kotafugokai = True
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            ' The - key always selects minus: state 2 with multiplier -1.
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBox6_KeyDown, with Multiply moving back to TextBox6.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
            Exit Sub
        End If

        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox6.Focus()
        End If
        '引き算　
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai = True Then
                kotafugo = "+"
                kotafugoa = 1
                fukai = 3
                Label1.Text = kotafugo
                kotafugokai = False
            Else
                kotafugo = ""
                kotafugoa = 1
                fukai = 1
                Label1.Text = kotafugo
                kotafugokai = True
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
        End If
    End Sub
    ''' <summary>
    ''' Cycles the sign through none, minus and plus; from fukai = 3 the step gives 4, which wraps
    ''' to 1 and clears the sign.
    ''' </summary>
    Sub kotafugoatai()
        fukai += 1
        If fukai > 3 Then
            fukai = 1
        End If
        If fukai = 1 Then
            kotafugo = ""
            kotafugoa = 1
        End If
        If fukai = 2 Then
            kotafugo = "-"
            kotafugoa = -1
        End If
        If fukai = 3 Then
            kotafugo = "+"
            kotafugoa = 1
        End If
        TextBox6.Focus()
        Label1.Text = kotafugo

    End Sub

    Sub bunseikirikae()
        '整数分数切替
        uekai += 1
        If uekai > 3 Then
            uekai = 2
        End If
        If uekai = 2 Then
            PictureBox2.BringToFront()
            Label1.BringToFront()
            Label2.BringToFront()
            TextBox6.BringToFront()
            TextBox7.BringToFront()

            Button4.Show()
            Button5.Text = "整数"
        End If
        If uekai = 3 Then
            PictureBox2.BringToFront()
            TextBox5.BringToFront()
            Button4.Hide()
            Button5.Text = "分数"
            TextBox5.Focus()

        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' The integer boxes also take "-" and ".", so texts such as "-" or "1-2" get through here
        ' and are caught by IsNumeric in kurikaito.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Closing this form also closes the other forms it works with.
    ''' </summary>
    Private Sub Form11_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        Form12.Close()
        Form13.Close()
        Form14.Close()
        Form15.Close()
        Form26.Close()
        Form28.Close()
        Form29.Close()
        Form36.Close()
        Form38.Close()
        Form37.Close()
        Form16.Close()
    End Sub

    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        ' The help text describes the "/", "*" and "+-" keys handled in TextBox6_KeyDown and
        ' TextBox7_KeyDown.
        MessageBox.Show(
"カーソルがTextBox内にあるとき" & vbLf & vbLf &
"　分数と整数の切替えは，「/」でも切替えができます。" & vbLf & vbLf &
"　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" & vbLf & vbLf &
"　分数の符号の切替えは，「+-」でもできます。", "入力説明", MessageBoxButtons.OK,
MessageBoxIcon.Information)
    End Sub

    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        ' Enter on Button1 scores a problem that is still unchecked, clearing han first as the
        ' text boxes do.
        If e.KeyCode = Keys.Enter AndAlso han Then
            han = False
            kurikaito()
        End If

    End Sub
End Class
