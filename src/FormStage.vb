Imports System.IO
Imports System.Text.Encoding

Public Class FormStage
    ''' <summary>
    ''' Last button pressed on the keypad form, read back after each ShowDialog; the click handlers
    ''' act on it only when its text is a digit or the backslash sign.
    ''' </summary>
    Private TenKey As Button
    Private Sub FormStage_MoveToForm1(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs once when the form opens, so it starts on Form1's top-left corner and is not moved
        ' back there when restored from minimized.
        Me.Left = Form1.Left
        Me.Top = Form1.Top
    End Sub
    ''' <summary>
    ''' Copied from Form1 when this form instance is constructed, so a later change to
    ''' Form1.NowStage does not reach an open instance; every stage switch in this file reads this
    ''' copy.
    ''' </summary>
    Dim NowStage As Integer = Form1.NowStage

    Private Sub FormStage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset runs again inside SelectStage; this first call clears the cells before the layout
        ' routines place and colour them.
        Reset()

        'タイトルバーを設定する
        Select Case NowStage
            Case 1
                Text = "たし算のひっ算（くりあがりなし）"
                FormSet1()
            Case 2
                Text = "たし算のひっ算（くりあがりあり）"
                FormSet1()
            Case 3
                Text = "ひき算のひっ算（くりさがりなし）"
                FormSet1()
            Case 4
                Text = "ひき算のひっ算（くりさがりあり）"
                FormSet1()
            Case 5
                Text = "たし算のひっ算（答えは１００より大きい）"
                FormSet1()
            Case 6
                Text = "ひき算のひっ算（１００より大きい数からひく）"
                FormSet2()
        End Select

        'Enterキーで答え合わせ
        SelectStage()
        ' Pressing Enter clicks BtnJudge, which only has an effect while the button is enabled,
        ' that is after a question is shown and before it is judged.
        AcceptButton = BtnJudge

        '各ラベルのクリックイベントにメイン処理を登録
        Select Case NowStage
            Case 1, 2, 3, 4, 6
                AddHandler LblExTensPlaceAns.Click, AddressOf LblAnsClick
                AddHandler LblExOnesPlaceAns.Click, AddressOf LblAnsClick
            Case 5
                AddHandler LblExTensPlaceAns.Click, AddressOf LblAnsClick
                AddHandler LblExOnesPlaceAns.Click, AddressOf LblAnsClick
                AddHandler LblExHundredsPlaceAns.Click, AddressOf LblAnsClick
        End Select

        ' Carry and borrow marks: stages 2 and 4 need only the tens mark, stages 5 and 6 the
        ' hundreds and tens marks; stages 1 and 3 get none, and FormSet1 hides their Up cells.
        Select Case NowStage
            Case 2, 4
                AddHandler LblExTensPlaceUp.Click, AddressOf UpClick
            Case 5, 6
                AddHandler LblExHundredsPlaceUp.Click, AddressOf UpClick
                AddHandler LblExTensPlaceUp.Click, AddressOf UpClick
        End Select

        ' Only the borrowing stages let the pupil strike out a digit of the first number: the tens
        ' digit in stage 4, the hundreds and tens digits in stage 6.
        Select Case NowStage
            Case 4
                AddHandler LblExTensPlaceA.Click, AddressOf LblAClick
            Case 6
                AddHandler LblExHundredsPlaceA.Click, AddressOf LblAClick
                AddHandler LblExTensPlaceA.Click, AddressOf LblAClick
        End Select

    End Sub
    ''' <summary>
    ''' Returns the form to its state before the first question: question button on, judge button
    ''' off, every cell blank except the sign, counters back to question 1 with no correct answers,
    ''' and history and progress text cleared.
    ''' </summary>
    Private Sub Reset()
        '各部品を初期化
        BtnQuestion.Enabled = True
        BtnJudge.Enabled = False

        For Each CtrlH As Control In Controls
            If TypeOf CtrlH Is LabelEx Then
                Dim LblExWk As LabelEx = DirectCast(CtrlH, LabelEx)
                ' The sign is kept because only FormSet1 or FormSet2 set it, once at load, and
                ' nothing sets it again.
                If LblExWk IsNot LblExSign Then
                    LblExWk.Text = ""
                End If
            End If
        Next
        QNmbr = 1
        CorrectAnsCount = 0
        TxtHistory.Text = ""
        LblProgress.Text = ""
    End Sub
    '問題を読み込む
    Public Sub SelectStage()
        ' Clearing here as well restarts the count whenever the question set is reloaded.
        Reset()

        ' Each GetQues class supplies two lists read at index QNmbr - 1: ResultQuestion holds
        ' strings that SetQuestion splits at the sign, such as "23+45", and ResultAnswer holds the
        ' matching results as text for Judge.
        Select Case NowStage
            Case 1
                Dim Ques1 As New GetQues1()
                Question = Ques1.ResultQuestion
                Answer = Ques1.ResultAnswer
            Case 2
                Dim Ques2 As New GetQues2()
                Question = Ques2.ResultQuestion
                Answer = Ques2.ResultAnswer
            Case 3
                Dim Ques3 As New GetQues3()
                Question = Ques3.ResultQuestion
                Answer = Ques3.ResultAnswer
            Case 4
                Dim Ques4 As New GetQues4()
                Question = Ques4.ResultQuestion
                Answer = Ques4.ResultAnswer
            Case 5
                Dim Ques5 As New GetQues5()
                Question = Ques5.ResultQuestion
                Answer = Ques5.ResultAnswer
            Case 6
                Dim Ques6 As New GetQues6()
                Question = Ques6.ResultQuestion
                Answer = Ques6.ResultAnswer
        End Select
        ' The round length comes from the list rather than a constant, so the end-of-round test in
        ' Judge follows whatever size the stage's list has.
        LastQuestionNmbr = Question.Count
        ' The suffix is added only if the count's digits are not already in the title, so repeated
        ' calls don't stack it; with 10 questions the first call appends "［10 もん］", and later
        ' calls find "10" and leave the title alone.
        If Text.IndexOf(LastQuestionNmbr.ToString) = -1 Then
            Text &= "［" & LastQuestionNmbr.ToString & " もん］"
        End If
    End Sub

    ''' <summary>
    ''' Lays out the three-column grid, with hundreds, tens and ones at x = 25, 72 and 119, and rows
    ''' Up (carry mark), A (first number), B (second number, sign in the hundreds column) and Ans
    ''' below the rule, then sizes the form around it.
    ''' </summary>
    Private Sub FormSet1()
        Dim WkLeftMargin As Integer = 25
        Dim WkTopMargin As Integer = 25
        TxtHistory.ReadOnly = True
        TxtHistory.BackColor = SystemColors.Window

        ' Cells are 48 px square but placed 47 px apart (Width - 1, Height - 1), so neighbouring
        ' cells overlap by one pixel instead of sitting side by side.
        Dim LabelSize As New Size(48, 48)
        For Each CtrlH As Control In Controls
            If TypeOf CtrlH Is LabelEx Then
                '各LabelExのサイズを設定
                CtrlH.ClientSize = LabelSize
                '各LabelExのフォントを設定
                CtrlH.Font = New Font("メイリオ", 24)
                Dim LblExWk As LabelEx = DirectCast(CtrlH, LabelEx)
                '文字の位置（中央）
                LblExWk.TextAlign = ContentAlignment.MiddleCenter
                '各LabelExの背景色を設定
                LblExWk.BackColor = SystemColors.Window
            End If
        Next

        '各ボタンのサイズを設定
        Dim ButtonSize As New Point(90, 33)
        ' The grid rows are measured from these buttons: with a height of 33 the Up row starts at
        ' 25 + 33 * 2 = 91, row A at 138, row B at 185 and the rule at 232, with the answer row
        ' just below it.
        BtnQuestion.Size = ButtonSize
        BtnJudge.Size = ButtonSize

        'もんだい,答あわせボタンの位置
        BtnQuestion.Location = New Point(WkLeftMargin, WkTopMargin)
        BtnJudge.Location = New Point(BtnQuestion.Location.X + BtnQuestion.Width + 20, BtnQuestion.Location.Y)

        '各ラベルの位置
        'Z1ラベルの位置
        LblExHundredsPlaceUp.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2))
        'A1ラベルの位置
        LblExHundredsPlaceA.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 1))
        '＋－ラベルの位置
        LblExSign.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        ' Only stages 1–5 reach FormSet1, and each gets its sign here; stage 6 sets its sign in
        ' FormSet2.
        Select Case NowStage
            Case 1, 2, 5
                LblExSign.Text = "＋"
            Case 3, 4
                LblExSign.Text = "－"
        End Select

        'C1ラベルの位置
        LblExHundredsPlaceAns.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 3) + LblLine.Height)

        'BlankA,BlankAnsは表示をクリア
        LblExBlankA.Text = ""
        LblExBlankAns.Text = ""

        'Left()+Width()-1だと位置が重なる

        'Z2ラベルの位置
        LblExTensPlaceUp.Location = New Point(WkLeftMargin + LabelSize.Width - 1, WkTopMargin + (BtnQuestion.Height * 2))
        'A2ラベルの位置
        LblExTensPlaceA.Location = New Point(WkLeftMargin + LabelSize.Width - 1, WkTopMargin + (BtnQuestion.Height * 2) + LabelSize.Height - 1)
        'B2ラベルの位置
        LblExTensPlaceB.Location = New Point(WkLeftMargin + LabelSize.Width - 1, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        'C2ラベルの位置
        LblExTensPlaceAns.Location = New Point(WkLeftMargin + LabelSize.Width - 1, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 3) + LblLine.Height)

        'Z3ラベルの位置
        LblExOnesPlaceUp.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2))
        'A3ラベルの位置
        LblExOnesPlaceA.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2) + LabelSize.Height - 1)
        'B3ラベルの位置
        LblExOnesPlaceB.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        'C3ラベルの位置
        LblExOnesPlaceAns.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 3) + LblLine.Height)

        ' AliceBlue marks the cells the pupil may fill in; the Window colour set in the loop above
        ' marks all the others.
        LblExTensPlaceAns.BackColor = Color.AliceBlue
        LblExOnesPlaceAns.BackColor = Color.AliceBlue

        '使用する位置を入力できることを表す
        Select Case NowStage
            Case 2
                'Z2ラベルの背景色
                LblExTensPlaceUp.BackColor = Color.AliceBlue
            Case 4
                'Z2,A2ラベルの背景色
                LblExTensPlaceUp.BackColor = Color.AliceBlue
                LblExTensPlaceA.BackColor = Color.AliceBlue
            Case 5
                'Z1,Z2,C1ラベルの背景色
                LblExHundredsPlaceUp.BackColor = Color.AliceBlue
                LblExTensPlaceUp.BackColor = Color.AliceBlue
                LblExHundredsPlaceAns.BackColor = Color.AliceBlue
        End Select

        '線の色，太さ
        LblLine.Height = 3
        ' 3 × 48 - 2 = 142 px, which runs from x = 25 to 167, the right edge of the ones column
        ' (119 + 48), because the three columns overlap twice.
        LblLine.Width = (LabelSize.Width * 3) - 2
        '線の位置を設定
        LblLine.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 3))
        '使わないラベルは非表示とする
        'BlankA,BlankAns
        LblExBlankUp.Visible = False
        LblExBlankA.Visible = False
        LblExBlankAns.Visible = False
        ' Stages 1 and 3 need no carry row, so all their Up cells are hidden; no FormSet1 stage
        ' has a hundreds digit in row B, which leaves the sign alone in that column.
        Select Case NowStage
            Case 1, 3
                'Z1,B1,Z2,Z3
                LblExHundredsPlaceUp.Visible = False
                LblExHundredsPlaceB.Visible = False
                LblExTensPlaceUp.Visible = False
                LblExOnesPlaceUp.Visible = False
            Case 2, 4, 5
                LblExHundredsPlaceB.Visible = False
        End Select

        '進捗教示のラベルの位置，文字色
        LblProgress.Location = New Point((LblExOnesPlaceA.Location.X + LblExOnesPlaceA.Width + 150), BtnQuestion.Location.Y)
        '不要な文字をクリアしておく
        LblProgress.Text = ""
        '履歴テキストボックスの位置と大きさ
        TxtHistory.Location = New Point((LblProgress.Location.X), LblProgress.Location.Y + LblProgress.Height)
        ' The progress label sits 150 px right of the ones column, at x = 119 + 48 + 150 = 317,
        ' and the history box reaches from under it down to the bottom of the ones answer cell.
        TxtHistory.Size = New Size(120, (LblExOnesPlaceAns.Location.Y + LblExOnesPlaceAns.Height) - TxtHistory.Location.Y)

        'フォームサイズを設定
        'バーの高さがWindowsの設定で異なるため調整する
        Me.ClientSize = New Size(TxtHistory.Location.X + TxtHistory.Width + WkLeftMargin, LblExOnesPlaceAns.Location.Y + LblExOnesPlaceAns.Height + WkTopMargin)
        ' The client area is 317 + 120 + 25 = 462 px wide; a fixed border and a MaximumSize equal
        ' to the resulting outer size keep the pupil from resizing the form.
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximumSize = Size
    End Sub
    ''' <summary>
    ''' Follows the same layout steps as FormSet1 for stage 6, shifted one column right: an extra
    ''' column at x = 25 holds the blank cells and the sign, and hundreds, tens and ones sit at 72,
    ''' 119 and 166, leaving room for the three-digit first number.
    ''' </summary>
    Private Sub FormSet2()
        Dim WkLeftMargin As Integer = 25
        Dim WkTopMargin As Integer = 25
        TxtHistory.ReadOnly = True
        TxtHistory.BackColor = SystemColors.Window

        Dim LabelSize As New Size(48, 48)
        For Each CtrlH As Control In Controls
            If TypeOf CtrlH Is LabelEx Then
                '各LabelExのサイズを設定
                CtrlH.ClientSize = LabelSize
                '各LabelExのフォントを設定
                CtrlH.Font = New Font("メイリオ", 24)
                Dim LblExWk As LabelEx = DirectCast(CtrlH, LabelEx)
                '文字の位置（中央）
                LblExWk.TextAlign = ContentAlignment.MiddleCenter
                '各LabelExの背景色を設定
                LblExWk.BackColor = SystemColors.Window
            End If
        Next

        '各ボタンのサイズを設定
        Dim ButtonSize As New Point(90, 33)
        BtnQuestion.Size = ButtonSize
        BtnJudge.Size = ButtonSize

        'もんだい,答あわせボタンの位置
        BtnQuestion.Location = New Point(WkLeftMargin, WkTopMargin)
        BtnJudge.Location = New Point(BtnQuestion.Location.X + BtnQuestion.Width + 20, BtnQuestion.Location.Y)

        'BlankZラベルの位置
        LblExBlankUp.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2))
        'BlankAラベルの位置
        LblExBlankA.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + (LabelSize.Height - 1))

        '＋－ラベルの位置
        LblExSign.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        'BankAnsラベルの位置
        LblExBlankAns.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + LblLine.Height + ((LabelSize.Height - 1) * 3))

        ' Stage 6 is always subtraction, so the sign is fixed here rather than chosen by stage.
        LblExSign.Text = "－"

        'a.Left()+LabelSize.Width-1だと位置が重なる

        'Z1の位置
        LblExHundredsPlaceUp.Location = New Point(WkLeftMargin + (LabelSize.Width - 1), WkTopMargin + (BtnQuestion.Height * 2))
        'A1ラベルの位置
        LblExHundredsPlaceA.Location = New Point(WkLeftMargin + (LabelSize.Width - 1), WkTopMargin + (BtnQuestion.Height * 2) + (LabelSize.Height - 1))
        'B1ラベルの位置
        LblExHundredsPlaceB.Location = New Point(WkLeftMargin + (LabelSize.Width - 1), WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        'C1ラベルの位置
        LblExHundredsPlaceAns.Location = New Point(WkLeftMargin + (LabelSize.Width - 1), WkTopMargin + (BtnQuestion.Height * 2) + LblLine.Height + ((LabelSize.Height - 1) * 3))

        'Z2ラベルの位置
        LblExTensPlaceUp.Location = New Point(WkLeftMargin + LabelSize.Width - 1, WkTopMargin + (BtnQuestion.Height * 2))
        'Z2ラベルの位置
        LblExTensPlaceUp.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2))
        'A2ラベルの位置
        LblExTensPlaceA.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2) + (LabelSize.Height - 1))
        'B2ラベルの位置
        LblExTensPlaceB.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        'C2ラベルの位置
        LblExTensPlaceAns.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 2), WkTopMargin + (BtnQuestion.Height * 2) + LblLine.Height + ((LabelSize.Height - 1) * 3))

        'Z3ラベルの位置
        LblExOnesPlaceUp.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 3), WkTopMargin + (BtnQuestion.Height * 2))
        'A3ラベルの位置
        LblExOnesPlaceA.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 3), WkTopMargin + (BtnQuestion.Height * 2) + LabelSize.Height - 1)
        'B3ラベルの位置
        LblExOnesPlaceB.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 3), WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 2))
        'C3ラベルの位置
        LblExOnesPlaceAns.Location = New Point(WkLeftMargin + ((LabelSize.Width - 1) * 3), WkTopMargin + (BtnQuestion.Height * 2) + LblLine.Height + ((LabelSize.Height - 1) * 3))

        '使用する位置を入力できることを表す
        'Z1,Z2,A1,A2,C2,C3ラベルの背景色
        LblExHundredsPlaceUp.BackColor = Color.AliceBlue
        LblExTensPlaceUp.BackColor = Color.AliceBlue
        ' Stage 6 can borrow twice, so both carry marks and the hundreds and tens digits of A are
        ' active; the answer uses only tens and ones, matching the two cells Judge reads for this
        ' stage.
        LblExHundredsPlaceA.BackColor = Color.AliceBlue
        LblExTensPlaceA.BackColor = Color.AliceBlue
        LblExTensPlaceAns.BackColor = Color.AliceBlue
        LblExOnesPlaceAns.BackColor = Color.AliceBlue

        '線の色，太さ
        LblLine.Height = 3
        ' 4 × 48 - 3 = 189 px, which runs from x = 25 to 214, the right edge of the ones column at
        ' 166.
        LblLine.Width = LabelSize.Width * 4 - 3

        '線の位置を設定
        LblLine.Location = New Point(WkLeftMargin, WkTopMargin + (BtnQuestion.Height * 2) + ((LabelSize.Height - 1) * 3))

        '進捗教示のラベルの位置，文字色
        LblProgress.Location = New Point((LblExOnesPlaceA.Location.X + LblExOnesPlaceA.Width + 150), BtnQuestion.Location.Y)
        '不要な文字をクリアしておく
        LblProgress.Text = ""
        '履歴テキストボックスの位置と大きさ
        TxtHistory.Location = New Point((LblProgress.Location.X), LblProgress.Location.Y + LblProgress.Height)
        ' Here the progress label lands at 166 + 48 + 150 = 364, so this form comes out wider than
        ' the three-column stages.
        TxtHistory.Size = New Size(120, (LblExOnesPlaceAns.Location.Y + LblExOnesPlaceAns.Height) - TxtHistory.Location.Y)

        'フォームサイズを設定
        'バーの高さがWindowsの設定で異なるため調整する
        Me.ClientSize = New Size(TxtHistory.Location.X + TxtHistory.Width + WkLeftMargin, LblExOnesPlaceAns.Location.Y + LblExOnesPlaceAns.Height + WkTopMargin)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximumSize = Size
    End Sub

    ''' <summary>
    ''' Fills an answer cell with one digit from the keypad form; it returns at once unless BtnJudge
    ''' is enabled, so cells can't change before a question is shown or after it is judged.
    ''' </summary>
    Private Sub LblAnsClick(sender As Object, e As EventArgs)
        If BtnJudge.Enabled = False Then
            Exit Sub
        End If

        Dim EventLbl As LabelEx = sender

        '入力するための０～９テンキーのフォームを開く
        'バックスラッシュキーは使わない
        With FormSoftwareKey
            .BtnBackSlash.Enabled = False
            Dim LblScreenPos = Me.PointToScreen(EventLbl.Location)
            ' A manual start position lets Left and Top place the keypad just right of the clicked
            ' cell, in screen coordinates.
            .StartPosition = FormStartPosition.Manual
            .Left = LblScreenPos.X + EventLbl.Width
            .Top = LblScreenPos.Y + 1
            .ShowDialog()
            .Dispose()
            TenKey = .TenKey
        End With
        ' Any key text other than a single digit leaves the cell's text as it was.
        Select Case TenKey.Text
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                EventLbl.Text = TenKey.Text
        End Select
    End Sub
    ''' <summary>
    ''' Writes a carry or borrow mark into an Up cell, with the same keypad and the same BtnJudge
    ''' gate as LblAnsClick; the stage check repeats the limit already applied when the handlers
    ''' were added.
    ''' </summary>
    Private Sub UpClick(sender As Object, e As EventArgs)
        If BtnJudge.Enabled = False Then
            Exit Sub
        End If

        Select Case NowStage
            Case 2, 4, 5, 6
            Case Else
                Exit Sub
        End Select

        Dim EventLbl As LabelEx = sender

        'Z1ラベル,Z2ラベルは数字のみ
        '入力するための０～９テンキーのフォームを開く
        'バックスラッシュキーは使わない
        With FormSoftwareKey
            .BtnBackSlash.Enabled = False
            Dim LblScreenPos = Me.PointToScreen(EventLbl.Location)
            .StartPosition = FormStartPosition.Manual
            .Left = LblScreenPos.X + EventLbl.Width
            .Top = LblScreenPos.Y + 1
            .ShowDialog()
            .Dispose()
            TenKey = .TenKey
        End With
        Select Case TenKey.Text
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                ' Once a cell has taken a mark its ForeColor stays gray, because Reset and
                ' SetQuestion clear only the text.
                EventLbl.ForeColor = Color.Gray
                EventLbl.Text = TenKey.Text
        End Select
    End Sub

    ''' <summary>
    ''' Lets the pupil strike through a digit of the first number when borrowing; unlike the other
    ''' two handlers it has no BtnJudge check, so it also responds outside a question.
    ''' </summary>
    Private Sub LblAClick(sender As Object, e As EventArgs)
        Dim EventLbl As LabelEx = sender

        'バックスラッシュキーを使う
        '入力するための０～９テンキーのフォームを開く
        With FormSoftwareKey
            ' Every keypad button except backslash and close is disabled, so the only possible
            ' outcomes are a strike or nothing.
            For Each CtrlH As Control In .Controls
                If TypeOf CtrlH Is Button Then
                    Dim BtnH As Button = DirectCast(CtrlH, Button)
                    If BtnH IsNot .BtnBackSlash And BtnH IsNot .BtnClose Then
                        BtnH.Enabled = False
                    End If
                End If
            Next
            Dim LblScreenPos = Me.PointToScreen(EventLbl.Location)
            .StartPosition = FormStartPosition.Manual
            .Left = LblScreenPos.X + EventLbl.Width
            .Top = LblScreenPos.Y + 1
            .ShowDialog()
            .Dispose()
            TenKey = .TenKey
        End With
        Select Case TenKey.Text
            Case "＼"
                ' The stroke is painted straight onto the label's surface rather than stored in
                ' its Text, so Judge never reads it, and it lasts only until the label next
                ' repaints.
                Dim g As Graphics = EventLbl.CreateGraphics()
                Dim pen1 As New Pen(Brushes.Gray, 2)
                '線を描く
                g.DrawLine(pen1, 10, 10, 35, 35)
                pen1.Dispose()
                g.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Shows question QNmbr: swaps the enabled buttons so only judging is possible, clears every
    ''' cell except the sign, and spreads the operands over the digit cells.
    ''' </summary>
    Private Sub SetQuestion(sender As Object, e As EventArgs) Handles BtnQuestion.Click
        BtnQuestion.Enabled = False
        BtnJudge.Enabled = True

        For Each CtrlH As Control In Controls
            If TypeOf CtrlH Is LabelEx Then
                Dim LblH As LabelEx = DirectCast(CtrlH, LabelEx)
                If LblH IsNot LblExSign Then
                    LblH.Text = ""
                End If
            End If
        Next
        LblProgress.Text = QNmbr.ToString & " もん目"

        Select Case NowStage
            Case 1, 2, 3, 4, 5
                '"+"または"-"を区切り文字として使用
                Dim SpChar As Char
                ' IndexOf > 0 means a '+' appears after the first character; otherwise the
                ' question is split at '-'. For example, "23+45" gives "23" and "45", while "7+8"
                ' gives single digits.
                If Question(QNmbr - 1).IndexOf("+") > 0 Then
                    SpChar = "+"c
                Else
                    SpChar = "-"c
                End If
                Dim Str() As String = Question(QNmbr - 1).Split(SpChar)
                Dim StrA As String = Str(0)
                Dim StrB As String = Str(1)
                ' A two-digit operand fills tens and ones; a single digit goes to ones and leaves
                ' tens blank.
                If (StrA.Length = 2) Then
                    LblExTensPlaceA.Text = StrA.Substring(0, 1)
                    LblExOnesPlaceA.Text = StrA.Substring(1)
                Else
                    LblExOnesPlaceA.Text = StrA
                End If
                If (StrB.Length = 2) Then
                    LblExTensPlaceB.Text = StrB.Substring(0, 1)
                    LblExOnesPlaceB.Text = StrB.Substring(1)
                Else
                    LblExOnesPlaceB.Text = StrB
                End If
            ' Stage 6 expects exactly three digits before the sign and two after; "134-56" puts 1,
            ' 3 and 4 in row A and 5 and 6 in the tens and ones of row B.
            Case 6
                '"+"または"-"を区切り文字として使用
                Dim SpChar As Char
                If Question(QNmbr - 1).IndexOf("+") > 0 Then
                    SpChar = "+"c
                Else
                    SpChar = "-"c
                End If
                Dim Str() As String = Question(QNmbr - 1).Split(SpChar)
                Dim StrA As String = Str(0)
                Dim StrB As String = Str(1)
                LblExHundredsPlaceA.Text = StrA.Substring(0, 1)
                LblExTensPlaceA.Text = StrA.Substring(1, 1)
                LblExOnesPlaceA.Text = StrA.Substring(2)
                LblExTensPlaceB.Text = StrB.Substring(0, 1)
                LblExOnesPlaceB.Text = StrB.Substring(1)
        End Select
        ' Focus starts at the ones answer, the column that is worked first in written arithmetic.
        LblExOnesPlaceAns.Select()
    End Sub
    ''' <summary>
    ''' Grades the current question and logs it in the history, then either readies the next
    ''' question or, after the last one, saves the results and shows the retry prompt.
    ''' </summary>
    Private Sub Judge(sender As Object, e As EventArgs) Handles BtnJudge.Click
        BtnJudge.Enabled = False
        '正解音,不正解音の設定
        Dim Correct As New System.Media.SoundPlayer(Application.StartupPath & "\Parts\good.wav")
        Dim Incorrect As New System.Media.SoundPlayer(Application.StartupPath & "\Parts\bad.wav")

        '答え合わせ
        Dim Ans As String = ""
        ' The typed digits are joined as text and an empty cell adds nothing, so a blank tens cell
        ' with 8 in ones gives "8" and a one-digit answer needs no leading zero.
        Select Case NowStage
            Case 1, 2, 3, 4, 6
                Ans = LblExTensPlaceAns.Text & LblExOnesPlaceAns.Text
            Case 5
                Ans = LblExHundredsPlaceAns.Text & LblExTensPlaceAns.Text & LblExOnesPlaceAns.Text
        End Select

        ' Answers are compared as strings, at index QNmbr - 1 because QNmbr counts from 1.
        If Ans = Answer(QNmbr - 1) Then
            '正解音を鳴らす
            Correct.Play()
            Correct.Dispose()
            ' AppendText adds at the end wherever the pupil has clicked in the history, so earlier
            ' lines stay in order.
            TxtHistory.AppendText(Question(QNmbr - 1) & "=" & Ans & Space(2) & "○" & vbCrLf)
            '正答数を加算
            CorrectAnsCount += 1
        Else
            '不正解音を鳴らす
            Incorrect.Play()
            Incorrect.Dispose()
            ' A wrong answer is logged the same way with ×, for example "23+45=67  ×".
            TxtHistory.AppendText(Question(QNmbr - 1) & "=" & Ans & Space(2) & "×" & vbCrLf)
        End If

        '次の問題で最後ならば，結果を表示
        '最後でなければ，次の問題へ
        If QNmbr = LastQuestionNmbr Then
            '結果(正答率)
            Dim Result As Integer = (100 * CorrectAnsCount) \ LastQuestionNmbr
            '結果ファイルへの書き込み
            Dim sw As New StreamWriter(Application.StartupPath & "\Parts\result.txt", True, GetEncoding("shift_jis"))
            'カンマ区切りで書き込む
            sw.WriteLine(NowStage.ToString & "," & CorrectAnsCount.ToString & "," & LastQuestionNmbr.ToString)
            ' result.txt is opened in append mode, so each finished round adds one Shift_JIS line
            ' of stage, correct count and total, such as "2,7,10".
            sw.Close()

            With FormTryOrNot
                'メッセージの設定
                If Result = 100 Then
                    ' Result is a whole percent truncated by integer division: 7 of 10 gives 700 \
                    ' 10 = 70 and 2 of 3 gives 66; only a full score of 100 gets the praise
                    ' message.
                    .lblMsg.Text = "おしまいだよ。 " & Result & " 点です。" & vbCrLf & "がんばったね。" & vbCrLf & "もう一度 やりますか？"
                Else
                    .lblMsg.Text = "おしまいだよ。 " & Result & " 点です。" & vbCrLf & "もうすこし がんばろうね。" & vbCrLf & "もう一度 やりますか？"
                End If
                .StartPosition = FormStartPosition.Manual
                .ControlBox = False
                .Size = New Size(315, 200)
                .Location = New Point(Me.Location.X + Me.Width, Me.Location.Y)
                ' Show(Me) opens the prompt modelessly, owned by this form and placed at its right
                ' edge, so Judge carries straight on with the counters below.
                .Show(Me)
            End With

            '難易度別の挑戦回数を更新
            Form1.ChallengeTimes(NowStage - 1) += 1

            '挑戦結果ファイルへの書き込み
            sw = New StreamWriter(Application.StartupPath & "\Parts\ChallengeTimes.txt", False, GetEncoding("shift_jis"))
            ' ChallengeTimes.txt is rewritten in full each time, with one line per stage numbered
            ' from 1; "2,5" means five finished rounds of stage 2.
            For i As Integer = 0 To Form1.ChallengeTimes.Length - 1
                sw.WriteLine((i + 1).ToString & "," & Form1.ChallengeTimes(i).ToString)
            Next
            sw.Close()

            ' Both buttons stay off after the last question, so nothing can be asked or judged
            ' until Reset, through SelectStage, turns the question button back on.
            BtnQuestion.Enabled = False
            BtnJudge.Enabled = False
        Else
            ' Otherwise the next round starts from the question button, which takes focus; QNmbr
            ' advances only after the current question's index has been used.
            BtnQuestion.Enabled = True
            BtnQuestion.Select()
            QNmbr += 1
        End If
    End Sub


    ''' <summary>
    ''' HideCaret is called on both mouse-down and focus so the read-only history shows no text
    ''' cursor however it is entered.
    ''' </summary>
    Private Sub History_MouseDown(sender As Object, e As MouseEventArgs) Handles TxtHistory.MouseDown
        HideCaret(TxtHistory.Handle)
    End Sub
    Private Sub TxtHistory_GotFocus(sender As Object, e As EventArgs) Handles TxtHistory.GotFocus
        HideCaret(TxtHistory.Handle)
    End Sub
    ''' <summary>
    ''' Windows API call that hides the caret of the window whose handle is passed.
    ''' </summary>
    Private Declare Function HideCaret Lib "user32.dll" (ByVal hwnd As IntPtr) As Boolean
    'メイン処理で使用する項目
    Dim Question As List(Of String)

    ''' <summary>
    ''' Question and Answer are parallel lists that SelectStage replaces; entry i of one belongs to
    ''' entry i of the other.
    ''' </summary>
    Dim Answer As New List(Of String)

    '問題番号
    Dim QNmbr As Integer
    ''' <summary>
    ''' Number of questions in the round, set from Question.Count; Judge ends the round when QNmbr
    ''' reaches it and divides by it for the score.
    ''' </summary>
    Private LastQuestionNmbr As Integer

    '正解数
    Dim CorrectAnsCount As Integer

End Class
