''' <summary>
''' Builds twelve addition drills and their sums as soon as an instance is constructed. Getques
''' fills one shared scratch list for each problem shape and passes it to GetQuestionAndAnswer. That
''' method draws a fixed count at random into the Question and Answer lists and empties the scratch
''' list so the next shape can reuse it. The two getters return those lists in matching order, so
''' Question(i) is answered by Answer(i).
''' </summary>
Public Class GetQues1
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
                        ' The tens sum under 8 and the ones sum under 10 give a two-digit total
                        ' with no carry; a=1,b=2,c=3,d=4 yields "12+34", answer 46.
                        If (a + c < 8 And b + d < 10) Then
                            If (Not a = b And Not a = c And Not a = d And Not b = c And Not b = d And Not c = d) Then
                                DmyList.Add(a.ToString + b.ToString + "+" + c.ToString + d.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 3)

        ' 十＋１ケタ
        For a = 1 To 8
            For b = 1 To 8
                For c = 1 To 8
                    ' a+b checks only the tens digits, so the ones digit c can never carry;
                    ' a=3,b=4,c=5 gives "30+45" = 75.
                    If (a + b < 10) Then
                        If (Not b = c) Then
                            DmyList.Add(a & "0" & "+" & b & c)
                        End If
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '１ケタ＋十
        For a = 1 To 8
            For b = 1 To 8
                For c = 1 To 8
                    If (a + c < 10) Then
                        If (Not a = b) Then
                            DmyList.Add(a & b & "+" & c & "0")
                        End If
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '十＋十
        For a = 1 To 8
            For b = 1 To 8
                If (a + b < 10) Then
                    If (Not a = b) Then
                        DmyList.Add(a & "0" & "+" & b & "0")
                    End If
                End If
            Next
        Next
        GetQuestionAndAnswer(DmyList, 1)

        '１ケタ＋１ケタ
        For a = 1 To 8
            For b = 0 To 8
                For c = 1 To 9
                    ' The two-digit operand is "ab" and the single digit is c, so b+c<10 keeps the
                    ' ones column carry-free; b may be 0, giving forms like "10+3".
                    If (b + c < 10) Then
                        If (Not a = b) Then
                            DmyList.Add(a & b & "+" & c)
                        End If
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '２ケタ＋１ケタ
        For a = 1 To 9
            For b = 1 To 8
                For c = 0 To 8
                    If (a + c < 10) Then
                        If (Not b = c) Then
                            DmyList.Add(a & "+" & b & c)
                        End If
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

    End Sub

    ''' <summary>
    ''' Picks GetNumber entries without repeats because each pick is removed. GetNumber must not
    ''' exceed the list size: on an empty list Random.Next(0, 0) returns 0, and indexing then
    ''' throws.
    ''' </summary>
    Private Sub GetQuestionAndAnswer(ByVal DmyList As List(Of String), ByVal GetNumber As Integer)
        Dim rdm As Random = New Random()
        Dim QuestionNum As Integer
        Dim Num As String()

        For i = 0 To GetNumber - 1
            QuestionNum = rdm.Next(0, DmyList.Count)
            Question.Add(DmyList(QuestionNum))

            Num = DmyList(QuestionNum).Split("+"c)
            Answer.Add((CInt(Num(0)) + CInt(Num(1))).ToString)

            DmyList.RemoveAt(QuestionNum)
        Next

        ' List is a reference type, so this empties the caller's DmyList and lets Getques refill
        ' it for the next shape.
        DmyList.Clear()
    End Sub

End Class
