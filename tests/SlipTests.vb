''' <summary>
''' A wrong answer opens the drill's own 解き方 window; one empty box leaves the problem ungraded;
''' an answer that is no number is not graded; a checked problem is not checked again by Enter;
''' no drawn pair of equations is one line; 答え合わせ waits for 問題表示.
''' </summary>
Public Class SlipTests
    ''' <summary>
    ''' With CheckBox1 checked, both answers are wrong by one. Only the drill's own 解き方 window may
    ''' open, never Form13, and its PictureBox2 must already hold a drawing.
    ''' </summary>
    <Theory>
    <InlineData("Form21", "Form23")>
    <InlineData("Form31", "Form33")>
    Sub WrongAnswerOpensTheDrillsOwnWindow(drillName As String, windowName As String)
        Ui.Run(Sub()
                   Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                   d.Show()
                   CType(Ctl(d, "CheckBox1"), CheckBox).Checked = True
                   Click(d, "Button1")
                   Type(d, "TextBox5", CObj(d).kota1 + 1)
                   Type(d, "TextBox3", CObj(d).kota2 + 1)
                   Click(d, "Button2")
                   Assert.True(IsOpen(windowName))
                   Assert.False(IsOpen("Form13"))
                   Dim w As Form = CallByName(Forms(), windowName, CallType.Get)
                   Assert.NotNull(CType(Ctl(w, "PictureBox2"), PictureBox).Image)
               End Sub)
    End Sub

    ''' <summary>
    ''' With only x typed, nothing is counted: monsu stays 1, and Button2 stays up while Button1
    ''' stays hidden, so the same problem still waits for its answer.
    ''' </summary>
    <Fact>
    Sub Form51LeavesTheProblemUngradedWithOneBoxEmpty()
        Ui.Run(Sub()
                   Dim d = Forms().Form51
                   d.Show()
                   Click(d, "Button1")
                   Type(d, "TextBox5", d.kota1)
                   Click(d, "Button2")
                   Assert.Equal("0", d.Label8.Text)
                   Assert.Equal("0", d.Label13.Text)
                   Assert.Equal(1, d.monsu)
                   Assert.True(d.Button2.Visible)
                   Assert.False(d.Button1.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each row puts a lone sign, a lone point or a doubled minus in one box. None may be counted
    ''' as wrong, and the problem stays open.
    ''' </summary>
    <Theory>
    <InlineData("Form11", "-", "1")>
    <InlineData("Form21", ".", "1")>
    <InlineData("Form31", "1", "-")>
    <InlineData("Form41", "-", "1")>
    <InlineData("Form41", "1", ".")>
    <InlineData("Form51", "--", "1")>
    Sub AnAnswerThatIsNoNumberLeavesTheProblemUngraded(drillName As String, x As String, y As String)
        Ui.Run(Sub()
                   Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                   d.Show()
                   Click(d, "Button1")
                   Type(d, "TextBox5", x)
                   Type(d, "TextBox3", y)
                   Click(d, "Button2")
                   Assert.Equal("0", Ctl(d, "Label13").Text)
                   Assert.Equal(1, CObj(d).monsu)
                   Assert.True(Ctl(d, "Button2").Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' A wrong answer is checked once; Enter in TextBox3 and then on Button1 must leave the wrong
    ''' count at 1 and monsu at 2.
    ''' </summary>
    <Theory>
    <InlineData("Form21")>
    <InlineData("Form31")>
    <InlineData("Form11")>
    <InlineData("Form41")>
    <InlineData("Form51")>
    Sub EnterAfter答え合わせDoesNotCheckTheProblemAgain(drillName As String)
        Ui.Run(Sub()
                   Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                   d.Show()
                   Click(d, "Button1")
                   Type(d, "TextBox5", CObj(d).kota1 + 1)
                   Type(d, "TextBox3", CObj(d).kota2)
                   Click(d, "Button2")
                   Press(d, "TextBox3", Keys.Enter)
                   Press(d, "Button1", Keys.Enter)
                   Assert.Equal("1", Ctl(d, "Label13").Text)
                   Assert.Equal(2, CObj(d).monsu)
               End Sub)
    End Sub

    ''' <summary>
    ''' Two equations are one line or parallel when their x and y coefficients are proportional. For
    ''' example, 2x+y and 4x+2y give 2·2 = 1·4. Five hundred problems per drill must avoid this.
    ''' </summary>
    <Fact>
    Sub NoProblemIsTwoEquationsOfOneLine()
        For Each drillName In {"Form11", "Form51"}
            Ui.Run(Sub()
                       Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                       Dim o As Object = d
                       d.Show()
                       For i = 1 To 500
                           ' Resetting monsu keeps the count below 25, so the clear-or-quit
                           ' question never interrupts the loop.
                           o.monsu = 1
                           Click(d, "Button1")
                           Assert.False(o.fa1 * o.ba2 = o.ba1 * o.fa2,
                                        $"{drillName}: {o.fa1}x{o.b1}y={o.da1}, {o.fa2}x{o.b2}y={o.da2}")
                           Type(d, "TextBox5", 0)
                           Type(d, "TextBox3", 0)
                           Click(d, "Button2")
                       Next
                   End Sub)
        Next
    End Sub

    ''' <summary>
    ''' Button2 on a freshly opened drill, before any problem is shown, must not close it.
    ''' </summary>
    <Theory>
    <InlineData("Button1", "Form21")>
    <InlineData("Button2", "Form31")>
    <InlineData("Button3", "Form11")>
    <InlineData("Button4", "Form41")>
    <InlineData("Button5", "Form51")>
    Sub CheckingBeforeTheFirstProblemLeavesTheDrillOpen(menuButton As String, drillName As String)
        Ui.Run(Sub()
                   Dim menu = Forms().Form1
                   menu.Show()
                   Click(menu, menuButton)
                   Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                   Click(d, "Button2")
                   Assert.True(IsOpen(drillName))
               End Sub)
    End Sub
End Class
