''' <summary>
''' A wrong answer opens the drill's own 解き方 window; one empty box leaves the problem ungraded.
''' </summary>
Public Class SlipTests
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
End Class
