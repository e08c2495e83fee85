''' <summary>
''' Produces ten subtraction drills with no borrowing, and their differences, during construction.
''' Each block of Getques lists one digit pattern into a shared list. GetQuestionAndAnswer draws a
''' fixed number of distinct entries at random, splits each on the minus sign to compute its answer,
''' and appends both to the aligned Question and Answer lists.
''' </summary>
Public Class GetQues3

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

        '２ケタ＿２ケタ
        For a = 2 To 9
            For b = 2 To 9
                For c = 1 To 8
                    For d = 1 To 8
                        ' Each minuend digit exceeds the digit below it, so nothing is borrowed;
                        ' a=7,b=5,c=3,d=2 gives "75-32" = 43.
                        If (a - c > 0 And b - d > 0) Then
                            If (Not a = b And Not c = d) Then
                                DmyList.Add(a.ToString + b.ToString + "-" + c.ToString + d.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 3)

        '２ケター１ケタ
        For a = 2 To 9
            For b = 1 To 9
                For c = 1 To 8
                    For d = 1 To 9
                        ' Equal ones digits make the difference a whole ten, e.g. "64-24" = 40.
                        If (a - c > 0 And b = d) Then
                            DmyList.Add(a & b & "-" & c & d)
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '1ケター２ケタ
        For a = 2 To 9
            For b = 1 To 9
                For c = 1 To 8
                    For d = 1 To 9
                        ' Equal tens digits leave a one-digit difference, e.g. "57-53" = 4.
                        If (a - c = 0 And b - d > 0) Then
                            DmyList.Add(a & b & "-" & c & d)
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        '1ケタ＿１ケタ
        For a = 1 To 9
            For b = 1 To 9
                For c = 1 To 9
                    ' A non-negative b-c keeps the ones column borrow-free; "37-5" = 32.
                    If (Not b - c < 0) Then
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

            ' Splitting on '-' relies on both operands being non-negative, so each string holds
            ' exactly one minus sign.
            Num = DmyList(QuestionNum).Split("-"c)
            Answer.Add((CInt(Num(0)) - CInt(Num(1))).ToString)

            DmyList.RemoveAt(QuestionNum)
        Next

        DmyList.Clear()
    End Sub
End Class
