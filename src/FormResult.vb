''' <summary>
''' Lists every finished set in Parts\result.txt, one line "stage,correct,total" each, as
''' FormStage.Judge writes them.
''' </summary>
Public Class FormResult

    Private Sub FormResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each ResultLine As String In IO.File.ReadAllLines(Application.StartupPath & "\Parts\result.txt", System.Text.Encoding.GetEncoding("shift_jis"))
            Dim Items() As String = ResultLine.Split(","c)
            ' The score as Judge computes it.
            Dim Result As Integer = (100 * CInt(Items(1))) \ CInt(Items(2))
            TxtResult.AppendText("ステージ" & Items(0) & "：" & Items(1) & "／" & Items(2) & "もん  " & Result & " 点" & vbCrLf)
        Next
    End Sub
End Class
