Public Class Form57
    ''' <summary>
    ''' Imported from winmm.dll, timeGetTime returns the milliseconds since the system started; Wait
    ''' only uses the difference between two readings.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger
    ''' <summary>
    ''' Holds the brace and both equations in slope-intercept form, and is shown in PictureBox1.
    ''' </summary>
    Public canvas As New Bitmap(700, 600)
    Public gg As Graphics = Graphics.FromImage(canvas)
    ''' <summary>
    ''' Holds the same pair rewritten as (x coefficient)x + (y coefficient)y = constant, and is
    ''' shown in PictureBox2.
    ''' </summary>
    Public canvas2 As New Bitmap(700, 600)
    Public gg2 As Graphics = Graphics.FromImage(canvas2)
    ''' <summary>
    ''' Scratch row for one equation, drawn at full size and then scaled into 400x250 on a canvas,
    ''' at y 0 for the upper row and y 60 for the lower one.
    ''' </summary>
    Dim bunvas As New Bitmap(700, 400)
    Dim ggb As Graphics = Graphics.FromImage(bunvas)
    Dim mgaa As New Bitmap(700, 80)
    Dim g As Graphics = Graphics.FromImage(mgaa)
    ''' <summary>
    ''' bun draws a fraction coefficient here and then copies the whole strip onto bunvas at the
    ''' position it is given.
    ''' </summary>
    Dim mgbb As New Bitmap(700, 160)
    Dim gb As Graphics = Graphics.FromImage(mgbb)
    ''' <summary>
    ''' Holds a single "{" glyph, which is stretched to 120x240 on each canvas so that one brace
    ''' spans both equation rows.
    ''' </summary>
    Dim img13 As New Bitmap(214, 120)
    Dim g13 As Graphics = Graphics.FromImage(img13)
    Dim fnbig As New Font("Times New Roman", 40, FontStyle.Bold)
    ''' <summary>
    ''' The italic font is used only for the letters x and y. Numbers use fnt, and the layout code
    ''' assumes about 30 pixels per character in that font.
    ''' </summary>
    Dim fntmoji As New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)
    Dim pen As New Pen(Color.Black, 4)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 40)
    Dim fnt2 As New Font("ＭＳ Ｐゴシック", 30)
    Dim rnd As New Random
    Dim fatai As Integer
    Dim bunpen As New Pen(Color.Black, 4)
    Dim mypen1 As New Pen(Color.Black, 1)
    Dim mypen2 As New Pen(Color.Black, 3)
    Dim fntz As New Font("ＭＳ　Ｐ明朝", 10)
    ''' <summary>
    ''' Shared label text for memori. The button handlers declare their own local s, which hides
    ''' this field inside them.
    ''' </summary>
    Dim s As String
    ''' <summary>
    ''' Coordinate plane with the origin at pixel (210,210) and 20 pixels per unit, so it covers
    ''' about -10 to 10 on both axes.
    ''' </summary>
    Dim zahyou As New Bitmap(420, 420)
    Dim g3 As Graphics = Graphics.FromImage(zahyou)
    ''' <summary>
    ''' Filled in by each handler just before plotting and passed to the graphwrite routines; their
    ''' values are not used anywhere else.
    ''' </summary>
    Dim slope1, intercept1, slope2, intercept2 As Single

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim a, b, c, d As Integer, e1, e2 As String
        ' Clears the brace bitmap and the top-left of canvas, then redraws the brace so it sits to
        ' the left of both rows.
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg.FillRectangle(Brushes.White, 0, 0, 200, 150)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg.DrawImage(img13, 0, -10, 120, 240)
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        ' Stays hidden until the second pair of explanation lines starts typing.
        PictureBox4.Hide()

        ' rnd.Next(0, 4) returns 0 to 3, so this branch is taken half the time and a is equally
        ' likely to be positive or negative; it is never zero.
        If rnd.Next(0, 4) < 2 Then
            a = rnd.Next(1, 10)
        Else
            a = rnd.Next(1, 10) * -1
        End If
        b = rnd.Next(1, 10)
        ' Keeps the largest i from 1 to 10 that divides both values; VB's Mod returns 0 for
        ' negative multiples too. Example: a=-6, b=4 gives gcf 2, so the slope becomes -3/2.
        ' Because both values divide exactly, the Integer assignment after the division loses
        ' nothing, and b stays positive.
        Dim gcf As Integer = 1 'a,bの公約数を探す
        For i As Integer = 1 To 10
            If a Mod i = 0 And b Mod i = 0 Then
                gcf = i
            End If
        Next i
        a = a / gcf
        b = b / gcf

        ' c is the first intercept. e1 is its printed form: "+c", an empty string for zero so the
        ' row ends after the x term, or the number with its own minus sign.
        If rnd.Next(0, 4) < 2 Then
            c = rnd.Next(0, 6)
            e1 = "+" + c.ToString
            If c = 0 Then
                e1 = ""
            End If
        Else
            c = rnd.Next(1, 6) * -1
            e1 = c.ToString
        End If
        If rnd.Next(0, 4) < 2 Then
            d = rnd.Next(0, 6)
        Else
            d = rnd.Next(1, 6) * -1
        End If
        ' Raising d when it equals c keeps the two intercepts different, so the lines with equal
        ' slope are parallel rather than the same line. Example: c=d=3 makes d=4, and c=d=-1 makes
        ' d=0, which prints as nothing.
        If c = d Then
            d += 1
        End If
        If d >= 0 Then
            e2 = "+" + d.ToString
            If d = 0 Then
                e2 = ""
            End If
        Else
            e2 = d.ToString
        End If

        ' Builds the upper row: "y", "=", then bun draws the coefficient a/b with its x starting
        ' at pixel 70. bun returns the width it used, so the intercept text is placed at 70 plus
        ' that width.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        Dim len As Integer = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 0, 400, 250)
        ' The lower row reuses the same slope a/b and differs only in the intercept text e2.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        len = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e2, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox2.Image = canvas2
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg2.FillRectangle(Brushes.White, 0, 0, 300, 300)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg2.DrawImage(img13, 0, -10, 120, 240)
        Dim len2, len3 As Integer
        ' Multiplying y=(a/b)x+c by b gives -a·x + b·y = c·b. This block prints -a, dropping a
        ' coefficient of 1 and showing -1 as a bare minus sign. Example: a=-3, b=2, c=1 gives
        ' 3x+2y=2.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim s As String = (a * -1).ToString
        If a * -1 = 1 Then
            s = ""
        End If
        If a * -1 = -1 Then
            s = "-"
        End If
        ' Width is estimated at 30 pixels per character, so the x, y and "=" parts are placed by
        ' string length rather than by measured text width.
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        ' b is always positive here, so the y term always gets an explicit "+", and a coefficient
        ' of 1 shows as "+y".
        Dim s2 As String = "+" + b.ToString
        If b = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (c * b).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 0, 400, 250)

        ' Same left side as the upper standard-form row; only the constant differs, d·b instead of
        ' c·b, which is what makes the system have no solution.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        s = (a * -1).ToString
        If a * -1 = 1 Then
            s = ""
        End If
        If a * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        s2 = "+" + b.ToString
        If b = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (d * b).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox1.Image = canvas
        ' Integer / Integer gives a floating result in VB, so a slope such as -3/2 reaches
        ' graphwrite as -1.5 rather than being truncated.
        slope1 = a / b
        intercept1 = c
        intercept2 = d

        'グラフ書く
        memori()
        graphwrite(slope1, intercept1)
        graphwrite2(slope1, intercept2)
        PictureBox3.Image = zahyou

        ' Each hyouji call blocks while it types its text, so the four explanation lines appear
        ' one after another, with PictureBox4 shown before the third.
        Wait(100)
        s = "傾きに注目"
        hyouji(s, Label7)
        Wait(100)
        s = "傾きが同じ二直線は，平行で交わることがない。"
        hyouji(s, Label5)
        Wait(100)
        PictureBox4.Show()
        s = "xとyの係数に注目"
        hyouji(s, Label8)
        Wait(100)
        s = "連立方程式は解くことができない。解なし（不能）"
        hyouji(s, Label6)
    End Sub
    ''' <summary>
    ''' Busy-waits until waittime milliseconds have passed. Application.DoEvents keeps the form
    ''' painting during the wait, and it also lets other button clicks run before this call returns.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long)
        Dim stTime As Long = timeGetTime()
        While timeGetTime() - stTime < waittime
            Application.DoEvents()
        End While
    End Sub
    ''' <summary>
    ''' Shows one more character of ss every 70 ms, then holds the full text for 700 ms. A
    ''' 10-character string therefore takes about 1.4 s.
    ''' </summary>
    Private Sub hyouji(ss As String, lab As Label)
        Dim wt As Integer = 7
        For i = 1 To ss.Length
            lab.Text = Strings.Left(ss, i)
            Wait(wt * 10)
        Next
        Wait(wt * 100)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim a, b, c, d, ee, f As Integer, e1, e2 As String
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg.FillRectangle(Brushes.White, 0, 0, 200, 150)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg.DrawImage(img13, 0, -10, 120, 240)
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        PictureBox4.Hide()

        If rnd.Next(0, 4) < 2 Then
            a = rnd.Next(1, 10)
        Else
            a = rnd.Next(1, 10) * -1
        End If
        b = rnd.Next(1, 10)
        Dim gcf As Integer = 1 'a,bの公約数を探す
        For i As Integer = 1 To 10
            If a Mod i = 0 And b Mod i = 0 Then
                gcf = i
            End If
        Next i
        a = a / gcf
        b = b / gcf


        ' Chooses the second slope d/c as -b/a, keeping c positive, so the product of the two
        ' slopes is -1. Example: a=2, b=3 gives d=-3, c=2 (slopes 2/3 and -3/2); a=-2, b=3 gives
        ' d=3, c=2.
        If a > 0 Then
            d = b * -1
            c = a
        Else
            d = b
            c = a * -1
        End If

        ' ee and f are the two intercepts. They are picked independently and may be equal, since
        ' perpendicular lines cross either way.
        If rnd.Next(0, 4) < 2 Then
            ee = rnd.Next(0, 6)
            e1 = "+" + ee.ToString
            If ee = 0 Then
                e1 = ""
            End If
        Else
            ee = rnd.Next(1, 6) * -1
            e1 = ee.ToString
        End If
        If rnd.Next(0, 4) < 2 Then
            f = rnd.Next(0, 6)
            e2 = "+" + f.ToString
            If f = 0 Then
                e2 = ""
            End If
        Else
            f = rnd.Next(1, 6) * -1
            e2 = f.ToString
        End If

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        Dim len As Integer = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 0, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        ' The lower row uses the perpendicular slope d/c built above.
        len = bun(70, 0, d, c, 1, "x")
        ggb.DrawString(e2, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox2.Image = canvas2
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg2.FillRectangle(Brushes.White, 0, 0, 300, 300)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg2.DrawImage(img13, 0, -10, 120, 240)
        Dim len2, len3 As Integer
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim s As String = (a * -1).ToString
        If a * -1 = 1 Then
            s = ""
        End If
        If a * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        Dim s2 As String = "+" + b.ToString
        If b = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (ee * b).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 0, 400, 250)

        ' The lower standard form comes from multiplying y=(d/c)x+f by c, giving -d·x + c·y = f·c.
        ' Example: d=-3, c=2, f=-1 gives 3x+2y=-2.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        s = (d * -1).ToString
        If d * -1 = 1 Then
            s = ""
        End If
        If d * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        s2 = "+" + c.ToString
        If c = 1 Then
            s2 = "+"
        End If
        If c = -1 Then
            s2 = "-"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (f * c).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox1.Image = canvas
        slope1 = a / b
        ' With the values above, slope1·slope2 works out to -1, which the first explanation line
        ' states.
        slope2 = d / c
        intercept1 = ee
        intercept2 = f

        'グラフ書く
        memori()
        graphwrite(slope1, intercept1)
        graphwrite2(slope2, intercept2)
        PictureBox3.Image = zahyou

        Wait(100)
        s = "二直線の傾きに注目"
        hyouji(s, Label7)
        Wait(100)
        s = "二直線の傾きをかけたものが-1のとき" + vbCr + "二直線は垂直に交わる"
        hyouji(s, Label5)
        Wait(100)
        PictureBox4.Show()
        s = "xとyの係数に注目"
        hyouji(s, Label8)
        Wait(100)
        s = "上のx係数と下のy係数，上のy係数と下のx係数の絶対値が同じで，4つの係数をかけたときの符号が負"
        hyouji(s, Label6)
    End Sub

    Sub memori()
        g3.FillRectangle(Brushes.White, 0, 0, 420, 420)
        g3.DrawRectangle(mypen2, 0, 0, 418, 418)
        For i = 0 To 21
            g3.DrawLine(mypen1, i * 20 + 10, 0, i * 20 + 10, 420)
        Next
        For i = 0 To 21
            g3.DrawLine(mypen1, 0, i * 20 + 10, 420, i * 20 + 10)
        Next
        g3.DrawLine(mypen2, 210, 0, 210, 420)
        g3.DrawLine(mypen2, 0, 210, 420, 210)

        ' Labels the x-axis every 2 units from -10 to 10 just under the axis. One-character labels
        ' get two leading spaces so they line up with the wider ones.
        For i = 0 To 20 Step 2
            s = (i - 10).ToString
            If s.Length = 1 Then
                s = "  " + s
            End If
            g3.DrawString(s, fntz, Brushes.Black, i * 20, 211)
        Next

        ' Negative y labels sit beside the axis at 204+20i, close to the pixel of y=-i (210+20i).
        ' "-10" has three characters and is not padded.
        For i = 2 To 10 Step 2
            s = i.ToString
            s = "-" + s
            If s.Length = 2 Then
                s = "  " + s
            End If
            g3.DrawString(s, fntz, Brushes.Black, 186, 204 + i * 20)
        Next
        ' Positive y labels run from 10 down to 2. Zero is skipped because the x-axis loop already
        ' wrote "0" at the origin.
        For i = 0 To 8 Step 2
            s = (10 - i).ToString
            If s.Length = 1 Then
                s = "  " + s
            End If
            g3.DrawString(s, fntz, Brushes.Black, 188, 2 + i * 20)
        Next


    End Sub
    ''' <summary>
    ''' Draws buna/bunb as a coefficient, optionally followed by the letter moji, onto mgbb, copies
    ''' mgbb onto bunvas at (xx, yy), and returns the pixel width used so the caller can place the
    ''' next text. fu decides the sign: 0 draws no sign, 1 draws only a minus sign, and any other
    ''' value also draws "+". moji "0" means no letter.
    ''' </summary>
    Public Function bun(ByVal xx As Integer, yy As Integer, ByVal buna As Integer, ByVal bunb As Integer, ByVal fu As Integer, ByVal moji As String) As Integer
        gb.FillRectangle(Brushes.White, 0, 0, 1000, 100)
        Dim len, namb1, numlen, MaxLen, sig As Integer
        Dim num As String = Math.Abs(buna).ToString
        Dim nam As String = Math.Abs(bunb).ToString

        ' sig is 1 only when both values have the same sign and neither is zero; otherwise it
        ' counts as negative.
        If buna * bunb > 0 Then
            sig = 1
        Else
            sig = -1
        End If

        'fu・・・符号．０は何もかかない．1は符号を表示する
        If fu = 0 Then 'fu=0
            len = 0
        Else
            If sig = -1 Then
                gb.DrawString("-", fnt, Brushes.Black, 0, 23)
                len = 35
            Else
                If fu = 1 Then
                    len = 0
                Else
                    gb.DrawString("+", fnt, Brushes.Black, 0, 23)
                    len = 35
                End If
            End If
        End If
        ' A denominator of ±1 means a whole-number coefficient. A bare 1 followed by a letter is
        ' left out, so 1/1 with "x" shows just "x".
        If Math.Abs(bunb) = 1 Then

            If num = 1 Then
                If moji = "0" Then
                    gb.DrawString(num, fnt, Brushes.Black, len, 23)
                    numlen = num.Length * 30
                    MaxLen = len + numlen
                Else

                    MaxLen = len
                End If
            Else
                gb.DrawString(num, fnt, Brushes.Black, len, 23)
                numlen = num.Length * 30
                MaxLen = len + numlen
            End If
        Else

            ' namb1 is half the width difference between numerator and denominator. It shifts the
            ' shorter one right to centre it above or below the bar at y 50, which spans the
            ' longer one plus 13 pixels.
            namb1 = Math.Abs(nam.Length - num.Length) * 30 / 2 'numがnamより短いときの見栄え調整ナンバー
            If num.Length <= nam.Length Then
                gb.DrawString(nam, fnt, Brushes.Black, 3 + len, 45)
                gb.DrawString(num, fnt, Brushes.Black, 3 + namb1 + len, 0)
                numlen = nam.Length * 30 + 13
            Else
                gb.DrawString(nam, fnt, Brushes.Black, 3 + len + namb1, 45)
                gb.DrawString(num, fnt, Brushes.Black, 3 + len, 0)
                numlen = num.Length * 30 + 13
            End If

            gb.DrawLine(bunpen, 5 + len, 50, len + numlen, 50)
            ' Example: buna=-3, bunb=2, fu=1 draws "-" (len 35), 3 over 2, and a bar from 40 to
            ' 78. MaxLen is 74, "x" goes at 74, and the function returns 74+30+10=114.
            MaxLen = len + numlen - 4
        End If


        If moji = "0" Then
        Else
            gb.DrawString(moji, fntmoji, Brushes.Black, MaxLen, 15)
            MaxLen = MaxLen + moji.Length * 30 + 10
        End If
        ggb.DrawImage(mgbb, xx, yy)
        Return MaxLen
    End Function

    ''' <summary>
    ''' Builds two coincident lines: the lower standard form is the upper one multiplied by ee.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim a, b, d, ee, f As Integer, e1, e2 As String
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg.FillRectangle(Brushes.White, 0, 0, 200, 150)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg.DrawImage(img13, 0, -10, 120, 240)
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        PictureBox4.Hide()

        If rnd.Next(0, 4) < 2 Then
            a = rnd.Next(1, 10)
        Else
            a = rnd.Next(1, 10) * -1
        End If
        b = rnd.Next(1, 10)

        Dim gcf As Integer = 1 'a,bの公約数を探す
        For i As Integer = 1 To 10
            If a Mod i = 0 And b Mod i = 0 Then
                gcf = i
            End If
        Next i
        a = a / gcf
        b = b / gcf


        If rnd.Next(0, 4) < 2 Then
            d = rnd.Next(0, 6)
            e1 = "+" + d.ToString
            If d = 0 Then
                e1 = ""
            End If
        Else
            d = rnd.Next(1, 6) * -1
            e1 = d.ToString
        End If
        If rnd.Next(0, 4) < 2 Then
            f = rnd.Next(0, 6)
        Else
            f = rnd.Next(1, 6) * -1
        End If
        If d = f Then
            f += 1
        End If
        If f >= 0 Then
            e2 = "+" + f.ToString
            If f = 0 Then
                e2 = ""
            End If
        Else
            e2 = f.ToString
        End If

        ' Both slope-intercept rows use a/b and e1, so they are the same equation.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        Dim len As Integer = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 0, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        len = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox2.Image = canvas2
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg2.FillRectangle(Brushes.White, 0, 0, 300, 300)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg2.DrawImage(img13, 0, -10, 120, 240)

        ' ee is the multiplier for the lower standard form, from 2 to 4 in either sign; it is
        ' never 0 or ±1.
        If rnd.Next(0, 4) < 2 Then
            ee = rnd.Next(2, 5)
        Else
            ee = rnd.Next(2, 5) * -1
        End If

        Dim len2, len3 As Integer
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim s As String = (a * -1).ToString
        If a * -1 = 1 Then
            s = ""
        End If
        If a * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        Dim s2 As String = "+" + b.ToString
        If b = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (d * b).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 0, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Multiplies every term of -a·x + b·y = d·b by ee. Example: a=-3, b=2, d=1, ee=-2 gives
        ' 3x+2y=2 above and -6x-4y=-4 below.
        s = (a * -1 * ee).ToString
        If a * -1 * ee = 1 Then
            s = ""
        End If
        If a * -1 * ee = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        ' When b·ee is negative, ToString already supplies the minus sign, so "+" is added only
        ' for positive values.
        If b * ee > 0 Then
            s2 = "+" + (b * ee).ToString
        Else
            s2 = (b * ee).ToString
        End If
        If b * ee = 1 Then
            s2 = "+"
        End If
        If b * ee = -1 Then
            s2 = "-"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (d * b * ee).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox1.Image = canvas
        slope1 = a / b
        intercept1 = d
        intercept2 = d
        'グラフ書く
        memori()
        graphwrite(slope1, intercept1)
        ' Pauses between the blue and red lines. Both have the same slope and intercept, so the
        ' red stroke is drawn over the blue one that is already on screen.
        Wait(800)
        graphwrite2(slope1, intercept2)
        PictureBox3.Image = zahyou

        Wait(100)
        s = "グラフの式は同じ"
        hyouji(s, Label7)
        Wait(100)
        s = "二直線は，一致している。"
        hyouji(s, Label5)
        Wait(100)
        PictureBox4.Show()
        s = "上の式を数倍したのが下の式"
        hyouji(s, Label8)
        Wait(100)
        s = "連立方程式の解はたくさんある。（不定）"
        hyouji(s, Label6)
    End Sub
    ''' <summary>
    ''' Builds two lines that share the intercept f but have different slopes, so they cross on the
    ''' y-axis at (0, f).
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim a, b, c, d, f As Integer, e1 As String
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg.FillRectangle(Brushes.White, 0, 0, 200, 150)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg.DrawImage(img13, 0, -10, 120, 240)
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        PictureBox4.Hide()

        If rnd.Next(0, 4) < 2 Then
            a = rnd.Next(1, 10)
        Else
            a = rnd.Next(1, 10) * -1
        End If
        b = rnd.Next(1, 10)

        Dim gcf As Integer = 1 'a,bの公約数を探す
        For i As Integer = 1 To 10
            If a Mod i = 0 And b Mod i = 0 Then
                gcf = i
            End If
        Next i
        a = a / gcf
        b = b / gcf


        If rnd.Next(0, 4) < 2 Then
            f = rnd.Next(0, 6)
            e1 = "+" + f.ToString
            If f = 0 Then
                e1 = ""
            End If
        Else
            f = rnd.Next(1, 6) * -1
            e1 = f.ToString
        End If

        If rnd.Next(0, 4) < 2 Then
            d = rnd.Next(1, 10)
        Else
            d = rnd.Next(1, 10) * -1
        End If
        ' c is bumped when d/c equals a/b, which would make both lines one. c is 1..9 and can
        ' reach 10 after the bump. This is why the divisor search below runs to 11.
        c = rnd.Next(1, 10)
        ' a·c = b·d is the cross-multiplied test for d/c = a/b. Example: a=1, b=2, d=3, c=6 gives
        ' 6=6, so c becomes 7.
        If a * c = b * d Then
            If c = -1 Then
                c = 2
            Else
                c += 1
            End If
        End If

        gcf = 1 'd,cの公約数を探す
        For i As Integer = 1 To 11
            If d Mod i = 0 And c Mod i = 0 Then
                gcf = i
            End If
        Next i
        d = d / gcf
        c = c / gcf

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        Dim len As Integer = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 0, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        len = bun(70, 0, d, c, 1, "x")
        ' Both rows use the same intercept text e1, since both lines cross the y-axis at f.
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox2.Image = canvas2
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg2.FillRectangle(Brushes.White, 0, 0, 300, 300)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg2.DrawImage(img13, 0, -10, 120, 240)
        Dim len2, len3 As Integer
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim s As String = (a * -1).ToString
        If a * -1 = 1 Then
            s = ""
        End If
        If a * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        Dim s2 As String = "+" + b.ToString
        If b = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ' The constants f·b and f·c divided by the y coefficients b and c both give f, matching
        ' the stated solution x=0, y=f.
        ggb.DrawString("=" + (f * b).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 0, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        s = (d * -1).ToString
        If d * -1 = 1 Then
            s = ""
        End If
        If d * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        s2 = "+" + c.ToString
        If c = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (f * c).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox1.Image = canvas
        slope1 = a / b
        slope2 = d / c
        intercept1 = f
        intercept2 = f

        'グラフ書く
        memori()
        graphwrite(slope1, intercept1)
        graphwrite2(slope2, intercept2)
        PictureBox3.Image = zahyou

        Wait(100)
        s = "y軸上の切片に注目"
        hyouji(s, Label7)
        Wait(100)
        s = "y軸上の切片で二直線は交わる。"
        hyouji(s, Label5)
        Wait(100)
        PictureBox4.Show()
        s = "yの係数と定数項に注目"
        hyouji(s, Label8)
        Wait(100)
        s = "解は，x=0，" + vbCr + "y=(定数項)÷(yの係数)"
        hyouji(s, Label6)
    End Sub

    ''' <summary>
    ''' Pairs the sloped line y=(a/b)x+c with the horizontal line y=d; the explanation treats the
    ''' lower equation as a constant.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim a, b, c, d As Integer, e1, e2 As String
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg.FillRectangle(Brushes.White, 0, 0, 200, 150)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg.DrawImage(img13, 0, -10, 120, 240)
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        PictureBox4.Hide()

        If rnd.Next(0, 4) < 2 Then
            a = rnd.Next(1, 10)
        Else
            a = rnd.Next(1, 10) * -1
        End If
        b = rnd.Next(1, 10)

        Dim gcf As Integer = 1 'a,bの公約数を探す
        For i As Integer = 1 To 10
            If a Mod i = 0 And b Mod i = 0 Then
                gcf = i
            End If
        Next i
        a = a / gcf
        b = b / gcf


        If rnd.Next(0, 4) < 2 Then
            c = rnd.Next(0, 6)
            e1 = "+" + c.ToString
            If c = 0 Then
                e1 = ""
            End If
        Else
            c = rnd.Next(1, 6) * -1
            e1 = c.ToString
        End If
        If rnd.Next(0, 4) < 2 Then
            d = rnd.Next(0, 6)
        Else
            d = rnd.Next(1, 6) * -1
        End If
        If c = d Then
            d += 1
        End If
        ' A zero d is written as "0" rather than an empty string, because the lower row has
        ' nothing else after "y=".
        If d >= 0 Then
            e2 = "+" + d.ToString
            If d = 0 Then
                e2 = "0"
            End If
        Else
            e2 = d.ToString
        End If

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        Dim len As Integer = bun(70, 0, a, b, 1, "x")
        ggb.DrawString(e1, fnt, Brushes.Black, 70 + len, 22)
        gg.DrawImage(bunvas, 20, 0, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        ' The lower row has no x term, so e2 is drawn directly where bun's output would start.
        ggb.DrawString(e2, fnt, Brushes.Black, 70, 22)
        gg.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox2.Image = canvas2
        g13.FillRectangle(Brushes.White, 0, 0, 200, 150)
        gg2.FillRectangle(Brushes.White, 0, 0, 300, 300)
        g13.DrawString("{", fnbig, Brushes.Black, 0, 0)
        gg2.DrawImage(img13, 0, -10, 120, 240)
        Dim len2, len3 As Integer
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim s As String = (a * -1).ToString
        If a * -1 = 1 Then
            s = ""
        End If
        If a * -1 = -1 Then
            s = "-"
        End If
        len2 = s.Length * 30
        ggb.DrawString(s, fnt, Brushes.Black, 0, 22)
        ggb.DrawString("x", fntmoji, Brushes.Black, len2, 15)
        Dim s2 As String = "+" + b.ToString
        If b = 1 Then
            s2 = "+"
        End If
        len3 = s2.Length * 30
        ggb.DrawString(s2, fnt, Brushes.Black, len2 + 30, 22)
        ggb.DrawString("y", fntmoji, Brushes.Black, len2 + 30 + len3, 15)
        ggb.DrawString("=" + (c * b).ToString, fnt, Brushes.Black, len2 + 60 + len3, 22)
        gg2.DrawImage(bunvas, 20, 0, 400, 250)

        ' A horizontal line already has standard form y=d, so this row repeats the slope-intercept
        ' text.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        ggb.DrawString(e2, fnt, Brushes.Black, 70, 22)
        gg2.DrawImage(bunvas, 20, 60, 400, 250)

        PictureBox1.Image = canvas
        slope1 = a / b
        intercept1 = c
        memori()
        graphwrite(slope1, intercept1)
        ' Draws the horizontal red line at y=d; the two lines meet where (a/b)x+c=d.
        graphwrite3(d)
        PictureBox3.Image = zahyou

        Wait(100)
        s = "交点に注目"
        hyouji(s, Label7)
        Wait(100)
        s = "交点が解"
        hyouji(s, Label5)
        Wait(100)
        PictureBox4.Show()
        s = "yを代入するとxの1次方程式"
        hyouji(s, Label8)
        Wait(100)
        s = "xの1次方程式は，連立方程式でy=定数項の特殊な形とも考えることができる。"
        hyouji(s, Label6)
    End Sub


    ''' <summary>
    ''' Plots y=a1·x+b1 in blue through three points at x=-11, 0 and 11 units, which land just past
    ''' both edges of the bitmap. Pixel y is 210-(a1·x+b1)·20. Example: a1=-1.5, b1=1 gives points
    ''' (-10,-140), (210,190) and (430,520). Because the points are collinear, the curve stays a
    ''' straight segment, and the parts outside the bitmap are clipped.
    ''' </summary>
    Sub graphwrite(ByVal a1 As Single, ByVal b1 As Single)
        Dim hx = 210, hy = 210

        Dim P1 As New Point(hx + -22 * 10, hy - (a1 * -11 + 1 * b1) * 20)
        Dim P2 As New Point(hx + 0 * 10, hy - 1 * b1 * 20)
        Dim P3 As New Point(hx + 22 * 10, hy - (a1 * 11 + 1 * b1) * 20)

        Dim yy2() As Point = {P1, P2, P3}
        Dim myPen As New Pen(Color.Blue, 2)
        g3.DrawCurve(myPen, yy2, 0.5)
        PictureBox3.Image = zahyou
    End Sub

    ''' <summary>
    ''' Same construction as graphwrite but in red, so the second line can be told apart from the
    ''' first.
    ''' </summary>
    Sub graphwrite2(ByVal a1 As Single, ByVal b1 As Single)
        Dim hx = 210, hy = 210

        Dim P1 As New Point(hx + -22 * 10, hy - (a1 * -11 + 1 * b1) * 20)
        Dim P2 As New Point(hx + 0 * 10, hy - 1 * b1 * 20)
        Dim P3 As New Point(hx + 22 * 10, hy - (a1 * 11 + 1 * b1) * 20)

        Dim yy2() As Point = {P1, P2, P3}
        Dim myPen As New Pen(Color.Red, 2)
        g3.DrawCurve(myPen, yy2, 0.5)
        PictureBox3.Image = zahyou
    End Sub

    ''' <summary>
    ''' All three points share pixel y 210-b1·20, giving a horizontal red line at y=b1 across the
    ''' whole plane.
    ''' </summary>
    Sub graphwrite3(ByVal b1 As Single)
        Dim hx = 210, hy = 210

        Dim P1 As New Point(hx + -22 * 10, hy - 1 * b1 * 20)
        Dim P2 As New Point(hx + 0 * 10, hy - 1 * b1 * 20)
        Dim P3 As New Point(hx + 22 * 10, hy - 1 * b1 * 20)


        Dim yy2() As Point = {P1, P2, P3}
        Dim myPen As New Pen(Color.Red, 2)
        g3.DrawCurve(myPen, yy2, 0.5)
        PictureBox3.Image = zahyou
    End Sub


    ''' <summary>
    ''' Starts with empty explanation labels, PictureBox4 hidden, and a blank grid, matching the
    ''' state each button resets before drawing.
    ''' </summary>
    Private Sub Form57_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        PictureBox4.Hide()
        memori()
        PictureBox3.Image = zahyou
    End Sub
End Class
