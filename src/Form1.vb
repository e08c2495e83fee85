''' <summary>
''' Shows six written-arithmetic stages as clickable labels, each with a row of dots for how many
''' times it has been tried. On load, the labels are built inside a group box and the form is sized
''' around them. When the form is first shown, ChallengeTimes is filled from a comma-separated
''' Shift_JIS file and the dots are drawn. Clicking a stage sets NowStage, hides this form while
''' FormStage runs modally, and redraws the dots when it returns. Menu handlers open the results,
''' clear-confirmation, help and about forms, and the window position goes to settings on close and
''' is read back on load.
''' </summary>
Public Class Form1

    Public NowStage As Integer '選択されたステージ
    ''' <summary>
    ''' Six entries, indexes 0 to 5, one per stage in display order. They are loaded in Shown,
    ''' replaced on clear and drawn by ChallengeTimesMark.
    ''' </summary>
    Public ChallengeTimes(5) As Integer    ' 各ステージを選択した回数

    ''' <summary>
    ''' Only indexes 0 to StageCount - 1 are filled.
    ''' </summary>
    Dim Lbl(6) As Label    ' ステージ選択ラベル
    Dim LblChallengeCount(5) As Label  ' チャレンジ回数を表示するラベル
    Dim GBox As GroupBox

    Const StageCount As Integer = 6   ' 算数問題のステージ数

    '位置の復元
    Private Sub Form1_RestorePosition(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs once at start, so a window moved and then restored from minimized stays where it is.
        Me.Left = My.Settings.Left
        Me.Top = My.Settings.Top
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        GBox = New GroupBox
        Me.Controls.Add(GBox) ' GroupBoxをＦｏｒｍ１に追加

        GBox.Text = "ステージ"

        GBox.Location = New Point(25, 50)

        ' ステージ選択ラベル
        ' 選択するステージ
        Dim Stage() As String = {"　１．たし算のひっ算（くりあがりなし）", "　２．たし算のひっ算（くりあがりあり）",
            "　３．ひき算のひっ算（くりさがりなし）", "　４．ひき算のひっ算（くりさがりあり）",
            "　５．たし算のひっ算（答えは１００より大きい）", "　６．ひき算のひっ算（１００より大きい数からひく）"}

        For cnt = 0 To StageCount - 1
            Lbl(cnt) = New Label
            Lbl(cnt).Parent = GBox
            Lbl(cnt).AutoSize = False
            Lbl(cnt).Size = New Size(420, 20)
            Lbl(cnt).Text = Stage(cnt)
            ' Labels are 50 pixels apart from Y 50, so the sixth label sits at Y 300.
            Lbl(cnt).Location = New Point(25, 50 + (cnt * 50))
            ' StageClick matches these names to choose NowStage, so both places must change
            ' together.
            Lbl(cnt).Name = "Label" + cnt.ToString
        Next

        ' チャレンジ回数
        For cnt = 0 To StageCount - 1
            LblChallengeCount(cnt) = New Label
            Me.Controls.Add(LblChallengeCount(cnt))
            LblChallengeCount(cnt).Parent = GBox
            LblChallengeCount(cnt).BringToFront() ' 最前面に表示
            LblChallengeCount(cnt).AutoSize = True
            ' Each dot label sits just under its stage label and 48 pixels to the right; for the
            ' first stage Y is 50 + 20 = 70.
            LblChallengeCount(cnt).Location = New Point(Lbl(0).Location.X + 48, Lbl(cnt).Location.Y + Lbl(cnt).Height)
        Next

        ' GroupBoxの大きさ    GroupBoxの中は50,20　広さ　420×20    全体　420+50+55　全長　（50px * 6）+75
        GBox.Size = New Size(25 + Lbl(0).Width + 25, (Lbl(1).Location.Y - Lbl(0).Location.Y) * StageCount + 75)

        ' フォームの大きさ
        Me.ClientSize = New Size(25 + GBox.Width + 25, GBox.Location.Y + GBox.Height + 25)

        ' 最小化はできるけど大きさ、振動はできない
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        ' The sizes above work out to a group box of 25 + 420 + 25 = 470 by 50 × 6 + 75 = 375 and
        ' a client area of 520 × 450. Capping MaximumSize at this size, together with the fixed
        ' border, keeps the window from growing.
        Me.MaximumSize = Me.Size

        ' マウスカーソルの種類を変更
        For cnt = 0 To StageCount - 1
            ' Enter and leave give hover feedback; click selects the stage.
            AddHandler Lbl(cnt).MouseEnter, AddressOf Label_MouseEnter
        Next

        For cnt = 0 To StageCount - 1
            AddHandler Lbl(cnt).MouseLeave, AddressOf Label_MouseLeave
        Next

        For cnt = 0 To StageCount - 1
            AddHandler Lbl(cnt).Click, AddressOf StageClick
        Next
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' もし、ChallengeTimes.txtがあれば、データを読み込む
        If System.IO.File.Exists(Application.StartupPath + "\Parts\ChallengeTimes.txt") = True Then
            ' Each line is expected as "stage,count", the format the clear handler writes.
            Dim ChallengeMsgSR As New System.IO.StreamReader(Application.StartupPath + "\Parts\ChallengeTimes.txt", System.Text.Encoding.GetEncoding("shift_jis"))
            '内容すべて一度にList(Of String)に追加
            Dim ChallengeMsg As New List(Of String)
            While (ChallengeMsgSR.EndOfStream = False)
                ChallengeMsg.Add(ChallengeMsgSR.ReadLine)
            End While
            ChallengeMsgSR.Close()

            Dim ChallengeStages As New List(Of String)  ' ステージの数
            Dim ChallengeCounts As New List(Of Integer)   ' 選択回数
            For Each MsgLine In ChallengeMsg
                Dim Messages() As String = MsgLine.Split(",")
                ChallengeStages.Add(Messages(0))
                ' The count text is converted to Integer as it is added, so a line with no comma
                ' or a non-numeric count throws here.
                ChallengeCounts.Add(Messages(1))
            Next

            For Each msg As String In ChallengeStages
                ' J is the position of the first line with the same stage text, so counts are
                ' stored by line order and not by the number in the text. The first line fills
                ' ChallengeTimes(0).
                Dim J As Integer = Array.IndexOf(ChallengeStages.ToArray, msg)
                ChallengeTimes(J) = ChallengeCounts(J)
            Next

            ChallengeTimesMark()
        End If
    End Sub

    Private Sub StageClick(sender As Object, e As EventArgs)
        Dim ClickedLabel As Label = CType(sender, Label)

        ' Maps a label name to a 1-based stage number; an unmatched name leaves NowStage as it
        ' was.
        Select Case ClickedLabel.Name
            Case "Label0"
                NowStage = 1
            Case "Label1"
                NowStage = 2
            Case "Label2"
                NowStage = 3
            Case "Label3"
                NowStage = 4
            Case "Label4"
                NowStage = 5
            Case "Label5"
                NowStage = 6
        End Select

        ' ShowDialog blocks until the stage form closes. Disposing the default instance means the
        ' next click gets a new FormStage.
        Me.Hide()   ' 自身を非表示
        With FormStage
            .ShowDialog() ' ステージフォームを表示
            .Dispose()    ' ステージフォーム廃棄
        End With
        Me.Show()   ' 自身を表示    

        ' Redrawn so the dots match ChallengeTimes after the stage form returns.
        ChallengeTimesMark()
    End Sub

    Private Sub ChallengeTimesMark()
        For Cnt = 0 To StageCount - 1
            ' Clearing first keeps repeated calls from adding dots on top of old ones.
            LblChallengeCount(Cnt).Text = ""
        Next

        For Cnt = 0 To StageCount - 1
            Dim ChallengeTarget As Integer = ChallengeTimes(Cnt) ' チャレンジした回数
            ' Dots are capped at 20. For example, 23 tries draws four groups of five dots, each
            ' followed by a space, then the number 23.
            If ChallengeTarget >= 21 Then
                ChallengeTarget = 20
            End If
            For cnt1 = 1 To ChallengeTarget  ' チャレンジした回数だけ●を付ける
                LblChallengeCount(Cnt).Text &= "●"
                LblChallengeCount(Cnt).ForeColor = Color.DodgerBlue
                If cnt1 Mod 5 = 0 Then
                    LblChallengeCount(Cnt).Text &= " "
                End If
            Next

            ' The number is added only at the cap, so exactly 20 tries also shows "20" after the
            ' dots.
            If ChallengeTarget = 20 Then
                LblChallengeCount(Cnt).Text &= ChallengeTimes(Cnt)
            End If
        Next
    End Sub

    ' マウスカーソルを入れると、色が変わって、太字に変わる
    Private Sub Label_MouseEnter(sender As Object, e As EventArgs)
        ' マウスカーソルの種類を変更
        Dim myLabel As Label = CType(sender, Label)
        myLabel.Cursor = Cursors.Hand
        myLabel.ForeColor = Color.Blue
        ' The new font keeps the current family and size and changes only the style; MouseLeave
        ' sets it back to Regular.
        myLabel.Font = New Font(myLabel.Font, FontStyle.Bold)
    End Sub

    ' マウスカーソルをはずすと、元に戻る
    Private Sub Label_MouseLeave(sender As Object, e As EventArgs)
        Dim myLabel As Label = CType(sender, Label)
        myLabel.ForeColor = SystemColors.ControlText
        myLabel.Font = New Font(myLabel.Font, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Runs when the results menu is clicked, enabling each item only if its file exists.
    ''' </summary>
    Private Sub 成績RTSMI_Click(sender As Object, e As EventArgs) Handles 成績RTSMI.Click
        Const FilePath = "\Parts\result.txt"
        If System.IO.File.Exists(Application.StartupPath + FilePath) Then
            今までの成績RTSMI.Enabled = True
        Else
            今までの成績RTSMI.Enabled = False
        End If

        If System.IO.File.Exists(Application.StartupPath + "\Parts\ChallengeTimes.txt") Then
            成績のクリアCTSMI.Enabled = True
        Else
            成績のクリアCTSMI.Enabled = False
        End If

    End Sub

    Private Sub 今までの成績RTSMI_Click(sender As Object, e As EventArgs) Handles 今までの成績RTSMI.Click

        With FormResult
            '開く位置を設定
            .StartPosition = FormStartPosition.CenterScreen

            '子フォームをモーダルで表示する
            .ShowDialog(Me)

            '子フォームとその中のコントロールの資源を解放する
            .Dispose()
        End With
    End Sub

    Private Sub 成績のクリアCTSMI_Click(sender As Object, e As EventArgs) Handles 成績のクリアCTSMI.Click
        ' フォームFormConfirm()を開く(クリック）
        With FormConfirm
            '開く位置を設定
            .StartPosition = FormStartPosition.CenterParent
            ' 子フォームをモーダルで表示する
            .ShowDialog(Me)

            ' はいボタンが押された場合
            If .DialogResult = DialogResult.Yes Then
                ' After the deletes, the file is rewritten with lines "1,0" through "6,0". Startup
                ' then reads zeros, and the clear item stays enabled.
                System.IO.File.Delete(Application.StartupPath + "\Parts\result.txt")
                System.IO.File.Delete(Application.StartupPath + "\Parts\ChallengeTimes.txt")

                Dim SW As New System.IO.StreamWriter(Application.StartupPath + "\Parts\ChallengeTimes.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                For i As Integer = 0 To ChallengeTimes.Length - 1
                    SW.WriteLine((i + 1).ToString + ",0")
                Next
                SW.Close()

                ' A new six-element array zeroes the counts in memory before the dots are redrawn.
                ChallengeTimes = New Integer(5) {}
                ChallengeTimesMark()
            End If

            '子フォームとその中のコントロールの資源を解放する
            .Dispose()
        End With
    End Sub

    Private Sub 操作説明MTSMI_Click(sender As Object, e As EventArgs) Handles 操作説明MTSMI.Click
        With Browser
            ' The help PDF opens in the browser form, placed 100 pixels right of and below this
            ' window.
            .WebBrowser1.Url = New Uri(Application.StartupPath + "\Parts\小学２年算数筆算操作説明書.pdf")
            .Left = Me.Left + 100
            .Top = Me.Top + 100
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub バージョン情報ATSMI_Click(sender As Object, e As EventArgs) Handles バージョン情報ATSMI.Click
        With AboutBox1
            '子フォームをモーダルで表示する
            .ShowDialog(Me)
            '子フォームとその中のコントロールの資源を解放する
            .Dispose()
        End With
    End Sub

    Private Sub 閉じるCTSMI_Click(sender As Object, e As EventArgs) Handles 閉じるCTSMI.Click
        Me.Close()
    End Sub

    ' 位置を保持
    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Saved here and applied again by Form1_RestorePosition on the next load.
        My.Settings.Left = Me.Left
        My.Settings.Top = Me.Top
    End Sub
End Class
