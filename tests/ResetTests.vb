''' <summary>
''' After 24 problems the next 問題表示 asks whether to clear the record sheet (Form44, Form54).
''' </summary>
Public Class ResetTests
    ''' <summary>
    ''' Twenty-four problems answered 0 and 0 fill the sheet and leave monsu at 25, so the next 問題表示
    ''' brings up the clear-or-quit question. The sheet comes back ByRef because the return value is
    ''' the drill.
    ''' </summary>
    Private Shared Function FillSheet(drillName As String, sheetName As String, ByRef sheet As Form) As Form
        Dim d As Form = CallByName(Forms(), drillName, CallType.Get)
        sheet = CallByName(Forms(), sheetName, CallType.Get)
        d.Show()
        For i = 1 To 24
            Click(d, "Button1")
            Type(d, "TextBox5", 0)
            Type(d, "TextBox3", 0)
            Click(d, "Button2")
        Next
        Assert.Equal(25, CObj(d).monsu)
        Return d
    End Function

    Private Shared Function IsWhite(sheet As Form, x As Integer, y As Integer) As Boolean
        Return CType(CType(Ctl(sheet, "PictureBox1"), PictureBox).Image, Bitmap).GetPixel(x, y).ToArgb() = Color.White.ToArgb()
    End Function

    ''' <summary>
    ''' A cell is 240 px wide and 60 tall, and only its top-left 200×55 area is sampled, every 3 px.
    ''' Cell (2, 7), for example, starts at (480, 420).
    ''' </summary>
    Private Shared Function CellIsBlank(sheet As Form, col As Integer, row As Integer) As Boolean
        For x = 0 To 199 Step 3
            For y = 0 To 54 Step 3
                If Not IsWhite(sheet, col * 240 + x, row * 60 + y) Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Yes blanks every cell and resets monsu. Label6 still reads 24 because the click that raised
    ''' the question showed no new problem; the next click fills cell (0, 0) and leaves (0, 1)
    ''' blank.
    ''' </summary>
    <Theory>
    <InlineData("Form41", "Form42")>
    <InlineData("Form51", "Form52")>
    Sub YesClearsTheSheetAndStartsAgainInTheFirstCell(drillName As String, sheetName As String)
        Ui.Run(Sub()
                   Dim sheet As Form = Nothing
                   Dim d = FillSheet(drillName, sheetName, sheet)
                   Assert.False(CellIsBlank(sheet, 2, 7))
                   ' The timer is armed before the click, because MessageBox.Show blocks inside
                   ' Button1's handler until the box is answered.
                   AnswerNextMessageBox(DialogResult.Yes)
                   Click(d, "Button1")
                   Assert.Equal(1, CObj(d).monsu)
                   Assert.True(CellIsBlank(sheet, 0, 0))
                   Assert.True(CellIsBlank(sheet, 2, 7))
                   Assert.Equal("24", Ctl(d, "Label6").Text)

                   Click(d, "Button1")
                   Assert.False(CellIsBlank(sheet, 0, 0))
                   Assert.True(CellIsBlank(sheet, 0, 1))
               End Sub)
    End Sub

    ''' <summary>
    ''' No disposes both the drill and its sheet, while the menu that was shown first stays open.
    ''' </summary>
    <Theory>
    <InlineData("Form41", "Form42")>
    <InlineData("Form51", "Form52")>
    Sub NoClosesTheDrillAndItsWindowsAndLeavesTheMenu(drillName As String, sheetName As String)
        Ui.Run(Sub()
                   Forms().Form1.Show()
                   Dim sheet As Form = Nothing
                   Dim d = FillSheet(drillName, sheetName, sheet)
                   AnswerNextMessageBox(DialogResult.No)
                   Click(d, "Button1")
                   Assert.True(d.IsDisposed)
                   Assert.True(sheet.IsDisposed)
                   Assert.True(IsOpen("Form1"))
               End Sub)
    End Sub
End Class
