''' <summary>
''' Reads the integer coefficients of two linear equations from Form51, writes each one as y equals
''' a reduced fractional slope times x plus an integer intercept, and plots both lines on a grid. On
''' load, a scaled copy of Form51's picture goes to PictureBox2, and then henkei builds both
''' equations. For each one, bun draws the fraction and letter into mgbb and stamps it onto bunvas,
''' and henkei copies bunvas into canvas, one row per equation. memori wipes zahyou, so it must run
''' before graphwrite or graphwrite2; these then draw on top using slope1/intercept1 and
''' slope2/intercept2, which henkei stores. The buttons redraw either line, clear the grid, or open
''' Form57.
''' </summary>
Public Class Form56
    ''' <summary>
    ''' canvas is the image shown in PictureBox1, holding both rendered equations stacked
    ''' vertically.
    ''' </summary>
    Public canvas As Bitmap = New Bitmap(700, 600)
    Public gg As Graphics = Graphics.FromImage(canvas)
    ''' <summary>
    ''' bunvas is scratch space for one equation; it is cleared and reused for the second one.
    ''' </summary>
    Dim bunvas As Bitmap = New Bitmap(700, 400)
    Dim ggb As Graphics = Graphics.FromImage(bunvas)
    Dim mgaa As New Bitmap(700, 80)
    Dim g As Graphics = Graphics.FromImage(mgaa)
    ''' <summary>
    ''' mgbb holds the signed fraction and trailing letter that bun draws before stamping it onto
    ''' bunvas.
    ''' </summary>
    Dim mgbb As New Bitmap(700, 160)
    Dim gb As Graphics = Graphics.FromImage(mgbb)
    Dim img13 As New Bitmap(214, 120)
    Dim g13 As Graphics = Graphics.FromImage(img13)
    Dim fnbig As New Font("ＭＳ Ｐゴシック", 40)
    Dim fntmoji As New System.Drawing.Font("Times New Roman", 40, FontStyle.Bold Or FontStyle.Italic)
    Dim pen As New Pen(Color.Black, 4)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 40)
    Dim fnt2 As New Font("ＭＳ Ｐゴシック", 30)
    Dim rnd As New Random()
    Dim fatai As Integer
    Dim bunpen As New Pen(Color.Black, 4)
    Dim mypen1 As New Pen(Color.Black, 1)
    Dim mypen2 As New Pen(Color.Black, 3)
    Dim fntz As New Font("ＭＳ　Ｐ明朝", 10)
    Private s As String
    ''' <summary>
    ''' zahyou is the coordinate plane: 20 pixels per unit with the origin at pixel (290, 290).
    ''' </summary>
    Dim zahyou As New Bitmap(580, 580)
    Dim g3 As Graphics = Graphics.FromImage(zahyou)
    ''' <summary>
    ''' These are set by henkei and read again by Button1 and Button3 to redraw a line without
    ''' recomputing it.
    ''' </summary>
    Dim slope1 As Single
    Dim intercept1 As Single
    Dim slope2 As Single
    Dim intercept2 As Single
    Private Sub Form56_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The source image is copied and then disposed. It is drawn 350 pixels wide into the
        ' 214-pixel-wide img13, so only its left part lands.
        Dim img1 As Bitmap = New Bitmap(Form51.PictureBox1.Image)
        g13.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g13.DrawImage(img1, 0, 0, 350, 120)
        img1.Dispose()
        PictureBox2.Image = img13
        henkei()
    End Sub

    ''' <summary>
    ''' Draws a signed fraction buna/bunb followed by moji at the top-left of mgbb, using a width of
    ''' 30 pixels per digit. It returns the x offset just past the drawing, which the caller uses to
    ''' place the next term. For example, buna=-2, bunb=3, fu=1: a minus sign is drawn and uema is
    ''' 35, the bar runs from 40 to 78, shitatate is 74, and "x" then advances it to 114.
    ''' </summary>
    Function bun(xx As Integer, yy As Integer, buna As Integer, bunb As Integer, fu As Integer, moji As String) As Integer
        gb.FillRectangle(Brushes.White, 0, 0, 1000, 100)
        Dim uema As Integer
        Dim stringa = System.Math.Abs(buna).ToString
        Dim stringb = System.Math.Abs(bunb).ToString
        Dim ke As Integer
        Dim shitatate As Integer
        Dim fugou As Integer
        ' A zero numerator or denominator gives a product of 0, so it counts as negative here.
        If buna * bunb > 0 Then fugou = 1 Else fugou = -1
        ' fu=0 never draws a sign, fu=1 draws only a minus, and any other value draws either + or
        ' -.
        If fu = 0 Then
            uema = 0
        Else
            If fugou = -1 Then
                gb.DrawString("-", fnt, Brushes.Black, 0, 23)
                uema = 35
            ElseIf fu = 1 Then
                uema = 0
            Else
                gb.DrawString("+", fnt, Brushes.Black, 0, 23)
                uema = 35
            End If
        End If
        ' A denominator of ±1 is shown as a whole number. A coefficient of exactly 1 is left out
        ' when a letter follows it, so the result reads "x" rather than "1x".
        If Math.Abs(bunb) = 1 Then
            If stringa = 1 Then
                If moji = "0" Then
                    gb.DrawString(stringa, fnt, Brushes.Black, uema, 23)
                    ke = stringa.Length * 30
                    shitatate = uema + ke
                Else
                    shitatate = uema
                End If
            Else
                gb.DrawString(stringa, fnt, Brushes.Black, uema, 23)
                ke = stringa.Length * 30
                shitatate = uema + ke
            End If
        Else
            ' naga centers the shorter of the numerator and denominator: half the difference in
            ' digit count times 30. For 12 over 5, that is 15 pixels.
            Dim naga As Integer = Math.Abs(stringb.Length - stringa.Length) * 30 / 2
            If stringa.Length <= stringb.Length Then
                gb.DrawString(stringb, fnt, Brushes.Black, 3 + uema, 45)
                gb.DrawString(stringa, fnt, Brushes.Black, 3 + naga + uema, 0)
                ke = stringb.Length * 30 + 13
            Else
                gb.DrawString(stringb, fnt, Brushes.Black, 3 + uema + naga, 45)
                gb.DrawString(stringa, fnt, Brushes.Black, 3 + uema, 0)
                ke = stringa.Length * 30 + 13
            End If
            ' The fraction bar sits at y=50, between the numerator drawn at y=0 and the
            ' denominator drawn at y=45.
            gb.DrawLine(bunpen, 5 + uema, 50, uema + ke, 50)
            shitatate = uema + ke - 4
        End If
        ' The string "0" means no trailing letter is drawn.
        If moji = "0" Then
        Else
            gb.DrawString(moji, fntmoji, Brushes.Black, shitatate, 15)
            shitatate = shitatate + moji.Length * 30 + 10
        End If
        ' Only bunvas receives the result; mgbb is reused on the next call.
        ggb.DrawImage(mgbb, xx, yy)
        Return shitatate
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        graphwrite(slope1, intercept1)
        PictureBox3.Image = zahyou
    End Sub
    Sub henkei()
        Dim a1 As Integer = Form51.fa1
        Dim a2 As Integer = Form51.fa2
        Dim b1 As Integer = Form51.ba1
        Dim b2 As Integer = Form51.ba2
        Dim x As Integer
        Dim f1 As String = Form51.f1
        Dim f2 As String = Form51.f2
        Dim c1 As String = Form51.b1
        Dim c2 As String = Form51.b2
        Dim kota1 As Integer = Form51.kota1
        Dim kota2 As Integer = Form51.kota2
        Dim da1 As Integer = Form51.da1
        Dim da2 As Integer = Form51.da2
        gg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas

        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        ' Finds the largest i from 1 to 10 that divides both coefficients. For example, 4 and 6
        ' give 2. If both are 0, every i divides them, so the result is 10.
        Dim gcd = 1
        For i = 1 To 10
            If Math.Abs(a1) Mod i = 0 And Math.Abs(b1) Mod i = 0 Then
                gcd = i
            End If
        Next
        ' Negates the x coefficient so that the slope becomes -a1/b1. The divisions are exact
        ' because gcd divides both values.
        a1 = (a1 * -1) / gcd
        b1 = (b1) / gcd
        ' Both intercepts divide by the unreduced denominators; db2 is taken before b2 is reduced.
        ' The result is rounded to an Integer with halves going to even, so 7/2 gives 4 and 5/2
        ' gives 2. A zero denominator makes this conversion throw.
        Dim db1 As Integer = da1 / Form51.ba1
        Dim db2 As Integer = da2 / b2
        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        x = bun(70, 0, a1, b1, 1, "x")
        Dim pls1 As String
        If db1 > 0 Then pls1 = "+" + db1.ToString Else pls1 = db1.ToString
        If db1 = 0 Then pls1 = ""
        ggb.DrawString(pls1, fnt, Brushes.Black, 70 + x, 22)
        ' bunvas is shrunk into canvas: the first equation at y=0, the second at y=60.
        gg.DrawImage(bunvas, 20, 0, 400, 250)
        ggb.FillRectangle(Brushes.White, 0, 0, 1000, 160)
        Dim gcd2 = 1
        For i = 1 To 10
            If Math.Abs(a2) Mod i = 0 And Math.Abs(b2) Mod i = 0 Then
                gcd2 = i
            End If
        Next
        a2 = (a2 * -1) / gcd2
        b2 = (b2) / gcd2

        ggb.DrawString("y", fntmoji, Brushes.Black, 0, 15)
        ggb.DrawString("=", fnt, Brushes.Black, 35, 22)
        x = bun(70, 0, a2, b2, 1, "x")
        Dim pls2 As String
        If db2 > 0 Then pls2 = "+" + db2.ToString Else pls2 = db2.ToString
        If db2 = 0 Then pls2 = ""
        ggb.DrawString(pls2, fnt, Brushes.Black, 70 + x, 22)
        gg.DrawImage(bunvas, 20, 60, 400, 250)

        memori()
        ' b1 has been reduced by then, but dividing both values by gcd leaves the slope unchanged.
        slope1 = a1 / b1
        intercept1 = db1
        graphwrite(slope1, intercept1)
        slope2 = a2 / b2
        intercept2 = db2
        graphwrite2(slope2, intercept2)
        PictureBox3.Image = zahyou
    End Sub

    Sub memori()
        ' Clears the plane, so any lines already drawn disappear until graphwrite is called again.
        g3.FillRectangle(Brushes.White, 0, 0, 580, 580)
        g3.DrawRectangle(mypen2, 0, 0, 578, 578)
        For i = 0 To 29
            g3.DrawLine(mypen1, i * 20 + 10, 0, i * 20 + 10, 580)
        Next

        For i = 0 To 29
            g3.DrawLine(mypen1, 0, i * 20 + 10, 580, i * 20 + 10)
        Next

        g3.DrawLine(mypen2, 290, 0, 290, 580)
        g3.DrawLine(mypen2, 0, 290, 580, 290)


        ' Labels the x axis from -14 to 14 in steps of two units. Single-character values are
        ' padded with two spaces so they sit under their line.
        For i = 0 To 28 Step 2
            s = (i - 14).ToString
            If s.Length = 1 Then s = "  " + s
            g3.DrawString(s, fntz, Brushes.Black, i * 20, 294)
        Next

        ' Labels the negative y axis from -2 to -14 below the origin; 0 is already labeled by the
        ' x axis loop.
        For i = 2 To 14 Step 2
            s = i.ToString
            s = "-" + s
            If s.Length = 2 Then s = "  " + s
            g3.DrawString(s, fntz, Brushes.Black, 265, 284 + i * 20)
        Next


        ' Labels the positive y axis from 14 down to 2, starting at the top edge.
        For i = 0 To 12 Step 2
            s = (14 - i).ToString
            If s.Length = 1 Then s = "  " + s
            g3.DrawString(s, fntz, Brushes.Black, 270, 2 + i * 20)
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        graphwrite2(slope2, intercept2)
        PictureBox3.Image = zahyou
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form57.Show()
    End Sub

    ''' <summary>
    ''' Clears the plane without redrawing either line.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        memori()
        PictureBox3.Image = zahyou
    End Sub
    ''' <summary>
    ''' Plots y = a1·x + b1 in blue by mapping x = -15, 0 and 15 to pixels -10, 290 and 590. The
    ''' three points are collinear, so DrawCurve traces a straight line across the whole plane.
    ''' </summary>
    Sub graphwrite(a1 As Single, b1 As Single)
        Dim left As Integer = 290
        Dim middle As Integer = 290
        Dim gposxl As Integer = -300 + left
        ' The pixel y is 290 minus 20 times the math y. For example, slope 0.5 and intercept 1
        ' give 420 on the left, 270 in the middle and 120 on the right.
        Dim gposyl As Integer = middle - (a1 * -15 + b1) * 20
        Dim gposxm As Integer = 0 + left
        Dim gposym As Integer = middle - (b1 * 20)
        Dim gposxr As Integer = 300 + left
        Dim gposyr As Integer = middle - (a1 * +15 + b1) * 20
        Dim p1 As New System.Drawing.Point(gposxl, gposyl)
        Dim p2 As New System.Drawing.Point(gposxm, gposym)
        Dim p3 As New System.Drawing.Point(gposxr, gposyr)
        Dim p As Point() = New Point() {p1, p2, p3}
        Dim pe As New Pen(Color.Blue, 2)
        g3.DrawCurve(pe, p, 0.5F)
        pe.Dispose()
        PictureBox3.Image = zahyou
    End Sub
    ''' <summary>
    ''' Identical to graphwrite except for the red pen, so the second equation can be told apart
    ''' from the first.
    ''' </summary>
    Sub graphwrite2(a1 As Single, b1 As Single)
        Dim left As Integer = 290
        Dim middle As Integer = 290
        Dim gposxl As Integer = -300 + left
        Dim gposyl As Integer = middle - (a1 * -15 + b1) * 20
        Dim gposxm As Integer = 0 + left
        Dim gposym As Integer = middle - (b1 * 20)
        Dim gposxr As Integer = 300 + left
        Dim gposyr As Integer = middle - (a1 * +15 + b1) * 20
        Dim p1 As New System.Drawing.Point(gposxl, gposyl)
        Dim p2 As New System.Drawing.Point(gposxm, gposym)
        Dim p3 As New System.Drawing.Point(gposxr, gposyr)
        Dim p As Point() = New Point() {p1, p2, p3}
        Dim pe As New Pen(Color.Red, 2)
        g3.DrawCurve(pe, p, 0.5F)
        pe.Dispose()
        PictureBox3.Image = zahyou
    End Sub
End Class
