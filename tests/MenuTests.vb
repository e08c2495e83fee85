''' <summary>Form1, the menu, and the forms that its menus open.</summary>
Public Class MenuTests

    ''' <summary>The ● labels, top to bottom: one under each stage.</summary>
    Private Shared Function Marks(menu As Form1) As String()
        ' The ● labels are told apart from the stage labels by having no Name; sorting by Top puts
        ' each one under its stage.
        Return menu.Controls.OfType(Of GroupBox).Single.Controls.OfType(Of Label).Where(Function(Lbl) Lbl.Name = "").OrderBy(Function(Lbl) Lbl.Top).Select(Function(Lbl) Lbl.Text).ToArray
    End Function

    Private Shared Sub WriteParts(name As String, ParamArray lines() As String)
        ' Fixtures are written in Shift-JIS, the encoding in which ReadParts and FormResult read
        ' these files.
        IO.File.WriteAllLines(PartsPath & name, lines, Text.Encoding.GetEncoding("shift_jis"))
    End Sub

    <Fact>
    Public Sub PlayingAStageToItsEndMarksItOnTheMenu()
        ClearResults()
        Dim Menu As Form1 = OpenMenu()
        Try
            Dim Title As String = "", Message As String = "", MenuHidden As Boolean
            InStage(Menu, 5, Sub(Stage)
                                 Title = Stage.Text
                                 ' Recorded inside the stage, because the menu must be hidden
                                 ' while a stage is open and visible again once it closes.
                                 MenuHidden = Not Menu.Visible
                                 ' Stage 5 asks 8 questions; each one is laid, answered right and
                                 ' judged, and the eighth judgment ends the set and opens
                                 ' FormTryOrNot.
                                 For q = 1 To 8
                                     Stage.BtnQuestion.PerformClick()
                                     StageTests.Answer(Stage, StageTests.RightAnswer(Stage))
                                     Stage.BtnJudge.PerformClick()
                                 Next
                                 Message = Forms.FormTryOrNot.lblMsg.Text
                                 ' いいえ declines another set; once the stage has closed, the menu
                                 ' is visible again.
                                 Forms.FormTryOrNot.BtnNo.PerformClick()
                             End Sub)
            Assert.Equal("たし算のひっ算（答えは１００より大きい）［8 もん］", Title)
            Assert.True(MenuHidden)
            Assert.StartsWith("おしまいだよ。 100 点です。" & vbCrLf & "がんばったね。", Message)
            ' 8 right of 8 gives the line "5,8,8" and a score of (100 × 8) \ 8 = 100.
            Assert.Equal({"5,8,8"}, ReadParts("result.txt"))
            ' Only stage 5's challenge count rises, from 0 to 1, so exactly one ● appears, under
            ' stage 5.
            Assert.Equal({"1,0", "2,0", "3,0", "4,0", "5,1", "6,0"}, ReadParts("ChallengeTimes.txt"))
            Assert.True(Menu.Visible)
            Assert.Equal({"", "", "", "", "●", ""}, Marks(Menu))
        Finally
            Menu.Dispose()
            ClearResults()
        End Try
    End Sub

    <Fact>
    Public Sub TheMenuShowsSixStagesAndTheSavedMarks()
        ' Counts per stage as "stage,count" lines; the menu reads them when it opens.
        WriteParts("ChallengeTimes.txt", "1,0", "2,3", "3,0", "4,23", "5,0", "6,5")
        Dim Menu As Form1 = OpenMenu()
        Try
            Assert.Equal(6, StageLabels(Menu).Count)
            Assert.Equal("　６．ひき算のひっ算（１００より大きい数からひく）", StageLabels(Menu)(5).Text)
            ' Marks come in groups of five, each full group followed by a space: 3 gives ●●●, 5
            ' gives one group and a space, 23 gives four groups and then the number 23, and 0
            ' gives nothing.
            Assert.Equal({"", "●●●", "", "●●●●● ●●●●● ●●●●● ●●●●● 23", "", "●●●●● "}, Marks(Menu))
        Finally
            Menu.Dispose()
            ClearResults()
        End Try
    End Sub

    <Fact>
    Public Sub TheMenuOpensWhereItWasClosed()
        Dim Menu As Form1 = OpenMenu()
        Menu.Location = New Point(240, 160)
        ' Closing saves the position, and Forms.Form1 then gives a new instance, which opens at
        ' that saved position.
        Menu.Close()
        Dim Again As Form1 = OpenMenu()
        Try
            Assert.Equal(New Point(240, 160), Again.Location)
        Finally
            Again.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub 今までの成績ListsEverySetWithItsScore()
        WriteParts("result.txt", "4,7,10", "5,8,8")
        Dim Menu As Form1 = OpenMenu()
        Try
            ' Opening the 成績 menu enables 今までの成績 only while result.txt exists; the clearing test
            ' checks the opposite case.
            Menu.成績RTSMI.PerformClick()
            Assert.True(Menu.今までの成績RTSMI.Enabled)
            Dim Shown As String() = {}
            WhenOpen(Of FormResult)(Sub(Result)
                                        Shown = Result.TxtResult.Lines
                                        Result.BtnClose.PerformClick()
                                    End Sub)
            Menu.今までの成績RTSMI.PerformClick()
            ' FormResult scores each line as (100 × correct) \ total, so 7 of 10 gives 70; empty
            ' lines are dropped because each appended line ends with a line break.
            Assert.Equal({"ステージ4：7／10もん  70 点", "ステージ5：8／8もん  100 点"}, Shown.Where(Function(Line) Line <> ""))
        Finally
            Menu.Dispose()
            ClearResults()
        End Try
    End Sub

    <Fact>
    Public Sub 成績のクリアClearsOnlyOnはい()
        WriteParts("result.txt", "4,7,10")
        WriteParts("ChallengeTimes.txt", "1,0", "2,0", "3,0", "4,1", "5,0", "6,0")
        Dim Menu As Form1 = OpenMenu()
        Try
            ' いいえ leaves both files and the marks unchanged.
            WhenOpen(Of FormConfirm)(Sub(Confirm) Confirm.BtnNo.PerformClick())
            Menu.成績のクリアCTSMI.PerformClick()
            Assert.Equal({"4,7,10"}, ReadParts("result.txt"))
            Assert.Equal("●", Marks(Menu)(3))

            WhenOpen(Of FormConfirm)(Sub(Confirm) Confirm.BtnYes.PerformClick())
            Menu.成績のクリアCTSMI.PerformClick()
            ' はい deletes result.txt, sets every stage's count back to 0 and clears every mark, and
            ' 今までの成績 is disabled afterwards.
            Assert.False(IO.File.Exists(PartsPath & "result.txt"))
            Assert.Equal({"1,0", "2,0", "3,0", "4,0", "5,0", "6,0"}, ReadParts("ChallengeTimes.txt"))
            Assert.All(Marks(Menu), Sub(Mark) Assert.Equal("", Mark))
            Menu.成績RTSMI.PerformClick()
            Assert.False(Menu.今までの成績RTSMI.Enabled)
        Finally
            Menu.Dispose()
            ClearResults()
        End Try
    End Sub

    <Fact>
    Public Sub 操作説明OpensTheManualBesideTheMenu()
        Dim Menu As Form1 = OpenMenu()
        Try
            Dim At As Point, Document As String = ""
            WhenOpen(Of Browser)(Sub(Manual)
                                     At = Manual.Location
                                     Document = Manual.WebBrowser1.Url.LocalPath
                                     Manual.Close()
                                 End Sub)
            Menu.操作説明MTSMI.PerformClick()
            ' The manual opens 100 pixels right of and below the menu's top-left corner, showing
            ' the operation manual PDF, which must exist on disk.
            Assert.Equal(New Point(Menu.Left + 100, Menu.Top + 100), At)
            Assert.EndsWith("小学２年算数筆算操作説明書.pdf", Document)
            Assert.True(IO.File.Exists(Document))
        Finally
            Menu.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub バージョン情報ShowsTheTitleAndVersion()
        Dim Menu As Form1 = OpenMenu()
        Try
            Dim Title As String = "", Version As String = ""
            WhenOpen(Of AboutBox1)(Sub(About)
                                       Title = About.LabelTitle.Text
                                       Version = About.LabelVersion.Text
                                       About.OKButton.PerformClick()
                                   End Sub)
            ' The about box is modal, so reading and closing it are queued through WhenOpen before
            ' the menu item is clicked.
            Menu.バージョン情報ATSMI.PerformClick()
            ' Under the test runner, My.Application.Info reads the test assembly, named after the program.
            Assert.StartsWith("小学２年算数", Title)
            ' The version text is バージョン, a space, then the assembly version in four parts.
            Assert.Equal("バージョン 1.0.0.0", Version)
        Finally
            Menu.Dispose()
        End Try
    End Sub
End Class
