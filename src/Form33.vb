''' <summary>
''' Draws a worked, step-by-step solution of a two-variable linear system as images, using
''' coefficients, constants, display strings and the final solution read from shared fields of
''' Form31. Each step is drawn at full size into the scratch bitmap rutovas, then shrunk onto the
''' output canvas at a growing vertical offset, so canvas gains one row per step and is finally
''' shown in PictureBox1. Button1 lays out elimination and Button5 substitution; both compute only
''' the intermediate rows and take the answer from Form31.kota1 and kota2. Form31 must hold its
''' values before either button is pressed. Other buttons open further forms, and dotsu and
''' countchar estimate text widths.
''' </summary>
Public Class Form33
    ''' <summary>
    ''' Output image that both solution buttons fill row by row; its 700×600 size, not
    ''' PictureBox1's, bounds what can be drawn.
    ''' </summary>
    Public canvas As Bitmap = New Bitmap(700, 600)
    Public gg As Graphics = Graphics.FromImage(canvas)
    ''' <summary>
    ''' One-row scratch buffer: each step is drawn here with 40pt fonts and then pasted scaled to
    ''' 400×250, i.e. about 0.57 horizontally and 0.625 vertically.
    ''' </summary>
    Dim rutovas As Bitmap = New Bitmap(700, 400)
    Dim ggb As Graphics = Graphics.FromImage(rutovas)

    Dim mgaa As Bitmap = New Bitmap(700, 80)
    Dim g As Graphics = Graphics.FromImage(mgaa)

    Dim mgbb As Bitmap = New Bitmap(700, 160)
    Dim gb As Graphics = Graphics.FromImage(mgbb)

    Dim img13 As Bitmap = New Bitmap(214, 120)
    Dim g13 As Graphics = Graphics.FromImage(img13)
    Dim fnbig As Font = New Font("ＭＳ Ｐゴシック", 40)
    ''' <summary>
    ''' Bold italic face used only for the variable letters x and y; numbers use fnt and captions
    ''' the smaller fnt2.
    ''' </summary>
    Dim fntmoji As Font = New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)
    ''' <summary>
    ''' 4px pen for the rule drawn under the two equations before they are added or subtracted.
    ''' </summary>
    Dim pen As Pen = New Pen(Color.Black, 4)

    Dim fnt As Font = New Font("ＭＳ Ｐゴシック", 40)
    Dim fnt2 As Font = New Font("ＭＳ Ｐゴシック", 30)
    Dim sosu(26) As Integer
    Dim rnd As New Random()
    Private fatai As Integer
    Private Sub form33_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Copies Form31's current picture, so that form's PictureBox1 must already hold an image
        ' when this form loads.
        Dim oimg As New Bitmap(Form31.PictureBox1.Image)
        g13.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' The source is stretched to 350×120 (214+136 wide) while img13 is only 214 wide, so just
        ' the left 214 pixels of the scaled image reach PictureBox2.
        g13.DrawImage(oimg, 0, 0, 214 + 136, 120)

        PictureBox2.Image = img13
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '変数に取り込み
        Dim a, d, b, c As Integer
        a = Form31.fa1
        d = Form31.fa2
        b = Form31.ba1
        c = Form31.ba2
        Dim f1, f2, b1, b2 As String
        Dim kota1, kota2, da1, da2 As Integer
        Dim sf1, sf2, sf3, sf4 As Integer
        f1 = Form31.f1
        f2 = Form31.f2
        b1 = Form31.b1
        b2 = Form31.b2
        kota1 = Form31.kota1
        kota2 = Form31.kota2
        da1 = Form31.da1
        da2 = Form31.da2
        ' Clears only the PictureBox1-sized area of the 700×600 canvas before the new rows are
        ' stacked.
        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas
        ' Only the top 160 of rutovas's 400 rows are cleared, which after scaling is a 100px white
        ' band on the canvas; rows must therefore be pasted top to bottom so each band erases only
        ' space below earlier rows.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        ' Right-aligns the coefficient text against the x at 115 by assuming about 28px per
        ' character at 40pt; for "-3" that is 56px, so it starts at 59.
        sf1 = f1.Length * 28
        ggb.DrawString(f1, fnt, Brushes.Black, 115 - sf1, 7)
        sf2 = b1.Length * 28
        ggb.DrawString(b1, fnt, Brushes.Black, 210 - sf2, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 210, 0)
        ggb.DrawString("=", fnt, Brushes.Black, 241, 7)
        sf3 = da1.ToString.Length() * 28
        ggb.DrawString(da1.ToString, fnt, Brushes.Black, 360 - sf3, 7)
        gg.DrawImage(rutovas, 10, 0, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        sf1 = f2.Length * 28
        ggb.DrawString(f2, fnt, Brushes.Black, 115 - sf1, 7)
        sf2 = b2.Length * 28
        ggb.DrawString(b2, fnt, Brushes.Black, 210 - sf2, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 210, 0)
        ggb.DrawString("=", fnt, Brushes.Black, 241, 7)
        sf3 = da2.ToString.Length() * 28
        ggb.DrawString(da2.ToString, fnt, Brushes.Black, 360 - sf3, 7)

        ' The rule at y=65 in rutovas lands roughly 40px below the second equation's top once
        ' pasted at y=40.
        ggb.DrawLine(pen, 0, 65, 400, 65)
        ' a*d equals 1 only when both x coefficients are 1 or both are -1, so subtracting the
        ' equations cancels x; any other pair is added.
        If a * d = 1 Then
            ggb.DrawString("-)", fnt, Brushes.Black, 0, 7)
        Else
            ggb.DrawString("+)", fnt, Brushes.Black, 0, 7)
        End If
        gg.DrawImage(rutovas, 10, 40, 400, 250)
        Dim ans1, ans2 As Integer
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        If a * d = 1 Then
            ' Example: a=d=1, b=2, c=-1, da1=5, da2=2 gives ans1=3 and ans2=3, drawn as "3y=3".
            ans1 = b - c
            ans2 = da1 - da2
        Else
            ans1 = b + c
            ans2 = da1 + da2
        End If

        ggb.DrawString("y", fntmoji, Brushes.Black, 210, 0)
        sf1 = ans1.ToString.Length() * 28
        ggb.DrawString(ans1.ToString, fnt, Brushes.Black, 210 - sf1, 7)
        ggb.DrawString("=" + ans2.ToString, fnt, Brushes.Black, 241, 7)
        gg.DrawImage(rutovas, 10, 85, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' The y value is not divided out here; it is taken as already solved from Form31.kota2.
        ggb.DrawString("=" + kota2.ToString, fnt, Brushes.Black, 241, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 210, 0)
        gg.DrawImage(rutovas, 10, 123, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 0)
        ' Back-substitution goes into the equation whose y coefficient has the smaller magnitude;
        ' ties pick the upper equation.
        If Math.Abs(b) > Math.Abs(c) Then
            ggb.DrawString("の解を下の式に代入すると", fnt2, Brushes.Black, 31, 16)
        Else
            ggb.DrawString("の解を上の式に代入すると", fnt2, Brushes.Black, 31, 16)
        End If
        gg.DrawImage(rutovas, 10, 161, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim ans3, ans4, ans5 As Integer
        ' ans3 is the y term with y replaced by its value, ans4 the x coefficient and ans5 the
        ' constant of the chosen equation.
        If Math.Abs(b) > Math.Abs(c) Then
            ans3 = kota2 * c
            ans4 = d
            ans5 = da2
        Else
            ans3 = kota2 * b
            ans4 = a
            ans5 = da1
        End If
        ' Continuing the example (|2|>|-1|): ans3=1×(-1)=-1, ans4=1, ans5=2, drawn as "1x-1=2".
        sf1 = ans4.ToString.Length() * 28
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        ggb.DrawString(ans4.ToString, fnt, Brushes.Black, 115 - sf1, 7)
        If ans3 >= 0 Then
            ggb.DrawString("+" + ans3.ToString + "=" + ans5.ToString, fnt, Brushes.Black, 146, 7)
        Else
            ggb.DrawString(ans3.ToString + "=" + ans5.ToString, fnt, Brushes.Black, 146, 7)
        End If
        gg.DrawImage(rutovas, 10, 199, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' A coefficient of -1 is shown as a leading minus before x; other values are not shown on
        ' this row.
        If ans4 = -1 Then
            ggb.DrawString("-", fnt, Brushes.Black, 143, 7)
        End If
        ggb.DrawString("x", fntmoji, Brushes.Black, 174, 0)
        If ans3 < 0 Then
            ' Moves the y term across with its sign flipped: ans3=-1 gives "x=2+1".
            ggb.DrawString("=" + ans5.ToString + "+" + Math.Abs(ans3).ToString, fnt, Brushes.Black, 206, 7)
        Else
            ggb.DrawString("=" + ans5.ToString + "-" + ans3.ToString, fnt, Brushes.Black, 206, 7)
        End If
        gg.DrawImage(rutovas, 10, 242, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        If ans4 = -1 Then
            ggb.DrawString("-", fnt, Brushes.Black, 143, 7)
        End If
        ggb.DrawString("x", fntmoji, Brushes.Black, 174, 0)
        ' Evaluates the right side, so the example reaches "x=3".
        ggb.DrawString("=" + (ans5 - ans3).ToString, fnt, Brushes.Black, 206, 7)
        gg.DrawImage(rutovas, 10, 285, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' When the row above reads "-x=…", one more row gives x itself from kota1, which is why
        ' the answer row below sits at 371.
        If ans4 = -1 Then
            ggb.DrawString("x", fntmoji, Brushes.Black, 174, 0)
            ggb.DrawString("=" + kota1.ToString, fnt, Brushes.Black, 206, 7)
            gg.DrawImage(rutovas, 10, 328, 400, 250)
        End If

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Final answer row shows x and y from Form31 rather than the values computed above.
        ggb.DrawString("答", fnt2, Brushes.Black, 150, 16)
        ggb.DrawString("=", fnt, Brushes.Black, 255, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 224, 0)
        ggb.DrawString(kota1.ToString + " ,", fnt, Brushes.Black, 286, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 374, 0)
        ggb.DrawString("=" + kota2.ToString, fnt, Brushes.Black, 406, 7)
        gg.DrawImage(rutovas, 10, 371, 400, 250)
        PictureBox1.Image = canvas
    End Sub
    ''' <summary>
    ''' Counts by removing every occurrence and comparing lengths, so a multi-character ssc counts
    ''' characters, e.g. countchar("abab","ab") is 4; an empty ssc makes String.Replace throw.
    ''' </summary>
    Public Function countchar(ByVal ss As String, ByVal ssc As String) As Integer '文字数えるよ
        Dim ss1 As String = ss.Replace(ssc, "")
        Return ss.Length - ss1.Length
    End Function
    ''' <summary>
    ''' Estimates a string's pixel width from per-character widths, e.g. "2×(3)": two ordinary
    ''' characters 60, × 31, parentheses 36, plus 7 gives 134.
    ''' </summary>
    Public Function dotsu(ByVal sss As String) As Integer
        Dim su1, su2, su3, su4, su5, su6, su7, su8 As Integer
        su1 = countchar(sss, "×")
        su2 = countchar(sss, "÷")
        su3 = countchar(sss, "＋")

        su4 = countchar(sss, "-")
        su5 = countchar(sss, "(")
        su6 = countchar(sss, ")")

        su7 = countchar(sss, " ")
        su8 = countchar(sss, "　")
        ' Ordinary characters are what remains after removing the counted symbols and spaces.
        Dim moji As Integer = sss.Length - (su1 + su2 + su3 + su4 + su5 + su6 + su7 + su8)
        Return moji * 30 + (su1 + su2 + su3) * 31 + (su4 + su5 + su6) * 18 + su7 * 15 + su8 * 40 + 7
    End Function
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form26.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form27.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim a, d, b, c As Integer
        a = Form31.fa1
        d = Form31.fa2
        b = Form31.ba1
        c = Form31.ba2
        Dim f1, f2, b1, b2 As String
        Dim kota1, kota2, da1, da2 As Integer
        Dim sf1, sf2, sf3, sf4 As Integer
        f1 = Form31.f1
        f2 = Form31.f2
        b1 = Form31.b1
        b2 = Form31.b2
        kota1 = Form31.kota1
        kota2 = Form31.kota2
        da1 = Form31.da1
        da2 = Form31.da2
        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas

        Dim casemoji As Integer
        ' Classifies the x-coefficient signs; if a or d is zero, casemoji stays 0, no case below
        ' matches and ans1 and ans2 stay 0.
        If a > 0 And d > 0 Then casemoji = 1
        If a > 0 And d < 0 Then casemoji = 2
        If a < 0 And d < 0 Then casemoji = 3
        If a < 0 And d > 0 Then casemoji = 4

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 65, 0)
        sf1 = f1.Length * 28
        ggb.DrawString(f1, fnt, Brushes.Black, 65 - sf1, 7)
        ggb.DrawString(b1, fnt, Brushes.Black, 96, 7)
        sf2 = b1.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 96 + sf2, 0)
        ggb.DrawString("=" + da1.ToString, fnt, Brushes.Black, 127 + sf2, 7)
        ggb.DrawString("の式を変形すると", fnt2, Brushes.Black, 300, 16)
        gg.DrawImage(rutovas, 0, 0, 400, 250)

        '式１
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        Dim sitate1 As String
        ' Rough width of the number part of the rearranged first equation.
        sf2 = (da1.ToString.Length() * 28) + (Math.Abs(b).ToString.Length * 28) + 115 + 62 'xとか分数とか数の文字数
        ' Rearranges the first equation toward x with the y term moved across; when a is negative
        ' the constant is negated, e.g. da1=5, b=2 gives "-5+2".
        If a > 0 Then
            If b > 0 Then
                sitate1 = da1.ToString + "-" + Math.Abs(b).ToString
            Else
                sitate1 = da1.ToString + "+" + Math.Abs(b).ToString
            End If
            ggb.DrawString("=" + sitate1, fnt, Brushes.Black, 146, 7)
            ' Width used to place the trailing y and the "(1)" label after the right-hand side.
            sf1 = (Math.Abs(a).ToString.Length * 28) + (da1.ToString.Length * 28) + 90 '分数と数の文字数
        Else
            If b > 0 Then
                sitate1 = (da1 * (-1)).ToString + "+" + Math.Abs(b).ToString
            Else
                sitate1 = (da1 * (-1)).ToString + "-" + Math.Abs(b).ToString
            End If
            ggb.DrawString("=" + sitate1, fnt, Brushes.Black, 146, 7)
            sf1 = (Math.Abs(a).ToString.Length * 28) + ((da1 * (-1)).ToString.Length * 28) + 90 '分数と数の文字数
        End If

        ggb.DrawString("y", fntmoji, Brushes.Black, 115 + sf1, 0)
        ggb.DrawString("･･････(1)", fnt2, Brushes.Black, 155 + sf1, 16)
        gg.DrawImage(rutovas, 0, 40, 400, 250)

        '式２
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("(1)の式を下の式に代入すると", fnt2, Brushes.Black, 96, 7)
        gg.DrawImage(rutovas, 0, 80, 400, 250)


        '式３
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' A negative d is rendered as a minus in front of the substituted bracket; the extra 30px
        ' offset makes room for it.
        If d >= 0 Then
            ggb.DrawString("(" + sitate1, fnt, Brushes.Black, 65, 7)
            sf1 = (sitate1.Length * 28) + 20
        Else
            ggb.DrawString("-(" + sitate1, fnt, Brushes.Black, 65, 7)
            sf1 = (sitate1.Length * 28) + 50
        End If
        ggb.DrawString("y", fntmoji, Brushes.Black, 65 + sf1, 0)
        ggb.DrawString(")", fnt, Brushes.Black, 65 + sf1 + 31, 7)
        ggb.DrawString(b2, fnt, Brushes.Black, 65 + sf1 + 31 + 20, 7)
        ' Each following piece is placed by accumulating estimated widths left to right, so
        ' changing a font size shifts every later item.
        sf2 = (b2.Length * 28) + 65 + sf1 + 31 + 20
        ggb.DrawString("y", fntmoji, Brushes.Black, sf2, 0)
        ggb.DrawString("=" + da2.ToString, fnt, Brushes.Black, sf2 + 31, 7)
        gg.DrawImage(rutovas, 0, 115, 400, 250)

        '式４
        Dim ans3 As Integer
        ' Fixed 200px horizontal shift that moves the short y rows toward the middle.
        ans3 = 200
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim ans1, ans2 As Integer
        ' Same-sign coefficients subtract the first equation from the second and mixed signs add
        ' them, e.g. a=1, d=-1, b=2, c=3, da1=5, da2=1 gives "5y=6".
        Select Case casemoji
            Case 1
                ans1 = c - b
                ans2 = da2 - da1
            Case 2
                ans1 = c + b
                ans2 = da2 + da1
            Case 3
                ans1 = c - b
                ans2 = da2 - da1
            Case 4
                ans1 = c + b
                ans2 = da2 + da1
        End Select

        ggb.DrawString("y", fntmoji, Brushes.Black, 65 + ans3, 0)
        sf1 = ans1.ToString.Length() * 28
        ggb.DrawString(ans1.ToString, fnt, Brushes.Black, 65 - sf1 + ans3, 7)
        ggb.DrawString("=" + ans2.ToString, fnt, Brushes.Black, 95 + ans3, 7)
        gg.DrawImage(rutovas, 0, 153, 400, 250)

        '式５
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ans3 = 200
        ggb.DrawString("y", fntmoji, Brushes.Black, 65 + ans3, 0)
        ' As in Button1, the solved y comes from Form31.kota2.
        ggb.DrawString("=" + kota2.ToString, fnt, Brushes.Black, 95 + ans3, 7)
        gg.DrawImage(rutovas, 0, 191, 400, 250)

        '式６
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 0)
        ggb.DrawString("の解を(1)の式に代入すると", fnt2, Brushes.Black, 31, 16)
        gg.DrawImage(rutovas, 0, 229, 400, 250)

        '式７
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        sf2 = b1.Length() * 28
        ggb.DrawString("x", fntmoji, Brushes.Black, 96 + sf2, 0)
        Dim ans4 As String
        If a > 0 Then
            If b > 0 Then
                sitate1 = da1.ToString + "-" + Math.Abs(b).ToString
            Else
                sitate1 = da1.ToString + "+" + Math.Abs(b).ToString
            End If
            ' Negative y values are wrapped in parentheses so "×(-2)" reads as multiplication by a
            ' negative number.
            If kota2 >= 0 Then
                ans4 = kota2.ToString
            Else
                ans4 = "(" + kota2.ToString + ")"
            End If
            ggb.DrawString("=" + sitate1, fnt, Brushes.Black, 127 + sf2, 7)
        Else
            If b > 0 Then
                sitate1 = (da1 * (-1)).ToString + "+" + Math.Abs(b).ToString
            Else
                sitate1 = (da1 * (-1)).ToString + "-" + Math.Abs(b).ToString
            End If
            If kota2 >= 0 Then
                ans4 = kota2.ToString
            Else
                ans4 = "(" + kota2.ToString + ")"
            End If
            ggb.DrawString("=" + sitate1, fnt, Brushes.Black, 127 + sf2, 7)
        End If
        sf1 = (sitate1.Length * 28) + 145 + sf2
        ggb.DrawString("×" + ans4, fnt, Brushes.Black, sf1, 7)
        gg.DrawImage(rutovas, 0, 267, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        sf2 = b1.Length() * 28
        ggb.DrawString("x", fntmoji, Brushes.Black, 96 + sf2, 0)
        sitate1 = ""
        If a > 0 Then
            ' Multiplies out the y term with y's value: a=1, b=2, da1=5, kota2=1 gives -2, shown
            ' as "x=5-2"; non-negative products get an explicit plus.
            If b * kota2 * (-1) >= 0 Then
                sitate1 = da1.ToString + "+" + (b * kota2 * (-1)).ToString
            Else
                sitate1 = da1.ToString + (b * kota2 * (-1)).ToString
            End If
            ' When both the constant and the product are zero the row collapses to "x=0", and that
            ' value of sitate1 also suppresses the next row.
            If b * kota2 = 0 And da1 = 0 Then sitate1 = "0"
            ggb.DrawString("=" + sitate1, fnt, Brushes.Black, 127 + sf2, 7)
            sf1 = (Math.Abs(b).ToString.Length * 28) + (da1.ToString.Length * 28) + 90 '分数と数の文字数
        Else
            If b * kota2 >= 0 Then
                sitate1 = (da1 * (-1)).ToString + "+" + (b * kota2).ToString
            Else
                sitate1 = (da1 * (-1)).ToString + (b * kota2).ToString
            End If
            If b * kota2 = 0 And da1 = 0 Then sitate1 = "0"
            ggb.DrawString("=" + sitate1, fnt, Brushes.Black, 127 + sf2, 7)
            sf1 = (Math.Abs(b).ToString.Length * 28) + ((da1 * (-1)).ToString.Length * 28) + 90 '分数と数の文字数
        End If
        gg.DrawImage(rutovas, 0, 308, 400, 250)

        '式9
        If (sitate1 = "0") Then
        Else
            ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
            sf2 = b1.Length() * 28
            ggb.DrawString("x", fntmoji, Brushes.Black, 96 + sf2, 0)
            ggb.DrawString("=" + kota1.ToString, fnt, Brushes.Black, 127 + sf2, 7)
            gg.DrawImage(rutovas, 0, 351, 400, 250)
        End If
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("答", fnt2, Brushes.Black, 150, 16)
        ggb.DrawString("=", fnt, Brushes.Black, 255, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 224, 0)
        ggb.DrawString(kota1.ToString + " ,", fnt, Brushes.Black, 286, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 374, 0)
        ggb.DrawString("=" + kota2.ToString, fnt, Brushes.Black, 406, 7)
        ' The answer row is always at y=394, so it leaves a gap when the row above is skipped.
        gg.DrawImage(rutovas, 10, 394, 400, 250)

        PictureBox1.Image = canvas
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form36.Show()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Form39.Show()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form16.Show()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Form37.Show()
    End Sub
End Class
