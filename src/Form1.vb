''' <summary>
''' Checks that a pasted watch link starts with a recognised prefix, then passes its video value to
''' an embedded browser pointed at a redirect page so that the browser fetches the file. A valid
''' click disables the button, and any of three browser events re-enables it and restores its label.
''' Both menu items open the same external page.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim Url As String
        Url = TextBox1.Text

        Dim query() As String

        query = Url.Split("=")
        ' The prefix must match one of these four exactly, including case, and be followed by an equals sign.
        If query.Length > 1 And (query(0) = "https://www.youtube.com/watch?v" Or query(0) = "http://www.youtube.com/watch?v" Or _
           query(0) = "https://youtube.com/watch?v" Or query(0) = "http://youtube.com/watch?v") Then
            WebBrowser1.Navigate("http://www.youtubeinmp4.com/redirect.php?video=" + query(1))
            Button1.Text = "Please wait.."
            ' Stays disabled until one of the three browser events below restores it.
            Button1.Enabled = False
        Else
            MsgBox("URL invalid !", vbOKOnly, "Youtube Downloader")
        End If
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Button1.Text = "Download"
        Button1.Enabled = True
    End Sub

    Private Sub WebBrowser1_FileDownload(sender As Object, e As EventArgs) Handles WebBrowser1.FileDownload
        Button1.Text = "Download"
        Button1.Enabled = True
    End Sub

    Private Sub WebBrowser1_LocationChanged(sender As Object, e As EventArgs) Handles WebBrowser1.LocationChanged
        Button1.Text = "Download"
        Button1.Enabled = True
    End Sub

    Private Sub GetTheLatestVersionForFREEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetTheLatestVersionForFREEToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://updates.example/downloader")

    End Sub

    Private Sub VisitWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://updates.example/downloader")
    End Sub
End Class
