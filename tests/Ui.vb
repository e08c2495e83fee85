' Forms run on the test's own thread, one test at a time, as the program runs them on its one.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    Public ReadOnly Property Forms As 小学２年算数.My.MyProject.MyForms
        Get
            Return 小学２年算数.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property PartsPath As String
        Get
            Return Application.StartupPath & "\Parts\"
        End Get
    End Property

    ''' <summary>A click on a control, through the handlers that the program attached to it.</summary>
    Public Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action once, inside the modal loop, on the first open form of type T; the action
    ''' must close it. Dispose the returned timer where the form may never open.
    ''' </summary>
    Public Function WhenOpen(Of T As Form)(action As Action(Of T)) As Timer
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  For Each Open As Form In Application.OpenForms
                                      If TypeOf Open Is T AndAlso Open.Visible Then
                                          Poll.Dispose()
                                          action(DirectCast(Open, T))
                                          Exit Sub
                                      End If
                                  Next
                              End Sub
        Poll.Start()
        Return Poll
    End Function

    Public Function OpenMenu() As Form1
        Dim Menu As Form1 = Forms.Form1
        Menu.Show()
        Application.DoEvents()
        Return Menu
    End Function

    Public Function StageLabels(menu As Form1) As List(Of Label)
        Return menu.Controls.OfType(Of GroupBox).Single.Controls.OfType(Of Label).Where(Function(Lbl) Lbl.Name.StartsWith("Label")).OrderBy(Function(Lbl) Lbl.Top).ToList
    End Function

    ''' <summary>
    ''' Opens the stage from the menu, as a pupil does, and runs the action while it is open; the
    ''' stage closes after it. A failed assertion in the action fails the test once the stage is closed.
    ''' </summary>
    Public Sub InStage(menu As Form1, stage As Integer, action As Action(Of FormStage))
        Dim Failure As Exception = Nothing
        WhenOpen(Of FormStage)(Sub(Opened)
                                   Try
                                       action(Opened)
                                   Catch Ex As Exception
                                       Failure = Ex
                                   Finally
                                       If Opened.Visible Then Opened.Close()
                                   End Try
                               End Sub)
        Click(StageLabels(menu)(stage - 1))
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Public Sub ClearResults()
        IO.File.Delete(PartsPath & "result.txt")
        IO.File.Delete(PartsPath & "ChallengeTimes.txt")
    End Sub

    Public Function ReadParts(name As String) As String()
        Return IO.File.ReadAllLines(PartsPath & name, Text.Encoding.GetEncoding("shift_jis"))
    End Function
End Module
