''' <summary>
''' The 解き方 windows' buttons open the explanation windows, each titled with the button's caption.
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
End Class
