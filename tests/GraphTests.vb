''' <summary>
''' Form51's 解き方 window Form53, its graph Form56 and the special cases in Form57.
''' </summary>
Public Class GraphTests
    ''' <summary>
    ''' Shows a problem in Form51 and clicks its Button6, expecting Form53 to be the window this
    ''' opens.
    ''' </summary>
    Private Shared Function OpenForm53() As Form53
        Dim d = Forms().Form51
        d.Show()
        Click(d, "Button1")
        Click(d, "Button6")
        Return Forms().Form53
    End Function

    ''' <summary>
    ''' Form11 first gets its own problem, then receives all twelve coefficient, text and answer
    ''' fields of Form51's. Form13 then draws the same equations, and the two canvases must match
    ''' pixel for pixel.
    ''' </summary>
    <Fact>
    Sub Form53ExplainsForm51sProblemAsForm13DoesForm11s()
        Ui.Run(Sub()
                   Dim w = OpenForm53()
                   Click(w, "Button1")
                   Dim d = Forms().Form51
                   Dim f11 = Forms().Form11
                   f11.Show()
                   Click(f11, "Button1")
                   For Each field In {"fa1", "ba1", "fa2", "ba2", "f1", "f2", "b1", "b2", "kota1", "kota2", "da1", "da2"}
                       CallByName(f11, field, CallType.Let, CallByName(d, field, CallType.Get))
                   Next
                   Dim f13 = Forms().Form13
                   f13.Show()
                   Click(f13, "Button1")
                   ' Stepping by 2 on both axes checks one pixel in four over the 700×600 area.
                   For x = 0 To 699 Step 2
                       For y = 0 To 599 Step 2
                           Assert.Equal(f13.canvas.GetPixel(x, y), w.canvas.GetPixel(x, y))
                       Next
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' True when any pixel in the 7×7 square around (x, y) has c's red, green and blue, with alpha
    ''' ignored. The square must lie inside the bitmap, or GetPixel throws.
    ''' </summary>
    Private Shared Function HasColorNear(img As Bitmap, x As Integer, y As Integer, c As Color) As Boolean
        For dx = -3 To 3
            For dy = -3 To 3
                Dim p = img.GetPixel(x + dx, y + dy)
                If p.R = c.R AndAlso p.G = c.G AndAlso p.B = c.B Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' The graph puts the origin at (290, 290) at 20 px a unit, with y growing upward. The answer
    ''' (2, -1), for example, is at (330, 310), and both the blue and the red line must pass within
    ''' 3 px of it.
    ''' </summary>
    <Fact>
    Sub GraphButtonDrawsBothLinesThroughTheAnswer()
        Ui.Run(Sub()
                   Dim w = OpenForm53()
                   Click(w, "Button6")
                   Dim g = Forms().Form56
                   Assert.True(g.Visible)
                   Dim d = Forms().Form51
                   Dim img = CType(g.PictureBox3.Image, Bitmap)
                   Dim x = 290 + d.kota1 * 20, y = 290 - d.kota2 * 20
                   Assert.True(HasColorNear(img, x, y, Color.Blue), "blue line")
                   Assert.True(HasColorNear(img, x, y, Color.Red), "red line")
               End Sub)
    End Sub

    ''' <summary>
    ''' Form56's Button4 opens Form57. Each of its five buttons must put canvas and canvas2 into the
    ''' first two picture boxes as the same objects, fill Label5 to Label8 and draw in PictureBox3.
    ''' </summary>
    <Fact>
    Sub EachSpecialCaseButtonDrawsItsPairAndTypesItsText()
        Ui.Run(Sub()
                   Dim w = OpenForm53()
                   Click(w, "Button6")
                   Click(Forms().Form56, "Button4")
                   Dim f = Forms().Form57
                   Assert.True(f.Visible)
                   For b = 1 To 5
                       Click(f, "Button" & b)
                       Assert.Same(f.canvas, f.PictureBox1.Image)
                       Assert.Same(f.canvas2, f.PictureBox2.Image)
                       For Each label In {f.Label5, f.Label6, f.Label7, f.Label8}
                           Assert.NotEqual("", label.Text)
                       Next
                       Dim img = CType(f.PictureBox3.Image, Bitmap)
                       Dim colored = 0
                       For x = 0 To img.Width - 1 Step 2
                           For y = 0 To img.Height - 1 Step 2
                               Dim p = img.GetPixel(x, y)
                               ' A pixel counts as coloured only when its channels differ, so
                               ' white, black and greys are not counted.
                               If p.R <> p.G OrElse p.G <> p.B Then colored += 1
                           Next
                       Next
                       Assert.True(colored > 50, "Button" & b & " drew no line")
                   Next
               End Sub)
    End Sub

    ''' <summary>Deals the given numbers to Next(min, max), then min.</summary>
    Private Class Dealt
        Inherits Random
        ''' <summary>
        ''' Values are handed out in the order given; once they run out, Next returns minValue each
        ''' time.
        ''' </summary>
        Private ReadOnly values As Queue(Of Integer)
        Sub New(ParamArray dealt As Integer())
            values = New Queue(Of Integer)(dealt)
        End Sub
        ''' <summary>
        ''' Only the two-argument Next is overridden, so calls to Random's other overloads are not
        ''' dealt from the queue.
        ''' </summary>
        Public Overrides Function [Next](minValue As Integer, maxValue As Integer) As Integer
            Return If(values.Count > 0, values.Dequeue(), minValue)
        End Function
    End Class

    <Fact>
    Sub Form57KeepsTwoLinesAndEveryRightSide()
        Ui.Run(Sub()
                   Dim f = Forms().Form57
                   f.Show()
                   ' Form57's private rnd field is replaced so the next click builds a fixed
                   ' problem. If no such field exists, GetField gives Nothing and SetValue throws.
                   Dim rnd = GetType(Form57).GetField("rnd", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                   ' Button4: y=1/2x+3 and y=2/4x+3, one line unless the second slope is moved.
                   rnd.SetValue(f, New Dealt(0, 1, 2, 0, 3, 0, 2, 4))
                   ' The first line runs through (0, 3) and (4, 5); the blue there must survive
                   ' the second line being drawn.
                   Click(f, "Button4")
                   ' (4, 5) lies on the first line: 20 px a unit from the origin at (210, 210).
                   Assert.True(HasColorNear(CType(f.PictureBox3.Image, Bitmap), 290, 110, Color.Blue),
                               "the first line is hidden under the second")
                   ' Button5: y=x+2 and y=0, whose right side is the 0.
                   rnd.SetValue(f, New Dealt(0, 1, 1, 0, 2, 0, 0))
                   Click(f, "Button5")
                   ' Pixels with red below 128 in the 51×51 square from (60, 65) count as dark;
                   ' more than 20 means the right side was written after y=.
                   Dim dark = 0
                   For x = 60 To 110
                       For y = 65 To 115
                           If f.canvas.GetPixel(x, y).R < 128 Then dark += 1
                       Next
                   Next
                   Assert.True(dark > 20, "y= has no right side")
               End Sub)
    End Sub
End Class
