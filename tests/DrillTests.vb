''' <summary>
''' The start menu and the five drills: a problem shown, answered, checked and recorded.
''' </summary>
Public Class DrillTests
    ''' <summary>
    ''' One shown menu, its five buttons clicked in turn; each drill must be visible afterwards, and
    ''' Button5's caption names the graph drill.
    ''' </summary>
    <Fact>
    Sub EachMenuButtonOpensItsDrill()
        Ui.Run(Sub()
                   Dim menu = Forms().Form1
                   menu.Show()
                   ' Same order as Form1's handlers, so Button1 opens Form21 and Button3 opens
                   ' Form11.
                   Dim drills = {"Form21", "Form31", "Form11", "Form41", "Form51"}
                   For i = 0 To 4
                       Click(menu, "Button" & (i + 1))
                       Assert.True(IsOpen(drills(i)), drills(i))
                   Next
                   Assert.Equal("連立方程式3（グラフ）", Ctl(menu, "Button5").Text)
               End Sub)
    End Sub

    ''' <summary>Types the drill's own answer, through the fraction boxes where Form41 needs them.</summary>
    Sub AnswerRight(d As Object)
        ' Form41 may need a fraction, with kota1 over kota3. For example, x = -3/2 gives kota1 =
        ' -3 and kota3 = 2, which means Divide in TextBox5, Subtract in TextBox6, "3" in TextBox7
        ' and "2" in TextBox6. A whole or zero answer goes straight into TextBox5.
        If TypeOf d Is Form41 AndAlso d.kota3 <> 1 AndAlso d.kota1 <> 0 Then
            Press(d, "TextBox5", Keys.Divide)
            If d.kota1 < 0 Then Press(d, "TextBox6", Keys.Subtract)
            Type(d, "TextBox7", Math.Abs(d.kota1))
            Type(d, "TextBox6", d.kota3)
        Else
            Type(d, "TextBox5", d.kota1)
        End If
        ' y follows the same rule with kota2 over kota4, using TextBox3, TextBox8 and TextBox9.
        If TypeOf d Is Form41 AndAlso d.kota4 <> 1 AndAlso d.kota2 <> 0 Then
            Press(d, "TextBox3", Keys.Divide)
            If d.kota2 < 0 Then Press(d, "TextBox8", Keys.Subtract)
            Type(d, "TextBox9", Math.Abs(d.kota2))
            Type(d, "TextBox8", d.kota4)
        Else
            Type(d, "TextBox3", d.kota2)
        End If
    End Sub

    ''' <summary>
    ''' The sheet's picture box must hold the drill's canvasall bitmap itself, the same object, so
    ''' that drawing on canvasall shows on the sheet.
    ''' </summary>
    <Theory>
    <InlineData("Form21", "Form22")>
    <InlineData("Form31", "Form32")>
    <InlineData("Form11", "Form12")>
    <InlineData("Form41", "Form42")>
    <InlineData("Form51", "Form52")>
    Sub ProblemIsShownAnsweredCheckedAndRecorded(drillName As String, sheetName As String)
        Ui.Run(Sub()
                   Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
                   Dim sheet As Form = CallByName(Forms(), sheetName, CallType.Get)
                   d.Show()
                   Click(d, "Button1")
                   Assert.Equal("1", Ctl(d, "Label6").Text)
                   Assert.NotNull(CType(Ctl(d, "PictureBox1"), PictureBox).Image)
                   Assert.True(sheet.Visible)
                   Assert.Same(CObj(d).canvasall, CType(Ctl(sheet, "PictureBox1"), PictureBox).Image)

                   ' A right answer gives 1 right and 0 wrong and moves monsu from 1 to 2.
                   AnswerRight(d)
                   Click(d, "Button2")
                   Assert.Equal("1", Ctl(d, "Label8").Text)
                   Assert.Equal("0", Ctl(d, "Label13").Text)
                   Assert.Equal(2, CObj(d).monsu)

                   ' x off by one makes the second problem wrong, so 1 right out of 2 shows 50 in
                   ' Label10.
                   Click(d, "Button1")
                   Type(d, "TextBox5", CObj(d).kota1 + 1)
                   Type(d, "TextBox3", CObj(d).kota2)
                   Click(d, "Button2")
                   Assert.Equal("1", Ctl(d, "Label8").Text)
                   Assert.Equal("1", Ctl(d, "Label13").Text)
                   Assert.Equal("50", Ctl(d, "Label10").Text)

                   ' Button3 toggles the sheet: hidden with caption 記録表示, shown again with 記録非表示.
                   Click(d, "Button3")
                   Assert.False(sheet.Visible)
                   Assert.Equal("記録表示", Ctl(d, "Button3").Text)
                   Click(d, "Button3")
                   Assert.True(sheet.Visible)
                   Assert.Equal("記録非表示", Ctl(d, "Button3").Text)
               End Sub)
    End Sub
End Class
