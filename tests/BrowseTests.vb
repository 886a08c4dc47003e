''' <summary>
''' Drives Form1 through its site buttons, URL box and toolbar, then checks the URL box, status
''' message, back and forward buttons and progress bar. Pages are temporary HTML files opened
''' through Opened, which waits until LocationURL equals the file URL, and PumpUntil keeps pumping
''' messages so each load can complete on the form's thread. As the asserts show, toolbar index 0
''' goes back, 1 forward, 2 stops and 3 reloads. SlowServer holds its reply back for a second, so
''' the stop test has a load still running.
''' </summary>
Public Class BrowseTests

    ''' <summary>
    ''' Hatena's row shows that an empty keyword still yields the URL with nothing after word=, and
    ''' the Google and Yahoo rows show that a space becomes a plus sign.
    ''' </summary>
    <Theory>
    <InlineData("GoogleButton", "a b", "http://www.google.co.jp/search?hl=ja&q=a+b&lr=")>
    <InlineData("WikiButton", "猫", "http://ja.wikipedia.org/wiki/%E7%89%B9%E5%88%A5:Search?search=%e7%8c%ab&fulltext=%E6%A4%9C%E7%B4%A2")>
    <InlineData("EijirouButton", "猫", "http://www2.alc.co.jp/ejr/index.php?word_in=%94L&word_in2=%82%A0%82%A2%82%A4%82%A6%82%A8&word_in3=PVawEWi72JXCKoa0Je")>
    <InlineData("HatenaButton", "", "http://search.hatena.ne.jp/keyword?ie=utf8&word=")>
    <InlineData("YahooButton", "a b", "http://nsearch.yahoo.co.jp/bin/search?p=a+b&st=n")>
    Sub EachSiteButtonSendsTheKeywordToItsSite(ByVal button As String, ByVal keyword As String, ByVal url As String)
        Using Form As Form1 = Shown()
            Form.textBox.Text = keyword
            'The MsgBox after an Eijiro search waits for its OK.
            Using Answer(Sub(d) d.AcceptButton.PerformClick())
                ' The button is found by name through reflection, as a non-public instance
                ' property of Form1, so each row can name it as a string.
                CType(GetType(Form1).GetProperty(button, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form), Button).PerformClick()
            End Using
            ' The second argument puts the URL box's actual text in the failure message when the
            ' ten-second default wait runs out.
            Assert.True(PumpUntil(Function() Form.urlBox.Text = url), Form.urlBox.Text)
            Assert.Equal(url & "　が表示されたよ。", Form.StatusMessage.Text)
        End Using
    End Sub

    <Fact>
    Sub TheURLBoxOpensAPageWithItsTitleInTheStatusBar()
        Using Form As Form1 = Shown()
            Assert.True(Opened(Form, Page("しらべたページ")))
            Assert.Equal("しらべたページ　が表示されたよ。", Form.StatusMessage.Text)
        End Using
    End Sub

    <Fact>
    Sub BackAndForwardMoveThroughTheHistory()
        Using Form As Form1 = Shown()
            Dim First As String = Page("いっこめ"), Second As String = Page("にこめ")
            Assert.True(Opened(Form, First))
            Assert.False(Form.ModoruButton.Enabled)
            Assert.True(Opened(Form, Second))
            Assert.True(Form.ModoruButton.Enabled)
            Assert.False(Form.SusumuButton.Enabled)

            ClickToolBar(Form, 0)
            Assert.True(PumpUntil(Function() Form.urlBox.Text = First))
            Assert.Equal("いっこめ　が表示されたよ。", Form.StatusMessage.Text)
            Assert.False(Form.ModoruButton.Enabled)
            Assert.True(Form.SusumuButton.Enabled)

            ClickToolBar(Form, 1)
            Assert.True(PumpUntil(Function() Form.urlBox.Text = Second))
            Assert.True(Form.ModoruButton.Enabled)
            Assert.False(Form.SusumuButton.Enabled)
        End Using
    End Sub

    <Fact>
    Sub StopEndsTheLoadAndReloadLoadsThePageAgain()
        ' The server answers only after a second, so the stop click below lands while the download
        ' is still waiting.
        Using Form As Form1 = Shown(), Server As New SlowServer
            Form.urlBox.Text = Server.URL
            Form.URLGoButton.PerformClick()
            ClickToolBar(Form, 2)
            Assert.Equal("読み込みを止めちゃったよ！", Form.StatusMessage.Text)
            ' The message must stay the same for two seconds; the cancelled download's completion
            ' returns early, so it never replaces the stop message with a title.
            Assert.False(PumpUntil(Function() Form.StatusMessage.Text <> "読み込みを止めちゃったよ！", 2))

            Dim URL As String = Page("まえ")
            Assert.True(Opened(Form, URL))
            ' The file behind the same URL gets a new title, so the reload shows only if the page
            ' is fetched again.
            File.WriteAllText(New Uri(URL).LocalPath, "<title>あと</title>")
            ClickToolBar(Form, 3)
            Assert.Equal("もっかい読み込みなおすね！", Form.StatusMessage.Text)
            Assert.True(PumpUntil(Function() Form.StatusMessage.Text = "あと　が表示されたよ。"), Form.StatusMessage.Text)
        End Using
    End Sub

    <Fact>
    Sub TheProgressBarFollowsTheLoadOverTheSecondPanel()
        Using Form As Form1 = Shown()
            Dim URL As String = Page("しんちょく")
            Assert.True(Opened(Form, URL))
            Dim Length As Integer = CInt(New FileInfo(New Uri(URL).LocalPath).Length)
            Assert.Equal(Length, Form.ProgressBar1.Maximum)
            Assert.Equal(Length, Form.ProgressBar1.Value)

            'A report with no maximum, or of no progress, leaves the bar as it is.
            Dim Handler As Reflection.MethodInfo = GetType(Form1).GetMethod("myBrowser_ProgressChange", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Handler.Invoke(Form, {Form.myBrowser, New AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent(5, -1)})
            Handler.Invoke(Form, {Form.myBrowser, New AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent(-1, 10)})
            Assert.Equal(Length, Form.ProgressBar1.Maximum)
            Assert.Equal(Length, Form.ProgressBar1.Value)

            Dim Bar As Rectangle = Form.ProgressBar1.Bounds
            Assert.True(Form.StatusBar1.Bounds.Contains(Bar), Bar.ToString())
            ' StatusMessage's width is that of the first panel, so a bar that starts at or past
            ' its right edge sits over the second panel.
            Assert.True(Bar.Left >= Form.StatusBar1.Left + Form.StatusMessage.Width, Bar.ToString())
        End Using
    End Sub

End Class

''' <summary>
''' An HTTP server on this machine that answers one request after a second.
''' </summary>
Class SlowServer
    Implements IDisposable

    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)

    Sub New()
        Listener.Start()
        Threading.Tasks.Task.Run(
            Sub()
                Using Client As TcpClient = Listener.AcceptTcpClient()
                    Threading.Thread.Sleep(1000)
                    ' The HTTP/1.0 reply carries no Content-Length, so the body ends when the
                    ' connection closes at the end of the Using block.
                    Dim Answer As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & "<title>slow</title>")
                    Client.GetStream().Write(Answer, 0, Answer.Length)
                End Using
            End Sub)
    End Sub

    ReadOnly Property URL As String
        Get
            Return "http://127.0.0.1:" & CType(Listener.LocalEndpoint, IPEndPoint).Port & "/"
        End Get
    End Property

    Sub Dispose() Implements IDisposable.Dispose
        Listener.Stop()
    End Sub

End Class
