''' <summary>
''' Shows the operation manual; Form1 sets WebBrowser1.Url and the position before ShowDialog.
''' </summary>
Public Class Browser
End Class
