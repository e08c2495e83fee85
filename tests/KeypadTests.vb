''' <summary>FormSoftwareKey, opened from FormStage's cells.</summary>
Public Class KeypadTests

    <Fact>
    Public Sub TheKeyPressedLandsInTheClickedCell()
        Dim Menu As Form1 = OpenMenu()
        Try
            InStage(Menu, 4, Sub(Stage)
                                 ' もんだい is pressed first because cells open no keypad until a
                                 ' question has been laid, as the last test here shows.
                                 Stage.BtnQuestion.PerformClick()
                                 Dim KeypadAt As Point
                                 ' The keypad opens modally inside Click, so what to do with it
                                 ' must be queued beforehand; the poll timer then fires inside the
                                 ' keypad's modal loop.
                                 WhenOpen(Of FormSoftwareKey)(Sub(Keypad)
                                                                  KeypadAt = Keypad.Location
                                                                  Keypad.Btn7.PerformClick()
                                                              End Sub)
                                 Click(Stage.LblExOnesPlaceAns)
                                 Assert.Equal("7", Stage.LblExOnesPlaceAns.Text)
                                 Dim Cell As Point = Stage.PointToScreen(Stage.LblExOnesPlaceAns.Location)
                                 ' The keypad opens at the cell's right edge, one pixel below its
                                 ' top, in screen coordinates: a cell at screen (300, 200) and 40
                                 ' wide puts it at (340, 201).
                                 Assert.Equal(New Point(Cell.X + Stage.LblExOnesPlaceAns.Width, Cell.Y + 1), KeypadAt)

                                 ' とじる also closes the keypad and is stored in TenKey, yet the
                                 ' cell keeps its 7, so closing writes no digit.
                                 WhenOpen(Of FormSoftwareKey)(Sub(Keypad) Keypad.BtnClose.PerformClick())
                                 Click(Stage.LblExOnesPlaceAns)
                                 Assert.Equal("7", Stage.LblExOnesPlaceAns.Text)

                                 ' A carry goes in gray.
                                 WhenOpen(Of FormSoftwareKey)(Sub(Keypad) Keypad.Btn1.PerformClick())
                                 ' The carry cell above the tens takes the pressed digit too, and
                                 ' the test then checks its colour.
                                 Click(Stage.LblExTensPlaceUp)
                                 Assert.Equal("1", Stage.LblExTensPlaceUp.Text)
                                 Assert.Equal(Color.Gray, Stage.LblExTensPlaceUp.ForeColor)
                             End Sub)
        Finally
            Menu.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ABorrowCellOffersOnlyTheSlashAndKeepsItsDigit()
        Dim Menu As Form1 = OpenMenu()
        Try
            InStage(Menu, 6, Sub(Stage)
                                 Stage.BtnQuestion.PerformClick()
                                 ' Stage 6 subtracts a two-digit number from a three-digit one, so
                                 ' both the hundreds and tens cells of the first number act as
                                 ' borrow cells.
                                 For Each Cell In {Stage.LblExHundredsPlaceA, Stage.LblExTensPlaceA}
                                     Dim Digit As String = Cell.Text
                                     Dim Enabled As String = ""
                                     WhenOpen(Of FormSoftwareKey)(Sub(Keypad)
                                                                      ' Collects the Text of every enabled key in ordinal
                                                                      ' order, so the expected "とじる＼" means とじる and ＼ are
                                                                      ' the only enabled keys.
                                                                      Enabled = String.Concat(Keypad.Controls.OfType(Of Button).Where(Function(Key) Key.Enabled).Select(Function(Key) Key.Text).OrderBy(Function(Key) Key, StringComparer.Ordinal))
                                                                      Keypad.BtnBackSlash.PerformClick()
                                                                  End Sub)
                                     Click(Cell)
                                     Assert.Equal("とじる＼", Enabled)
                                     ' Pressing ＼ leaves the digit already shown in the cell as it
                                     ' was.
                                     Assert.Equal(Digit, Cell.Text)
                                 Next
                             End Sub)
        Finally
            Menu.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CellsTakeNoDigitBeforeもんだい()
        Dim Menu As Form1 = OpenMenu()
        Dim Opened As Boolean = False
        Try
            InStage(Menu, 2, Sub(Stage)
                                 ' No question is laid, so the keypad must not open; Using
                                 ' disposes the poll timer so that it cannot fire later inside
                                 ' another test's modal loop.
                                 Using Poll As Timer = WhenOpen(Of FormSoftwareKey)(Sub(Keypad)
                                                                                        Opened = True
                                                                                        Keypad.BtnClose.PerformClick()
                                                                                    End Sub)
                                     Click(Stage.LblExOnesPlaceAns)
                                     Click(Stage.LblExTensPlaceUp)
                                 End Using
                             End Sub)
            ' Checked after the stage has closed, once both clicks have had their chance to open
            ' the keypad.
            Assert.False(Opened)
        Finally
            Menu.Dispose()
        End Try
    End Sub
End Class
