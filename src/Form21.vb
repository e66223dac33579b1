' Runs a drill of simultaneous linear equations. Each click of Button1 builds a random pair of
' equations with an integer solution, draws it as a bitmap into PictureBox1 and adds a thumbnail
' to a grid shown on Form22. Answers typed into TextBox5 (x) and TextBox3 (y) are checked by
' kurikaito. It can be reached from Button2, from Enter in an answer box or from Enter on Button1.
' It colors the answer area, updates the counters in Label6, Label8, Label13 and Label10, and
' through reportmondai redraws the grid cell and advances monsu. The flag han allows one check per
' problem, kaitohan and kaisetu decide whether leaving an unanswered problem still advances monsu,
' and past 24 cells Button1 shows Form24 instead of a new problem.
Imports System.Drawing.Drawing2D

Public Class Form21
    ''' <summary>
    ''' x coefficients of the first and second equation. Each starts in ±1..9, and the clash
    ''' adjustment in Button1_Click can move the second one outside that range.
    ''' </summary>
    Public fa1 As Integer, fa2 As Integer
    ''' <summary>
    ''' y coefficients of the two equations. Button1_Click only ever sets them to +1 or -1.
    ''' </summary>
    Public ba1 As Integer, ba2 As Integer
    ''' <summary>
    ''' Right-hand constants, computed from the coefficients and the chosen solution so the answer
    ''' is always an integer pair.
    ''' </summary>
    Public da1 As Integer, da2 As Integer
    ''' <summary>
    ''' monsu is the 1-based grid cell for the current problem. monsux and monsuy are the column and
    ''' row derived from it in monde and reportmondai.
    ''' </summary>
    Public monsu As Integer, monsux As Integer, monsuy As Integer
    ''' <summary>
    ''' Input mode: 3 means integer answers in TextBox5 and TextBox3, 2 means the fraction controls
    ''' are in front. kurikaito scores only in mode 3.
    ''' </summary>
    Public uekai As Integer
    Public kotafugo As String, fugo As String
    Public fugof As String, fugob As String
    Public f1 As String, f2 As String, b1 As String, b2 As String
    Public fugofa As Integer, fugoba As Integer
    ''' <summary>
    ''' The solution (x, y) the constants are built from. Each ranges over -9..9.
    ''' </summary>
    Public kota1 As Integer, kota2 As Integer
    Public kotafu As Integer
    Public kotafugoa As Integer
    Public fukai As Integer
    ''' <summary>
    ''' Accumulated record image for Form22. It is sized from Form22.PictureBox1 when this form is
    ''' created, and each problem is added as a 200x55 thumbnail.
    ''' </summary>
    Public canvasall As Bitmap = New Bitmap(Form22.PictureBox1.Width, Form22.PictureBox1.Height)
    ''' <summary>
    ''' True while the record window Form22 should be shown. Toggled by Button3.
    ''' </summary>
    Public kirokuhyouji As Boolean
    ''' <summary>
    ''' Set when a problem is shown and cleared when it is checked, so a problem can be scored only
    ''' once.
    ''' </summary>
    Public han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' True once the current problem has gone through kurikaito. It keeps Button1 from advancing
    ''' monsu a second time, because reportmondai already did.
    ''' </summary>
    Public kaitohan As Boolean
    ''' <summary>
    ''' True after Button6 has opened Form23 for the current problem.
    ''' </summary>
    Public kaisetu As Boolean
    Public kotafugokai As Boolean

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Swaps the answer button for the next-problem button and shows the next-problem panel.
        ' The early return below only skips opening Form23 when no problem has been drawn yet.
        Button1.Show()
        Button2.Hide()
        tokikata()
        If PictureBox1.Image Is Nothing Then
            Return
        End If
        Form23.Show()
        kaisetu = True
        Form23.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
    End Sub

    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Initial state: record window on, integer answer mode, first grid cell. The hidden text
        ' boxes only hold answer values for other code to read.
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

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Flips the flag and the button caption. When the flag ends up True, Form22 is shown again
        ' with the accumulated record image.
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form22.Hide()
        End If
        If kirokuhyouji = True Then
            Form22.Show()
            Form22.PictureBox1.Image = canvasall
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Clears han before checking, so a following Enter in an answer box moves focus instead of
        ' scoring again.
        han = False
        kurikaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' A problem that was left through Button6 without being answered still uses up its grid
        ' cell. Example: monsu=5, kaisetu=True, kaitohan=False gives monsu=6.
        If kaitohan = False And kaisetu = True Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
        ' Beyond 24 cells the grid is full, so no new problem is made.
        If monsu > 24 Then
            Form24.Show()
            Form24.BringToFront()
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
            Form23.Close()

            fukai = 1
            kotafugo = ""
            kotafugoa = 1
            PictureBox1.BringToFront()

            uekai = 1
            ' Draws only a large brace on an 800x100 white bitmap. Scaling it to 370x370 below
            ' stretches the brace tall enough to span both equation rows.
            Dim canvasmon As Bitmap = New Bitmap(800, 100)
            Dim g As Graphics = Graphics.FromImage(canvasmon)
            g.FillRectangle(Brushes.White, 0, 0, 800, 114)
            Dim fm As New Font("ＭＳ 明朝", 40, FontStyle.Bold)
            Dim ft As New Font("Times New Roman", 40, FontStyle.Bold)
            Dim f3 As New Font("Palatino Linotype", 40, FontStyle.Bold Or FontStyle.Italic)
            Dim sb As String = "{"
            g.DrawString(sb, ft, Brushes.Black, 0, -8)
            g.Dispose()
            PictureBox1.Image = canvasmon
            '描画先とするImageオブジェクトを作成する
            Dim canvas As New Bitmap(PictureBox1.Image)

            Dim canvasdl As New Bitmap(PictureBox1.Width, PictureBox1.Height)
            Dim gc As Graphics = Graphics.FromImage(canvasdl)
            gc.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            ' The scaled brace fills the left part of the problem image, and the equations are
            ' drawn over it.
            gc.DrawImage(canvas, 0, 0, 370, 370)
            Dim dp As New Pen(Color.Black, 5)

            Dim r = New Random()
            Dim ry As Integer = r.Next(0, 2)
            ' Each `r.Next(0, 4) < 2` test is a 50% choice between positive and negative.
            If r.Next(0, 4) < 2 Then
                fa1 = r.Next(1, 10)
            Else
                fa1 = r.Next(1, 10) * -1
            End If
            If r.Next(0, 4) < 2 Then
                ba1 = 1
            Else
                ba1 = -1
            End If
            If r.Next(0, 4) < 2 Then
                fa2 = r.Next(1, 10)
            Else
                fa2 = r.Next(1, 10) * -1
            End If
            If r.Next(0, 4) < 2 Then
                ba2 = 1
            Else
                ba2 = -1
            End If

            ' With both y coefficients ±1, this equality means the two left sides are
            ' proportional, which would give no single solution. Shifting fa2 by 2 or 3 breaks
            ' that. Example: fa1=2, ba1=1, fa2=-2, ba2=-1 gives -2=-2, so fa2 becomes 1. ±1 and -3
            ' move by 2, so fa2 never lands on 0. The shifted value can leave 1..9 (9 becomes 12).
            If fa1 * ba2 = ba1 * fa2 Then
                If Math.Abs(fa2) = 1 Or fa2 = -3 Then
                    fa2 = fa2 + 2
                Else
                    fa2 = fa2 + 3
                End If
            End If

            ' Coefficient text follows the usual notation: 1 is written as nothing and -1 as a
            ' lone minus sign. Example: fa1=-1 gives "-x", fa1=7 gives "7x".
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
            ' b1 and b2 always carry a sign because they follow the x term. With ba only ±1, they
            ' end up as "+" or "-".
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


            ' kota1 is 0 one time in ten. A nonzero value gets a random sign, so the range is
            ' -9..9.
            kota1 = r.Next(0, 10)
            If kota1 <> 0 Then

                If r.Next(0, 4) < 2 Then
                Else
                    kota1 = kota1 * -1
                End If
            End If
            kota2 = r.Next(0, 10)
            If kota2 <> 0 Then

                If r.Next(0, 4) < 2 Then
                Else
                    kota2 = kota2 * -1
                End If
            End If

            ' Building the constants from a chosen solution keeps the answer integral. Example:
            ' fa1=3, ba1=-1, kota1=2, kota2=-4 gives da1=6+4=10, drawn as "3x-y=10".
            da1 = fa1 * kota1 + ba1 * kota2
            da2 = fa2 * kota1 + ba2 * kota2

            gc.DrawString("x", f3, Brushes.Black, 85, 10)
            Dim f1w As Integer
            ' Right-aligns the coefficient against the x at 85 using about 28 px per character.
            ' Example: f1="-7" is 56 px wide, so it starts at 29.
            f1w = f1.Length * 28
            gc.DrawString(f1, fm, Brushes.Black, 85 - f1w, 22)

            gc.DrawString(b1, fm, Brushes.Black, 116, 22)
            Dim g1w As Integer
            ' The y and the "=" move right by the width of the y sign text, so nothing overlaps.
            g1w = b1.Length * 28
            gc.DrawString("y", f3, Brushes.Black, 116 + g1w, 10)
            gc.DrawString("=" + da1.ToString(), fm, Brushes.Black, 147 + g1w, 22)

            ' The second equation reuses the same layout, 105 px lower.
            gc.DrawString("x", f3, Brushes.Black, 85, 115)
            f1w = f2.Length * 28
            gc.DrawString(f2, fm, Brushes.Black, 85 - f1w, 127)

            gc.DrawString(b2, fm, Brushes.Black, 116, 127)
            g1w = b2.Length * 28
            gc.DrawString("y", f3, Brushes.Black, 116 + g1w, 115)
            gc.DrawString("=" + da2.ToString(), fm, Brushes.Black, 147 + g1w, 127)

            PictureBox1.Image = canvasdl
            gc.Dispose()
            dp.Dispose()
            canvas.Dispose()
            TextBox1.Text = kota1.ToString()
            TextBox2.Text = kota2.ToString()
            ' The Integer fa1 is converted to text implicitly.
            TextBox4.Text = fa1

            ' Integer mode is required here because kurikaito compares only TextBox5 and TextBox3.
            uekai = 3
            fukai = 1
            Label15.BringToFront()
            Label14.BringToFront()
            TextBox5.BringToFront()
            TextBox3.BringToFront()
            TextBox5.Focus()

            ' monde stores the new, unanswered problem in grid cell monsu. reportmondai later
            ' overwrites the same cell with the answered image.
            kaitomae()
            monde()
            Me.BringToFront()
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

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Accepts only digits and Backspace, so these boxes never take a sign or a decimal point.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso
    e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso
    e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the answer panel in PictureBox3 with the prompt shown before an answer. kaitogosei,
    ''' kaitogomati and tokikata replace the same panel for the correct, wrong and next-problem
    ''' states.
    ''' </summary>
    Sub kaitomae()

        Dim canvasanswer As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gh As Graphics = Graphics.FromImage(canvasanswer)
        Dim fh As New Font("Arial", 20)
        gh.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        gh.DrawString("答えを入れ", fh, Brushes.SlateGray, 13, 25)
        gh.DrawString("解答クリック", fh, Brushes.DimGray, 10, 65)
        gh.Dispose() '不要になったら解放する
        fh.Dispose()
        PictureBox3.Image = canvasanswer
    End Sub

    Sub kaitogosei()


        Dim canvaskaitou As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gh As Graphics = Graphics.FromImage(canvaskaitou)
        Dim fh As New Font("Arial", 40, FontStyle.Bold)
        gh.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        gh.DrawString("正解", fh, Brushes.Violet, 16, 36)
        gh.Dispose() '不要になったら解放する
        fh.Dispose()
        PictureBox3.Image = canvaskaitou

    End Sub

    Sub kaitogomati()


        Dim canvaskaitou As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gh As Graphics = Graphics.FromImage(canvaskaitou)
        Dim fh As New Font("Arial", 30)
        gh.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        gh.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        gh.DrawString("間違い", fh, Brushes.Gray, 16, 39)
        gh.Dispose() '不要になったら解放する
        fh.Dispose()
        PictureBox3.Image = canvaskaitou
    End Sub

    Sub tokikata()
        Dim canvaskaitou As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gh As Graphics = Graphics.FromImage(canvaskaitou)
        Dim fh As New Font("Arial", 20)
        gh.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        gh.DrawString("次の問題を", fh, Brushes.SlateGray, 13, 25)
        gh.DrawString("　クリック", fh, Brushes.DimGray, 20, 65)
        gh.Dispose() '不要になったら解放する
        fh.Dispose()
        PictureBox3.Image = canvaskaitou
    End Sub

    ''' <summary>
    ''' Shows Form22 when the record is on and draws the current problem image into grid cell monsu
    ''' on canvasall.
    ''' </summary>
    Sub monde()
        If kirokuhyouji = True Then
            Form22.Show()
        End If
        ' Cells fill down a column of 8 rows, then move right. Example: monsu=9 gives row 1,
        ' column 2, drawn at (240, 0). monsu=8 gives row 8, column 1, drawn at (0, 420).
        monsuy = monsu Mod 8
        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)
        '描画先とするImageオブジェクトを作成する
        Dim canvasmonha As New Bitmap(PictureBox1.Image)
        Dim gh As Graphics = Graphics.FromImage(canvasall)
        gh.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' Copies Form22's current image back onto canvasall first, so earlier thumbnails stay in
        ' the grid.
        If Not Form22.PictureBox1.Image Is Nothing Then
            Dim canvasall2 As New Bitmap(Form22.PictureBox1.Image)
            gh.DrawImage(canvasall2, 0, 0, Form22.PictureBox1.Width, Form22.PictureBox1.Height)
        End If
        gh.DrawImage(canvasmonha, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form22.PictureBox1.Image = canvasall
    End Sub

    ''' <summary>
    ''' Same drawing as monde, but it then advances monsu. It is called after a check, so the
    ''' answered image replaces the cell and the next problem gets a new cell.
    ''' </summary>
    Sub reportmondai()
        If kirokuhyouji = True Then
            Form22.Show()
        End If
        monsuy = monsu Mod 8
        If monsuy = 0 Then
            monsuy = 8
        End If
        monsux = Math.Ceiling(monsu / 8)
        '描画先とするImageオブジェクトを作成する
        Dim canvasmonha As New Bitmap(PictureBox1.Image)
        Dim gh As Graphics = Graphics.FromImage(canvasall)
        gh.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        If Not Form22.PictureBox1.Image Is Nothing Then
            Dim canvasall2 As New Bitmap(Form22.PictureBox1.Image)
            gh.DrawImage(canvasall2, 0, 0, Form22.PictureBox1.Width, Form22.PictureBox1.Height)
        End If
        gh.DrawImage(canvasmonha, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form22.PictureBox1.Image = canvasall
        monsu = monsu + 1
    End Sub

    ''' <summary>
    ''' Checks the typed answer. It marks the x and y halves of the answer area light cyan when
    ''' right and yellow when wrong, then updates the counters and records the result. Outside
    ''' integer mode it skips scoring and drawing, but it still records the image and advances
    ''' monsu.
    ''' </summary>
    Sub kurikaito()
        Button2.Hide()
        Button1.Show()

        '描画先とするImageオブジェクトを作成する
        Dim canvasmon As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasmon)

        Dim p As New Pen(Color.Black, 5)
        Dim fy As New Font("ＭＳ 明朝", 40, FontStyle.Bold)
        Dim f2 As New Font("Palatino Linotype", 40, FontStyle.Bold Or FontStyle.Italic)

        If uekai = 3 Then
            ' A blank x or y, or one that is no number such as a lone "-", leaves the problem
            ' unscored and restores the answer button and Enter.
            If Not IsNumeric(TextBox5.Text) OrElse Not IsNumeric(TextBox3.Text) Then
                Button1.Hide()
                Button2.Show()
                han = True
                Return
            End If
            ' The text is compared with the Integer values as numbers, not as strings. Both right
            ' counts one correct answer; any other case counts one wrong answer.
            If TextBox5.Text = kota1 And TextBox3.Text = kota2 Then
                g.FillRectangle(Brushes.LightCyan, 370, 0, 435, 206)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString()
            Else
                ' The x half spans 370..556 and the y half spans 555..741, so only the wrong part
                ' turns yellow.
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
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString()
                ' When CheckBox1 is ticked, a wrong answer opens Form23 at once.
                If CheckBox1.Checked = True Then
                    Form23.Show()
                    Form23.Focus()
                End If
            End If

        End If

        ' Percent correct as a Double. Example: 2 correct out of 3 shown gives 66.666….
        Label10.Text = ((Integer.Parse(Label8.Text) * 100) / Integer.Parse(Label6.Text)).ToString()
        If uekai = 3 Then
            ' Writes the student's answer beside the equations as "x=…, y=…".
            g.DrawString("x=", f2, Brushes.Black, 400, 115)
            g.DrawString(TextBox5.Text, fy, Brushes.Black, 470, 127)
            g.DrawString(",", fy, Brushes.Black, 545, 127)
            g.DrawString("y=", f2, Brushes.Black, 570, 115)
            g.DrawString(TextBox3.Text, fy, Brushes.Black, 640, 127)
        End If

        PictureBox1.Image = canvasmon
        PictureBox1.BringToFront()

        ' Marks the problem as answered before reportmondai advances monsu, so Button1 does not
        ' advance it again.
        kaitohan = True
        reportmondai()

    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' han is set when a problem is shown and cleared when it is checked. A second Enter
            ' moves focus to Button1 instead of scoring again.
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False
            kurikaito()
        End If
        ' The numeric-keypad * key, or Left, moves focus to the x box. TextBox5 mirrors this with
        ' * or Right.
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
                Return
            End If
            han = False
            kurikaito()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub


    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False
            kurikaito()
        End If
        ' On the fraction inputs, / switches between integer and fraction mode, and * swaps
        ' between TextBox6 and TextBox7.
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If
        ' + toggles the sign label between "+" and blank, using kotafugokai to remember the last
        ' state. - always sets it to "-". Each key also sets fraction mode.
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


    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False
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
    ''' Cycles the sign state 1→2→3→1, which is blank, "-", "+", and keeps kotafugoa as the matching
    ''' ±1 factor.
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
    ''' Toggles between fraction mode (2) and integer mode (3). From the initial value 1 it goes to
    ''' 2, and from 3 it wraps back to 2.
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

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Allows digits, Backspace, '-' and '.', so text such as "-" or "1.5" can reach kurikaito.
        ' Its IsNumeric check rejects the lone sign.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
        AndAlso e.KeyChar <> ControlChars.Back _
        AndAlso e.KeyChar <> "-"c _
        AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
        AndAlso e.KeyChar <> ControlChars.Back _
        AndAlso e.KeyChar <> "-"c _
         AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    Private Sub Form21_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Closing this form also closes the other forms it opens or that take part in the drill.
        Form22.Close()
        Form23.Close()
        Form24.Close()
        Form25.Close()
        Form26.Close()
        Form27.Close()
        Form28.Close()
        Form36.Close()
        Form39.Close()
        Form37.Close()
        Form38.Close()
        Form29.Close()
        Form16.Close()
    End Sub

    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        ' Double-clicking the answer panel shows help on the keyboard shortcuts used in the
        ' fraction input boxes.
        MessageBox.Show("カーソルがTextBox内にあるとき" & vbLf & vbLf &
        "　分数と整数の切替えは，「/」でも切替えができます。" & vbLf & vbLf &
        "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" & vbLf & vbLf &
        "　分数の符号の切替えは，「+-」でもできます。",
         "入力説明",
         MessageBoxButtons.OK,
         MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Enter on Button1 calls kurikaito only while han is set, as in the answer boxes.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter AndAlso han Then
            han = False
            kurikaito()
        End If
    End Sub
End Class
