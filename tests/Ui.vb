''' <summary>
''' Drives Form1 on the test's thread: shows it as Sub Main does, pumps its messages and answers
''' the modal dialogs that its jobs open.
''' </summary>
Module Ui

    Function Shown() As Form1
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim Form As New Form1()
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    Function PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim Limit As Date = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < Limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' Acts on the next modal dialog once it is open, unless disposed before that.
    ''' </summary>
    Function Answer(ByVal act As Action(Of Form)) As IDisposable
        Dim Timer As New Timer With {.Interval = 200}
        AddHandler Timer.Tick,
            Sub()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If Dialog Is Nothing Then Return
                Timer.Dispose()
                act(Dialog)
            End Sub
        Timer.Start()
        Return Timer
    End Function

    Sub ClickToolBar(ByVal form As Form1, ByVal index As Integer)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(form.ToolBar1, {New ToolBarButtonClickEventArgs(form.ToolBar1.Buttons(index))})
    End Sub

    Function Page(ByVal title As String) As String
        Dim File As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
        IO.File.WriteAllText(File, "<html><head><title>" & title & "</title></head><body>" & title & "のページだよ</body></html>")
        Return New Uri(File).AbsoluteUri
    End Function

    Function Opened(ByVal form As Form1, ByVal url As String) As Boolean
        form.urlBox.Text = url
        form.URLGoButton.PerformClick()
        Return PumpUntil(Function() form.myBrowser.LocationURL = url)
    End Function

End Module
