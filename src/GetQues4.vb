''' <summary>
''' Generates ten two-digit subtraction drills that each need a borrow from the tens column,
''' computing every answer when the instance is built. Getques lists each qualifying string per
''' shape. GetQuestionAndAnswer takes a random subset without repeats into the parallel Question and
''' Answer lists, then clears the shared list.
''' </summary>
Public Class GetQues4

    Dim Question As New List(Of String)
    Dim Answer As New List(Of String)

    Public Sub New()
        Getques()

    End Sub

    Public Function ResultQuestion() As List(Of String)
        Return Question
    End Function
    Public Function ResultAnswer() As List(Of String)
        Return Answer
    End Function

    Private Sub Getques()
        Dim DmyList = New List(Of String)

        '２ケタ＿１ケタ
        For a = 2 To 9
            For b = 2 To 8
                For c = 1 To 7
                    For d = 2 To 9
                        ' d>b forces a borrow, and a-1>c keeps a nonzero tens digit afterwards;
                        ' a=5,b=3,c=2,d=7 gives "53-27" = 26.
                        If ((a - 1 - c) > 0 And d > b) Then
                            If (Not c = d) Then
                                DmyList.Add(a.ToString + b.ToString + "-" + c.ToString + d.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 3)

        '２ケタ０ー1ケタ
        For a = 2 To 9
            For b = 1 To 9
                For c = 1 To 9
                    ' A zero ones digit always borrows, and a-1-b>1 leaves a tens digit of at
                    ' least 2, e.g. "50-24" = 26.
                    If ((a - 1 - b) > 1) Then
                        DmyList.Add(a & "0" & "-" & b & c)
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '1ケター１ケタ
        For a = 2 To 9
            For b = 1 To 8
                For c = 1 To 8
                    For d = 2 To 9
                        ' The tens digits are equal after borrowing, so the result has one digit:
                        ' "52-47" = 5.
                        If ((a - 1 - c) = 0 And d > b) Then
                            DmyList.Add(a & b & "-" & c & d)
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '0十ー１２
        For a = 1 To 9
            For b = 0 To 9
                For c = 1 To 9
                    ' b<c borrows from the single tens digit a; with a=1 the result drops to one
                    ' digit, as in "12-7" = 5.
                    If (b < c) Then
                        DmyList.Add(a & b & "-" & c)
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 3)
    End Sub

    Private Sub GetQuestionAndAnswer(ByVal DmyList As List(Of String), ByVal GetNumber As Integer)
        Dim rdm As Random = New Random()
        Dim QuestionNum As Integer
        Dim Num As String()

        For i = 0 To GetNumber - 1
            QuestionNum = rdm.Next(0, DmyList.Count)
            Question.Add(DmyList(QuestionNum))

            Num = DmyList(QuestionNum).Split("-"c)
            Answer.Add((CInt(Num(0)) - CInt(Num(1))).ToString)

            DmyList.RemoveAt(QuestionNum)
        Next

        DmyList.Clear()
    End Sub
End Class
