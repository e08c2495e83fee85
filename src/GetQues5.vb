''' <summary>
''' Creates eight additions of two two-digit numbers whose sum reaches the hundreds, with their
''' answers, in the constructor. Two candidate sets go through GetQuestionAndAnswer, four picks from
''' each, and land in matching positions of Question and Answer.
''' </summary>
Public Class GetQues5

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

        '２ケタ＋２ケタ
        For a = 1 To 8
            For b = 1 To 8
                For c = 1 To 8
                    For d = 1 To 8
                        ' A tens sum over 10 carries into the hundreds while the ones stay
                        ' carry-free: "62+73" = 135.
                        If (a + c > 10 And b + d < 10) Then
                            If (Not a = c And Not b = d) Then
                                DmyList.Add(a.ToString + b.ToString + "+" + c.ToString + d.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 4)

        '百＋十
        For a = 1 To 8
            For b = 1 To 8
                For c = 1 To 8
                    For d = 1 To 8
                        ' Both columns carry here; a=6,b=7,c=5,d=8 gives "67+58" = 125.
                        If (a + c > 10 And b + d > 10) Then
                            If (Not a = c And Not b = d) Then
                                DmyList.Add(a.ToString + b.ToString + "+" + c.ToString + d.ToString)
                            End If
                        End If
                    Next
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
            ' Each pick is removed right after it is drawn, so the four drawn from one set are
            ' distinct.
            QuestionNum = rdm.Next(0, DmyList.Count)
            Question.Add(DmyList(QuestionNum))

            Num = DmyList(QuestionNum).Split("+"c)
            Answer.Add((CInt(Num(0)) + CInt(Num(1))).ToString)

            DmyList.RemoveAt(QuestionNum)
        Next

        DmyList.Clear()
    End Sub
End Class
