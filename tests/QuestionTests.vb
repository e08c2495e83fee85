''' <summary>
''' The six question generators: how many questions, each answer right, and the kind of each
''' question kept. Each set is drawn at random, so each rule is checked on many sets.
''' </summary>
Public Class QuestionTests
    Private Const Sets As Integer = 40

    ''' <param name="kind">Given the first number, the sign and the second number.</param>
    Private Shared Sub Check(make As Func(Of Object), count As Integer, kind As Func(Of Integer, Char, Integer, Boolean))
        For i = 1 To Sets
            Dim Made As Object = make()
            Dim Question As List(Of String) = Made.ResultQuestion()
            Dim Answer As List(Of String) = Made.ResultAnswer()
            Assert.Equal(count, Question.Count)
            Assert.Equal(count, Answer.Count)
            Assert.Equal(count, Question.Distinct().Count())
            For q = 0 To count - 1
                Dim Sign As Char = If(Question(q).Contains("+"), "+"c, "-"c)
                Dim Numbers() As String = Question(q).Split(Sign)
                Dim A As Integer = CInt(Numbers(0)), B As Integer = CInt(Numbers(1))
                Assert.Equal(If(Sign = "+"c, A + B, A - B).ToString, Answer(q))
                Assert.True(kind(A, Sign, B), Question(q))
            Next
        Next
    End Sub

    <Fact>
    Public Sub Stage1AddsWithoutCarrying()
        Check(Function() New GetQues1, 12, Function(A, Sign, B) Sign = "+"c AndAlso A Mod 10 + B Mod 10 < 10 AndAlso A \ 10 + B \ 10 < 10)
    End Sub

    <Fact>
    Public Sub Stage2AddsWithACarryBelow100()
        Check(Function() New GetQues2, 12, Function(A, Sign, B) Sign = "+"c AndAlso A Mod 10 + B Mod 10 >= 10 AndAlso A + B < 100)
    End Sub

    <Fact>
    Public Sub Stage3SubtractsWithoutBorrowing()
        Check(Function() New GetQues3, 10, Function(A, Sign, B) Sign = "-"c AndAlso A Mod 10 >= B Mod 10 AndAlso A > B AndAlso A < 100)
    End Sub

    <Fact>
    Public Sub Stage4SubtractsWithABorrow()
        Check(Function() New GetQues4, 10, Function(A, Sign, B) Sign = "-"c AndAlso A Mod 10 < B Mod 10 AndAlso A > B AndAlso A < 100)
    End Sub

    <Fact>
    Public Sub Stage5AddsTwoDigitNumbersToOver100()
        Check(Function() New GetQues5, 8, Function(A, Sign, B) Sign = "+"c AndAlso A < 100 AndAlso B < 100 AndAlso A + B > 100)
    End Sub

    ' FormStage lays the first number into three cells and the second into two, and judges two
    ' answer cells.
    <Fact>
    Public Sub Stage6SubtractsATwoDigitNumberFromAThreeDigitOne()
        Check(Function() New GetQues6, 12, Function(A, Sign, B) Sign = "-"c AndAlso A >= 100 AndAlso A < 1000 AndAlso B >= 10 AndAlso B < 100 AndAlso A - B < 100)
    End Sub
End Class
