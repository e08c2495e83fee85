''' <summary>
''' Asks before the results are cleared; はい and いいえ set DialogResult Yes and No, which Form1 reads.
''' </summary>
Public Class FormConfirm
End Class
