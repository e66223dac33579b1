Public Class Form31
    ''' <summary>
    ''' fa1 and fa2 are the x coefficients of the upper and lower equations; Button1_Click sets each
    ''' only to 1 or -1.
    ''' </summary>
    Public fa1 As Integer '傾きx
    Public fa2 As Integer
    ''' <summary>
    ''' ba1 and ba2 are the y coefficients, drawn from ±1 to ±9 with either sign equally likely.
    ''' </summary>
    Public ba1 As Integer 'y切片
    Public ba2 As Integer
    ''' <summary>
    ''' da1 and da2 are the right-hand sides, computed from the coefficients and kota1, kota2, so
    ''' the shown system has that integer pair as a solution.
    ''' </summary>
    Public da1 As Integer 'y座
    Public da2 As Integer
    ''' <summary>
    ''' monsu is the 1-based number of the record cell the current problem is written to; monsux and
    ''' monsuy are its column and row on the Form32 grid.
    ''' </summary>
    Public monsu As Integer
    Public monsux As Integer
    Public monsuy As Integer
    ''' <summary>
    ''' uekai selects the answer entry mode: 3 is integer entry in TextBox5 and TextBox3, 2 is
    ''' fraction entry in TextBox6 and TextBox7; kurikaito only compares answers when it is 3.
    ''' </summary>
    Public uekai As Integer  '上下段切替
    Public kotafugo As String  '答え入力の符号
    Public fugo As String
    Public fugof As String
    Public fugob As String
    Public f1 As String '組み合わせー
    Public f2 As String
    Public b1 As String
    Public b2 As String
    Public fugofa As Integer
    Public fugoba As Integer
    ''' <summary>
    ''' kota1 and kota2 are the intended x and y, each in -9..9.
    ''' </summary>
    Public kota1 As Integer
    Public kota2 As Integer
    Public kotafu As Integer
    Public kotafugoa As Integer
    ''' <summary>
    ''' fukai tracks the fraction sign state: 1 no sign, 2 minus, 3 plus, kept in step with kotafugo
    ''' and kotafugoa.
    ''' </summary>
    Public fukai As Integer  '+ー切替える
    ''' <summary>
    ''' canvasall is the shared record image; it is sized from Form32's picture box once, when this
    ''' form is created, and every later record drawing paints into this same bitmap.
    ''' </summary>
    Public canvasall As New Bitmap(Form32.PictureBox1.Width, Form32.PictureBox1.Height)
    Public kirokuhyouji As Boolean
    ''' <summary>
    ''' han is true while the shown problem can still be graded; it is cleared just before kurikaito
    ''' so one problem is graded once.
    ''' </summary>
    Public han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' kaitohan marks that the current problem was graded, kaisetu that the explanation window was
    ''' opened; Button1_Click reads both to decide whether monsu must advance.
    ''' </summary>
    Public kaitohan As Boolean
    Public kaisetu As Boolean
    Public kotafugokai As Boolean

    ''' <summary>
    ''' Opens the explanation window (Form33) for the current problem; Button2 is hidden, so a
    ''' problem opened here without answering stays ungraded.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        Button2.Hide()
        tokikata()
        ' Before the first problem there is nothing to explain, so only the buttons and prompt
        ' panel change.
        If PictureBox1.Image Is Nothing Then
            Return '答えるまで
        End If

        Form33.Show()
        kaisetu = True
        Form33.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

    End Sub
    ''' <summary>
    ''' Starts at record cell 1 with the record window enabled; uekai starts at 1, so the first
    ''' Divide in a fraction box moves it to 2.
    ''' </summary>
    Private Sub Form31_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    ''' Toggles the record window; when it is turned on, canvasall is assigned again so Form32 shows
    ''' every problem recorded so far.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form32.Hide()
        End If
        If kirokuhyouji Then
            Form32.Show()
            Form32.PictureBox1.Image = canvasall
        End If
    End Sub
    ''' <summary>
    ''' Grades the typed answer; han is cleared first so Enter in a text box can't grade the same
    ''' problem again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub

    ''' <summary>
    ''' Shows a new problem, or shows Form34 once all 24 record cells (3 columns of 8) are used.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' A problem opened in the explanation window but never graded did not advance monsu
        ' through reportmondai, so it is advanced here and the next problem gets a fresh cell.
        If kaitohan = False And kaisetu Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
        ' Example: after the 24th graded problem reportmondai leaves monsu at 25, so the next
        ' click opens Form34 instead of a problem.
        If monsu > 24 Then
            Form34.Show()
            Form34.BringToFront()
        Else
            han = True
            Button2.Show()
            ' Label6 counts problems shown and is the denominator of the percentage computed in
            ' kurikaito.
            Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox3.Text = ""
            Button1.Text = "次の問題"
            Button1.Hide()
            Form33.Close()
            fukai = 1
            kotafugo = ""
            kotafugoa = 1
            PictureBox1.BringToFront()
            uekai = 1
            ' The brace is drawn on an 800×100 strip and then stretched to 370×370 below, so one
            ' "{" spans both equation lines.
            Dim bmp1 As Bitmap = New Bitmap(800, 100) 'back ground

            Dim g1 As Graphics = Graphics.FromImage(bmp1)

            g1.FillRectangle(Brushes.White, 0, 0, 800, 114)
            Dim fo As Font = New Font("ＭＳ 明朝", 40, FontStyle.Bold) '" fa1 \x + ba1  \y"
            Dim fo1 As Font = New Font("Times New Roman", 40, FontStyle.Bold) '"{"
            Dim ger As Font = New Font("Palatino Linotype", 40, FontStyle.Bold Or FontStyle.Italic) 'x , y
            Dim s1 As String = "{"
            g1.DrawString(s1, fo1, Brushes.Black, 0, -8)
            g1.Dispose()
            PictureBox1.Image = bmp1
            ' The strip is read back from PictureBox1 as the source of the stretched brace; the
            ' equations are then drawn on a new bitmap the size of PictureBox1.
            Dim baseimage As Bitmap = New Bitmap(PictureBox1.Image) '元画像
            Dim bmp As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(baseimage, 0, 0, 370, 370)

            Dim pen1 As New Pen(Color.Black, 5)
            Dim r As New Random
            Dim rr As Integer = r.Next(0, 2)

            ' r.Next(0, 4) < 2 gives each sign a one-in-two chance.
            If r.Next(0, 4) < 2 Then
                fa1 = 1 : Else : fa1 = -1
            End If
            If r.Next(0, 4) < 2 Then
                ba1 = r.Next(1, 10) : Else : ba1 = r.Next(1, 10) * -1
            End If
            If r.Next(0, 4) < 2 Then
                fa2 = 1 : Else : fa2 = -1
            End If
            If r.Next(0, 4) < 2 Then
                ba2 = r.Next(1, 10) : Else : ba2 = r.Next(1, 10) * -1
            End If
            ' A zero determinant would leave no unique solution. Because |fa1| = 1 and ba2 moves
            ' by 2 or 3, the determinant becomes fa1 times that shift. ±1 and -3 move by 2, so ba2
            ' never lands on 0. Example: x+2y, x+2y gives ba2 = 5.
            If fa1 * ba2 = ba1 * fa2 Then
                If Math.Abs(ba2) = 1 Or ba2 = -3 Then
                    ba2 = ba2 + 2 : Else : ba2 = ba2 + 3
                End If
            End If
            ' Coefficient text hides a 1: fa1 = 1 shows just "x", fa1 = -1 shows "-x".
            f1 = fa1.ToString
            If fa1 = 1 Then f1 = ""
            If fa1 = -1 Then f1 = "-"
            f2 = fa2.ToString
            If fa2 = 1 Then f2 = ""
            If fa2 = -1 Then f2 = "-"

            ' y terms always carry their sign so they read as an addition: ba1 = 5 gives "+5", ba1
            ' = -5 gives "-5", and ±1 gives a bare "+" or "-".
            If ba1 > 0 Then
                b1 = "+" & ba1.ToString
            Else : b1 = ba1.ToString
            End If
            If ba1 = 1 Then b1 = "+"
            If ba1 = -1 Then b1 = "-"
            If ba2 > 0 Then
                b2 = "+" & ba2.ToString
            Else : b2 = ba2.ToString
            End If
            If ba2 = 1 Then b2 = "+"
            If ba2 = -1 Then b2 = "-"
            ' kota1 is first picked as 0..9 and only a non-zero value gets a random sign, so
            ' values run -9..9.
            kota1 = r.Next(0, 10)
            If kota1 <> 0 Then
                If r.Next(0, 4) < 2 Then
                    kota1 = kota1 : Else : kota1 = kota1 * -1
                End If
            End If
            kota2 = r.Next(0, 10)
            If kota2 <> 0 Then
                If r.Next(0, 4) < 2 Then
                    kota2 = kota2 : Else : kota2 = kota2 * -1
                End If
            End If

            ' Right-hand sides come from the chosen answer. Example: fa1 = -1, ba1 = 4, kota1 = 3,
            ' kota2 = -2 gives da1 = -3 - 8 = -11, shown as "-x+4y=-11".
            da1 = fa1 * kota1 + ba1 * kota2
            da2 = fa2 * kota1 + ba2 * kota2

            ' Text is placed at a fixed 28 pixels per character: the sign before x is shifted left
            ' by the length of f1, and y and "=" are shifted right by the length of b1. Example:
            ' b1 = "+5" puts y at 116 + 56 = 172 and "=" at 203.
            Dim flen As Integer 'マイナス長さ
            g.DrawString("x", ger, Brushes.Black, 85, 10)
            flen = f1.Length * 28
            g.DrawString(f1, fo, Brushes.Black, 85 - flen, 22)
            g.DrawString(b1, fo, Brushes.Black, 116, 22)
            Dim y1len As Integer
            y1len = b1.Length * 28
            g.DrawString("y", ger, Brushes.Black, 116 + y1len, 10) 'y
            g.DrawString("=" & da1.ToString, fo, Brushes.Black, 147 + y1len, 22)
            ' The lower equation uses the same layout 105 pixels further down.
            g.DrawString("x", ger, Brushes.Black, 85, 115)
            flen = f2.Length * 28
            g.DrawString(f2, fo, Brushes.Black, 85 - flen, 127)
            g.DrawString(b2, fo, Brushes.Black, 116, 127)
            Dim y2len As Integer
            y2len = b2.Length * 28
            g.DrawString("y", ger, Brushes.Black, 116 + y2len, 115) 'y
            g.DrawString("=" & da2.ToString, fo, Brushes.Black, 147 + y2len, 127)

            PictureBox1.Image = bmp
            g.Dispose()
            pen1.Dispose()
            baseimage.Dispose()
            ' The answer and fa1 are also kept in hidden text boxes.
            TextBox1.Text = kota1.ToString
            TextBox2.Text = kota2.ToString
            TextBox4.Text = fa1
            ' A new problem always starts in integer entry mode with no fraction sign.
            uekai = 3
            fukai = 1
            Label15.BringToFront()
            Label14.BringToFront()
            TextBox5.BringToFront()
            TextBox3.BringToFront()
            TextBox5.Focus()
            ' monde copies PictureBox1.Image, so it must run after the finished problem bitmap is
            ' assigned; it records the unanswered problem, and a later grading overwrites the same
            ' cell through reportmondai.
            kaitomae()    '解答表示

            monde()     '問題記録
            Me.BringToFront()
            Label16.BringToFront()
            Label17.BringToFront()
            Label18.BringToFront()
            Label19.BringToFront()
            If kaitohan = False And kaisetu Then
                monsu = monsu + 1
            End If
            kaitohan = False
            kaisetu = False
        End If
    End Sub
    ''' <summary>
    ''' Fraction boxes accept only digits and Backspace; the sign is held separately in kotafugo.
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
    ''' <summary>
    ''' Each of the next four methods replaces PictureBox3's image with a new bitmap; this one is
    ''' the prompt to type an answer and click for grading.
    ''' </summary>
    Public Sub kaitomae()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As Font = New Font("Arial", 20)
        g.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g.DrawString("答えを入れ", f, Brushes.SlateGray, 13, 25)
        g.DrawString("解答クリック", f, Brushes.DimGray, 10, 65)
        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub
    ''' <summary>
    ''' Correct mark, shown by kurikaito when both values match.
    ''' </summary>
    Public Sub kaitogosei()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As Font = New Font("Arial", 40, FontStyle.Bold)
        g.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g.DrawString("正解", f, Brushes.Violet, 16, 36)
        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub
    ''' <summary>
    ''' Wrong mark, shown by kurikaito when either value differs.
    ''' </summary>
    Public Sub kaitogomati()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As Font = New Font("Arial", 30)
        g.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        g.DrawString("間違い", f, Brushes.Gray, 16, 39)
        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub
    ''' <summary>
    ''' Prompt to go on to the next problem, shown by Button6.
    ''' </summary>
    Public Sub tokikata()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As Font = New Font("Arial", 20)
        g.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g.DrawString("次の問題を", f, Brushes.SlateGray, 13, 25)
        g.DrawString("　クリック", f, Brushes.DimGray, 20, 65)
        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Draws PictureBox1's image, scaled to 200×55, into cell monsu of canvasall. Rows wrap every
    ''' 8: monsuy = monsu Mod 8 with 0 mapped to 8, monsux = ceiling of monsu / 8. Example: monsu =
    ''' 9 gives (240, 0); monsu = 16 gives (240, 420).
    ''' </summary>
    Public Sub monde()
        If kirokuhyouji Then Form32.Show()
        monsuy = monsu Mod 8
        If monsuy = 0 Then monsuy = 8

        monsux = Math.Ceiling(monsu / 8)
        Dim base As Bitmap = New Bitmap(PictureBox1.Image)



        Dim g As Graphics = Graphics.FromImage(canvasall)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic

        ' The image already on Form32 is painted over the whole canvas, scaled to the box, before
        ' the new cell is added.
        If Form32.PictureBox1.Image IsNot Nothing Then
            Dim bmp As New Bitmap(Form32.PictureBox1.Image)
            g.DrawImage(bmp, 0, 0, Form32.PictureBox1.Width, Form32.PictureBox1.Height)
        End If
        g.DrawImage(base, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form32.PictureBox1.Image = canvasall
    End Sub
    ''' <summary>
    ''' Same cell drawing as monde, run after grading so the graded image replaces the earlier
    ''' record; it then advances monsu, the normal way monsu moves to the next cell.
    ''' </summary>
    Public Sub reportmondai()
        If kirokuhyouji Then Form32.Show()
        monsuy = monsu Mod 8
        If monsuy = 0 Then monsuy = 8

        monsux = Math.Ceiling(monsu / 8)
        Dim base As Bitmap = New Bitmap(PictureBox1.Image)


        Dim g As Graphics = Graphics.FromImage(canvasall)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        If Form32.PictureBox1.Image IsNot Nothing Then
            Dim bmp As New Bitmap(Form32.PictureBox1.Image)
            g.DrawImage(bmp, 0, 0, Form32.PictureBox1.Width, Form32.PictureBox1.Height)
        End If

        g.DrawImage(base, (monsux - 1) * 240, (monsuy - 1) * 60, 200, 55)
        Form32.PictureBox1.Image = canvasall
        monsu = monsu + 1
    End Sub
    ''' <summary>
    ''' Grades integer answers on a copy of the problem image. The part from x = 370 is split into
    ''' an x half (370 to 555) and a y half (from 555); each correct half is tinted LightCyan and
    ''' each wrong half Yellow.
    ''' </summary>
    Public Sub kurikaito()
        Button2.Hide()
        Button1.Show()

        Dim bmp As Bitmap = New Bitmap(PictureBox1.Image)

        Dim g As Graphics = Graphics.FromImage(bmp)

        Dim pen1 As New Pen(Color.Black, 5)

        Dim fo As Font = New Font("ＭＳ 明朝", 40, FontStyle.Bold) '" fa1 \x + ba1  \y"
        Dim ger As Font = New Font("Palatino Linotype", 40, FontStyle.Bold Or FontStyle.Italic) 'x , y
        ' In fraction mode nothing is compared or drawn, but the percentage is still recomputed
        ' and reportmondai still records the problem and advances monsu.
        If uekai = 3 Then
            ' Both boxes must hold a number before CDbl is called. Otherwise the button states and
            ' han are put back and nothing is graded.
            If Not IsNumeric(TextBox5.Text) OrElse Not IsNumeric(TextBox3.Text) Then
                Button1.Hide()
                Button2.Show()
                han = True
                Return
            End If
            ' Answers are compared as Double, so "3", "3.0" and "03" all match 3.
            If CDbl(TextBox5.Text) = kota1 And CDbl(TextBox3.Text) = kota2 Then
                g.FillRectangle(Brushes.LightCyan, 370, 0, 435, 206)
                kaitogosei()
                Button1.Focus()
                ' Label8 counts correct answers, Label13 wrong ones.
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                If CDbl(TextBox5.Text) = kota1 Then
                    g.FillRectangle(Brushes.LightCyan, 370, 0, 186, 206)
                    g.FillRectangle(Brushes.Yellow, 555, 0, 186, 206)
                Else
                    If CDbl(TextBox3.Text) = kota2 Then
                        g.FillRectangle(Brushes.Yellow, 370, 0, 186, 206)
                        g.FillRectangle(Brushes.LightCyan, 555, 0, 186, 206)
                    Else
                        g.FillRectangle(Brushes.Yellow, 370, 0, 435, 206)
                    End If
                End If
                kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString
                ' With CheckBox1 checked, a wrong answer opens the explanation window at once.
                If CheckBox1.Checked Then
                    Form33.Show()
                    Form33.Focus()
                End If
            End If
        End If

        ' Percentage correct as a Double with no rounding: 2 correct of 3 shown gives 66.666....
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString

        ' The typed answers are written on the lower equation line, to the right of the system.
        If uekai = 3 Then
            g.DrawString("x=", ger, Brushes.Black, 400, 115)
            g.DrawString(TextBox5.Text, fo, Brushes.Black, 470, 127)
            g.DrawString(",", fo, Brushes.Black, 545, 127)
            g.DrawString("y=", ger, Brushes.Black, 570, 115)
            g.DrawString(TextBox3.Text, fo, Brushes.Black, 640, 127)
        End If
        PictureBox1.Image = bmp
        PictureBox1.BringToFront()
        ' kaitohan tells the next Button1_Click that reportmondai already advanced monsu.
        kaitohan = True
        reportmondai()
    End Sub

    ''' <summary>
    ''' Enter grades only while han is set; once the problem is graded, Enter just moves focus to
    ''' Button1. Multiply or Left moves to the x box.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False
            kurikaito()
        End If

        If e.KeyCode = Keys.Multiply Then TextBox5.Focus()
        If e.KeyCode = Keys.Left Then TextBox5.Focus()
    End Sub
    ''' <summary>
    ''' Same Enter handling as TextBox3; Multiply or Right moves to the y box.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False

            kurikaito()
        End If
        If e.KeyCode = Keys.Multiply Then TextBox3.Focus()
        If e.KeyCode = Keys.Right Then TextBox3.Focus()
    End Sub
    ''' <summary>
    ''' Fraction keys: Divide switches between fraction and integer mode, Multiply moves to the
    ''' other fraction box, Add toggles between "+" and no sign using kotafugokai, and Subtract
    ''' always sets "-".
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False
            kurikaito()
        End If
        If e.KeyCode = Keys.Divide Then bunseikirikae()
        If e.KeyCode = Keys.Multiply Then TextBox7.Focus()
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai Then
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
    ''' Same keys as TextBox6, with Multiply moving back to TextBox6.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Return
            End If
            han = False
            kurikaito()
        End If
        If e.KeyCode = Keys.Divide Then bunseikirikae()
        If e.KeyCode = Keys.Multiply Then TextBox6.Focus()
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai Then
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
    ''' Cycles the sign state 1 → 2 → 3 → 1 (none, minus, plus), with kotafugoa as the matching
    ''' multiplier.
    ''' </summary>
    Public Sub kotafugoatai()
        fukai = fukai + 1
        If fukai > 3 Then fukai = 1
        If fukai = 1 Then kotafugo = "" : kotafugoa = 1
        If fukai = 2 Then kotafugo = "-" : kotafugoa = -1
        If fukai = 3 Then kotafugo = "+" : kotafugoa = 1
        TextBox6.Focus()
        Label1.Text = kotafugo
    End Sub
    ''' <summary>
    ''' Steps uekai from 1 to 2 and then between 2 and 3. Mode 2 brings the fraction boxes forward,
    ''' mode 3 the integer box; Button5's text names the other mode.
    ''' </summary>
    Public Sub bunseikirikae()
        uekai = uekai + 1
        If uekai > 3 Then uekai = 2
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
    ''' Integer answer boxes accept digits, Backspace, '-' and '.', so text such as "--" or "1-2"
    ''' can still be typed; kurikaito checks IsNumeric before comparing.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso (e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c) AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso (e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c) AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form also closes the record window, the explanation window and the other listed
    ''' forms.
    ''' </summary>
    Private Sub Form31_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form32.Close()
        Form33.Close()
        Form27.Close()
        Form28.Close()
        Form29.Close()
        Form39.Close()
        Form26.Close()
        Form36.Close()
        Form37.Close()
        Form38.Close()
        Form16.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking the prompt panel shows the keyboard shortcuts.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" & ControlChars.Lf & ControlChars.Lf & "　分数と整数の切替えは，「/」でも切替えができます。" & ControlChars.Lf & ControlChars.Lf & "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" & ControlChars.Lf & ControlChars.Lf & "　分数の符号の切替えは，「+-」でもできます。", "入力説明",
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Enter on Button1 grades only while han is set.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter AndAlso han Then
            han = False
            kurikaito()
        End If
    End Sub
End Class
