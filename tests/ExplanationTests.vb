''' <summary>
''' The 解き方 windows' buttons open the explanation windows, each titled with the button's caption;
''' 代入法 substitutes (1) into the second equation with the right signs.
''' </summary>
Public Class ExplanationTests
    <Fact>
    Sub EachButtonOpensItsWindowWithItsTitle()
        Dim buttons = {
            ("Form21", "Form23", "Button4", "Form27"), ("Form31", "Form33", "Button4", "Form27"),
            ("Form11", "Form13", "Button2", "Form36"), ("Form21", "Form23", "Button2", "Form36"),
            ("Form31", "Form33", "Button2", "Form36"), ("Form41", "Form43", "Button2", "Form36"),
            ("Form51", "Form53", "Button2", "Form36"),
            ("Form11", "Form13", "Button5", "Form37"), ("Form21", "Form23", "Button8", "Form37"),
            ("Form31", "Form33", "Button8", "Form37"), ("Form41", "Form43", "Button8", "Form37"),
            ("Form51", "Form53", "Button5", "Form37"),
            ("Form21", "Form23", "Button6", "Form39"), ("Form31", "Form33", "Button6", "Form39")}
        For Each b In buttons
            Ui.Run(Sub()
                       Dim d As Form = CallByName(Forms(), b.Item1, CallType.Get)
                       d.Show()
                       Click(d, "Button1")
                       Click(d, "Button6")
                       Dim w As Form = CallByName(Forms(), b.Item2, CallType.Get)
                       Assert.True(w.Visible, b.Item2)
                       Click(w, b.Item3)
                       Dim shown As Form = CallByName(Forms(), b.Item4, CallType.Get)
                       Assert.True(shown.Visible, b.ToString())
                       Assert.Equal(Ctl(w, b.Item3).Text, Ctl(shown, "Label1").Text)
                   End Sub)
        Next
        Ui.Run(Sub()
                   Forms().Form26.Show()
                   Click(Forms().Form26, "Button1")
                   Assert.True(IsOpen("Form28"))
                   Assert.Equal("解の公式", Forms().Form28.Label1.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Sets the drill's problem, draws 代入法 and reads the canvas rows top to bottom - 1.
    ''' </summary>
    Private Shared Function SubstitutionRow(d As Form, w As Form, top As Integer, bottom As Integer,
                                            fields As Object()) As Color()
        Dim names = {"fa1", "ba1", "f1", "b1", "da1", "fa2", "ba2", "f2", "b2", "da2", "kota1", "kota2"}
        For i = 0 To names.Length - 1
            CallByName(d, names(i), CallType.Let, fields(i))
        Next
        Click(w, "Button5")
        Dim canvas As Bitmap = CObj(w).canvas
        Return (From y In Enumerable.Range(top, bottom - top), x In Enumerable.Range(0, 400)
                Select canvas.GetPixel(x, y)).ToArray()
    End Function

    ''' <summary>
    ''' The row after (1) is substituted is the same whether the first equation is written as it is
    ''' or times -1, which moves the problem from one sign case to another.
    ''' </summary>
    <Theory>
    <InlineData("Form21", "Form23", 150, 185)>
    <InlineData("Form31", "Form33", 153, 191)>
    Sub SubstitutionRowDoesNotDependOnTheFirstEquationsSign(drillName As String, windowName As String,
                                                           top As Integer, bottom As Integer)
        ' Form21: 2x+y=5, 3x+y=6 (x=1, y=3). Form31: -x+2y=3, -x+3y=5 (x=1, y=2).
        Dim first As Object() = If(drillName = "Form21", {2, 1, "2", "+", 5}, {-1, 2, "-", "+2", 3})
        Dim negated As Object() = If(drillName = "Form21", {-2, -1, "-2", "-", -5}, {1, -2, "", "-2", -3})
        Dim second As Object() = If(drillName = "Form21", {3, 1, "3", "+", 6, 1, 3}, {-1, 3, "-", "+3", 5, 1, 2})
        Ui.Run(Sub()
                   Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                   d.Show()
                   Click(d, "Button1")
                   Click(d, "Button6")
                   Dim w As Form = CallByName(Forms(), windowName, CallType.Get)
                   Dim asWritten = SubstitutionRow(d, w, top, bottom, first.Concat(second).ToArray())
                   Dim timesMinusOne = SubstitutionRow(d, w, top, bottom, negated.Concat(second).ToArray())
                   Assert.Equal(asWritten, timesMinusOne)
               End Sub)
    End Sub
End Class
