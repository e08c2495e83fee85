''' <summary>
''' On-screen keypad that FormStage opens for every cell; it closes only through its keys.
''' </summary>
Public Class FormSoftwareKey
    ''' <summary>
    ''' The key pressed, BtnClose included; FormStage reads its Text after the keypad has closed.
    ''' </summary>
    Public TenKey As Button

    Private Sub Key_Click(sender As Object, e As EventArgs) Handles Btn0.Click, Btn1.Click, Btn2.Click, Btn3.Click, Btn4.Click,
        Btn5.Click, Btn6.Click, Btn7.Click, Btn8.Click, Btn9.Click, BtnBackSlash.Click, BtnClose.Click
        TenKey = DirectCast(sender, Button)
        Me.Close()
    End Sub
End Class
