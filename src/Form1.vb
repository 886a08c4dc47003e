''' <summary>
''' Hosts a WebBrowser ActiveX control behind a set of search buttons, a URL box, a toolbar and
''' menus. Each search handler URL-encodes textBox.Text, appends it to a fixed site URL and
''' navigates to it. Browser events then feed back into the form: the URL box, the status message,
''' the back and forward buttons and the progress bar. Toolbar buttons are matched by index, so the
''' order of the buttons in ToolBar1 must agree with the indexes used in ToolBar1_ButtonClick and
''' CommandStateChange.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' e.Bounds is relative to the status bar, so adding StatusBar1.Left and Top moves the
    ''' rectangle into the status bar's parent coordinates. This places ProgressBar1 over the panel
    ''' when both controls share that parent. Repositioning on every panel draw keeps the bar
    ''' aligned after a resize.
    ''' </summary>
    Private Sub StatusBar1_DrawItem(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.StatusBarDrawItemEventArgs) _
                Handles StatusBar1.DrawItem
        ' e.Panelは、描画が必要なパネル
        If e.Panel Is StatusProgress Then
            'パネルの位置座標を取得
            Dim r As Rectangle = e.Bounds

            'ProgressBarの位置を変更する
            ProgressBar1.SetBounds( _
                Me.StatusBar1.Left + r.X, _
                Me.StatusBar1.Top + r.Y, r.Width, r.Height)
        End If
    End Sub


    ''' <summary>
    ''' Every search handler follows the same order: encode, build the query, show a waiting
    ''' message, then navigate. TitleChange later replaces the message. An empty text box still
    ''' navigates, with an empty query value.
    ''' </summary>
    Private Sub GoogleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleButton.Click
        Dim FormerURL As String = "http://www.google.co.jp/search"
        Dim LatterURL As String
        Dim MyEnc As Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
        ' UrlEncode percent-encodes the encoded bytes and turns spaces into '+', so "a b" becomes
        ' "a+b".
        Dim SearchURL As String = System.Web.HttpUtility.UrlEncode(textBox.Text, MyEnc)
        LatterURL = "hl=ja&q=" & SearchURL & "&lr="
        Dim AllURL As String = FormerURL & "?" & LatterURL
        StatusMessage.Text = "ちょっと待ってね～　いま調べてるから"
        myBrowser.Navigate(AllURL)
    End Sub

    Private Sub WikiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WikiButton.Click
        Dim FormerURL As String = "http://ja.wikipedia.org/wiki/%E7%89%B9%E5%88%A5:Search"
        Dim LatterURL As String
        Dim MyEnc As Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
        Dim SearchURL As String = System.Web.HttpUtility.UrlEncode(textBox.Text, MyEnc)
        LatterURL = "search=" & SearchURL & "&fulltext=%E6%A4%9C%E7%B4%A2"
        Dim AllURL As String = FormerURL & "?" & LatterURL
        StatusMessage.Text = "ちょっと待ってね～　いま調べてるから"
        myBrowser.Navigate(AllURL)
    End Sub
    Private Sub EijirouButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EijirouButton.Click
        Dim FormerURL As String = "http://www2.alc.co.jp/ejr/index.php"
        Dim LatterURL As String
        ' This handler encodes with Shift_JIS instead of UTF-8, so the same text produces
        ' different percent-escapes here. The other parameters are already encoded and are
        ' appended unchanged.
        Dim MyEnc As Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim SearchURL As String = System.Web.HttpUtility.UrlEncode(textBox.Text, MyEnc)
        LatterURL = "word_in=" & SearchURL & "&word_in2=%82%A0%82%A2%82%A4%82%A6%82%A8&word_in3=PVawEWi72JXCKoa0Je"
        Dim AllURL As String = FormerURL & "?" & LatterURL
        StatusMessage.Text = "ちょっと待ってね～　いま調べてるから"
        myBrowser.Navigate(AllURL)
        MsgBox(myBrowser.Offline)
    End Sub

    Private Sub HatenaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HatenaButton.Click
        Dim FormerURL As String = "http://search.hatena.ne.jp/keyword"
        Dim LatterURL As String
        Dim MyEnc As Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
        Dim SearchURL As String = System.Web.HttpUtility.UrlEncode(textBox.Text, MyEnc)
        LatterURL = "ie=utf8&word=" & SearchURL
        Dim AllURL As String = FormerURL & "?" & LatterURL
        StatusMessage.Text = "ちょっと待ってね～　いま調べてるから"
        myBrowser.Navigate(AllURL)
    End Sub

    Private Sub YahooButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YahooButton.Click
        Dim FormerURL As String = "http://nsearch.yahoo.co.jp/bin/search"
        Dim LatterURL As String
        Dim MyEnc As Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
        Dim SearchURL As String = System.Web.HttpUtility.UrlEncode(textBox.Text, MyEnc)
        LatterURL = "p=" & SearchURL & "&st=n"
        Dim AllURL As String = FormerURL & "?" & LatterURL
        StatusMessage.Text = "ちょっと待ってね～　いま調べてるから"
        myBrowser.Navigate(AllURL)
    End Sub

    Private Sub myBrowser_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles myBrowser.DocumentComplete
        ' Copying LocationURL into the box after each load lets the user edit the address and
        ' resend it with URLGoButton.
        urlBox.Text = myBrowser.LocationURL
    End Sub

    Private Sub myBrowser_TitleChange(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_TitleChangeEvent) Handles myBrowser.TitleChange
        StatusMessage.Text = e.text & "　が表示されたよ。"
    End Sub

    ''' <summary>
    ''' Forward maps to button 1 and back maps to button 0, matching the indexes that
    ''' ToolBar1_ButtonClick dispatches on.
    ''' </summary>
    Private Sub myBrowser_CommandStateChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_CommandStateChangeEvent) Handles myBrowser.CommandStateChange
        Select Case e.command
            Case &H1 '進む
                ToolBar1.Buttons.Item(1).Enabled = e.enable

            Case &H2 '戻る
                ToolBar1.Buttons.Item(0).Enabled = e.enable
        End Select
    End Sub

    ''' <summary>
    ''' A button at index 4 or above matches no case, so clicking it does nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0
                myBrowser.GoBack()

            Case 1
                myBrowser.GoForward()

            Case 2
                myBrowser.Stop()
                StatusMessage.Text = "読み込みを止めちゃったよ！"

            Case 3
                StatusMessage.Text = "もっかい読み込みなおすね！"
                myBrowser.Refresh2(3)
        End Select
    End Sub

    Private Sub URLGoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles URLGoButton.Click
        ' The text is passed as typed, with no encoding or validation.
        myBrowser.Navigate(urlBox.Text)
    End Sub

    Private Sub myBrowser_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles myBrowser.ProgressChange
        ' Setting Value outside Minimum..Maximum throws, so reports with negative progress or
        ' progress above progressMax are skipped. Maximum is set before Value so that a larger
        ' value fits. For example, progress 150 of 200 after a previous maximum of 100 succeeds
        ' only in this order.
        If e.progress >= 0 AndAlso e.progress <= e.progressMax Then
            ProgressBar1.Maximum = e.progressMax
            ProgressBar1.Value = e.progress
        End If
    End Sub
    Private Sub MenuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSave.Click
        ' The print and preview handlers follow the same pattern, each passing only a different
        ' command number to ExecWB with the same fixed option and arguments.
        myBrowser.ExecWB(4, 1, 0, 0)
    End Sub

    Private Sub MenuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPrint.Click
        myBrowser.ExecWB(6, 1, 0, 0)
    End Sub

    Private Sub MenuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPreview.Click
        myBrowser.ExecWB(7, 1, 0, 0)
    End Sub

    Private Sub MenuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuQuit.Click
        End
    End Sub

    Private Sub MenuTasukete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTasukete.Click
        ' A new Form2 is created on every click, so repeated clicks open separate windows.
        Dim MyForm As New Form2
        MyForm.Show()
    End Sub

    <System.STAThread()> _
    Public Shared Sub Main()
        ' Run blocks until Form1 closes. The STAThread attribute above is needed for hosting the
        ' ActiveX browser control.
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

End Class
