''' <summary>FormStage: laying a question out into the cells, judging and scoring.</summary>
Public Class StageTests

    ''' <summary>
    ''' Joins the cells' texts, so an empty cell adds nothing: hundreds "", tens "4" and ones "7"
    ''' give "47".
    ''' </summary>
    Private Shared Function Number(ParamArray cells() As LabelEx) As String
        Return String.Concat(cells.Select(Function(Cell) Cell.Text))
    End Function

    ''' <summary>The question as the cells show it, in the generators' form "A+B" or "A-B".</summary>
    Private Shared Function Laid(stage As FormStage) As String
        With stage
            ' ＋ in the sign cell maps to "+" and any other sign text maps to "-", so a laid
            ' question reads like "47-19".
            Return Number(.LblExHundredsPlaceA, .LblExTensPlaceA, .LblExOnesPlaceA) & If(.LblExSign.Text = "＋", "+", "-") &
                Number(.LblExHundredsPlaceB, .LblExTensPlaceB, .LblExOnesPlaceB)
        End With
    End Function

    Friend Shared Function RightAnswer(stage As FormStage) As Integer
        ' Splitting on either sign leaves the two operands: "47-19" gives 47 and 19, and so 28.
        Dim Numbers() As String = Laid(stage).Split("+"c, "-"c)
        Return If(stage.LblExSign.Text = "＋", CInt(Numbers(0)) + CInt(Numbers(1)), CInt(Numbers(0)) - CInt(Numbers(1)))
    End Function

    ''' <summary>Writes the answer into the answer cells, right-aligned as a pupil would.</summary>
    Friend Shared Sub Answer(stage As FormStage, value As Integer)
        ' Padding to three places right-aligns the digits: 28 becomes " 28", so the hundreds cell
        ' is left empty after Trim.
        Dim Digits As String = value.ToString.PadLeft(3)
        Dim Cells() As LabelEx = {stage.LblExHundredsPlaceAns, stage.LblExTensPlaceAns, stage.LblExOnesPlaceAns}
        For i = 0 To 2
            Cells(i).Text = Digits(i).ToString.Trim
        Next
    End Sub

    <Fact>
    Public Sub もんだいLaysEachStagesQuestionIntoTheCells()
        Dim Menu As Form1 = OpenMenu()
        Try
            For StageNo = 1 To 6
                InStage(Menu, StageNo, Sub(Stage)
                                           Stage.BtnQuestion.PerformClick()
                                           Dim Cells As String = Laid(Stage)
                                           ' もんだい leaves every answer cell empty.
                                           Assert.Equal("", Number(Stage.LblExHundredsPlaceAns, Stage.LblExTensPlaceAns, Stage.LblExOnesPlaceAns))
                                           ' Judging an empty answer writes the question itself into the history.
                                           Stage.BtnJudge.PerformClick()
                                           ' An empty answer is judged wrong, and its line reads
                                           ' the laid question, "=", two spaces and then ×.
                                           Assert.Equal(Cells & "=  ×", Stage.TxtHistory.Lines(0))
                                           ' Only stage 6 fills the first number's hundreds cell.
                                           Assert.Equal(StageNo = 6, Stage.LblExHundredsPlaceA.Text <> "")
                                       End Sub)
            Next
        Finally
            Menu.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TheScoreIsTheShareOfRightAnswersAndはいStartsANewSet()
        ClearResults()
        Dim Menu As Form1 = OpenMenu()
        Try
            InStage(Menu, 3, Sub(Stage)
                                 ' Stage 3 asks 10 questions; the first 7 get the right answer and
                                 ' the last 3 get the right answer plus one.
                                 For q = 1 To 10
                                     Stage.BtnQuestion.PerformClick()
                                     Answer(Stage, RightAnswer(Stage) + If(q <= 7, 0, 1))
                                     Stage.BtnJudge.PerformClick()
                                 Next
                                 Assert.Equal(7, Stage.TxtHistory.Lines.Count(Function(Line) Line.EndsWith("○")))
                                 Assert.Equal(3, Stage.TxtHistory.Lines.Count(Function(Line) Line.EndsWith("×")))
                                 Dim TryOrNot As FormTryOrNot = Forms.FormTryOrNot
                                 ' 7 right of 10 gives (100 × 7) \ 10 = 70, and at that score the
                                 ' message continues with もうすこし.
                                 Assert.Contains("70 点です。" & vbCrLf & "もうすこし", TryOrNot.lblMsg.Text)
                                 Assert.Equal({"3,7,10"}, ReadParts("result.txt"))
                                 ' Once the set ends, both buttons stay disabled until a choice is
                                 ' made in FormTryOrNot.
                                 Assert.False(Stage.BtnQuestion.Enabled Or Stage.BtnJudge.Enabled)

                                 ' はい starts a new set in the same stage: the history is emptied,
                                 ' もんだい is enabled again, and the title still counts 10 questions.
                                 TryOrNot.BtnYes.PerformClick()
                                 Assert.Equal("", Stage.TxtHistory.Text)
                                 Assert.True(Stage.BtnQuestion.Enabled)
                                 Assert.EndsWith("［10 もん］", Stage.Text)
                             End Sub)
        Finally
            Menu.Dispose()
            ClearResults()
        End Try
    End Sub

    ' Stage 5 alone reads the hundreds cell.
    <Fact>
    Public Sub Stage5JudgesTheHundredsCellAndTheOthersDoNot()
        Dim Menu As Form1 = OpenMenu()
        Try
            For Each StageNo In {5, 2}
                InStage(Menu, StageNo, Sub(Stage)
                                           Stage.BtnQuestion.PerformClick()
                                           ' Adding 100 changes only the hundreds digit, so a
                                           ' right answer of 56 is written as 156; stage 5 reads
                                           ' that hundreds cell and marks it ×, while stage 2
                                           ' reads only tens and ones, still 56, and marks it ○.
                                           Answer(Stage, RightAnswer(Stage) + 100)
                                           Stage.BtnJudge.PerformClick()
                                           Assert.EndsWith(If(StageNo = 5, "×", "○"), Stage.TxtHistory.Lines(0))
                                       End Sub)
            Next
        Finally
            Menu.Dispose()
        End Try
    End Sub
End Class
