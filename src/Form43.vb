' Renders a step-by-step elimination solution of a two-variable linear system as a picture, using
' coefficients and answers already stored in Form41's fields. Button1_Click reads those fields and
' picks one of three layouts from Form41.moncase. It builds the solution row by row: each row is
' drawn full size into the bunvas buffer through ggb, then copied, scaled down, onto the shared
' canvas through gg. Fractions and signed numbers are composed by bun in a second scratch bitmap,
' which it stamps onto bunvas, so each bun call must come after its row's buffer is cleared. The
' load handler shows a shrunk copy of Form41's picture, and the remaining buttons open other
' forms.
Imports System.Drawing.Drawing2D
Public Class Form43
    ''' <summary>
    ''' Output surface for the whole solution, 700x600; every row ends up here and PictureBox1
    ''' displays it.
    ''' </summary>
    Public canvas As New Bitmap(700, 600)
    Public gg As Graphics = Graphics.FromImage(canvas)
    Dim mgaa As New Bitmap(700, 250)
    Dim g As Graphics = Graphics.FromImage(mgaa)
    ''' <summary>
    ''' Scratch bitmap for one number or fraction built by bun; its top band is filled white before
    ''' each use, then the whole bitmap is stamped onto bunvas.
    ''' </summary>
    Dim mgbb As New Bitmap(700, 160)
    Dim gb As Graphics = Graphics.FromImage(mgbb)
    ''' <summary>
    ''' Row buffer: each line of the solution is drawn here at full size and copied onto canvas
    ''' shrunk to 400x150, a factor of about 0.57 across and 0.6 down.
    ''' </summary>
    Dim bunvas As New Bitmap(700, 250)
    ''' <summary>
    ''' Thumbnail shown in PictureBox2, filled once when the form loads.
    ''' </summary>
    Dim img13 As New Bitmap(214, 120)
    Dim ggb As Graphics = Graphics.FromImage(bunvas)
    Dim g13 As Graphics = Graphics.FromImage(img13)
    ''' <summary>
    ''' Draws the subtraction rule under the second equation, directly in canvas coordinates.
    ''' </summary>
    Dim pen As New Pen(Color.Black, 4)
    ''' <summary>
    ''' Digits and symbols use this 40-point font; the layout code assumes about 30 px per character
    ''' of it when right-aligning numbers.
    ''' </summary>
    Dim fnt As New Font("ＭＳ Ｐゴシック", 40)
    ''' <summary>
    ''' Smaller font for the Japanese instruction sentences and the answer label.
    ''' </summary>
    Dim fnt2 As New Font("ＭＳ Ｐゴシック", 30)
    Dim rnd As New Random()
    Dim fatai As Integer


    ''' <summary>
    ''' Bold italic face used only for the variable letters x and y and the text that bun appends.
    ''' </summary>
    Dim fntmoji As New Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)
    ''' <summary>
    ''' Pen for fraction bars drawn by bun.
    ''' </summary>
    Dim bunpen As New Pen(Color.Black, 4)
    Private Sub Form43_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copies Form41's current image, so Form41's picture box must already hold one when this
        ' form loads.
        Dim mff As New Bitmap(Form41.PictureBox1.Image)
        g13.InterpolationMode = InterpolationMode.HighQualityBicubic
        ' The copy is scaled to 350x120 but img13 is only 214 wide, so only the left part of the
        ' scaled picture survives; the copy is disposed once its pixels are drawn.
        g13.DrawImage(mff, 0, 0, 350, 120)
        mff.Dispose()
        PictureBox2.Image = img13
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' In the rows below, fa* values print as x coefficients, ba* values as y coefficients or
        ' multipliers, da* values as right-hand sides, and kota1..kota4 as the answer x =
        ' kota1/kota3, y = kota2/kota4.
        Dim a As Integer = Form41.fa1
        Dim b As Integer = Form41.fa2
        Dim c As Integer = Form41.fa2u
        Dim d As Integer = Form41.fa2s
        Dim ee As Integer = Form41.ba1
        Dim ea, e1u As Integer
        Dim f As Integer = Form41.ba2
        ea = Form41.ba1u
        Dim ff As Integer = Form41.ba2u
        e1u = Form41.ba1s
        Dim gg2 As Integer = Form41.ba2s
        Dim h, j, k, l, m, n, o, p, q, r As Integer
        Dim s As Integer = Form41.da1
        Dim t As Integer = Form41.da2
        h = Form41.da2u
        j = Form41.da2s
        o = Form41.kota1
        p = Form41.kota2
        q = Form41.kota3
        r = Form41.kota4
        Dim moncase As Integer = Form41.moncase
        ' Clears the part of canvas that PictureBox1 shows before the new solution is drawn over
        ' it.
        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas
        Dim rect As New Rectangle(0, 30, 1000, 70)
        Dim rect2 As New Rectangle(0, 0, rect.Width, rect.Height)
        ' Layout 0 multiplies only the lower equation; layouts 1 and 2 multiply both, with layout
        ' 1 printing the lower x coefficient and constant as quotients c*gg2/d and h*gg2/j, and
        ' layout 2 as plain products b*gg2 and t*gg2.
        Select Case moncase
            Case 0
                ' Each row follows one pattern: clear the top 160 rows of bunvas to white, draw
                ' the row at full size, then copy bunvas onto canvas at the row's height, from 0
                ' for the header down to the answer row.
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("下の式に " & ee.ToString & " をかける", fnt2, Brushes.Black, 0, 0)
                gg.DrawImage(bunvas, 0, 0, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("y", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                ' Right-aligns the coefficient so it ends at x = 140, where the letter begins: 30
                ' px per digit, so a = 3 starts at 110 and a = 12 at 80.
                k = a.ToString.Length * 30
                ggb.DrawString(a.ToString, fnt, Brushes.Black, 140 - k, 0)
                Dim bu As String
                ' A positive coefficient gets an explicit plus; a negative one already carries its
                ' minus from ToString.
                If ee > 0 Then
                    bu = "+" & ee.ToString
                Else
                    bu = ee.ToString
                End If
                ' The offset counts the characters of ee alone, not of bu, so ee = 2 puts "+2" at
                ' 230.
                l = ee.ToString.Length * 30
                ggb.DrawString(bu, fnt, Brushes.Black, 260 - l, 0)
                m = s.ToString.Length * 30
                ggb.DrawString(s.ToString, fnt, Brushes.Black, 470 - m, 0)
                gg.DrawImage(bunvas, 0, 25, 400, 150)

                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("y", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                k = c.ToString.Length * 30
                ggb.DrawString(c.ToString, fnt, Brushes.Black, 140 - k, 0)
                If ee > 0 Then
                    bu = "+" & ee.ToString
                Else
                    bu = ee.ToString
                End If
                l = ee.ToString.Length * 30
                ggb.DrawString(bu, fnt, Brushes.Black, 260 - l, 0)
                ' The lower equation's constant is shown already multiplied by ee.
                m = (t * ee).ToString.Length * 30
                ggb.DrawString((t * ee).ToString, fnt, Brushes.Black, 470 - m, 0)
                ' The "-)" prefix marks this row as the one subtracted from the row above.
                ggb.DrawString("-)", fnt, Brushes.Black, 5, 0)
                gg.DrawImage(bunvas, 0, 55, 400, 150)
                ' Drawn straight on canvas, between the second row (top 55) and the difference row
                ' (top 95).
                gg.DrawLine(pen, 5, 90, 300, 90)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                ' Difference row: x's coefficient printed as a - 1, the constant as s - t*ee; e.g.
                ' s = 7, t = 1, ee = 2 gives 5. The number is handed to DrawString and converted
                ' to text implicitly.
                k = (a - 1).ToString.Length * 30
                ggb.DrawString(a - 1, fnt, Brushes.Black, 140 - k, 0)
                m = (s - t * ee).ToString.Length * 30
                ggb.DrawString((s - t * ee).ToString, fnt, Brushes.Black, 470 - m, 0)
                gg.DrawImage(bunvas, 0, 95, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                ' The x value is right-aligned to end at 470, the same edge as the constants above
                ' it.
                n = (o).ToString.Length * 30
                ggb.DrawString((o).ToString, fnt, Brushes.Black, 470 - n, 0)
                gg.DrawImage(bunvas, 0, 125, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 0, -16)
                ggb.DrawString("の解を下の式に代入すると", fnt2, Brushes.Black, 30, 0)
                gg.DrawImage(bunvas, 0, 160, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("y", fntmoji, Brushes.Black, 190, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 220, 0)
                ' Substitution row: "o+ee" is right-aligned to end at 190 just before y, and t*ee
                ' follows the equals sign; for o = 3, ee = 2 the 3-character string starts at 100.
                bu = (o).ToString & "+" & ee.ToString
                k = (bu).Length * 30
                ggb.DrawString(bu, fnt, Brushes.Black, 190 - k, 0)

                ggb.DrawString((t * ee).ToString, fnt, Brushes.Black, 250, 0)
                gg.DrawImage(bunvas, 0, 190, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("y", fntmoji, Brushes.Black, 190, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 220, 0)
                k = ee.ToString.Length * 30

                ggb.DrawString(ee.ToString, fnt, Brushes.Black, 190 - k - 3, 0)

                ' Moves o across the equals sign, leaving ee times y on the left and t*ee - o on
                ' the right.
                ggb.DrawString((t * ee - o).ToString, fnt, Brushes.Black, 250, 0)
                gg.DrawImage(bunvas, 0, 225, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ' From here text sits 25 px lower so it lines up with the middle of a two-line
                ' fraction from bun, whose numerator is at 0 and denominator at 45.
                ggb.DrawString("=", fnt, Brushes.Black, 197, 25)
                ggb.DrawString("y", fntmoji, Brushes.Black, 167, 18)
                ' Zero is passed as 0/1 with sign mode 0 because bun treats a zero product as
                ' negative and mode 1 would print "-0"; otherwise mode 1 shows a minus only for a
                ' negative p/r.
                If p = 0 Then
                    bun(240, 0, 0, 1, 0, "0")
                Else
                    bun(240, 0, p, r, 1, "0")
                End If

                gg.DrawImage(bunvas, 10, 265, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ' Answer row: the bun call at 440 stamps its bitmap from x = 440 rightward, so all
                ' labels here lie left of it.
                ggb.DrawString("答", fnt2, Brushes.Black, 150, 25)
                ggb.DrawString("=", fnt, Brushes.Black, 255, 25)
                ggb.DrawString("x", fntmoji, Brushes.Black, 224, 18)
                ggb.DrawString(o.ToString & " ,", fnt, Brushes.Black, 286, 25)
                ggb.DrawString("y", fntmoji, Brushes.Black, 374, 18)
                ggb.DrawString("=", fnt, Brushes.Black, 406, 25)
                If p = 0 Then
                    bun(440, 0, 0, 1, 0, "0")
                Else
                    bun(440, 0, p, r, 1, "0")
                End If

                gg.DrawImage(bunvas, 10, 325, 400, 150)
            Case 1
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ' Header names both multipliers: e1u for the upper equation and gg2 for the lower.
                ggb.DrawString("上の式に " & e1u.ToString & "，下の式に " & gg2.ToString & " をかける", fnt2, Brushes.Black, 0, 0)
                gg.DrawImage(bunvas, 0, 0, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("y", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                k = (a * e1u).ToString.Length * 30
                ggb.DrawString((a * e1u).ToString, fnt, Brushes.Black, 140 - k, 0)
                Dim bu As String
                If ea > 0 Then
                    bu = "+" & ea.ToString
                Else
                    bu = ea.ToString
                End If
                ' Unlike layout 0, the offset subtracts one character for the sign, so "+12"
                ' starts at 200 and "-5" at 230.
                l = bu.Length * 30 - 30
                ggb.DrawString(bu, fnt, Brushes.Black, 260 - l, 0)
                m = (s * e1u).ToString.Length * 30
                ggb.DrawString((s * e1u).ToString, fnt, Brushes.Black, 470 - m, 0)
                gg.DrawImage(bunvas, 0, 25, 400, 150)

                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("y", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                ' The / operator is floating-point division, so a quotient that is not whole
                ' prints with its decimal digits, and its width is counted at 30 px per character
                ' including the point.
                k = (c * gg2 / d).ToString.Length * 30
                ggb.DrawString((c * gg2 / d).ToString, fnt, Brushes.Black, 140 - k, 0)
                If ff > 0 Then
                    bu = "+" & ff.ToString
                Else
                    bu = ff.ToString
                End If
                l = bu.Length * 30 - 30
                ggb.DrawString(bu, fnt, Brushes.Black, 260 - l, 0)
                m = (h * gg2 / j).ToString.Length * 30
                ggb.DrawString((h * gg2 / j).ToString, fnt, Brushes.Black, 470 - m, 0)
                ggb.DrawString("-)", fnt, Brushes.Black, 5, 0)
                gg.DrawImage(bunvas, 0, 55, 400, 150)
                gg.DrawLine(pen, 5, 90, 300, 90)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                k = (a * e1u - (c * gg2 / d)).ToString.Length * 30
                ggb.DrawString(a * e1u - (c * gg2 / d), fnt, Brushes.Black, 140 - k, 0)
                m = (s * e1u - (h * gg2 / j)).ToString.Length * 30
                ggb.DrawString((s * e1u - (h * gg2 / j)).ToString, fnt, Brushes.Black, 470 - m, 0)
                gg.DrawImage(bunvas, 0, 95, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ' x = o/q is drawn as a fraction by bun; the letter and equals sign sit at y 18
                ' and 25 beside it.
                ggb.DrawString("x", fntmoji, Brushes.Black, 290, 18)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 25)
                If o = 0 Then
                    bun(355, 0, 0, 1, 0, "0")
                Else
                    bun(355, 0, o, q, 1, "0")
                End If

                gg.DrawImage(bunvas, 0, 125, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 0, -16)
                ggb.DrawString("の解を下の式に代入すると", fnt2, Brushes.Black, 30, 0)
                gg.DrawImage(bunvas, 0, 190, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("y", fntmoji, Brushes.Black, 190, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 220, 0)
                ' Substitution row: the x term becomes c*gg2*o/d/q, the lower x coefficient times
                ' the x answer, followed by "+" and then y; the right side is again h*gg2/j.
                bu = (((c * gg2 * o) / d / q).ToString) & "+"
                k = bu.Length * 30
                ggb.DrawString(bu, fnt, Brushes.Black, 190 - k, 0)
                ggb.DrawString((h * gg2 / j).ToString, fnt, Brushes.Black, 250, 0)
                gg.DrawImage(bunvas, 0, 220, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("=", fnt, Brushes.Black, 197, 25)
                ggb.DrawString("y", fntmoji, Brushes.Black, 167, 18)
                If p = 0 Then
                    bun(240, 0, 0, 1, 0, "0")
                Else
                    bun(240, 0, p, r, 1, "0")
                End If

                gg.DrawImage(bunvas, 10, 265, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ' Order matters here: each bun call copies its bitmap's white band onto bunvas
                ' from its x rightward, so the y label at 374 and "=" at 406 come after the x
                ' fraction at 240, and the comma at 344 is drawn last.
                ggb.DrawString("答", fnt2, Brushes.Black, 100, 25)
                ggb.DrawString("=", fnt, Brushes.Black, 205, 25)
                ggb.DrawString("x", fntmoji, Brushes.Black, 174, 18)
                If o = 0 Then
                    bun(240, 0, 0, 1, 0, "0")
                Else
                    bun(240, 0, o, q, 1, "0")
                End If
                ggb.DrawString("y", fntmoji, Brushes.Black, 374, 18)
                ggb.DrawString("=", fnt, Brushes.Black, 406, 25)

                If p = 0 Then
                    bun(440, 0, 0, 1, 0, "0")
                Else
                    bun(440, 0, p, r, 1, "0")
                End If

                ggb.DrawString(",", fnt, Brushes.Black, 344, 25)
                gg.DrawImage(bunvas, 10, 325, 400, 150)
            Case 2
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("上の式に " & e1u.ToString & "，下の式に " & gg2.ToString & " をかける", fnt2, Brushes.Black, 0, 0)
                gg.DrawImage(bunvas, 0, 0, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("y", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                k = (a * e1u).ToString.Length * 30
                ggb.DrawString((a * e1u).ToString, fnt, Brushes.Black, 140 - k, 0)
                Dim bu As String
                If ea > 0 Then
                    bu = "+" & ea.ToString
                Else
                    bu = ea.ToString
                End If
                l = bu.Length * 30 - 30
                ggb.DrawString(bu, fnt, Brushes.Black, 260 - l, 0)
                m = (s * e1u).ToString.Length * 30
                ggb.DrawString((s * e1u).ToString, fnt, Brushes.Black, 470 - m, 0)
                gg.DrawImage(bunvas, 0, 25, 400, 150)

                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("y", fntmoji, Brushes.Black, 290, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                k = (b * gg2).ToString.Length * 30
                ggb.DrawString((b * gg2).ToString, fnt, Brushes.Black, 140 - k, 0)
                If ff > 0 Then
                    bu = "+" & ff.ToString
                Else
                    bu = ff.ToString
                End If
                l = bu.Length * 30 - 30
                ggb.DrawString(bu, fnt, Brushes.Black, 260 - l, 0)
                m = (t * gg2).ToString.Length * 30
                ggb.DrawString((t * gg2).ToString, fnt, Brushes.Black, 470 - m, 0)
                ggb.DrawString("-)", fnt, Brushes.Black, 5, 0)
                gg.DrawImage(bunvas, 0, 55, 400, 150)
                gg.DrawLine(pen, 5, 90, 300, 90)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 140, -8)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 0)
                k = (a * e1u - (b * gg2)).ToString.Length * 30
                ggb.DrawString(a * e1u - (b * gg2), fnt, Brushes.Black, 140 - k, 0)
                m = (s * e1u - (t * gg2)).ToString.Length * 30
                ggb.DrawString((s * e1u - (t * gg2)).ToString, fnt, Brushes.Black, 470 - m, 0)
                gg.DrawImage(bunvas, 0, 95, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 290, 18)
                ggb.DrawString("=", fnt, Brushes.Black, 320, 25)
                If o = 0 Then
                    bun(355, 0, 0, 1, 0, "0")
                Else
                    bun(355, 0, o, q, 1, "0")
                End If

                gg.DrawImage(bunvas, 0, 125, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("x", fntmoji, Brushes.Black, 0, -16)
                ggb.DrawString("の解を下の式に代入すると", fnt2, Brushes.Black, 30, 0)
                gg.DrawImage(bunvas, 0, 190, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)

                ' Builds the x term of the substitution row as the fraction (b*gg2*o)/q in reduced
                ' form before bun draws it.
                Dim ncc, mcc, ucc As Integer
                ncc = b * gg2 * o
                mcc = q
                ucc = 1

                ' Keeps the largest i up to 100 dividing both; e.g. 12 and 8 give 4, so the
                ' fraction becomes 3/2. A common factor above 100 is not found, and when ncc is 0
                ' every i divides it, so ucc becomes the largest divisor of q up to 100.
                For i As Integer = 1 To 100
                    If ncc Mod i = 0 And mcc Mod i = 0 Then
                        ucc = i

                    End If
                Next

                ' Both divisions are exact because ucc divides each value, so assigning the result
                ' back to Integer loses nothing.
                ncc = ncc / ucc
                mcc = mcc / ucc
                ' bun returns how far right its drawing reached from x = 100, so the rest of the
                ' row is placed at 100 + k.
                k = bun(100, 0, ncc, mcc, 1, "0")
                '乗数1の分数
                ggb.DrawString("+", fnt, Brushes.Black, 100 + k, 23)
                ggb.DrawString("y", fntmoji, Brushes.Black, 130 + k, 15)
                ggb.DrawString("=", fnt, Brushes.Black, 160 + k, 23)
                ' The right side is t*gg2, matching the multiplied lower equation above.
                ggb.DrawString((t * gg2).ToString, fnt, Brushes.Black, 190 + k, 23)

                gg.DrawImage(bunvas, 0, 220, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("=", fnt, Brushes.Black, 197, 25)
                ggb.DrawString("y", fntmoji, Brushes.Black, 167, 18)
                If p = 0 Then
                    bun(240, 0, 0, 1, 0, "0")
                Else
                    bun(240, 0, p, r, 1, "0")
                End If

                ' The last two rows of this layout sit 20 and 30 px lower than in layout 1.
                gg.DrawImage(bunvas, 10, 285, 400, 150)
                ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
                ggb.DrawString("答", fnt2, Brushes.Black, 100, 25)
                ggb.DrawString("=", fnt, Brushes.Black, 205, 25)
                ggb.DrawString("x", fntmoji, Brushes.Black, 174, 18)
                If o = 0 Then
                    bun(240, 0, 0, 1, 0, "0")
                Else
                    bun(240, 0, o, q, 1, "0")
                End If
                ggb.DrawString("y", fntmoji, Brushes.Black, 374, 18)
                ggb.DrawString("=", fnt, Brushes.Black, 406, 25)

                If p = 0 Then
                    bun(440, 0, 0, 1, 0, "0")
                Else
                    bun(440, 0, p, r, 1, "0")
                End If

                ggb.DrawString(",", fnt, Brushes.Black, 344, 25)
                gg.DrawImage(bunvas, 10, 355, 400, 150)
        End Select
        PictureBox1.Image = canvas
    End Sub
    ''' <summary>
    ''' Counts a single character by removing every occurrence and comparing lengths; "1×2×3" with
    ''' "×" gives 5 - 3 = 2.
    ''' </summary>
    Function countchar(ByVal ss As String, ByVal ssc As String) As Integer
        Dim s As String
        s = ss.Replace(ssc, "")
        Return ss.Length - s.Length
    End Function
    ''' <summary>
    ''' Estimates a string's pixel width: 31 px per ×, ÷ or full-width ＋, 18 per -, ( or ), 15 per
    ''' half-width space, 40 per full-width space, 30 for every other character, plus 7. For
    ''' "3×(2)": 2*30 + 31 + 2*18 + 7 = 134.
    ''' </summary>
    Function dotsu(ByVal sss As String) As Integer
        Dim kake, waru, tasi, marua, maruc, marua2, marua1 As Integer
        Dim moji As Integer

        kake = countchar(sss, "×")
        waru = countchar(sss, "÷")
        tasi = countchar(sss, "＋")
        marua = kake + waru + tasi
        marua1 = countchar(sss, "-")
        marua2 = countchar(sss, "(")
        maruc = countchar(sss, ")")
        maruc = marua1 + marua2 + maruc

        Dim mc = countchar(sss, " ")
        Dim me1 = countchar(sss, "　")
        moji = sss.Length - marua - maruc - mc - me1
        dotsu = moji * 30 + marua * 31 + maruc * 18 + mc * 15 + me1 * 40 + 7
    End Function
    ''' <summary>
    ''' Draws buna/bunb into mgbb as a whole number when |bunb| is 1 or as a stacked fraction,
    ''' optionally after a sign and before the text moji ("0" means none), then stamps mgbb onto
    ''' bunvas at (xx, yy). Returns the x just past the drawing, relative to xx.
    ''' </summary>
    Function bun(ByVal xx As Integer, ByVal yy As Integer, ByVal buna As Integer, ByVal bunb As Integer, ByVal fu As Integer, ByVal moji As String) As Integer
        Dim k, cc, s As Integer
        Dim n, m, buna2, bunb2 As String
        ' Only the top 100 rows are filled, so the stamped bitmap paints white over bunvas in that
        ' band from xx rightward.
        gb.FillRectangle(Brushes.White, 0, 0, 1000, 100)
        ' Signs are stripped here and decided from the product of numerator and denominator.
        buna2 = Math.Abs(buna).ToString
        bunb2 = Math.Abs(bunb).ToString
        Dim ma As Integer
        ' A zero numerator or denominator gives ma = -1.
        If buna * bunb > 0 Then
            ma = 1
        Else
            ma = -1
        End If
        ' fu = 0 draws no sign, fu = 1 draws a minus only for negative values, and any other fu
        ' draws + or -. A drawn sign takes 35 px, so k shifts the number right.
        If fu = 0 Then
            k = 0
        Else
            If ma = -1 Then
                gb.DrawString("-", fnt, Brushes.Black, 0, 23)
                k = 35
            Else
                If fu = 1 Then
                    k = 0

                Else
                    gb.DrawString("+", fnt, Brushes.Black, 0, 23)

                    k = 35
                End If
            End If

        End If

        ' Whole number: a bare 1 is omitted when a letter follows, so 1 with moji "x" gives just
        ' x, while 1 with "0" prints the digit.
        If Math.Abs(bunb) = 1 Then
            If buna2 = 1 Then
                If moji = "0" Then
                    gb.DrawString(buna2, fnt, Brushes.Black, k, 23)
                    cc = buna2.Length * 30
                    s = k + cc

                Else
                    s = k
                End If
            Else
                gb.DrawString(buna2, fnt, Brushes.Black, k, 23)
                cc = buna2.Length * 30
                s = k + cc
            End If
        Else
            Dim mk As Integer
            ' Centres the shorter part by half the 30 px-per-digit difference; 3 digits over 1
            ' gives 30.
            mk = Math.Abs(bunb2.Length - buna2.Length) * 30 / 2
            If buna2.Length > bunb2.Length Then
                ' Numerator at y 0, denominator at y 45, bar at y 50 spanning the longer part plus
                ' 13 px.
                gb.DrawString(bunb2, fnt, Brushes.Black, 3 + k + mk, 45)
                gb.DrawString(buna2, fnt, Brushes.Black, 3 + k, 0)
                cc = buna2.Length * 30 + 13
            Else
                gb.DrawString(bunb2, fnt, Brushes.Black, 3 + k, 45)
                gb.DrawString(buna2, fnt, Brushes.Black, 3 + mk + k, 0)
                cc = bunb2.Length * 30 + 13
            End If

            gb.DrawLine(bunpen, 5 + k, 50, k + cc, 50)
            s = k + cc - 4
        End If
        ' With a text, it is drawn at s and s advances 30 px per character plus 10.
        If moji = "0" Then

        Else
            gb.DrawString(moji, fntmoji, Brushes.Black, s, 15)
            s = s + moji.Length * 30 + 10
        End If

        ' Stamped at native size, unlike the rows, so the offsets here are in bunvas pixels.
        ggb.DrawImage(mgbb, xx, yy)


        Return s
    End Function


    ''' <summary>
    ''' These buttons show the default instances of other forms; this form stays open.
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

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Form37.Show()
    End Sub
End Class
