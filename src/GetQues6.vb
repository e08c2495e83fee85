''' <summary>
''' Builds twelve subtraction drills, each with a three-digit minuend starting with 1, and their
''' answers, when constructed. Three candidate sets are each sampled four times by
''' GetQuestionAndAnswer into the aligned Question and Answer lists.
''' </summary>
Public Class GetQues6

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

        '２ケター２ケタ
        For a = 1 To 8
            For b = 2 To 9
                For c = 2 To 9
                    For d = 0 To 8
                        ' a<c borrows from the hundreds, but b>d needs no borrow in the ones;
                        ' a=2,b=5,c=7,d=3 gives "125-73" = 52.
                        If (a < c And b > d And Not a = b And Not c = d) Then
                            DmyList.Add("1" & a & b & "-" & c & d)
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 4)

        For a = 1 To 8
            For b = 1 To 8
                For c = 2 To 9
                    For d = 2 To 9
                        ' b<d borrows in the ones, and a-1<c then forces a tens borrow as well;
                        ' a=3,b=2,c=5,d=7 gives "132-57" = 75.
                        If (a - 1 < c And b < d And Not a = b And Not c = d) Then
                            DmyList.Add("1" & a & b & "-" & c & d)
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 4)

        '百ー十
        For a = 1 To 8
            For b = 1 To 9
                For c = 2 To 9
                    ' The zero tens digit means both columns borrow: a=3,b=4,c=7 gives "103-47" =
                    ' 56.
                    If (a < c And Not b = c) Then
                        DmyList.Add("10" & a & "-" & b & c)
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 4)
    End Sub

    Private Sub GetQuestionAndAnswer(ByVal DmyList As List(Of String), ByVal GetNumber As Integer)
        Dim rdm As Random = New Random()
        Dim QuestionNum As Integer
        Dim Num As String()

        For i = 0 To GetNumber - 1
            QuestionNum = rdm.Next(0, DmyList.Count)
            Question.Add(DmyList(QuestionNum))

            ' The subtrahend is always smaller than the 1xx minuend, so each answer is positive.
            Num = DmyList(QuestionNum).Split("-"c)
            Answer.Add((CInt(Num(0)) - CInt(Num(1))).ToString)

            DmyList.RemoveAt(QuestionNum)
        Next

        DmyList.Clear()
    End Sub
End Class
