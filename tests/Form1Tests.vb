''' <summary>
''' Drives Form1 through its real message loop: Shown opens it and uses Pump to wait for its
''' start-up page, while a timer closes any other window and records its title in boxes. Tests put a
''' url in TextBox1, click Button1, then Pump until the button is enabled again.
''' </summary>
Public Class Form1Tests

    Private ReadOnly boxes As New List(Of String)

    ' Shows Form1, lets its start-up page load, and closes each message box it opens, noting the title.
    Private Function Shown() As Form1
        Dim form As New Form1()
        form.Show()
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    ' Exit For after one close, because closing a form changes
                    ' Application.OpenForms during the loop; a second box waits for the next tick,
                    ' 200 ms later.
                    If box IsNot form Then boxes.Add(box.Text) : box.Close() : Exit For
                Next
            End Sub
        ' Disposing the timer with the form stops it closing windows after this form is gone.
        AddHandler form.Disposed, Sub() timer.Dispose()
        timer.Start()
        Dim browser As WebBrowser = form.Controls("WebBrowser1")
        Pump(Function() browser.ReadyState = WebBrowserReadyState.Complete)
        Return form
    End Function

    ' Lets the form handle its messages until the condition holds, for five seconds at most.
    Private Shared Function Pump(condition As Func(Of Boolean)) As Boolean
        Dim deadline = Date.Now.AddSeconds(5)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
        ' The condition is checked again after the loop, so a timeout returns False for the caller
        ' to assert.
        Return condition()
    End Function

    <Fact>
    Public Sub StartsWithItsTitleAndIcon()
        Using form As New Form1()
            form.Show()
            Assert.Equal("Youtube Downloader v1.0", form.Text)
            Assert.Equal(16, form.Icon.Width)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadSavesTheVideoAndRestoresTheButton()
        System.IO.File.Delete("abc123.mp4")
        Using form = Shown()
            Dim button As Button = form.Controls("Button1")
            form.Controls("TextBox1").Text = "https://www.youtube.com/watch?v=abc123"
            button.PerformClick()
            Assert.Equal("Please wait..", button.Text)
            Assert.False(button.Enabled)
            Assert.True(Pump(Function() button.Enabled))
            Assert.Equal("Download", button.Text)
            Assert.Equal("mp4 of abc123", System.IO.File.ReadAllText("abc123.mp4"))
        End Using
        System.IO.File.Delete("abc123.mp4")
    End Sub

    <Fact>
    Public Sub OnlyTheFourPrefixesNavigate()
        Using form = Shown()
            Dim button As Button = form.Controls("Button1")
            For Each prefix In {"https://www.youtube.com/watch?v", "http://www.youtube.com/watch?v",
                                "https://youtube.com/watch?v", "http://youtube.com/watch?v"}
                ' Each prefix plus "=prefix" gives the id prefix, so all four downloads write
                ' prefix.mp4, which is deleted once after the loop.
                form.Controls("TextBox1").Text = prefix & "=prefix"
                button.PerformClick()
                Assert.Equal("Please wait..", button.Text)
                Assert.True(Pump(Function() button.Enabled))
            Next
            System.IO.File.Delete("prefix.mp4")
            Assert.Empty(boxes)
            ' An upper-case scheme, a prefix with no "=" and empty text must each leave the button
            ' as it was and open one box.
            For Each url In {"HTTPS://www.youtube.com/watch?v=abc123", "https://www.youtube.com/watch?v", ""}
                form.Controls("TextBox1").Text = url
                button.PerformClick()
                Assert.Equal("Download", button.Text)
                Assert.True(button.Enabled)
            Next
            Assert.Equal({"Youtube Downloader", "Youtube Downloader", "Youtube Downloader"}, boxes)
        End Using
    End Sub
End Class
