''' <summary>
''' Runs a drill in simultaneous linear equations in x and y. A Button1 click builds a random pair
''' of equations with a known integer solution and draws them, the learner types x and y, and
''' kurikaito marks the answer, updates the counters and copies the marked problem into a 3 by 8
''' record grid shown on Form52. Shared fields carry state between handlers: kota1 and kota2 hold
''' the solution, monsu the record cell, han whether a check is pending, and kaitohan and kaisetu
''' whether the current problem was checked or explained. A problem must be drawn before a check,
''' since kurikaito marks a copy of PictureBox1's image.
''' </summary>
Public Class Form51
    ''' <summary>
    ''' fa, ba and da hold the x coefficient, y coefficient and right side of the first and second
    ''' equation, after reduction.
    ''' </summary>
    Public fa1 As Integer
    Public fa2 As Integer
    Public ba1 As Integer
    Public ba2 As Integer
    Public da1 As Integer
    Public da2 As Integer
    ''' <summary>
    ''' monsu is the 1-based record cell of the current problem, 1 to 24; monsux and monsuy are its
    ''' column and row, worked out in monde and reportmondai.
    ''' </summary>
    Public monsu As Integer
    Public monsux As Integer
    Public monsuy As Integer
    ''' <summary>
    ''' uekai selects the answer mode: 1 after load or reset, 2 for fraction entry and 3 for integer
    ''' entry, the only mode kurikaito marks and draws.
    ''' </summary>
    Public uekai As Integer
    Public yaku As Integer
    ''' <summary>
    ''' kotafugo is the sign text shown in Label1 for a fraction answer, and kotafugoa is its
    ''' multiplier, 1 or -1.
    ''' </summary>
    Public kotafugo As String
    Public fugo As String
    Public fugof As String
    Public fugob As String
    Public f1 As String
    Public f2 As String
    Public b1 As String
    Public b2 As String
    Public fugofa As Integer
    Public fugoba As Integer
    ''' <summary>
    ''' kota1 and kota2 are the solution x and y, drawn from -9 to -1 and 1 to 9, so never zero.
    ''' </summary>
    Public kota1 As Integer
    Public kota2 As Integer
    Public kotafu As Integer
    Public kotafugoa As Integer
    ''' <summary>
    ''' fukai numbers the fraction sign state: 1 blank, 2 minus, 3 plus.
    ''' </summary>
    Public fukai As Integer


    ''' <summary>
    ''' canvasall accumulates the record grid and is sized once, when this form is created, from
    ''' Form52's picture box.
    ''' </summary>
    Public canvasall As New Bitmap(Form52.PictureBox1.Width, Form52.PictureBox1.Height)
    Public kirokuhyouji As Boolean
    ''' <summary>
    ''' han is True while a shown problem awaits its check; the Enter handlers and Button1_KeyDown
    ''' read it so an answer is marked only once.
    ''' </summary>
    Public han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' kaitohan records that the current problem was checked, and kaisetu that its explanation was
    ''' opened; Button1_Click uses both to decide whether monsu advances.
    ''' </summary>
    Public kaitohan As Boolean
    Public kaisetu As Boolean
    ''' <summary>
    ''' kotafugokai alternates the Add key between a plus sign and no sign; it starts False, so the
    ''' first Add press clears the sign and the second shows plus.
    ''' </summary>
    Public kotafugokai As Boolean

    ''' <summary>
    ''' Opens the explanation and sets kaisetu, so the next Button1 click moves to a fresh record
    ''' cell even if the answer was never checked. While PictureBox1 has no image, only the buttons
    ''' and the prompt change.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        Button2.Hide()
        tokikata()
        If PictureBox1.Image Is Nothing Then
            Return
        Else
            Form53.Show()
            kaisetu = True
            Form53.Focus()

        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click


    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click


    End Sub

    ''' <summary>
    ''' Starts at problem 1 with the record visible; TextBox1, TextBox2 and TextBox4 stay hidden
    ''' because they only hold answer values, and Button2 waits for a problem.
    ''' </summary>
    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        fukai = 1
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

    ''' <summary>
    ''' On showing the record, canvasall is assigned again so Form52 displays the grid as drawn so
    ''' far.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form52.Hide()
        End If

        If kirokuhyouji = True Then
            Form52.Show()
            Form52.PictureBox1.Image = canvasall
        End If

    End Sub

    ''' <summary>
    ''' Clearing han before the check makes a later Enter move focus to Button1 instead of marking
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub

    ''' <summary>
    ''' Equations come from a chosen solution and two offsets: each is (kota2 - kotax)x - kota1 y =
    ''' -kotax kota1, which x = kota1, y = kota2 satisfies; kota1 = 2, kota2 = 3, kotax1 = 1 gives
    ''' 2x - 2y = -2.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' An explained but unchecked problem keeps its record cell because monsu moves on here; a
        ' checked one was already advanced by reportmondai, and one neither checked nor explained
        ' stays in its cell, which the next problem overwrites.
        If kaitohan = False And kaisetu = True Then
            monsu = monsu + 1
        End If

        kaitohan = False
        kaisetu = False
        ' The record grid has 24 cells (3 columns of 8), so the 25th problem opens Form54 instead.
        If monsu > 24 Then
            Form54.Show()
            Form54.BringToFront()
        Else
            han = True
            Button2.Show()
            ' Label6 counts problems shown and is the denominator of the percentage in kurikaito.
            Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString()
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            TextBox3.Text = ""

            Button1.Text = "次の問題"
            Button1.Hide()
            Form53.Close()
            fukai = 1
            kotafugo = ""
            kotafugoa = 1
            PictureBox1.BringToFront()
            uekai = 1

            ' A brace drawn on an 800 by 100 bitmap is stretched to 370 by 370 so it spans both
            ' equation lines.
            Dim bit1 As New Bitmap(800, 100)
            Dim graphics1 As Graphics = Graphics.FromImage(bit1)
            Dim myFont1 As New Font("ＭＳ 明朝", 40, FontStyle.Bold)
            Dim myFont2 As New Font("Times New Roman", 40, FontStyle.Bold)
            Dim myFont3 As New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)

            graphics1.FillRectangle(Brushes.White, 0, 0, 800, 114)

            Dim moji2 As String
            moji2 = "{"
            graphics1.DrawString(moji2, myFont2, Brushes.Black, 0, -8)
            graphics1.Dispose()
            PictureBox1.Image = bit1

            Dim pict1 As New Bitmap(PictureBox1.Image)
            Dim canvas1 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
            Dim g1 As Graphics = Graphics.FromImage(canvas1)
            g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            g1.DrawImage(pict1, 0, 0, 370, 370)

            Dim pen As New Pen(Color.Black, 5)

            Dim r As New Random()

            Dim w, ww, moji As Integer

            w = r.Next(0, 2)      '符号用


            ' Each solution value is positive or negative with equal chance.
            If r.Next(0, 4) < 2 Then
                kota1 = r.Next(1, 10)
            Else
                kota1 = r.Next(1, 10) * -1
            End If

            If r.Next(0, 4) < 2 Then
                kota2 = r.Next(1, 10)
            Else
                kota2 = r.Next(1, 10) * -1
            End If

            Dim kotax1, kotax2 As Integer

            ' An offset can be zero only on the positive branch; a zero offset makes that
            ' equation's right side zero.
            If r.Next(0, 4) < 2 Then
                kotax1 = r.Next(0, 10)
            Else
                kotax1 = r.Next(1, 10) * -1
            End If

            ' kota2 - kotax1 becomes the x coefficient, so a match is moved to give coefficient 1;
            ' kotax2 likewise gets coefficient 2.
            If kota2 - kotax1 = 0 Then
                kotax1 = kota2 - 1
            End If

            If r.Next(0, 4) < 2 Then
                kotax2 = r.Next(0, 10)
            Else
                kotax2 = r.Next(1, 10) * -1
            End If

            If kota2 - kotax2 = 0 Then
                kotax2 = kota2 - 2
            End If
            ' When kotax1 is -kota2 it moves by one; the x coefficient is then 2*kota2 - 1, odd
            ' and so not zero.
            If kota2 + kotax1 = 0 Then
                kotax1 = kotax1 + 1
            End If
            ' Equal kotax1 and kotax2 would produce the same equation twice, which has no single
            ' solution. This comes after the nudge above, which can make them equal. Where the +1
            ' reaches kota2, which would make fa1 zero, kotax1 goes one further.
            If kotax1 = kotax2 Then
                kotax1 = kotax1 + 1
                If kota2 - kotax1 = 0 Then kotax1 = kotax1 + 1
            End If

            '計算処理
            fa1 = kota2 - kotax1

            ba1 = kota1 * -1
            da1 = kotax1 * kota1 * -1

            '約分
            yaku = 1
            ' yaku ends as the largest divisor up to 100 shared by all three terms; a zero term
            ' divides by any i, so with da1 = 0 only fa1 and ba1 limit it. Terms here are at most
            ' 18 in size, so 100 covers them. Example: 2, -2, -2 gives 2 and x - y = -1.
            For i = 1 To 100
                If fa1 Mod i = 0 And ba1 Mod i = 0 And da1 Mod i = 0 Then
                    yaku = i
                End If
            Next
            ' yaku divides each term and is positive, so the division is exact and signs are kept.
            fa1 = fa1 / yaku
            ba1 = ba1 / yaku
            da1 = da1 / yaku

            '計算処理
            fa2 = kota2 - kotax2

            ba2 = kota1 * -1
            da2 = kotax2 * kota1 * -1

            '約分
            yaku = 1
            For j = 1 To 100
                If fa2 Mod j = 0 And ba2 Mod j = 0 And da2 Mod j = 0 Then
                    yaku = j
                End If
            Next
            fa2 = fa2 / yaku
            ba2 = ba2 / yaku
            da2 = da2 / yaku

            ' A coefficient of 1 or -1 is written as nothing or a bare minus, as in x - y.
            f1 = fa1.ToString()
            If fa1 = 1 Then
                f1 = ""
            End If
            If fa1 = -1 Then
                f1 = "-"
            End If

            f2 = fa2.ToString()
            If fa2 = 1 Then
                f2 = ""
            End If
            If fa2 = -1 Then
                f2 = "-"
            End If

            ' The y coefficient carries its own sign, with +1 and -1 shortened to + and -; ba1 is
            ' -kota1, never zero, so the y term always appears.
            If ba1 > 0 Then
                b1 = "+" + ba1.ToString()
            Else
                b1 = ba1.ToString()
            End If
            If ba1 = 1 Then
                b1 = "+"
            End If
            If ba1 = -1 Then
                b1 = "-"
            End If
            If ba2 > 0 Then
                b2 = "+" + ba2.ToString()
            Else
                b2 = ba2.ToString()
            End If
            If ba2 = 1 Then
                b2 = "+"
            End If
            If ba2 = -1 Then
                b2 = "-"
            End If

            ' Layout allows about 28 pixels per character: the x coefficient ends just left of x
            ' at 85, and y and the right side shift right by the y coefficient's width, so a
            ' two-character b1 such as -3 puts y at 172 and = at 203.
            g1.DrawString("x", myFont3, Brushes.Black, 85, 15)
            moji = f1.Length * 28
            g1.DrawString(f1, myFont1, Brushes.Black, 85 - moji, 22)
            g1.DrawString(b1, myFont1, Brushes.Black, 116, 22)
            moji = b1.Length * 28
            g1.DrawString("y", myFont3, Brushes.Black, 116 + moji, 15)
            g1.DrawString("=" + da1.ToString(), myFont1, Brushes.Black, 147 + moji, 22)

            ' The second equation repeats the layout 105 pixels lower.
            g1.DrawString("x", myFont3, Brushes.Black, 85, 120)
            moji = f2.Length * 28
            g1.DrawString(f2, myFont1, Brushes.Black, 85 - moji, 127)
            g1.DrawString(b2, myFont1, Brushes.Black, 116, 127)
            moji = b2.Length * 28
            g1.DrawString("y", myFont3, Brushes.Black, 116 + moji, 120)
            g1.DrawString("=" + da2.ToString(), myFont1, Brushes.Black, 147 + moji, 127)

            PictureBox1.Image = canvas1

            TextBox1.Text = kota1.ToString()
            TextBox2.Text = kota2.ToString()
            TextBox4.Text = fa1
            uekai = 3
            fukai = 1
            Label15.BringToFront()
            Label14.BringToFront()
            TextBox5.BringToFront()
            TextBox3.BringToFront()

            TextBox5.Focus()
            ' monde copies the unanswered problem into cell monsu; after a check reportmondai
            ' redraws that cell with the marked version.
            kaitomae()
            monde()

            BringToFront()

            Label16.BringToFront()
            Label17.BringToFront()
            Label18.BringToFront()
            Label19.BringToFront()

            If kaitohan = False And kaisetu = True Then
                monsu = monsu + 1
            End If

            kaitohan = False
            kaisetu = False
        End If
    End Sub

    ''' <summary>
    ''' Fraction boxes accept only digits and Backspace; signs come from the Add and Subtract keys.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso _
              e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso _
              e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' kaitomae and the three methods below each redraw the status panel PictureBox3 on a new
    ''' bitmap: answer prompt, correct, wrong and next-problem prompt.
    ''' </summary>
    Sub kaitomae()
        Dim bit As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gra As Graphics = Graphics.FromImage(bit)
        Dim myFont As New Font("Arial", 20)

        gra.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        gra.DrawString("答えを入れ", myFont, Brushes.SlateGray, 13, 25)
        gra.DrawString("解答クリック", myFont, Brushes.DimGray, 10, 65)
        gra.Dispose()
        myFont.Dispose()
        PictureBox3.Image = bit
    End Sub
    Sub kaitogosei()
        Dim bit As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gra As Graphics = Graphics.FromImage(bit)
        Dim myFont As New Font("Arial", 40, FontStyle.Bold)
        gra.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        gra.DrawString("正解", myFont, Brushes.Violet, 16, 36)
        gra.Dispose()
        myFont.Dispose()
        PictureBox3.Image = bit
    End Sub
    Sub kaitogomati()
        Dim bit As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gra As Graphics = Graphics.FromImage(bit)
        Dim myFont As New Font("Arial", 30)
        gra.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        gra.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        gra.DrawString("間違い", myFont, Brushes.Gray, 16, 39)
        gra.Dispose()
        myFont.Dispose()
        PictureBox3.Image = bit
    End Sub
    Sub tokikata()
        Dim bit As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gra As Graphics = Graphics.FromImage(bit)
        Dim myFont As New Font("Arial", 20)

        gra.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        gra.DrawString("次の問題を", myFont, Brushes.SlateGray, 13, 25)
        gra.DrawString("　クリック", myFont, Brushes.DimGray, 20, 65)
        gra.Dispose()
        myFont.Dispose()
        PictureBox3.Image = bit
    End Sub
    ''' <summary>
    ''' The row is monsu Mod 8 with 0 mapped to 8 and the column is monsu / 8 rounded up: monsu 9
    ''' gives row 1, column 2 at (240, 0), and monsu 24 gives row 8, column 3 at (480, 420). Cells
    ''' are 200 by 55 thumbnails on a 240 by 60 pitch.
    ''' </summary>
    Sub monde()
        If kirokuhyouji = True Then
            Form52.Show()
        End If
        monsuy = monsu Mod 8
        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)
        Dim pict1 As New Bitmap(PictureBox1.Image)
        Dim g1 As Graphics = Graphics.FromImage(canvasall)
        g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        ' The picture Form52 shows is copied back onto canvasall, scaled to the box, before the
        ' new cell is drawn over it.
        If Form52.PictureBox1.Image Is Nothing Then
        Else
            Dim pict As New Bitmap(Form52.PictureBox1.Image)
            g1.DrawImage(pict, 0, 0, Form52.PictureBox1.Width, Form52.PictureBox1.Height)
        End If

        g1.DrawImage(pict1, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form52.PictureBox1.Image = canvasall
    End Sub
    ''' <summary>
    ''' Same drawing as monde, then monsu moves on, so the marked problem keeps its cell and the
    ''' next problem takes the following one.
    ''' </summary>
    Sub reportmondai()
        If kirokuhyouji = True Then
            Form52.Show()
        End If

        monsuy = monsu Mod 8
        If monsuy = 0 Then
            monsuy = 8
        End If

        monsux = Math.Ceiling(monsu / 8)

        Dim pict1 As New Bitmap(PictureBox1.Image)
        Dim g1 As Graphics = Graphics.FromImage(canvasall)
        g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        If Form52.PictureBox1.Image Is Nothing Then
        Else
            Dim pict As New Bitmap(Form52.PictureBox1.Image)
            g1.DrawImage(pict, 0, 0, Form52.PictureBox1.Width, Form52.PictureBox1.Height)
        End If

        g1.DrawImage(pict1, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form52.PictureBox1.Image = canvasall

        monsu = monsu + 1

    End Sub

    ''' <summary>
    ''' Marks the answer on a copy of the problem image: the area from x = 370 is tinted cyan for
    ''' right and yellow for wrong, half by half when only one value is right, and the typed x and y
    ''' are written there. Label8 counts right and Label13 wrong answers.
    ''' </summary>
    Sub kurikaito()

        Button2.Hide()
        Button1.Show()

        Dim bit As New Bitmap(PictureBox1.Image)
        Dim graph As Graphics = Graphics.FromImage(bit)
        Dim pen As New Pen(Color.Black, 5)
        Dim myFont1 As New Font("ＭＳ 明朝", 40, FontStyle.Bold)
        Dim myFont2 As New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)

        If uekai = 3 Then
            ' With either box empty or no number, nothing is marked or counted, and the check
            ' button and Enter stay up.
            If Not IsNumeric(TextBox5.Text) OrElse Not IsNumeric(TextBox3.Text) Then
                Button1.Hide()
                Button2.Show()
                han = True
                Return
            End If
            ' The text is compared as a number with the Integer, so an input such as 03 matches 3.
            If TextBox5.Text = kota1 And TextBox3.Text = kota2 Then

                graph.FillRectangle(Brushes.LightCyan, 370, 0, 435, 206)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString()
            Else
                ' Only x right gives a cyan left half and yellow right half; the next branch is
                ' the reverse.
                If TextBox5.Text = kota1 Then
                    graph.FillRectangle(Brushes.LightCyan, 370, 0, 186, 206)
                    graph.FillRectangle(Brushes.Yellow, 555, 0, 186, 206)
                Else
                    If TextBox3.Text = kota2 Then
                        graph.FillRectangle(Brushes.Yellow, 370, 0, 186, 206)
                        graph.FillRectangle(Brushes.LightCyan, 555, 0, 186, 206)

                    Else
                        graph.FillRectangle(Brushes.Yellow, 370, 0, 435, 206)
                    End If
                End If
                kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString()

                ' With CheckBox1 ticked, a wrong answer opens the explanation at once.
                If CheckBox1.Checked = True Then
                    Form53.Show()
                    Form53.Focus()
                Else
                End If
            End If

        End If

        ' The percentage uses floating division, so 2 right of 3 shows decimals rather than a
        ' whole number.
        Label10.Text = ((Integer.Parse(Label8.Text) * 100) / Integer.Parse(Label6.Text)).ToString
        If uekai = 3 Then

            graph.DrawString("x", myFont2, Brushes.Black, 400, 120)
            graph.DrawString("=", myFont1, Brushes.Black, 430, 127)
            graph.DrawString(TextBox5.Text, myFont1, Brushes.Black, 470, 127)

            graph.DrawString(",", myFont1, Brushes.Black, 545, 127)

            graph.DrawString("y", myFont2, Brushes.Black, 570, 120)
            graph.DrawString("=", myFont1, Brushes.Black, 600, 127)
            graph.DrawString(TextBox3.Text, myFont1, Brushes.Black, 640, 127)
        End If

        PictureBox1.Image = bit
        PictureBox1.BringToFront()
        ' kaitohan tells Button1_Click that reportmondai has already advanced monsu.
        kaitohan = True

        reportmondai()

    End Sub

    ''' <summary>
    ''' Enter checks the answer; Left or keypad * moves to the x box.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' han is True only between showing a problem and its check. A second Enter moves
            ' focus to the next-problem button and does not mark the answer again.
            If han = False Then
                Button1.Focus()
                Return
            Else
                han = False
            End If
            kurikaito()
        End If

        If e.KeyCode = Keys.Multiply Then
            TextBox5.Focus()
        End If

        If e.KeyCode = Keys.Left Then
            TextBox5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of TextBox3_KeyDown for the x box, with Right or keypad * moving to the y box.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown


        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            Else
                han = False
            End If
            kurikaito()
        End If

        If e.KeyCode = Keys.Multiply Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Numerator keys: Enter checks, / switches fraction and integer entry, * moves to TextBox7,
    ''' and + or - set the sign in Label1 and put uekai in fraction mode.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown


        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            Else
                han = False
            End If
            kurikaito()
        End If

        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If

        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If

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
    ''' Same key handling as TextBox6, with * moving back to TextBox6.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown


        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            Else
                han = False
            End If
            kurikaito()
        End If

        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If

        If e.KeyCode = Keys.Multiply Then
            TextBox6.Focus()
        End If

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
    ''' Cycles the sign through blank, minus and plus (fukai 1, 2, 3, then 1 again), with kotafugoa
    ''' -1 only for minus, then returns focus to the numerator.
    ''' </summary>
    Sub kotafugoatai()
        fukai = fukai + 1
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

    ''' <summary>
    ''' Toggles uekai between 2 (fraction) and 3 (integer), going from 1 to 2; the mode sets which
    ''' boxes are in front and whether kurikaito marks.
    ''' </summary>
    Sub bunseikirikae()

        uekai = uekai + 1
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

    ''' <summary>
    ''' The x and y boxes also accept minus and a decimal point; kurikaito refuses text that
    ''' IsNumeric rejects.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso _
              e.KeyChar <> ControlChars.Back AndAlso _
              e.KeyChar <> "-"c AndAlso _
              e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso _
              e.KeyChar <> ControlChars.Back AndAlso _
              e.KeyChar <> "-"c AndAlso _
              e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form also closes the record, explanation and the other listed forms.
    ''' </summary>
    Private Sub Form51_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form52.Close()
        Form53.Close()
        Form14.Close()
        Form15.Close()
        Form26.Close()
        Form28.Close()
        Form29.Close()
        Form36.Close()
        Form37.Close()
        Form38.Close()
        Form16.Close()

    End Sub

    ''' <summary>
    ''' Double-clicking the status panel shows help for the /, * and +- input keys.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" + vbLf + vbLf + _
                        "　分数と整数の切替えは，「/」でも切替えができます。" + vbLf + vbLf + _
                        "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" + vbLf + vbLf + _
                        "　分数の符号の切替えは，「+-」でもできます。", _
        "入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        ' Enter on the next-problem button runs the same check as the check button, while the
        ' problem is still unchecked.
        If e.KeyCode = Keys.Enter AndAlso han Then
            han = False
            kurikaito()
        End If

    End Sub
End Class
