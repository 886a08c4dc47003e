' Stand-in for AxSHDocVw.AxWebBrowser, the Internet Explorer WebBrowser ActiveX wrapper, which this machine can't have.
' AxSHDocVw の代役（スタブ）です。
' 本物の AxSHDocVw.AxWebBrowser は Internet Explorer の WebBrowser ActiveX コントロールのラッパーで、
' COM も Internet Explorer もない環境では手に入りません。ここにあるのは Form1 が使うメンバーだけです。
' 描画はしません。System.Net.WebClient で読み込んだ文書を、そのままテキストで表示します。
Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits Control
        Implements ISupportInitialize

        Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
        Public Event TitleChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_TitleChangeEvent)
        Public Event CommandStateChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_CommandStateChangeEvent)
        Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)

        Private WithEvents Client As New WebClient
        Private ReadOnly History As New List(Of String)
        Private Current As Integer = -1
        Private Document As String = ""
        Private ReadOnly Page As New TextBox
        Private WithEvents Printing As New PrintDocument
        Private Unprinted As String

        ''' <summary>
        ''' This stub only holds the value, whereas AxHost applies OcxState to the ActiveX control
        ''' it hosts and restores its saved state.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public ReadOnly Property LocationURL As String = ""

        'この代役はオフラインで動くことはありません。
        Public ReadOnly Property Offline As Boolean

        Public Sub New()
            Page.Multiline = True
            Page.ReadOnly = True
            Page.ScrollBars = ScrollBars.Both
            Page.Dock = DockStyle.Fill
            Controls.Add(Page)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The entries ahead of the current one are dropped, as a browser's history does.
        ''' </summary>
        Public Sub Navigate(ByVal URL As String)
            History.RemoveRange(Current + 1, History.Count - Current - 1)
            History.Add(URL)
            Load(History.Count - 1)
        End Sub

        Public Sub GoBack()
            Load(Current - 1)
        End Sub

        Public Sub GoForward()
            Load(Current + 1)
        End Sub

        Public Sub [Stop]()
            Client.CancelAsync()
        End Sub

        Public Sub Refresh2(ByVal level As Object)
            ' The level argument is ignored here, so every refresh downloads again, whereas
            ' WebBrowser's Refresh2 uses it to choose between a normal, if-expired or complete
            ' refresh.
            If Current >= 0 Then Load(Current)
        End Sub

        ''' <summary>
        ''' 4 saves, 6 prints and 7 previews the document, each through its dialog.
        ''' </summary>
        Public Sub ExecWB(ByVal cmdID As Integer, ByVal cmdexecopt As Integer, ByRef pvaIn As Object, ByRef pvaOut As Object)
            ' This stub ignores cmdexecopt, pvaIn and pvaOut, so the dialog always shows, whereas
            ' WebBrowser's ExecWB can run these commands without prompting when cmdexecopt asks it
            ' to.
            Select Case cmdID
                Case 4
                    Using Dialog As New SaveFileDialog
                        If Dialog.ShowDialog() = DialogResult.OK Then IO.File.WriteAllText(Dialog.FileName, Document)
                    End Using
                Case 6
                    Using Dialog As New PrintDialog With {.Document = Printing}
                        If Dialog.ShowDialog() = DialogResult.OK Then Printing.Print()
                    End Using
                Case 7
                    Using Dialog As New PrintPreviewDialog With {.Document = Printing}
                        Dialog.ShowDialog()
                    End Using
            End Select
        End Sub

        ''' <summary>
        ''' Each load gets its own WebClient, since one WebClient can't start while another load ends;
        ''' the one before is cancelled and no longer heard.
        ''' </summary>
        Private Sub Load(ByVal index As Integer)
            Dim URL As String = History(index)
            Current = index
            Client.CancelAsync()
            Client = New WebClient With {.Encoding = System.Text.Encoding.UTF8}
            Client.DownloadStringAsync(New Uri(URL), URL)
        End Sub

        Private Sub Client_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles Client.DownloadProgressChanged
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(CInt(e.BytesReceived), CInt(e.TotalBytesToReceive)))
        End Sub

        ''' <summary>
        ''' A host that can't be reached gives the error's message as the document.
        ''' </summary>
        Private Sub Client_DownloadStringCompleted(ByVal sender As Object, ByVal e As DownloadStringCompletedEventArgs) Handles Client.DownloadStringCompleted
            If e.Cancelled Then Return
            Document = If(e.Error Is Nothing, e.Result, e.Error.Message)
            _LocationURL = CStr(e.UserState)
            Page.Text = Document
            Dim Title As Match = Regex.Match(Document, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            RaiseEvent TitleChange(Me, New DWebBrowserEvents2_TitleChangeEvent(If(Title.Success, Title.Groups(1).Value.Trim(), LocationURL)))
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent)
            RaiseEvent CommandStateChange(Me, New DWebBrowserEvents2_CommandStateChangeEvent(2, Current > 0))
            RaiseEvent CommandStateChange(Me, New DWebBrowserEvents2_CommandStateChangeEvent(1, Current < History.Count - 1))
        End Sub

        Private Sub Printing_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Printing.BeginPrint
            Unprinted = Document
        End Sub

        Private Sub Printing_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Printing.PrintPage
            Dim Fitted, Lines As Integer
            e.Graphics.MeasureString(Unprinted, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, Fitted, Lines)
            e.Graphics.DrawString(Unprinted, Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
            Unprinted = Unprinted.Substring(Fitted)
            e.HasMorePages = Unprinted.Length > 0
        End Sub

    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
    End Class

    Public Class DWebBrowserEvents2_TitleChangeEvent
        Public text As String

        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub
    End Class

    Public Class DWebBrowserEvents2_CommandStateChangeEvent
        Public command As Integer
        Public enable As Boolean

        Public Sub New(ByVal command As Integer, ByVal enable As Boolean)
            Me.command = command
            Me.enable = enable
        End Sub
    End Class

    Public Class DWebBrowserEvents2_ProgressChangeEvent
        Public progress As Integer
        Public progressMax As Integer

        Public Sub New(ByVal progress As Integer, ByVal progressMax As Integer)
            Me.progress = progress
            Me.progressMax = progressMax
        End Sub
    End Class

End Namespace
