''' <summary>
''' Draws a step-by-step elimination solution for the two-equation linear system held by the drill
''' form that mondai returns (Form11 unless overridden). On load, a scaled copy of the drill's
''' problem image is shown in PictureBox2. Button1 reads the coefficients, right sides and answers
''' from that drill. It writes each step as one row on the rutovas scratch bitmap and stamps that
''' row, scaled down, onto canvas at a growing vertical offset. x is eliminated first to reach y,
''' then y to reach x. The other buttons only open further forms.
''' </summary>
Public Class Form13
    Public canvas As Bitmap = New Bitmap(700, 600)
    Public gg As Graphics = Graphics.FromImage(canvas)
    Dim rutovas As Bitmap = New Bitmap(700, 400)
    Dim ggb As Graphics = Graphics.FromImage(rutovas)
    Dim mgaa As Bitmap = New Bitmap(700, 80)
    Dim g As Graphics = Graphics.FromImage(mgaa)
    Dim mgbb As Bitmap = New Bitmap(700, 160)
    Dim gb As Graphics = Graphics.FromImage(mgbb)
    Dim img13 As Bitmap = New Bitmap(214, 120)
    Dim g13 As Graphics = Graphics.FromImage(img13)
    Dim fnbig As New Font("ＭＳ Ｐゴシック", 40)
    Dim fntmoji As New Font("Times New Roman", 40, FontStyle.Italic Or FontStyle.Bold)
    Dim pen As New Pen(Color.Black, 4)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 40)
    Dim fnt2 As New Font("ＭＳ Ｐゴシック", 30)
    Dim sosu(26) As Integer
    Dim rnd As New Random()
    Dim fatai As Integer
    ''' <summary>
    ''' The drill whose problem this window shows and explains. Form53 gives Form51.
    ''' </summary>
    Protected Overridable Function mondai() As Form
        Return Form11
    End Function
    Private Sub form13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The drill's PictureBox1 must already hold an image when this form loads.
        Dim img As New Bitmap(CType(mondai().Controls("PictureBox1"), PictureBox).Image)
        g13.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' The image is scaled to 350 pixels wide but img13 is only 214 wide, so only its left part
        ' is kept.
        g13.DrawImage(img, 0, 0, 350, 120)
        img.Dispose()
        PictureBox2.Image = img13
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim a1, a2, b1, b2, f1, f2, s1, s2, kota1, kota2, i, gysou As Integer
        Dim fa1, fa2, ba1, ba2, da1, da2, uhen1, uhen2 As Integer
        Dim moji_f1, moji_f2, moji_b1, moji_b2, moji1, moji2, moji11, moji22 As String
        ' These values are read from the drill each time the button is clicked.
        Dim m As Object = mondai()
        a1 = m.fa1
        b1 = m.ba1
        a2 = m.fa2
        b2 = m.ba2
        moji_f1 = m.f1
        moji_f2 = m.f2
        moji_b1 = m.b1
        moji_b2 = m.b2


        kota1 = m.kota1
        kota2 = m.kota2
        da1 = m.da1
        da2 = m.da2

        ' Clears only the part of the 700x600 canvas that PictureBox1 covers before the steps are
        ' redrawn.
        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        '①
        gysou = 1
        ' gysou becomes the largest divisor from 1 to 10 that divides both x coefficients; for 4
        ' and 6 it ends at 2.
        For i = 1 To 10
            If Math.Abs(a1) Mod i = 0 And Math.Abs(a2) Mod i = 0 Then
                gysou = i
            End If
        Next
        ggb.DrawString("x", fntmoji, Brushes.Black, 0, 0)
        ' LCM = |a1|*|a2|/gysou, so 4 and 6 give 24/2 = 12; a common factor above 10 is not found,
        ' and the product is shown instead.
        ggb.DrawString("の係数の最小公倍数は" & (Math.Abs(a1) * Math.Abs(a2) / gysou).ToString & "より", fnt2, Brushes.Black, 31, 16)
        gg.DrawImage(rutovas, 10, 0, 400, 250)


        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Multipliers are |a2|/gysou for the first equation and |a1|/gysou for the second; 4 and 6
        ' give ×3 and ×2.
        ggb.DrawString("上の式×" & (Math.Abs(a2) / gysou).ToString & "，下の式×" & (Math.Abs(a1) / gysou).ToString, fnt2, Brushes.Black, 31, 16)
        gg.DrawImage(rutovas, 10, 35, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 145, 0)
        ' Multiplying by |a2|/gysou makes both x coefficients equal in size. gysou divides a2, so
        ' the Double result converts to an exact Integer.
        f1 = (a1 * Math.Abs(a2)) / gysou
        ' Each digit is taken as 28 pixels wide, so the number is right-aligned to end where the x
        ' is drawn at 145.
        i = (f1.ToString().Length) * 28
        ggb.DrawString(f1.ToString, fnt, Brushes.Black, 145 - i, 7)
        s1 = (b1 * Math.Abs(a2)) / gysou
        ggb.DrawString("y", fntmoji, Brushes.Black, 266, 0)
        ' Positive terms get an explicit "+"; negatives already carry "-" from ToString, and zero
        ' is shown bare.
        If s1 > 0 Then
            moji11 = "+" & s1.ToString
        Else
            moji11 = s1.ToString
        End If

        i = (moji11.ToString().Length) * 28
        ggb.DrawString(moji11, fnt, Brushes.Black, 266 - i, 7)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)

        ' The right side is scaled by the same factor as the left, so the equation still holds.
        uhen1 = (da1 * Math.Abs(a2)) / gysou
        moji1 = uhen1.ToString

        i = (moji1.ToString().Length) * 28
        ggb.DrawString(moji1.ToString(), fnt, Brushes.Black, 450 - i, 7)
        ' Each row is drawn at 400x250 from the 700x400 scratch image, and the y offsets 0, 35,
        ' 80, 120 and onward stack the rows down the canvas.
        gg.DrawImage(rutovas, 10, 80, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 145, 0)
        f2 = (a2 * Math.Abs(a1)) / gysou
        i = (f2.ToString().Length) * 28
        ggb.DrawString(f2.ToString, fnt, Brushes.Black, 145 - i, 7)
        s2 = (b2 * Math.Abs(a1)) / gysou
        ggb.DrawString("y", fntmoji, Brushes.Black, 266, 0)
        If s2 > 0 Then
            moji22 = "+" & s2.ToString
        Else
            moji22 = s2.ToString
        End If

        i = (moji22.ToString().Length) * 28
        ggb.DrawString(moji22, fnt, Brushes.Black, 266 - i, 7)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)

        uhen2 = (da2 * Math.Abs(a1)) / gysou
        moji2 = uhen2.ToString

        i = (moji2.ToString().Length) * 28
        ggb.DrawString(moji2.ToString(), fnt, Brushes.Black, 450 - i, 7)
        gg.DrawImage(rutovas, 10, 120, 400, 250)
        ' The rule and the operator go onto the scratch image that still holds the second
        ' equation, which is then stamped again at the same spot to overlay them.
        ggb.DrawLine(pen, 0, 65, 500, 65)
        If f1 * f2 > 0 Then
            ggb.DrawString("-)", fnt, Brushes.Black, 0, 7)
        Else
            ggb.DrawString("+)", fnt, Brushes.Black, 0, 7)
        End If
        gg.DrawImage(rutovas, 10, 120, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Same-sign x coefficients are subtracted and opposite signs added. For 2x+3y=8 and
        ' 3x-y=1, f1=f2=6, so 9-(-2)=11 and 24-2=22 give 11y=22.
        If f1 * f2 > 0 Then
            fa1 = s1 - s2
            ba1 = uhen1 - uhen2
        Else
            fa1 = s1 + s2
            ba1 = uhen1 + uhen2
        End If

        ggb.DrawString("y", fntmoji, Brushes.Black, 266, 0)
        i = (fa1.ToString().Length) * 28
        ggb.DrawString(fa1.ToString, fnt, Brushes.Black, 266 - i, 7)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)
        i = (ba1.ToString().Length) * 28
        ggb.DrawString(ba1.ToString(), fnt, Brushes.Black, 450 - i, 7)
        gg.DrawImage(rutovas, 10, 165, 400, 250)


        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 266, 0)
        ' The value shown comes from the drill's kota2 and is not computed as ba1/fa1 here.
        ggb.DrawString(kota2.ToString(), fnt, Brushes.Black, 328, 7)
        gg.DrawImage(rutovas, 10, 205, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        '②
        gysou = 1
        ' Same divisor search for the y coefficients, which resets gysou for the second half.
        For i = 1 To 10
            If Math.Abs(b1) Mod i = 0 And Math.Abs(b2) Mod i = 0 Then
                gysou = i
            End If
        Next
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 0)
        ggb.DrawString("の係数の最小公倍数は" & (Math.Abs(b1) * Math.Abs(b2) / gysou).ToString & "より", fnt2, Brushes.Black, 31, 16)
        gg.DrawImage(rutovas, 10, 245, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("上の式×" & (Math.Abs(b2) / gysou).ToString & "，下の式×" & (Math.Abs(b1) / gysou).ToString, fnt2, Brushes.Black, 31, 16)
        gg.DrawImage(rutovas, 10, 280, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 145, 0)
        ' Both equations are now scaled by the y-based factors so the y coefficients match in
        ' size; the example gives 2x+3y=8 and 9x-3y=3.
        f1 = (a1 * Math.Abs(b2)) / gysou
        i = (f1.ToString().Length) * 28
        ggb.DrawString(f1.ToString, fnt, Brushes.Black, 145 - i, 7)
        s1 = (b1 * Math.Abs(b2)) / gysou
        ggb.DrawString("y", fntmoji, Brushes.Black, 266, 0)
        If s1 > 0 Then
            moji11 = "+" & s1.ToString
        Else
            moji11 = s1.ToString
        End If

        i = (moji11.ToString().Length) * 28
        ggb.DrawString(moji11, fnt, Brushes.Black, 266 - i, 7)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)

        uhen1 = (da1 * Math.Abs(b2)) / gysou
        moji1 = uhen1.ToString

        i = (moji1.ToString().Length) * 28
        ggb.DrawString(moji1.ToString(), fnt, Brushes.Black, 450 - i, 7)
        gg.DrawImage(rutovas, 10, 325, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 145, 0)
        f2 = (a2 * Math.Abs(b1)) / gysou
        i = (f2.ToString().Length) * 28
        ggb.DrawString(f2.ToString, fnt, Brushes.Black, 145 - i, 7)
        s2 = (b2 * Math.Abs(b1)) / gysou
        ggb.DrawString("y", fntmoji, Brushes.Black, 266, 0)
        If s2 > 0 Then
            moji22 = "+" & s2.ToString
        Else
            moji22 = s2.ToString
        End If

        i = (moji22.ToString().Length) * 28
        ggb.DrawString(moji22, fnt, Brushes.Black, 266 - i, 7)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)

        uhen2 = (da2 * Math.Abs(b1)) / gysou
        moji2 = uhen2.ToString

        i = (moji2.ToString().Length) * 28
        ggb.DrawString(moji2.ToString(), fnt, Brushes.Black, 450 - i, 7)
        gg.DrawImage(rutovas, 10, 365, 400, 250)
        ggb.DrawLine(pen, 0, 65, 500, 65)
        ' Here the sign test uses the y coefficients s1 and s2, because y is the variable being
        ' eliminated.
        If s1 * s2 > 0 Then
            ggb.DrawString("-)", fnt, Brushes.Black, 0, 7)
        Else
            ggb.DrawString("+)", fnt, Brushes.Black, 0, 7)
        End If
        gg.DrawImage(rutovas, 10, 365, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' In the example, s1*s2 = -9, so the equations are added: 2+9=11 and 8+3=11, giving
        ' 11x=11.
        If s1 * s2 > 0 Then
            fa2 = f1 - f2
            ba2 = uhen1 - uhen2
        Else
            fa2 = f1 + f2
            ba2 = uhen1 + uhen2
        End If

        ggb.DrawString("x", fntmoji, Brushes.Black, 145, 0)
        i = (fa2.ToString().Length) * 28
        ggb.DrawString(fa2.ToString, fnt, Brushes.Black, 145 - i, 7)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)
        i = (ba2.ToString().Length) * 28
        ggb.DrawString(ba2.ToString(), fnt, Brushes.Black, 450 - i, 7)
        gg.DrawImage(rutovas, 10, 410, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("=", fnt, Brushes.Black, 297, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 266, 0)
        ' As with y, the shown value of x is the drill's kota1, not ba2/fa2.
        ggb.DrawString(kota1.ToString(), fnt, Brushes.Black, 328, 7)
        gg.DrawImage(rutovas, 10, 450, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' The final row draws "答" (answer) with both values taken from the drill.
        ggb.DrawString("答", fnt2, Brushes.Black, 150, 16)
        ggb.DrawString("=", fnt, Brushes.Black, 255, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 224, 0)
        ggb.DrawString(kota1.ToString & " ,", fnt, Brushes.Black, 286, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 374, 0)
        ggb.DrawString("=" & kota2.ToString, fnt, Brushes.Black, 406, 7)

        gg.DrawImage(rutovas, 10, 500, 400, 250)
        ' Reassigning the image makes PictureBox1 show the canvas after all rows are drawn.
        PictureBox1.Image = canvas
    End Sub
    ''' <summary>
    ''' Counts occurrences by the drop in length after every ssc is removed; for a multi-character
    ''' ssc this gives the removed characters, not matches.
    ''' </summary>
    Function countchar(ByVal ss As String, ByVal ssc As String) As Integer
        Dim j As String
        j = ss.Replace(ssc, "")
        countchar = ss.Length - j.Length

    End Function
    ''' <summary>
    ''' Estimates a pixel width for a string from per-character weights: for "3×x", one × and two
    ''' other characters give 2*30+31+7 = 98.
    ''' </summary>
    Function dotsu(ByVal sss As String) As Integer
        Dim ks, wk, tk As Integer
        Dim dcs, swk As Integer
        Dim ks2, kek2, wah As Integer
        ks = countchar(sss, "×")
        wk = countchar(sss, "÷")
        tk = countchar(sss, "＋")
        dcs = ks + wk + tk
        '記号の数を数える
        ks2 = countchar(sss, "-")
        kek2 = countchar(sss, "(")
        wah = countchar(sss, ")")
        swk = ks2 + kek2 + wah
        ' Half-width and full-width spaces are counted separately because they get different
        ' widths, 15 and 40.
        Dim swk2 As Integer = countchar(sss, " ")
        Dim stk2 As Integer = countchar(sss, "　")
        '文字の数を数える
        Dim mss As Integer
        mss = sss.Length - dcs - swk - swk2 - stk2
        '文字の長さは30
        '記号の長さは31　ちょっと多めにしておく
        '空白の長さは15
        dotsu = (mss * 30) + (dcs * 31) + (swk * 18) + (swk2 * 15) + (stk2 * 40) + 7
    End Function

    ''' <summary>
    ''' Each of these four handlers opens the default instance of another form modelessly, leaving
    ''' this window open.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form26.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form36.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form16.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form37.Show()
    End Sub
End Class
