' Retry prompt: Yes restarts stage selection when its owner is the FormStage default instance,
' then closes; No closes both the owner and this dialog.
Imports System.Windows.Forms

Public Class FormTryOrNot

    Private Sub BtnYes_Click(sender As Object, e As EventArgs) Handles BtnYes.Click
        Me.Owner.Name = FormStage.ToString

        If Me.Owner Is FormStage Then
            FormStage.SelectStage()
        End If
        Me.Close()
    End Sub

    Private Sub BtnNo_Click(sender As Object, e As EventArgs) Handles BtnNo.Click
        Me.Owner.Close()
        Me.Close()
    End Sub
End Class
