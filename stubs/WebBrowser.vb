' Stand-in for System.Windows.Forms.WebBrowser, compiled only in the non-Windows build, where
' Mono's WebBrowser has no engine. Browser's designer names the type without its namespace, so
' there it finds this class: a read-only rich text box that shows the text of the document at Url,
' as Debian's pdftotext (poppler-utils) reads it.
Public Class WebBrowser
    Inherits RichTextBox

    Private _Url As Uri

    Public Sub New()
        [ReadOnly] = True
        BackColor = SystemColors.Window
    End Sub

    Public Property Url() As Uri
        Get
            Return _Url
        End Get
        Set(value As Uri)
            _Url = value
            Dim Info As New System.Diagnostics.ProcessStartInfo("pdftotext", "-layout -enc UTF-8 """ & value.LocalPath.Replace("\", "/") & """ -")
            Info.UseShellExecute = False
            Info.RedirectStandardOutput = True
            Info.StandardOutputEncoding = System.Text.Encoding.UTF8
            Using Proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(Info)
                Text = Proc.StandardOutput.ReadToEnd()
                Proc.WaitForExit()
            End Using
        End Set
    End Property
End Class
