''' <summary>
''' Draws a step-by-step worked solution of a pair of linear equations in x and y as images. The
''' coefficients, their display strings, the constants and the final answers are all read from
''' fields of Form21. Button1 lays out solving by adding or subtracting the two equations, and
''' Button5 lays out solving the first equation for y and substituting. Both render each row of text
''' into the scratch bitmap rutovas, then shrink it onto the shared canvas at a growing vertical
''' offset, and finally assign canvas to PictureBox1. The intermediate values are computed here, but
''' the x and y answers come from Form21, so Form21 must have filled its fields before either button
''' is pressed.
''' </summary>
Public Class Form23
    ''' <summary>
    ''' The page every row is composited onto. Each drawing handler assigns it to PictureBox1.Image
    ''' both before and after drawing.
    ''' </summary>
    Public canvas As Bitmap = New Bitmap(700, 600)
    Public gg As Graphics = Graphics.FromImage(canvas)
    ''' <summary>
    ''' Scratch surface for a single row. A row is drawn here at full size and scaled to 400 by 250
    ''' on canvas, about 0.57 across and 0.625 down. Only its top 160 pixels are ever cleared or
    ''' drawn; the rest stays transparent as a new Bitmap is, so scaling it does not paint over
    ''' other rows.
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
    ''' Italic bold face used only for the variable letters x and y; numbers use fnt and the
    ''' Japanese captions use the smaller fnt2.
    ''' </summary>
    Dim fntmoji As Font = New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)
    Dim pen As Pen = New Pen(Color.Black, 4)
    Dim fnt As Font = New Font("ＭＳ Ｐゴシック", 40)
    Dim fnt2 As Font = New Font("ＭＳ Ｐゴシック", 30)
    Dim sosu(26) As Integer

    Dim rnd As New Random
    Dim fatai As Integer
    Private Sub form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' bmp is a copy of Form21's picture and is disposed once drawn. img13 is not disposed,
        ' because PictureBox2 keeps showing it.
        Dim bmp As Bitmap = New Bitmap(Form21.PictureBox1.Image)

        g13.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g13.DrawImage(bmp, 0, 0, 350, 120)
        bmp.Dispose()

        PictureBox2.Image = img13

    End Sub

    ''' <summary>
    ''' Lays out elimination in this order: equation one, equation two under an operator and rule,
    ''' their sum or difference, x, a caption naming the equation x goes into, that equation with x
    ''' filled in, the steps to y, and the answer. Worked case: 2x+y=7 and x−y=2 give y1*y2 = −1, so
    ''' the equations are added to 3x=9. Since |2|&gt;|1|, the lower equation is chosen, giving
    ''' XY1=3, XY2=−1 and Y1kekka=2, then rows '−y=2−3', '−y=−1' and 'y=' ykotae.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim x1, x2, y1, y2, Y1kekka, Y2kekka, X As Integer
        Dim Xkekka As String
        x1 = Form21.fa1
        x2 = Form21.fa2
        y1 = Form21.ba1
        y2 = Form21.ba2
        Dim Kx1 As String
        Dim Kx2 As String
        Dim Ky1 As String
        Dim Ky2 As String
        Dim XY1 As Integer

        Dim XY2 As Integer
        Dim len1, len2, len3, len4 As Integer

        Kx1 = Form21.f1
        Kx2 = Form21.f2
        Ky1 = Form21.b1
        Ky2 = Form21.b2
        Dim xkotae As Integer
        Dim ykotae As Integer

        xkotae = Form21.kota1

        ykotae = Form21.kota2
        Dim da1 As Integer
        Dim da2 As Integer
        da1 = Form21.da1
        da2 = Form21.da2

        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas

        ' Each row starts by whitening the top band of rutovas. Rows are pasted top to bottom
        ' because each white band, once scaled, covers about 100 canvas pixels below its offset
        ' and would hide any row already drawn lower.
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        ' Right-aligns the coefficient text against the x at 115 by assuming about 28 pixels per
        ' character: for Kx1 = "-3", len1 = 56 and the text starts at 59. The same estimate places
        ' y after Ky1 and right-aligns the constant at 330.
        len1 = Kx1.Length * 28
        ggb.DrawString(Kx1, fnt, Brushes.Black, 115 - len1, 7)
        ggb.DrawString(Ky1, fnt, Brushes.Black, 146, 7)
        len2 = Ky1.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 146 + len2, 0)
        ggb.DrawString("=", fnt, Brushes.Black, 177 + len2, 7)
        len3 = da1.ToString.Length * 28
        ggb.DrawString(da1.ToString, fnt, Brushes.Black, 330 - len3, 7)
        gg.DrawImage(rutovas, 10, 0, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        len1 = Kx2.Length * 28
        ggb.DrawString(Kx2, fnt, Brushes.Black, 115 - len1, 7)
        ggb.DrawString(Ky2, fnt, Brushes.Black, 146, 7)
        len2 = Ky2.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 146 + len2, 0)
        ggb.DrawString("=", fnt, Brushes.Black, 177 + len2, 7)
        len3 = da2.ToString.Length * 28
        ggb.DrawString(da2.ToString, fnt, Brushes.Black, 330 - len3, 7)


        ggb.DrawLine(pen, 0, 65, 360, 65)


        ' y1*y2 is 1 only when both y coefficients are 1 or both are −1, so subtracting cancels y.
        ' Otherwise the equations are added, which cancels y only when the coefficients are
        ' opposite.
        If y1 * y2 = 1 Then
            ggb.DrawString("-)", fnt, Brushes.Black, 0, 7)

        Else

            ggb.DrawString("+)", fnt, Brushes.Black, 0, 7)
        End If

        gg.DrawImage(rutovas, 10, 40, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        If y1 * y2 = 1 Then
            X = x1 - x2
            Y2kekka = da1 - da2
        Else
            X = x1 + x2
            Y2kekka = da1 + da2

        End If
        ggb.DrawString("x", fntmoji, Brushes.Black, 115, 0)
        len1 = X.ToString.Length * 28
        ggb.DrawString(X.ToString, fnt, Brushes.Black, 115 - len1, 7)
        ' len2 still holds the width measured for Ky2 in the second equation, so this '=' lines up
        ' with the one above.
        ggb.DrawString("=", fnt, Brushes.Black, 177 + len2, 7)
        len3 = Y2kekka.ToString.Length * 28
        ggb.DrawString(Y2kekka.ToString, fnt, Brushes.Black, 330 - len3, 7)

        gg.DrawImage(rutovas, 10, 85, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("=", fnt, Brushes.Black, 205, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 174, 0)
        ' The x value shown is Form21's answer, not X and Y2kekka divided here.
        ggb.DrawString(xkotae.ToString, fnt, Brushes.Black, 236, 7)
        gg.DrawImage(rutovas, 10, 120, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        ggb.DrawString("x", fntmoji, Brushes.Black, 0, 0)
        ' Picks the equation whose x coefficient has the smaller absolute value (the upper one on
        ' a tie). The test at the next If must match this caption.
        If Math.Abs(x1) > Math.Abs(x2) Then

            ggb.DrawString("の解を下の式に代入すると", fnt2, Brushes.Black, 31, 16)

        Else
            ggb.DrawString("の解を上の式に代入すると", fnt2, Brushes.Black, 31, 16)

        End If

        gg.DrawImage(rutovas, 10, 155, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        If Math.Abs(x1) > Math.Abs(x2) Then
            ' XY1 is the x term with x replaced by its value, XY2 the y coefficient of the chosen
            ' equation and Y1kekka its constant.
            XY1 = xkotae * x2
            XY2 = y2
            Y1kekka = da2
            len1 = (xkotae * x2).ToString.Length * 28
            ggb.DrawString((xkotae * x2).ToString, fnt, Brushes.Black, 115 - len1, 7)
            ggb.DrawString(Ky2, fnt, Brushes.Black, 146, 7)
            len2 = Ky2.Length * 28
            ggb.DrawString("y", fntmoji, Brushes.Black, 146 + len2, 0)
            ggb.DrawString("=", fnt, Brushes.Black, 177 + len2, 7)
            len3 = da2.ToString.Length * 28
            ggb.DrawString(da2.ToString, fnt, Brushes.Black, 330 - len3, 7)

        Else
            XY1 = xkotae * x1
            XY2 = y1
            Y1kekka = da1
            len1 = (xkotae * x1).ToString.Length * 28
            ggb.DrawString((xkotae * x1).ToString, fnt, Brushes.Black, 115 - len1, 7)
            ggb.DrawString(Ky1, fnt, Brushes.Black, 146, 7)
            len2 = Ky1.Length * 28
            ggb.DrawString("y", fntmoji, Brushes.Black, 146 + len2, 0)
            ggb.DrawString("=", fnt, Brushes.Black, 177 + len2, 7)
            len3 = da1.ToString.Length * 28
            ggb.DrawString(da1.ToString, fnt, Brushes.Black, 330 - len3, 7)


        End If
        gg.DrawImage(rutovas, 10, 190, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        ' With a y coefficient of −1 the row reads '−y = ...', and an extra row two steps later
        ' turns it into y.
        If XY2 = -1 Then
            ggb.DrawString("-", fnt, Brushes.Black, 143, 7)
        End If

        ggb.DrawString("y", fntmoji, Brushes.Black, 174, 0)
        ggb.DrawString("=", fnt, Brushes.Black, 206, 7)
        ' len3 is measured on da1 even when the lower equation was chosen, so the position follows
        ' the first constant.
        len3 = da1.ToString.Length * 28

        ' Moves the x term across the equals sign. A negative XY1 is shown as '+|XY1|', so 2 and
        ' −3 read '2+3'.
        If XY1 < 0 Then
            ggb.DrawString(Y1kekka.ToString & "+" & Math.Abs(XY1).ToString, fnt, Brushes.Black, 330 - len3, 7)
        Else
            ggb.DrawString(Y1kekka.ToString & "-" & XY1.ToString, fnt, Brushes.Black, 330 - len3, 7)

        End If


        gg.DrawImage(rutovas, 10, 230, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        If XY2 = -1 Then
            ggb.DrawString("-", fnt, Brushes.Black, 143, 7)
        End If

        ggb.DrawString("y", fntmoji, Brushes.Black, 174, 0)
        ' Evaluates the right-hand side. With XY2 = −1 this is the value of −y, for example −1 in
        ' the case traced above.
        ggb.DrawString("=" & (Y1kekka - XY1).ToString, fnt, Brushes.Black, 206, 7)

        gg.DrawImage(rutovas, 10, 270, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Only a −y row needs this step; for a coefficient of +1 the previous row already gives y.
        If XY2 = -1 Then


            ggb.DrawString("y", fntmoji, Brushes.Black, 174, 0)
            ggb.DrawString("=" & ykotae.ToString, fnt, Brushes.Black, 206, 7)


            gg.DrawImage(rutovas, 10, 310, 400, 250)
        End If

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Both values on the answer row come straight from Form21.
        ggb.DrawString("答", fnt2, Brushes.Black, 150, 16)
        ggb.DrawString("=", fnt, Brushes.Black, 255, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 224, 0)
        ggb.DrawString(xkotae.ToString & " ,", fnt, Brushes.Black, 286, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 374, 0)
        ggb.DrawString("=" & ykotae.ToString, fnt, Brushes.Black, 406, 7)
        gg.DrawImage(rutovas, 10, 350, 400, 250)
        PictureBox1.Image = canvas

    End Sub
    ''' <summary>
    ''' Counts by deleting every occurrence and comparing lengths, so it returns the number of
    ''' removed characters. For a one-character ssc this is the number of occurrences; for "ab" in
    ''' "abab" it is 4. An empty ssc makes String.Replace throw.
    ''' </summary>
    Public Function countchar(ByVal ss As String, ByVal ssc As String) As Integer
        Dim sb As String = ss.Replace(ssc, "")
        'Replaceによって消された文字の数を返す
        Return ss.Length - sb.Length
    End Function

    ''' <summary>
    ''' Estimates the drawn width of sss in pixels: 31 per full-width ×, ÷ or ＋, 18 per '-', '(' or
    ''' ')', 15 per ASCII space, 40 per full-width space, 30 per other character, plus 7. For
    ''' '3×(x)', one operator, two brackets and two other characters give 60+31+36+7 = 134.
    ''' </summary>
    Public Function dotsu(sss As String) As Integer
        '個別カウント
        Dim k1, k2, k3, k4 As Integer

        k1 = countchar(sss, "×")
        k2 = countchar(sss, "÷")
        k3 = countchar(sss, "＋")
        Dim kaken As Integer = k1 + k2 + k3
        Dim k5, k6, k7 As Integer

        ' The minus counted here is the ASCII hyphen, while the plus above is the full-width ＋, so
        ' an ASCII '+' falls into the 30-pixel group.
        k4 = countchar(sss, "-")

        k6 = countchar(sss, "(")
        k7 = countchar(sss, ")")
        Dim keae As Integer = k4 + k6 + k7
        Dim k7a As Integer = countchar(sss, " ")
        Dim k8a As Integer = countchar(sss, "　")
        Dim zenkaku As Integer = sss.Length - kaken - keae - k7a - k8a

        dotsu = zenkaku * 30 + kaken * 31 + keae * 18 + k7a * 15 + k8a * 40 + 7

        Return dotsu
    End Function

    ''' <summary>
    ''' Button2, 3, 4, 6, 7 and 8 each only show another form through its default instance and pass
    ''' it no data.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form26.Show()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form27.Show()

    End Sub

    ''' <summary>
    ''' Lays out substitution. Equation one is rewritten as y in terms of x and labelled (1), and
    ''' (1) is put into equation two. The collected x equation and x are shown, then x goes back
    ''' into (1) to get y. The rewriting only flips signs by whether y1 is positive and ignores its
    ''' size.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim x1, x2, y1, y2, Ykekka, X As Integer
        Dim Xkekka As Integer
        Dim pattern As Integer
        x1 = Form21.fa1
        x2 = Form21.fa2
        y1 = Form21.ba1
        y2 = Form21.ba2
        Dim Kx1 As String
        Dim Kx2 As String
        Dim Ky1 As String
        Dim Ky2 As String
        Dim Y1kekka, Y2kekka, XY1 As String

        Dim XY2 As String
        Dim len1, len2, len3, len4 As Integer

        Kx1 = Form21.f1
        Kx2 = Form21.f2
        Ky1 = Form21.b1
        Ky2 = Form21.b2
        Dim xkotae As Integer
        Dim ykotae As Integer

        xkotae = Form21.kota1

        ykotae = Form21.kota2
        Dim da1 As Integer
        Dim da2 As Integer
        da1 = Form21.da1
        da2 = Form21.da2

        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas

        ' pattern records the signs of both y coefficients. If either is 0, none of these lines
        ' matches and pattern stays 0, so the Select below takes no case and Xkekka and Ykekka are
        ' shown as 0.
        If y1 > 0 And y2 > 0 Then pattern = 1
        If y1 > 0 And y2 < 0 Then pattern = 2
        If y1 < 0 And y2 < 0 Then pattern = 3
        If y1 < 0 And y2 > 0 Then pattern = 4

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 65, 0)
        len1 = Kx1.Length * 28
        ggb.DrawString(Kx1, fnt, Brushes.Black, 65 - len1, 7)
        ggb.DrawString(Ky1, fnt, Brushes.Black, 96, 7)
        len2 = Ky1.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 96 + len2, 0)
        ggb.DrawString("=" & da1.ToString, fnt, Brushes.Black, 127 + len2, 7)
        ggb.DrawString("の式を変形すると", fnt2, Brushes.Black, 270, 16)


        gg.DrawImage(rutovas, 0, 0, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        len2 = Ky1.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 96 + len2, 0)
        ' For y1 > 0 the row reads y = da1 − x1·x, and for y1 < 0 it reads y = −da1 + x1·x. The
        ' sign written before x1 is flipped when x1 is negative, so its absolute value follows;
        ' da1 = 7, x1 = 2 gives '=7-2'.
        If y1 > 0 Then

            If x1 > 0 Then
                XY1 = da1.ToString & "-" & x1.ToString
            Else

                XY1 = da1.ToString & "+" & Math.Abs(x1).ToString
            End If
            ggb.DrawString("=" & XY1, fnt, Brushes.Black, 127 + len2, 7)

            ' Estimates where the trailing x goes from the digit counts plus 90. For '7-2' this is
            ' 28+28+90 = 146, so x is drawn at 268, and the (1) label is placed after it.
            len3 = Math.Abs(x1).ToString.Length * 28 + da1.ToString.Length * 28 + 90
            ggb.DrawString("x", fntmoji, Brushes.Black, 122 + len3, 0)
        Else

            If x1 > 0 Then
                XY1 = (da1 * -1).ToString & "+" & x1.ToString
            Else

                XY1 = (da1 * -1).ToString & "-" & Math.Abs(x1).ToString
            End If
            ggb.DrawString("=" & XY1, fnt, Brushes.Black, 127 + len2, 7)
            len3 = Math.Abs(x1).ToString.Length * 28 + (da1 * -1).ToString.Length * 28 + 90
            ggb.DrawString("x", fntmoji, Brushes.Black, 122 + len3, 0)
        End If
        ggb.DrawString("･･････(1)", fnt2, Brushes.Black, 160 + len3, 16)
        gg.DrawImage(rutovas, 0, 40, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        ggb.DrawString("(1)の式を下の式に代入すると", fnt2, Brushes.Black, 96, 7)

        gg.DrawImage(rutovas, 0, 80, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("x", fntmoji, Brushes.Black, 65, 0)
        len1 = Kx2.Length * 28
        ggb.DrawString(Kx2, fnt, Brushes.Black, 65 - len1, 7)
        ggb.DrawString(Ky2, fnt, Brushes.Black, 96, 7)
        ' The bracketed expression reuses Ky1's width and len3 from row (1) to place its x and
        ' closing bracket.
        len2 = Ky1.Length * 28
        ggb.DrawString("(" & XY1, fnt, Brushes.Black, 96 + len2, 7)

        ggb.DrawString("x", fntmoji, Brushes.Black, 55 + len2 + len3, 0)
        ggb.DrawString(")=" & da2.ToString, fnt, Brushes.Black, 90 + len2 + len3, 7)


        gg.DrawImage(rutovas, 0, 115, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        ' Shifts these two rows 200 pixels right of the equation layout.
        len4 = 200

        ' Each case is the x equation got by putting (1) into equation two with y coefficients of
        ' ±1. For pattern 1, x2x + (da1 − x1x) = da2 gives (x2 − x1)x = da2 − da1. Pattern 2
        ' subtracts (1) instead, giving (x1 + x2)x = da1 + da2. Patterns 3 and 4 repeat the
        ' formulas of 1 and 2.
        Select Case pattern
            Case 1
                Xkekka = x2 - x1
                Ykekka = da2 - da1

            Case 2
                Xkekka = x1 + x2
                Ykekka = da2 + da1


            Case 3
                Xkekka = x2 - x1
                Ykekka = da2 - da1

            Case 4
                Xkekka = x2 + x1
                Ykekka = da2 + da1

        End Select

        ggb.DrawString("x", fntmoji, Brushes.Black, 65 + len4, 0)
        len1 = Xkekka.ToString.Length * 28
        ggb.DrawString(Xkekka.ToString, fnt, Brushes.Black, 65 - len1 + len4, 7)
        ggb.DrawString("=" & Ykekka.ToString, fnt, Brushes.Black, 95 + len4, 7)
        gg.DrawImage(rutovas, 0, 150, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        len4 = 200
        ggb.DrawString("x", fntmoji, Brushes.Black, 65 + len4, 0)
        ' As in Button1, x is Form21's answer, not Ykekka divided by Xkekka.
        ggb.DrawString("=" & xkotae.ToString, fnt, Brushes.Black, 95 + len4, 7)
        gg.DrawImage(rutovas, 0, 185, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        ggb.DrawString("x", fntmoji, Brushes.Black, 0, 0)

        ggb.DrawString("の解を(1)の式に代入すると", fnt2, Brushes.Black, 31, 16)


        gg.DrawImage(rutovas, 0, 220, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

        len2 = Ky1.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 96 + len2, 0)
        If y1 > 0 Then

            If x1 > 0 Then
                XY1 = da1 & "-" & x1
            Else

                XY1 = da1 & "+" & Math.Abs(x1)
            End If
            ' Y2kekka is reused as text for x. A negative x is bracketed so the product reads
            ' '2×(−3)'.
            If xkotae < 0 Then
                Y2kekka = "(" & xkotae.ToString & ")"
            Else
                Y2kekka = xkotae.ToString
            End If
            ggb.DrawString("=" & XY1, fnt, Brushes.Black, 127 + len2, 7)
            len3 = Math.Abs(x1).ToString.Length * 28 + da1.ToString.Length * 28 + 90
        Else

            If x1 > 0 Then
                XY1 = da1 * -1 & "+" & x1
            Else

                XY1 = da1 * -1 & "-" & Math.Abs(x1)
            End If
            If xkotae < 0 Then
                Y2kekka = "(" & xkotae.ToString & ")"
            Else
                Y2kekka = xkotae.ToString
            End If
            ggb.DrawString("=" & XY1, fnt, Brushes.Black, 127 + len2, 7)
            len3 = Math.Abs(x1).ToString.Length * 28 + (da1 * -1).ToString.Length * 28 + 90
        End If
        ggb.DrawString("×" & Y2kekka, fnt, Brushes.Black, 122 + len3, 7)
        gg.DrawImage(rutovas, 0, 255, 400, 250)

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        len2 = Ky1.Length * 28
        ggb.DrawString("y", fntmoji, Brushes.Black, 96 + len2, 0)
        XY1 = ""
        If y1 > 0 Then
            ' Writes the constant and the product −x1·xkotae side by side without adding them; a
            ' negative product carries its own minus. So x1 = 2, xkotae = 3 and da1 = 7 give
            ' '7-6'. The y1 < 0 branch does the same with −da1 and +x1·xkotae.
            If x1 * xkotae * -1 >= 0 Then
                XY1 = da1 & "+" & (x1 * xkotae * -1)
            Else
                XY1 = da1 & (x1 * xkotae * -1)
            End If
            ' When both the product and da1 are 0, the row shows just '0', which also drops the
            ' final y row below.
            If x1 * xkotae = 0 And da1 = 0 Then
                XY1 = "0"
            End If
            ggb.DrawString("=" & XY1, fnt, Brushes.Black, 127 + len2, 7)
            len3 = Math.Abs(x1).ToString.Length * 28 + da1.ToString.Length * 28 + 90
        Else
            If x1 * xkotae >= 0 Then
                XY1 = (da1 * -1) & "+" & x1 * xkotae
            Else
                XY1 = (da1 * -1) & x1 * xkotae

            End If
            If x1 * xkotae = 0 And da1 = 0 Then
                XY1 = "0"
            End If
            ggb.DrawString("=" & XY1, fnt, Brushes.Black, 127 + len2, 7)
            len3 = Math.Abs(x1).ToString.Length * 28 + (da1 * -1).ToString.Length * 28 + 90
        End If
        gg.DrawImage(rutovas, 0, 293, 400, 250)

        ' Skipped when the expression is already '0'. Otherwise it shows Form21's y value, not an
        ' evaluation of XY1.
        If XY1 = "0" Then
        Else
            ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
            len2 = Ky1.Length * 28
            ggb.DrawString("y", fntmoji, Brushes.Black, 96 + len2, 0)
            ggb.DrawString("=" & ykotae.ToString, fnt, Brushes.Black, 127 + len2, 7)
            gg.DrawImage(rutovas, 0, 333, 400, 250)
        End If

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ggb.DrawString("答", fnt2, Brushes.Black, 150, 16)
        ggb.DrawString("=", fnt, Brushes.Black, 255, 7)
        ggb.DrawString("x", fntmoji, Brushes.Black, 224, 0)
        ggb.DrawString(xkotae.ToString & " ,", fnt, Brushes.Black, 286, 7)
        ggb.DrawString("y", fntmoji, Brushes.Black, 374, 0)
        ggb.DrawString("=" & ykotae.ToString, fnt, Brushes.Black, 406, 7)

        ' The answer row is pasted at x 10, while the rows above start at 0.
        gg.DrawImage(rutovas, 10, 373, 400, 250)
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
