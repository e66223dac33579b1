''' <summary>
''' Runs a drill of simultaneous linear equations in x and y. Button1 picks one of three problem
''' patterns at random, draws the two equations with the bun helper, and stores the answer as
''' reduced fractions: kota1/kota3 for x and kota2/kota4 for y. The learner types each unknown
''' either as a whole number (TextBox5, TextBox3) or as a signed fraction (TextBox7 over TextBox6,
''' TextBox9 over TextBox8); uekai/uekaib hold which form each side uses, fukai/fukaib the fraction
''' sign, and gamen the side the buttons act on. kurikaito grades the entry, paints the verdict and
''' the typed answer beside the equations, and hands off to reportmondai, which copies the picture
''' into the record bitmap canvasall on Form42 and advances monsu. monde records each fresh problem
''' into the same cell first, and after 24 cells Button1 opens Form44 instead of a new problem.
''' </summary>
Public Class Form41
    ''' <summary>
    ''' Coefficients of the two displayed equations: fa is the x term, ba the y term and da the
    ''' right side, with 1 or 2 naming the equation; a u/s pair is the numerator and denominator of
    ''' a term drawn as a fraction. In pattern 0, da2u/da2s instead carry the unreduced y answer.
    ''' </summary>
    Public fa1, fa2, fa2u, fa2s, ba1, ba1u, ba1s, ba2, ba2u, ba2s, da1, da2, da2u, da2s As Integer
    ''' <summary>
    ''' monsu is the 1-based record cell of the current problem, and monsux/monsuy are its column
    ''' and row. uekai/uekaib give the answer form for x and y: 3 is a whole number, 2 a fraction.
    ''' yaku holds the common divisor found by the reduction loops, and moncase holds the chosen
    ''' pattern, 0 to 2.
    ''' </summary>
    Public monsu, monsux, monsuy, uekai, uekaib, yaku, moncase As Integer
    ''' <summary>
    ''' Widths returned by bun for the x and y terms of the first (sdis1, sdis2) and second (sdis3,
    ''' sdis4) equation; each pair's sum places that line's equals sign.
    ''' </summary>
    Public sdis1, sdis2, sdis3, sdis4 As Integer
    ''' <summary>
    ''' kotafugo and kotafugo2 hold the sign text, "", "-" or "+", shown in Label1 and Label20
    ''' before the x and y fractions.
    ''' </summary>
    Public kotafugo, kotafugo2, fugo, fugof, fugob, f1, f2u, f2s, b1, b2 As String
    Public fugofa, fugoba As Integer
    ''' <summary>
    ''' kota1/kota3 is the x answer and kota2/kota4 the y answer, each reduced with a positive
    ''' denominator. kotafugoa/kotafugob are the +1 or -1 multipliers applied to the typed
    ''' numerators, and fukai/fukaib the sign states: 1 is none, 2 is minus, 3 is plus.
    ''' </summary>
    Public kota1, kota2, kota3, kota4, kotafu, kotafugoa, kotafugob, fukaib, fukai As Integer
    ''' <summary>
    ''' Record sheet shared with Form42, whose PictureBox1 displays it. Every problem is drawn into
    ''' one cell of this bitmap, and its size is taken from that picture box when this form is
    ''' created.
    ''' </summary>
    Public canvasall As New Bitmap(Form42.PictureBox1.Width, Form42.PictureBox1.Height)
    ''' <summary>
    ''' kirokuhyouji tells whether the record window is shown. han is True from the moment a problem
    ''' is shown until it is graded, and it decides whether Enter grades the answer or moves on.
    ''' </summary>
    Public kirokuhyouji, han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' kaitohan marks the current problem as graded, and kaisetu marks that the explanation window
    ''' was opened for it. kotafugokai/kotafugokaib are the toggles that make the Add key alternate
    ''' between plus and no sign.
    ''' </summary>
    Public kaitohan, kaisetu, kotafugokai, kotafugokaib As Boolean
    ''' <summary>
    ''' One equation line is assembled here term by term and then drawn onto the problem picture.
    ''' </summary>
    Dim bunvas As New Bitmap(400, 250)
    Dim ggb As Graphics = Graphics.FromImage(bunvas)
    Dim mgaa As New Bitmap(500, 160)
    Dim g As Graphics = Graphics.FromImage(mgaa)
    ''' <summary>
    ''' Scratch bitmap for a single term drawn by bun; gb clears it on every call before the term is
    ''' copied onto bunvas.
    ''' </summary>
    Dim mgbb As New Bitmap(400, 160)
    Dim gb As Graphics = Graphics.FromImage(mgbb)
    ''' <summary>
    ''' Shared by bun and the equals signs: fnt draws digits and signs, fnmoji the italic variable
    ''' letters, and bunpen the fraction bars.
    ''' </summary>
    Dim fnt As New Font("ＭＳ Ｐゴシック", 40)
    Dim fnmoji As New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)
    Dim bunpen As New Pen(Color.Black, 4)
    ''' <summary>
    ''' True when the x side (TextBox5, 6, 7) was last edited and False for the y side (TextBox3, 8,
    ''' 9); Button4, Button5 and the Divide key act on that side.
    ''' </summary>
    Dim gamen As Boolean
    ''' <summary>
    ''' Skips grading: the next-problem button comes back, the grade button goes, and the status
    ''' panel asks for the next problem. With a problem on screen, Form43 opens and kaisetu is set,
    ''' so Button1 later moves past this problem's record cell instead of reusing it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        Button2.Hide()
        tokikata()
        ' Before the first problem there is no picture, so no explanation opens.
        If PictureBox1.Image Is Nothing Then
            Exit Sub
        End If
        Form43.Show()
        kaisetu = True
        Form43.Focus()
    End Sub

    ''' <summary>
    ''' Switches the last-edited side between whole-number and fraction entry.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        bunseikirikae()
    End Sub

    ''' <summary>
    ''' Cycles the sign of the fraction on the last-edited side.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        kotafugoatai()
    End Sub

    ''' <summary>
    ''' Starting state: the record window is on, the cell is 1, both sides use whole-number entry
    ''' (3) with no fraction sign (1), and the answer-holding boxes are hidden. The fraction boxes
    ''' start at their unsigned positions, 527 for x and 727 for y.
    ''' </summary>
    Private Sub Form41_Load(sender As Object, e As EventArgs) Handles Me.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        fukai = 1
        fukaib = 1
        uekai = 3
        uekaib = 3
        kotafugoa = 1
        kotafugob = 1
        Button4.Hide()
        Button2.Hide()
        Button1.Text = "問題表示"
        TextBox1.Hide()
        TextBox2.Hide()
        TextBox4.Hide()
        TextBox10.Hide()
        TextBox11.Hide()
        sspeed = 0
        kaitohan = False
        kaisetu = False
        TextBox6.Left = 527
        TextBox7.Left = 527
        Label2.Left = 527

        TextBox8.Left = 727
        TextBox9.Left = 727
        Label21.Left = 727

        gamen = True
    End Sub

    ''' <summary>
    ''' Toggles the record window. When it is shown again, it is pointed back at canvasall, so it
    ''' displays every problem recorded so far.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not kirokuhyouji Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form42.Hide()
        End If
        If kirokuhyouji Then
            Form42.Show()
            Form42.PictureBox1.Image = canvasall
        End If
    End Sub

    ''' <summary>
    ''' Grades the current answer; han is cleared first so that a following Enter does not grade
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' A problem that was explained but never graded did not pass through reportmondai, so
        ' monsu is advanced here and its record cell is kept.
        If Not kaitohan And kaisetu Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
        ' 12 * 2 = 24 cells, which fill three columns of eight in the record grid.
        If monsu > 12 * 2 Then
            Form44.Show()
            Form44.BringToFront()
        Else
            han = True
            Button2.Show()
            ' Label6 counts the problems shown and is the denominator of the score worked out in
            ' kurikaito.
            Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            Button1.Text = "次の問題"
            Button1.Hide()
            ' Closes any explanation left open from the previous problem.
            Form43.Close()
            fukai = 1
            kotafugo = ""
            kotafugoa = 1
            fukaib = 1
            kotafugo2 = ""
            kotafugob = 1
            Label1.Text = kotafugo
            Label20.Text = kotafugo2
            PictureBox1.BringToFront()
            uekai = 1
            uekaib = 1
            ' The brace is drawn on a wide, short bitmap and then stretched to 420 by 370 on
            ' canvaspa. This makes it tall enough to bracket both equation rows, which are drawn
            ' over it at x 20.
            Dim mga As New Bitmap(800, 100)
            Dim g As Graphics = Graphics.FromImage(mga)

            g.FillRectangle(Brushes.White, 0, 0, 800, 114)
            Dim fnt As New Font("ＭＳ Ｐゴシック", 40, FontStyle.Bold)
            Dim fnmoji As New Font("Times New Roman", 40, FontStyle.Bold)
            Dim moji As String
            moji = "{"
            g.DrawString(moji, fnmoji, Brushes.Black, 0, -8)
            g.Dispose()
            PictureBox1.Image = mga
            Dim canvas As Bitmap = New Bitmap(PictureBox1.Image)
            Dim canvaspa As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
            Dim g1 As Graphics = Graphics.FromImage(canvaspa)
            g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g1.DrawImage(canvas, 0, 0, 420, 370)
            Dim mypen As New Pen(Color.Black, 5)
            Dim rnd As New Random
            Dim mona As Integer
            mona = rnd.Next(0, 2)
            ' Each pattern draws integer parameters, derives the displayed coefficients from them
            ' so the system has a known solution, and then stores that solution.
            moncase = rnd.Next(0, 3)
            Dim knum1, knum2, knum3, knum4, knum5 As Integer
            Select Case moncase

                ' Pattern 0: knum1 x + (knum1-1) y = knum2(knum1-1) and x/(knum1-1) + y = knum3.
                ' Its solution is x = knum2 - knum3 and y = (knum1 knum3 - knum2)/(knum1-1). For
                ' knum1 = 3, knum2 = 4, knum3 = -2, this shows 3x + 2y = 8 and x/2 + y = -2,
                ' giving x = 6 and y = -10/2 = -5.
                Case 0
                    knum1 = rnd.Next(2, 11)
                    knum2 = rnd.Next(1, 11)
                    ' rnd.Next(0, 4) < 2 is true for 0 or 1 out of 0 to 3, so each sign has even
                    ' odds.
                    If rnd.Next(0, 4) < 2 Then
                        knum3 = rnd.Next(1, 11)
                    Else
                        knum3 = rnd.Next(1, 11) * -1
                    End If

                    fa1 = knum1
                    ba1 = knum1 - 1
                    da1 = knum2 * (knum1 - 1)
                    fa2u = 1
                    fa2s = knum1 - 1
                    da2 = knum3

                    ' bun returns the width of the term it drew, so each next term starts at the
                    ' running sum. fu is 1 for the first term and the constant, so a sign shows
                    ' only when negative, and 2 for the y term, so a plus or minus always shows.
                    sdis1 = bun(0, 0, fa1, 1, 1, "x")
                    sdis2 = bun(sdis1, 0, ba1, 1, 2, "y")
                    ggb.DrawString("=", fnt, Brushes.Black, sdis1 + sdis2, 23)
                    bun(sdis1 + sdis2 + 35, 0, da1, 1, 1, "0")

                    g1.DrawImage(bunvas, 20, 0, 400, 250)

                    sdis3 = bun(0, 0, fa2u, fa2s, 1, "x")
                    sdis4 = bun(sdis3, 0, 1, 1, 2, "y")
                    ggb.DrawString("=", fnt, Brushes.Black, sdis3 + sdis4, 23)
                    bun(sdis3 + sdis4 + 35, 0, da2, 1, 1, "0")

                    ' The second equation goes 100 px lower on the same picture.
                    g1.DrawImage(bunvas, 20, 100, 400, 250)
                    kota1 = (knum2 - knum3)
                    kota3 = 1

                    ' The y answer is reduced by the largest common divisor up to 100. When the
                    ' numerator is 0, every ss divides it, so yaku becomes the denominator and y
                    ' reduces to 0/1.
                    da2u = (knum1 * knum3 - knum2)
                    da2s = knum1 - 1
                    yaku = 1
                    For ss As Integer = 1 To 100
                        If da2u Mod ss = 0 And da2s Mod ss = 0 Then yaku = ss
                    Next
                    kota2 = CInt(da2u / yaku)
                    kota4 = CInt(da2s / yaku)
                ' Pattern 1: (knum1 knum4) x + y/(knum1-1) = knum2 knum4 and ((knum1-1)/knum5) x +
                ' y/(knum4 knum5) = knum3(knum1-1)/knum5, with the second line reduced. The
                ' solution is x = (knum2-knum3)/(knum1-1) and y = knum4(knum1 knum3 - knum2). For
                ' knum4 = 2, knum1 = 3, knum2 = 1, knum3 = -1, knum5 = 4, this shows 6x + y/2 = 2
                ' and x/2 + y/8 = -1/2, so x = 2/2 = 1 and y = -8.
                Case 1

                    If rnd.Next(0, 4) < 2 Then
                        knum4 = rnd.Next(2, 6)
                    Else
                        knum4 = rnd.Next(2, 6) * -1
                    End If
                    knum1 = rnd.Next(2, 6)
                    If rnd.Next(0, 4) < 2 Then
                        knum2 = rnd.Next(1, 6)
                    Else
                        knum2 = rnd.Next(1, 6) * -1
                    End If

                    If rnd.Next(0, 4) < 2 Then
                        knum3 = rnd.Next(1, 4)
                    Else
                        knum3 = rnd.Next(1, 4) * -1
                    End If

                    knum5 = rnd.Next(1, 6)

                    fa1 = knum1 * knum4
                    ba1u = 1
                    ba1s = knum1 - 1
                    da1 = knum2 * knum4
                    ba2u = 1
                    ' ba2s is negative when knum4 is. bun takes the sign from numerator times
                    ' denominator and draws both parts as absolute values.
                    ba2s = knum4 * knum5
                    da2 = knum3 * (knum1 - 1)

                    ' Reduces (knum1-1)/knum5 for display; the next loop does the same for the
                    ' right side knum3(knum1-1)/knum5.
                    yaku = 1
                    For yy As Integer = 1 To 100
                        If (knum1 - 1) Mod yy = 0 And knum5 Mod yy = 0 Then yaku = yy
                    Next
                    fa2u = CInt((knum1 - 1) / yaku)
                    fa2s = CInt(knum5 / yaku)
                    yaku = 1
                    For yy As Integer = 1 To 100
                        If (knum3 * (knum1 - 1)) Mod yy = 0 And knum5 Mod yy = 0 Then yaku = yy
                    Next
                    da2u = CInt((knum3 * (knum1 - 1)) / yaku)
                    da2s = CInt(knum5 / yaku)

                    sdis1 = bun(0, 0, fa1, 1, 1, "x")
                    sdis2 = bun(sdis1, 0, ba1u, ba1s, 2, "y")
                    ggb.DrawString("=", fnt, Brushes.Black, sdis1 + sdis2, 23)
                    bun(sdis1 + sdis2 + 35, 0, da1, 1, 1, "0")

                    g1.DrawImage(bunvas, 20, 0, 400, 250)

                    sdis3 = bun(0, 0, fa2u, fa2s, 1, "x")
                    sdis4 = bun(sdis3, 0, ba2u, ba2s, 2, "y")
                    ggb.DrawString("=", fnt, Brushes.Black, sdis3 + sdis4, 23)
                    bun(sdis3 + sdis4 + 35, 0, da2u, da2s, 1, "0")

                    g1.DrawImage(bunvas, 20, 100, 400, 250)
                    ' kota3 = knum1-1 is at most 4, so a loop to 20 covers all its divisors; y is
                    ' always an integer here, so kota4 is 1.
                    kota1 = (knum2 - knum3)
                    kota3 = knum1 - 1
                    yaku = 1
                    For ss As Integer = 1 To 20
                        If (kota1 Mod ss = 0) And (kota3 Mod ss = 0) Then yaku = ss
                    Next
                    kota1 = CInt(kota1 / yaku)
                    kota3 = CInt(kota3 / yaku)
                    kota2 = knum4 * knum1 * knum3 - knum4 * knum2
                    kota4 = 1
                ' Pattern 2: (knum4 knum1) x + y/knum5 = knum2 and knum5² x + y/knum4 = knum3. Its
                ' determinant is knum1 - knum5, so x = (knum2 knum5 - knum3 knum4)/((knum1-knum5)
                ' knum4 knum5) and y = (knum1 knum3 knum4 - knum2 knum5²)/(knum1-knum5). For knum4
                ' = 2, knum1 = 3, knum5 = 1, knum2 = 4, knum3 = 1, this shows 6x + y = 4 and x +
                ' y/2 = 1, so x = 2/4 = 1/2 and y = 2/2 = 1.
                Case 2
                    knum4 = rnd.Next(1, 6)
                    If rnd.Next(0, 4) < 2 Then
                        knum1 = rnd.Next(1, 6)
                    Else
                        knum1 = rnd.Next(1, 6) * -1
                    End If
                    If rnd.Next(0, 4) < 2 Then
                        knum5 = rnd.Next(1, 6)
                    Else
                        knum5 = rnd.Next(1, 6) * -1
                    End If
                    If rnd.Next(0, 4) < 2 Then
                        knum2 = rnd.Next(1, 5)
                    Else
                        knum2 = rnd.Next(1, 5) * -1
                    End If
                    If rnd.Next(0, 4) < 2 Then
                        knum3 = rnd.Next(1, 5)
                    Else
                        knum3 = rnd.Next(1, 5) * -1
                    End If

                    ' Equal knum1 and knum5 would make the determinant zero, so knum5 is moved off
                    ' knum1. For -1 it goes to -2, because -1 + 1 would put a zero under y.
                    If knum1 = knum5 Then
                        If knum1 = -1 Then
                            knum5 = -2
                        Else
                            knum5 = knum5 + 1
                        End If
                    End If

                    fa1 = knum4 * knum1
                    ba1u = 1
                    ba1s = knum5
                    fa2 = knum5 * knum5
                    ba2u = 1
                    ba2s = knum4
                    da1 = knum2
                    da2 = knum3
                    sdis1 = bun(0, 0, fa1, 1, 1, "x")
                    sdis2 = bun(sdis1, 0, ba1u, ba1s, 2, "y")
                    ggb.DrawString("=", fnt, Brushes.Black, sdis1 + sdis2, 23)
                    bun(sdis1 + sdis2 + 35, 0, da1, 1, 1, "0")

                    g1.DrawImage(bunvas, 20, 0, 400, 250)

                    sdis3 = bun(0, 0, fa2, 1, 1, "x")
                    sdis4 = bun(sdis3, 0, ba2u, ba2s, 2, "y")
                    ggb.DrawString("=", fnt, Brushes.Black, sdis3 + sdis4, 23)
                    bun(sdis3 + sdis4 + 35, 0, da2, 1, 1, "0")

                    g1.DrawImage(bunvas, 20, 100, 400, 250)

                    kota1 = knum2 * knum5 - knum3 * knum4
                    kota3 = (knum1 - knum5) * knum4 * knum5
                    ' The sign moves to the numerator so the denominator, which kurikaito compares
                    ' with digit-only typed text, is positive.
                    If kota3 < 0 Then
                        kota3 = kota3 * -1
                        kota1 = kota1 * -1
                    End If
                    yaku = 1

                    ' When kota1 is 0, yaku becomes the largest divisor of kota3 up to 100, so x
                    ' can stay 0 over a number other than 1; kurikaito accepts a whole-number 0
                    ' for that case.
                    For yy As Integer = 1 To 100
                        If (kota1 Mod yy = 0) And (kota3 Mod yy = 0) Then yaku = yy
                    Next
                    kota1 = CInt(kota1 / yaku)
                    kota3 = CInt(kota3 / yaku)
                    kota2 = -1 * knum2 * knum5 * knum5 + knum3 * knum4 * knum1
                    kota4 = knum1 - knum5
                    If kota4 < 0 Then
                        kota2 = kota2 * -1
                        kota4 = kota4 * -1
                    End If
                    ' yaku is not reset here, but ss = 1 always divides both and overwrites it, so
                    ' the loop still ends on the largest common divisor up to 100.
                    For ss As Integer = 1 To 100
                        If (kota2 Mod ss = 0) And (kota4 Mod ss = 0) Then yaku = ss
                    Next
                    kota2 = CInt(kota2 / yaku)
                    kota4 = CInt(kota4 / yaku)
            End Select
            ' Only now does the picture get the assembled equations; monde below copies it into
            ' the record.
            PictureBox1.Image = canvaspa

            ' The hidden boxes carry the answer parts and the pattern number.
            TextBox1.Text = kota1.ToString
            TextBox2.Text = kota2.ToString
            TextBox4.Text = kota3.ToString
            TextBox10.Text = kota4.ToString
            TextBox11.Text = moncase
            ' The entry state is reset after generation: whole-number entry on both sides, no
            ' sign, and the fraction boxes back at their unsigned positions.
            uekai = 3
            uekaib = 3
            fukai = 1
            kotafugo = ""
            kotafugoa = 1
            fukaib = 1
            kotafugo2 = ""
            kotafugob = 1
            Label1.Text = kotafugo
            Label20.Text = kotafugo2

            TextBox6.Left = 527
            TextBox7.Left = 527
            Label2.Left = 527

            TextBox8.Left = 727
            TextBox9.Left = 727
            Label21.Left = 727
            ' Makes the x side active; Button5's colour shows which side it acts on, Aquamarine
            ' for x and PaleGreen for y.
            gamen = True
            Button5.Text = "分数"
            Button5.BackColor = Color.Aquamarine
            Label15.BringToFront()
            Label14.BringToFront()
            TextBox5.BringToFront()
            TextBox3.BringToFront()
            TextBox5.Focus()
            ' The status panel prompts for an answer, and monde records the unanswered problem in
            ' cell monsu. Grading later redraws that cell and advances monsu.
            kaitomae()
            monde()

            Me.BringToFront()
            Label16.BringToFront()
            Label17.BringToFront()
            Label18.BringToFront()
            Label19.BringToFront()

            If Not kaitohan And kaisetu Then
                monsu = monsu + 1
            End If
            kaitohan = False
            kaisetu = False
        End If
    End Sub
    ''' <summary>
    ''' The fraction boxes accept only digits and Backspace. The sign comes from fukai/fukaib
    ''' through the +/- keys or Button4, never from the text.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The status panel has four states: before an answer (kaitomae), correct (kaitogosei), wrong
    ''' (kaitogomati) and after the explanation (tokikata). Each builds a fresh bitmap the size of
    ''' PictureBox3 and replaces its image.
    ''' </summary>
    Public Sub kaitomae()

        Dim mgaaa As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim ga As Graphics = Graphics.FromImage(mgaaa)

        Dim fn As New Font("Arial", 20)

        ga.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        ga.DrawString("答えを入れ", fn, Brushes.SlateGray, 13, 25)
        ga.DrawString("解答クリック", fn, Brushes.DimGray, 10, 65)
        ga.Dispose()
        fn.Dispose()
        PictureBox3.Image = mgaaa
    End Sub

    Public Sub kaitogosei()
        Dim mgaaa As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim ga As Graphics = Graphics.FromImage(mgaaa)

        Dim fn As New Font("Arial", 40, FontStyle.Bold)

        ga.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        ga.DrawString("正解", fn, Brushes.Violet, 16, 36)
        ga.Dispose()
        fn.Dispose()
        PictureBox3.Image = mgaaa
    End Sub

    Public Sub kaitogomati()
        Dim mgaaa As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim ga As Graphics = Graphics.FromImage(mgaaa)

        Dim fn As New Font("Arial", 30)

        ga.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        ga.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        ga.DrawString("間違い", fn, Brushes.Gray, 16, 39)
        ga.Dispose()
        fn.Dispose()
        PictureBox3.Image = mgaaa
    End Sub

    Public Sub tokikata()
        Dim mgaaa As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim ga As Graphics = Graphics.FromImage(mgaaa)

        Dim fn As New Font("Arial", 20)

        ga.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        ga.DrawString("次の問題を", fn, Brushes.SlateGray, 13, 25)
        ga.DrawString("　クリック", fn, Brushes.DimGray, 20, 65)
        ga.Dispose()
        fn.Dispose()
        PictureBox3.Image = mgaaa
    End Sub

    ''' <summary>
    ''' Copies the current problem picture into cell monsu of the record: 8 rows per column, each
    ''' cell 240 wide and 60 tall, with the picture scaled to 200 by 55. For monsu = 9, monsuy = 9
    ''' Mod 8 = 1 and monsux = Ceiling(9/8) = 2, so it lands at (240, 0). For monsu = 8, Mod gives
    ''' 0, which maps to row 8 at (0, 420).
    ''' </summary>
    Public Sub monde()

        If kirokuhyouji Then Form42.Show()

        Dim canvas As Bitmap
        Dim g As Graphics
        monsuy = monsu Mod 8

        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)
        canvas = New Bitmap(PictureBox1.Image)
        g = Graphics.FromImage(canvasall)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        ' Form42's current image is copied into a new bitmap and drawn across canvasall at the
        ' picture box size before the new cell is added.
        If Form42.PictureBox1.Image IsNot Nothing Then
            Dim canvass As New Bitmap(Form42.PictureBox1.Image)
            g.DrawImage(canvass, 0, 0, Form42.PictureBox1.Width, Form42.PictureBox1.Height)
        End If

        g.DrawImage(canvas, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form42.PictureBox1.Image = canvasall
    End Sub

    ''' <summary>
    ''' Uses the same cell placement as monde but runs after grading, so the cell shows the graded
    ''' picture over the unanswered one. It then advances monsu, which is what moves the next
    ''' problem to a new cell.
    ''' </summary>
    Public Sub reportmondai()

        If kirokuhyouji Then Form42.Show()
        Dim canvas As Bitmap
        Dim g As Graphics
        monsuy = monsu Mod 8

        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)
        canvas = New Bitmap(PictureBox1.Image)
        g = Graphics.FromImage(canvasall)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        If Form42.PictureBox1.Image IsNot Nothing Then
            Dim canvass As New Bitmap(Form42.PictureBox1.Image)
            g.DrawImage(canvass, 0, 0, Form42.PictureBox1.Width, Form42.PictureBox1.Height)
        End If

        g.DrawImage(canvas, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form42.PictureBox1.Image = canvasall
        monsu = monsu + 1
    End Sub

    ''' <summary>
    ''' Grades both unknowns, paints the verdict behind each typed answer to the right of the
    ''' equations, updates the tallies and status panel, and records the graded picture.
    ''' uekai/uekaib choose which boxes hold each answer, and fukai/fukaib the fraction sign.
    ''' </summary>
    Public Sub kurikaito()

        Button2.Hide()
        Button1.Show()
        ' Draws on a copy of the problem picture, which replaces PictureBox1's image at the end.
        Dim mgg As New Bitmap(PictureBox1.Image)
        Dim gg As Graphics = Graphics.FromImage(mgg)
        Dim mypen As New Pen(Color.Black, 5)
        Dim fnt As New Font("ＭＳ Ｐゴシック", 40)
        Dim fnmoji As New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)

        Dim seikaia, seikaib As Boolean
        ' An empty box, or an integer box holding no number, leaves the problem ungraded: the
        ' buttons and han are swapped back, and nothing is scored or recorded.
        If uekai = 2 Then
            If TextBox6.Text = "" Or TextBox7.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' A fraction counts only in lowest terms with a denominator other than 1. For x = -1/2
            ' the learner must choose minus and type 1 over 2; 2/4 or 5/1 is marked wrong.
            ' kotafugoa carries the chosen sign onto the typed numerator before the comparison.
            If kota1 = CDbl(TextBox7.Text) * kotafugoa And kota3 = CDbl(TextBox6.Text) And CDbl(TextBox6.Text) <> 1 Then
                ' The x half (420 to 634) turns light cyan when right and yellow when wrong; the y
                ' half starts at 634.
                gg.FillRectangle(Brushes.LightCyan, 420, 0, 214, 206)
                seikaia = True
                Button1.Focus()
            Else
                gg.FillRectangle(Brushes.Yellow, 420, 0, 214, 206)
                seikaia = False
                ' With CheckBox1 ticked, a wrong answer opens the explanation window at once.
                If CheckBox1.Checked Then
                    Form43.Show()
                    Form43.Focus()
                End If
            End If
        End If
        If uekai = 3 Then
            If Not IsNumeric(TextBox5.Text) Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' A whole number is right only when the answer's denominator is 1. The text may hold a
            ' decimal, so 3.0 matches 3.
            If CDbl(TextBox5.Text) = kota1 And kota3 = 1 Then
                gg.FillRectangle(Brushes.LightCyan, 420, 0, 214, 206)
                seikaia = True
                Button1.Focus()
            Else
                ' Zero is accepted whenever the answer's numerator is 0, because the reduction
                ' loops can leave a zero answer over a denominator other than 1.
                If CDbl(TextBox5.Text) = 0 And kota1 = 0 Then
                    gg.FillRectangle(Brushes.LightCyan, 420, 0, 214, 206)
                    seikaia = True
                    Button1.Focus()
                Else
                    gg.FillRectangle(Brushes.Yellow, 420, 0, 214, 206)
                    seikaia = False
                End If
                If CheckBox1.Checked Then
                    Form43.Show()

                    Form43.Focus()
                End If

            End If
        End If
        If uekaib = 2 Then
            If TextBox8.Text = "" Or TextBox9.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' The same rule applies for y: TextBox9 is the numerator, TextBox8 the denominator and
            ' kotafugob the sign.
            If kota2 = CDbl(TextBox9.Text) * kotafugob And kota4 = CDbl(TextBox8.Text) And CDbl(TextBox8.Text) <> 1 Then
                gg.FillRectangle(Brushes.LightCyan, 420 + 214, 0, 213, 206)
                seikaib = True
                Button1.Focus()
            Else
                gg.FillRectangle(Brushes.Yellow, 420 + 214, 0, 213, 206)
                seikaib = False
                If CheckBox1.Checked Then
                    Form43.Show()
                    Form43.Focus()
                End If
            End If
        End If
        If uekaib = 3 Then
            If Not IsNumeric(TextBox3.Text) Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            If CDbl(TextBox3.Text) = kota2 And kota4 = 1 Then
                gg.FillRectangle(Brushes.LightCyan, 420 + 214, 0, 213, 206)
                seikaib = True
                Button1.Focus()
            Else
                If CDbl(TextBox3.Text) = 0 And kota2 = 0 Then
                    gg.FillRectangle(Brushes.LightCyan, 420 + 214, 0, 213, 206)
                    seikaib = True
                    Button1.Focus()
                Else
                    gg.FillRectangle(Brushes.Yellow, 420 + 214, 0, 213, 206)
                    seikaib = False
                End If
                If CheckBox1.Checked Then
                    Form43.Show()
                    Form43.Focus()
                End If

            End If
        End If

        ' Both parts must be right for the problem to count as correct; Label8 counts correct
        ' problems and Label13 wrong ones.
        If seikaia And seikaib = True Then
            Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            kaitogosei()
        Else
            Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString
            kaitogomati()
        End If
        ' The score is a percentage of problems shown and is not rounded; 2 correct of 3 shows
        ' with its decimals.
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString
        ' Writes "x =" and ", y =" on the answer panel, and the learner's own entry follows each.
        gg.DrawString("x", fnmoji, Brushes.Black, 420 + 20, 106)
        gg.DrawString("=", fnt, Brushes.Black, 420 + 50, 115)
        gg.DrawString(",", fnt, Brushes.Black, 420 + 203, 115 + 12)
        gg.DrawString("y", fnmoji, Brushes.Black, 420 + 225, 106)
        gg.DrawString("=", fnt, Brushes.Black, 420 + 255, 115)

        If uekai = 3 Then
            gg.DrawString(TextBox5.Text, fnt, Brushes.Black, 420 + 80, 115)

        End If
        If uekaib = 3 Then
            gg.DrawString(TextBox3.Text, fnt, Brushes.Black, 420 + 285, 115)

        End If

        ' Fraction layout: the bar is sized to the longer of numerator and denominator at 27 px
        ' per character, and the shorter one shifts right by half the difference. For "12" over
        ' "5", the bar runs from 515 to 579 and the 5 starts at 525.5.
        If uekai = 2 And fukai = 1 Then
            Dim f1 As Integer
            Dim f2 As Integer
            f1 = TextBox7.TextLength

            f2 = TextBox6.TextLength

            gg.DrawLine(mypen, 420 + 95, 141, 420 + 105 + 27 * Math.Max(f1, f2), 141)
            If f1 > f2 Then
                gg.DrawString(TextBox7.Text, fnt, Brushes.Black, 420 + 92, 90)
                gg.DrawString(TextBox6.Text, fnt, Brushes.Black, 420 + 92 + 27 * (f1 - f2) / 2, 137)
            Else
                gg.DrawString(TextBox7.Text, fnt, Brushes.Black, 420 + 92 + 27 * (f2 - f1) / 2, 90)
                gg.DrawString(TextBox6.Text, fnt, Brushes.Black, 420 + 92, 137)

            End If
        End If

        ' With a sign, the sign goes at 500 and the whole fraction shifts 50 px right.
        If uekai = 2 And fukai = 2 Then
            Dim f1 As Integer
            Dim f2 As Integer
            f1 = TextBox7.TextLength

            f2 = TextBox6.TextLength
            gg.DrawString("-", fnt, Brushes.Black, 420 + 80, 115)
            gg.DrawLine(mypen, 420 + 95 + 50, 141, 420 + 105 + 27 * Math.Max(f1, f2) + 50, 141)
            If f1 > f2 Then
                gg.DrawString(TextBox7.Text, fnt, Brushes.Black, 420 + 92 + 50, 90)
                gg.DrawString(TextBox6.Text, fnt, Brushes.Black, 420 + 92 + 50 + 27 * (f1 - f2) / 2, 137)
            Else
                gg.DrawString(TextBox7.Text, fnt, Brushes.Black, 420 + 92 + 50 + 27 * (f2 - f1) / 2, 90)
                gg.DrawString(TextBox6.Text, fnt, Brushes.Black, 420 + 92 + 50, 137)

            End If

        End If
        If uekai = 2 And fukai = 3 Then
            Dim f1 As Integer
            Dim f2 As Integer
            f1 = TextBox7.TextLength

            f2 = TextBox6.TextLength
            gg.DrawString("+", fnt, Brushes.Black, 420 + 80, 115)
            gg.DrawLine(mypen, 420 + 95 + 50, 141, 420 + 105 + 27 * Math.Max(f1, f2) + 50, 141)
            If f1 > f2 Then
                gg.DrawString(TextBox7.Text, fnt, Brushes.Black, 420 + 92 + 50, 90)
                gg.DrawString(TextBox6.Text, fnt, Brushes.Black, 420 + 92 + 50 + 27 * (f1 - f2) / 2, 137)
            Else
                gg.DrawString(TextBox7.Text, fnt, Brushes.Black, 420 + 92 + 50 + 27 * (f2 - f1) / 2, 90)
                gg.DrawString(TextBox6.Text, fnt, Brushes.Black, 420 + 92 + 50, 137)

            End If

        End If

        ' The y fraction uses the same layout starting at 720, or at 750 after a sign drawn at
        ' 705.
        If uekaib = 2 And fukaib = 1 Then
            Dim f1 As Integer
            Dim f2 As Integer
            f1 = TextBox9.TextLength

            f2 = TextBox8.TextLength

            gg.DrawLine(mypen, 420 + 300, 141, 420 + 310 + 27 * Math.Max(f1, f2), 141)
            If f1 > f2 Then
                gg.DrawString(TextBox9.Text, fnt, Brushes.Black, 420 + 297, 90)
                gg.DrawString(TextBox8.Text, fnt, Brushes.Black, 420 + 297 + 27 * (f1 - f2) / 2, 137)
            Else
                gg.DrawString(TextBox9.Text, fnt, Brushes.Black, 420 + 297 + 27 * (f2 - f1) / 2, 90)
                gg.DrawString(TextBox8.Text, fnt, Brushes.Black, 420 + 297, 137)

            End If
        End If
        If uekaib = 2 And fukaib = 2 Then
            Dim f1 As Integer
            Dim f2 As Integer
            f1 = TextBox9.TextLength

            f2 = TextBox8.TextLength
            gg.DrawString("-", fnt, Brushes.Black, 420 + 285, 115)
            gg.DrawLine(mypen, 420 + 330, 141, 420 + 340 + 27 * Math.Max(f1, f2), 141)
            If f1 > f2 Then
                gg.DrawString(TextBox9.Text, fnt, Brushes.Black, 420 + 327, 90)
                gg.DrawString(TextBox8.Text, fnt, Brushes.Black, 420 + 327 + 27 * (f1 - f2) / 2, 137)
            Else
                gg.DrawString(TextBox9.Text, fnt, Brushes.Black, 420 + 327 + 27 * (f2 - f1) / 2, 90)
                gg.DrawString(TextBox8.Text, fnt, Brushes.Black, 420 + 327, 137)

            End If

        End If
        If uekaib = 2 And fukaib = 3 Then
            Dim f1 As Integer
            Dim f2 As Integer
            f1 = TextBox9.TextLength

            f2 = TextBox8.TextLength
            gg.DrawString("+", fnt, Brushes.Black, 420 + 285, 115)
            gg.DrawLine(mypen, 420 + 330, 141, 420 + 340 + 27 * Math.Max(f1, f2), 141)
            If f1 > f2 Then
                gg.DrawString(TextBox9.Text, fnt, Brushes.Black, 420 + 327, 90)
                gg.DrawString(TextBox8.Text, fnt, Brushes.Black, 420 + 327 + 27 * (f1 - f2) / 2, 137)
            Else
                gg.DrawString(TextBox9.Text, fnt, Brushes.Black, 420 + 327 + 27 * (f2 - f1) / 2, 90)
                gg.DrawString(TextBox8.Text, fnt, Brushes.Black, 420 + 327, 137)

            End If

        End If
        PictureBox1.Image = mgg
        PictureBox1.BringToFront()
        ' kaitohan marks the problem as graded, so Button1 does not advance monsu again;
        ' reportmondai has already done so.
        kaitohan = True
        reportmondai()
    End Sub

    ''' <summary>
    ''' Keys for the y whole-number box: numpad Divide switches y to fraction entry, and Multiply or
    ''' Left jumps to whichever x box is in use.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' han stays True only until the problem is graded. A second Enter moves
            ' focus to Button1 instead of grading again.
            If Not han Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        ' gamen is set before bunseikirikae because this box still has focus, so its LostFocus
        ' handler has not yet recorded the side.
        If e.KeyCode = Keys.Divide Then
            gamen = False
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            If uekai = 3 Then
                TextBox5.Focus()
            End If
            If uekai = 2 Then
                TextBox6.Focus()
            End If
        End If
        If e.KeyCode = Keys.Left Then
            If uekai = 3 Then
                TextBox5.Focus()
            End If
            If uekai = 2 Then
                TextBox6.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keys for the x whole-number box: Divide switches x to fraction entry, Multiply jumps to the
    ''' y whole-number box, and Right goes to whichever y box is in use.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            gamen = True
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            If uekaib = 3 Then
                TextBox3.Focus()
            End If
            If uekaib = 2 Then
                TextBox8.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keys for the x denominator: Add toggles between plus and no sign through kotafugokai,
    ''' Subtract sets minus, and Up or Multiply moves to the numerator. Either signed state shifts
    ''' the fraction boxes 54 px right to make room for Label1.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            gamen = True
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If
        If e.KeyCode = Keys.Add Then
            ' Setting uekai to 2 makes kurikaito read the fraction boxes for x.
            uekai = 2
            If kotafugokai Then
                kotafugo = "+"
                kotafugoa = 1
                fukai = 3
                Label1.Text = kotafugo
                kotafugokai = False
                TextBox6.Left = 527 + 54

                TextBox7.Left = 527 + 54

                Label2.Left = 527 + 54
            Else
                kotafugo = ""
                kotafugoa = 1
                fukai = 1
                Label1.Text = kotafugo
                kotafugokai = True
                TextBox6.Left = 527

                TextBox7.Left = 527

                Label2.Left = 527
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
            TextBox6.Left = 527 + 54

            TextBox7.Left = 527 + 54

            Label2.Left = 527 + 54

        End If
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If

        If e.KeyCode = Keys.Right Then
            If uekaib = 3 Then
                TextBox3.Focus()
            End If
            If uekaib = 2 Then
                TextBox8.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the y-side counterpart of TextBox6's keys. The signed shift is 48 px for Label20,
    ''' and Left returns to the x side.
    ''' </summary>
    Private Sub TextBox8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox8.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            gamen = False
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox9.Focus()
        End If
        If e.KeyCode = Keys.Add Then
            uekaib = 2
            If kotafugokaib Then
                kotafugo2 = "+"
                kotafugob = 1
                fukaib = 3
                Label20.Text = kotafugo2
                kotafugokaib = False
                TextBox8.Left = 727 + 48

                TextBox9.Left = 727 + 48

                Label21.Left = 727 + 48
            Else
                kotafugo2 = ""
                kotafugob = 1
                fukaib = 1
                Label20.Text = kotafugo2
                kotafugokaib = True
                TextBox8.Left = 727

                TextBox9.Left = 727

                Label21.Left = 727
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            uekaib = 2
            kotafugo2 = "-"
            kotafugob = -1
            fukaib = 2
            Label20.Text = kotafugo2
            TextBox8.Left = 727 + 48

            TextBox9.Left = 727 + 48

            Label21.Left = 727 + 48
        End If
        If e.KeyCode = Keys.Up Then

            TextBox9.Focus()
        End If

        If e.KeyCode = Keys.Left Then
            If uekai = 3 Then
                TextBox5.Focus()
            End If
            If uekai = 2 Then
                TextBox6.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Keys for the x numerator: these match TextBox6's keys, except that Down or Multiply returns
    ''' to the denominator.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            gamen = True
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai Then
                kotafugo = "+"
                kotafugoa = 1
                fukai = 3
                Label1.Text = kotafugo
                kotafugokai = False
                TextBox6.Left = 527 + 54

                TextBox7.Left = 527 + 54

                Label2.Left = 527 + 54
            Else
                kotafugo = ""
                kotafugoa = 1
                fukai = 1
                Label1.Text = kotafugo
                kotafugokai = True
                TextBox6.Left = 527

                TextBox7.Left = 527

                Label2.Left = 527
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
            TextBox6.Left = 527 + 54

            TextBox7.Left = 527 + 54

            Label2.Left = 527 + 54

        End If
        If e.KeyCode = Keys.Down Then
            TextBox6.Focus()
        End If

        If e.KeyCode = Keys.Right Then
            If uekaib = 3 Then
                TextBox3.Focus()
            End If
            If uekaib = 2 Then
                TextBox8.Focus()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Keys for the y numerator: Down or Multiply returns to TextBox8, and the other keys work as
    ''' in TextBox8.
    ''' </summary>
    Private Sub TextBox9_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox9.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            gamen = False
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox8.Focus()
        End If
        If e.KeyCode = Keys.Add Then
            uekaib = 2
            If kotafugokaib Then
                kotafugo2 = "+"
                kotafugob = 1
                fukaib = 3
                Label20.Text = kotafugo2
                kotafugokaib = False
                TextBox8.Left = 727 + 48

                TextBox9.Left = 727 + 48

                Label21.Left = 727 + 48
            Else
                kotafugo2 = ""
                kotafugob = 1
                fukaib = 1
                Label20.Text = kotafugo2
                kotafugokaib = True
                TextBox8.Left = 727

                TextBox9.Left = 727

                Label21.Left = 727
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            uekaib = 2
            kotafugo2 = "-"
            kotafugob = -1
            fukaib = 2
            Label20.Text = kotafugo2
            TextBox8.Left = 727 + 48

            TextBox9.Left = 727 + 48

            Label21.Left = 727 + 48
        End If
        If e.KeyCode = Keys.Down Then

            TextBox8.Focus()
        End If

        If e.KeyCode = Keys.Left Then
            If uekai = 3 Then
                TextBox5.Focus()
            End If
            If uekai = 2 Then
                TextBox6.Focus()
            End If
        End If


    End Sub
    ''' <summary>
    ''' Cycles the sign on the side chosen by gamen through none (1), minus (2) and plus (3), then
    ''' back to none. Only minus sets the multiplier to -1. Either signed state moves the fraction
    ''' boxes right, 54 px for x and 48 px for y, so the sign label fits, and focus goes to the
    ''' denominator.
    ''' </summary>
    Public Sub kotafugoatai()
        If gamen Then
            fukai = fukai + 1
            If fukai > 3 Then
                fukai = 1
            End If
            If fukai = 1 Then
                kotafugo = ""
                kotafugoa = 1
                TextBox6.Left = 527
                TextBox7.Left = 527
                Label2.Left = 527
            End If
            If fukai = 2 Then
                kotafugo = "-"
                kotafugoa = -1
                TextBox6.Left = 527 + 54
                TextBox7.Left = 527 + 54
                Label2.Left = 527 + 54
            End If
            If fukai = 3 Then
                kotafugo = "+"
                kotafugoa = 1
                TextBox6.Left = 527 + 54
                TextBox7.Left = 527 + 54
                Label2.Left = 527 + 54
            End If
            TextBox6.Focus()
            Label1.Text = kotafugo
        End If
        If Not gamen Then
            fukaib = fukaib + 1
            If fukaib > 3 Then
                fukaib = 1
            End If
            If fukaib = 1 Then
                kotafugo2 = ""
                kotafugob = 1
                TextBox8.Left = 727
                TextBox9.Left = 727
                Label21.Left = 727
            End If
            If fukaib = 2 Then
                kotafugo2 = "-"
                kotafugob = -1
                TextBox8.Left = 727 + 48
                TextBox9.Left = 727 + 48
                Label21.Left = 727 + 48
            End If
            If fukaib = 3 Then
                kotafugo2 = "+"
                kotafugob = 1
                TextBox8.Left = 727 + 48
                TextBox9.Left = 727 + 48
                Label21.Left = 727 + 48
            End If
            TextBox8.Focus()
            Label20.Text = kotafugo2
        End If
    End Sub
    ''' <summary>
    ''' Toggles the chosen side between fraction entry (2) and whole-number entry (3), wrapping from
    ''' 3 back to 2. Fraction mode raises the fraction boxes and shows the sign button Button4, and
    ''' Button5's caption then names the other mode it would switch to.
    ''' </summary>
    Public Sub bunseikirikae()
        If gamen Then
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
                TextBox6.Focus()
            End If

            If uekai = 3 Then
                PictureBox2.BringToFront()
                TextBox5.BringToFront()
                Button4.Hide()
                Button5.Text = "分数"
                TextBox5.Focus()
            End If
        End If
        If Not gamen Then
            uekaib = uekaib + 1
            If uekaib > 3 Then
                uekaib = 2
            End If

            If uekaib = 2 Then

                PictureBox4.BringToFront()
                Label20.BringToFront()
                Label21.BringToFront()
                TextBox8.BringToFront()
                TextBox9.BringToFront()
                Button4.Show()
                Button5.Text = "整数"
                TextBox8.Focus()
            End If

            If uekaib = 3 Then
                PictureBox4.BringToFront()
                TextBox3.BringToFront()
                Button4.Hide()
                Button5.Text = "分数"
                TextBox3.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The whole-number boxes also accept a minus sign and a decimal point. kurikaito checks
    ''' IsNumeric before converting, so a lone "-" leaves the problem ungraded.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Closing the drill closes Form42 through Form45 and the other listed forms as well.
    ''' </summary>
    Private Sub Form41_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form42.Close()
        Form43.Close()
        Form44.Close()
        Form45.Close()
        Form26.Close()
        Form28.Close()

        Form29.Close()
        Form36.Close()
        Form37.Close()
        Form38.Close()
        Form16.Close()

    End Sub

    ''' <summary>
    ''' Double-clicking the status panel shows keyboard help: "/" switches between fraction and
    ''' whole number, "*" switches between numerator and denominator, and "+" or "-" sets the
    ''' fraction sign.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" + vbLf + vbLf +
            "　分数と整数の切替えは，「/」でも切替えができます。" + vbLf + vbLf +
            "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" + vbLf + vbLf +
            "　分数の符号の切替えは，「+-」でもできます。", "入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Enter on the focused Button1 grades only while han is still set.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter AndAlso han Then
            han = False
            kurikaito()
        End If

    End Sub

    ''' <summary>
    ''' Draws one term, a signed integer or fraction coefficient followed by the letter moji, onto
    ''' mgbb and copies it to bunvas at (xx, yy). It returns the term's width rather than its end
    ''' position, so callers add the widths up. fu 0 draws no sign, 1 only a minus, and 2 a plus or
    ''' minus; moji "0" marks the constant, which keeps a coefficient of 1 and gets no letter.
    ''' </summary>
    Public Function bun(xx As Integer, yy As Integer, buna As Integer, bunb As Integer, fu As Integer, moji As String) As Integer

        Dim butsu, kari1, bb, bc As Integer
        Dim bunsum, bun2 As String
        gb.FillRectangle(Brushes.White, 0, 0, 1000, 100)
        bunsum = Math.Abs(buna).ToString
        bun2 = Math.Abs(bunb).ToString
        ' The sign comes from numerator times denominator, so either part may carry it; bb is
        ' reused below as the centring offset.
        kari1 = buna * bunb
        If kari1 > 0 Then
            bb = 1
        Else
            bb = -1
        End If

        If fu = 0 Then
            butsu = 0
        Else
            If bb = -1 Then
                gb.DrawString("-", fnt, Brushes.Black, 0, 23)
                butsu = 35
            Else
                If fu = 1 Then
                    butsu = 0
                Else
                    gb.DrawString("+", fnt, Brushes.Black, 0, 23)
                    butsu = 35
                End If
            End If
        End If

        ' A coefficient of 1 before a letter is not written, so 1x shows as x; a constant 1 is
        ' still written.
        If Math.Abs(bunb) = 1 Then
            If CDbl(bunsum) = 1 Then
                If moji = "0" Then

                    gb.DrawString(bunsum, fnt, Brushes.Black, butsu, 23)
                    bc = bunsum.Length * 30
                    bun = butsu + bc

                Else
                    bun = butsu
                End If

            Else
                gb.DrawString(bunsum, fnt, Brushes.Black, butsu, 23)
                bc = bunsum.Length * 30
                bun = butsu + bc

            End If
        Else

            ' For a fraction, the shorter part is centred with 15 px per character of difference,
            ' and the bar spans the longer part plus 13 px.
            bb = Math.Abs(bun2.Length - bunsum.Length) * 30 / 2
            If bunsum.Length <= bun2.Length Then
                gb.DrawString(bun2, fnt, Brushes.Black, 3 + butsu, 45)
                gb.DrawString(bunsum, fnt, Brushes.Black, 3 + bb + butsu, 0)
                bc = bun2.Length * 30 + 13
            Else
                gb.DrawString(bun2, fnt, Brushes.Black, 3 + butsu + bb, 45)
                gb.DrawString(bunsum, fnt, Brushes.Black, 3 + butsu, 0)
                bc = bunsum.Length * 30 + 13
            End If
            gb.DrawLine(bunpen, 5 + butsu, 50, butsu + bc, 50)
            bun = butsu + bc - 4
        End If

        If moji = "0" Then
        Else
            gb.DrawString(moji, fnmoji, Brushes.Black, bun, 15)
            ' Each letter adds 30 px plus a 10 px gap. bun(0, 0, 6, 1, 1, "x") draws 6 and x and
            ' returns 70. bun(70, 0, 1, 2, 2, "y") then draws +, 1 over 2 (bc 43, width 74) and y,
            ' returning 114, so the equals sign lands at 184.
            bun = bun + moji.Length * 30 + 10
        End If

        ' The copied term bitmap is white over its top 100 rows for 400 px to the right of xx.
        ' This is why callers draw terms left to right and start the constant 35 px past the
        ' equals sign.
        ggb.DrawImage(mgbb, xx, yy)

    End Function

    ''' <summary>
    ''' Leaving an x box records the x side as active and colours Button5 to match. Clicking Button4
    ''' or Button5 takes focus away, so they act on the side last typed in.
    ''' </summary>
    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        gamen = True
        Button5.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        gamen = True
        Button5.BackColor = Color.Aquamarine
    End Sub
    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus
        gamen = True
        Button5.BackColor = Color.Aquamarine
    End Sub
    ''' <summary>
    ''' Leaving a y box records the y side instead.
    ''' </summary>
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        gamen = False
        Button5.BackColor = Color.PaleGreen
    End Sub
    Private Sub TextBox9_LostFocus(sender As Object, e As EventArgs) Handles TextBox9.LostFocus
        gamen = False
        Button5.BackColor = Color.PaleGreen
    End Sub
    Private Sub TextBox8_LostFocus(sender As Object, e As EventArgs) Handles TextBox8.LostFocus
        gamen = False
        Button5.BackColor = Color.PaleGreen
    End Sub
End Class
