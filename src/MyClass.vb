' GetQues2 builds twelve addition questions in four groups of three, each group drawn at random
' from its own pool of problems that need a carry. It also computes each question's sum. LabelEx
' and TextBoxEx let the base control paint first, then draw a one-pixel border on top of it.
Option Strict On
Option Explicit On
Option Infer Off
Imports System.ComponentModel

''' <summary>
''' After construction, Question(n) and Answer(n) always belong together, because both are appended
''' in the same loop step.
''' </summary>
Public Class GetQues2
    Dim Question As List(Of String)
    Dim Answer As List(Of String)
    Public Sub New()
        Question = New List(Of String)
        Answer = New List(Of String)
        Getques()
    End Sub
    ''' <summary>
    ''' Returns the live field list rather than a copy, so a caller's changes affect this object.
    ''' </summary>
    Public Function ResultQuestion() As List(Of String)
        Return Question
    End Function
    Public Function ResultAnswer() As List(Of String)
        Return Answer
    End Function
    Private Sub Getques()
        Dim SumQuestion As List(Of String) = New List(Of String)

        ' Group one is two two-digit numbers with distinct digits, where the ones carry past 10
        ' and the tens plus the carry stay below 10. For example, i=1, j=7, k=2, l=5 gives
        ' "17+25": 1+2+1=4<10 and 7+5=12>10, so the answer is 42.
        For i As Integer = 1 To 8
            For j As Integer = 1 To 9
                For k As Integer = 1 To 8
                    For l As Integer = 1 To 9
                        If i + k + 1 < 10 And j + l > 10 And i <> k And j <> l Then SumQuestion.Add(i.ToString + j.ToString + "+" + k.ToString + l.ToString)
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(SumQuestion, 3)

        ' Group two has ones digits summing exactly to 10, such as "34+56", which gives 90.
        For i As Integer = 1 To 8
            For j As Integer = 1 To 9
                For k As Integer = 1 To 8
                    For l As Integer = 1 To 9
                        If i + k + 1 < 10 And j + l = 10 Then SumQuestion.Add(i & j & "+" & k & l)
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(SumQuestion, 3)

        ' Group three is a two-digit plus a one-digit number with a carry; i+1<10 keeps the sum at
        ' two digits.
        For i As Integer = 1 To 8
            For j As Integer = 1 To 9
                For k As Integer = 1 To 9
                    If i + 1 < 10 And j + k > 10 Then SumQuestion.Add(i & j & "+" & k)
                Next
            Next
        Next
        GetQuestionAndAnswer(SumQuestion, 3)

        ' Group four mirrors group three with the one-digit number first.
        For i As Integer = 1 To 9
            For j As Integer = 1 To 8
                For k As Integer = 1 To 9
                    If j + 1 < 10 And i + k > 10 Then SumQuestion.Add(i & "+" & j & k)

                Next
            Next
        Next
        GetQuestionAndAnswer(SumQuestion, 3)


    End Sub
    ''' <summary>
    ''' Needs at least GetNumber entries in the list. Removing each pick prevents repeats within a
    ''' group. Clearing the list afterwards lets Getques refill the same SumQuestion list for the
    ''' next group without leftovers.
    ''' </summary>
    Private Sub GetQuestionAndAnswer(DmyList As List(Of String), GetNumber As Integer)
        Dim rdm As Random = New Random
        For i As Integer = 0 To GetNumber - 1
            Dim n As Integer = rdm.Next(0, DmyList.Count)
            Question.Add(DmyList(n))
            Dim Num() As String = DmyList(n).Split("+"c)
            Answer.Add((CInt(Num(0)) + CInt(Num(1))).ToString)
            DmyList.RemoveAt(n)

        Next
        DmyList.Clear()
    End Sub
End Class

Public Class LabelEx
    Inherits Label

    Private Const WM_PAINT As Integer = &HF
    ''' <summary>
    ''' The default grey also serves as a marker that selects the visual-style border.
    ''' </summary>
    Private _CustomBorderColor As Color = Color.FromArgb(171, 173, 179)

    <Description("Labelの枠線の色を指定します。")>
    Public Property CustomBorderColor() As Color
        Get
            Return _CustomBorderColor
        End Get
        Set
            ' Only repaints when the colour actually changes.
            If _CustomBorderColor <> Value Then
                _CustomBorderColor = Value
                Me.Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The border is drawn after the base paint so it sits on top. Width-1 and Height-1 keep the
    ''' right and bottom edges inside the control.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)

        If m.Msg = WM_PAINT Then
            Using g As Graphics = Me.CreateGraphics()
                If _CustomBorderColor <> Color.FromArgb(171, 173, 179) Then
                    Dim p As Pen = New Pen(_CustomBorderColor)
                    g.DrawRectangle(p, 0, 0, Me.Width - 1, Me.Height - 1)
                    p.Dispose()
                Else
                    ControlPaint.DrawVisualStyleBorder(g, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End If
            End Using
        End If
    End Sub
End Class

Public Class TextBoxEx
    Inherits TextBox

    Private Const WM_PAINT As Integer = &HF
    Private _CustomBorderColor As Color = Color.FromArgb(171, 173, 179)

    <Description("TextBoxの枠線の色を指定します。")>
    Public Property CustomBorderColor() As Color
        Get
            Return _CustomBorderColor
        End Get
        Set
            If _CustomBorderColor <> Value Then
                _CustomBorderColor = Value
                Me.Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same border logic as LabelEx, applied to a TextBox.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)

        If m.Msg = WM_PAINT Then
            Using g As Graphics = Me.CreateGraphics()
                If _CustomBorderColor <> Color.FromArgb(171, 173, 179) Then
                    Dim p As Pen = New Pen(_CustomBorderColor)
                    g.DrawRectangle(p, 0, 0, Me.Width - 1, Me.Height - 1)
                    p.Dispose()
                Else
                    ControlPaint.DrawVisualStyleBorder(g, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End If
            End Using
        End If
    End Sub
End Class
