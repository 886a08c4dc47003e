''' <summary>
''' Loads a temporary page, then runs Form1's Save, Print Preview and Print menu items while Answer
''' deals with the dialog each one opens. Save must write the page's source to the path typed in,
''' preview must show at least one dark pixel on its first page, and print must leave a new PDF in
''' the user's PDF folder within thirty seconds.
''' </summary>
Public Class FileMenuTests

    <Fact>
    Sub SaveWritesThePageToTheFileGiven()
        Using Form As Form1 = Shown()
            Dim URL As String = Page("ほぞん")
            Assert.True(Opened(Form, URL))
            Dim Target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
            Using Answer(Sub(d)
                             d.ActiveControl.Text = Target
                             d.AcceptButton.PerformClick()
                         End Sub)
                Form.MenuSave.PerformClick()
            End Using
            Assert.Equal(File.ReadAllText(New Uri(URL).LocalPath), File.ReadAllText(Target))
        End Using
    End Sub

    <Fact>
    Sub PrintPreviewShowsThePagesText()
        Using Form As Form1 = Shown()
            Assert.True(Opened(Form, Page("みほん")))
            Dim Inked As Boolean? = Nothing
            Using Answer(Sub(d)
                             'Mono's preview keeps the pages it shows in page_infos.
                             Dim Preview As PrintPreviewControl = CType(d, PrintPreviewDialog).PrintPreviewControl
                             Dim Pages = CType(GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Preview), Printing.PreviewPageInfo())
                             Dim Sheet As New Bitmap(Pages(0).Image)
                             ' Pixels are walked row by row, with i giving x = i Mod Width and y =
                             ' i \ Width, so for a width of 100, i = 250 is (50, 2); a brightness
                             ' under 0.5 counts as ink.
                             Inked = Enumerable.Range(0, Sheet.Width * Sheet.Height).Any(Function(i) Sheet.GetPixel(i Mod Sheet.Width, i \ Sheet.Width).GetBrightness() < 0.5)
                             d.Close()
                         End Sub)
                Form.MenuPreview.PerformClick()
            End Using
            Assert.True(Inked)
        End Using
    End Sub

    <Fact>
    Sub PrintMakesAPDFOnThePDFPrinter()
        Dim Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(Folder)
        ' Except leaves out the files that were already there, so only a new PDF passes.
        Dim Before As String() = Directory.GetFiles(Folder, "*.pdf")
        Using Form As Form1 = Shown()
            Assert.True(Opened(Form, Page("いんさつ")))
            Using Answer(Sub(d) d.AcceptButton.PerformClick())
                Form.MenuPrint.PerformClick()
            End Using
            Assert.True(PumpUntil(Function() Directory.GetFiles(Folder, "*.pdf").Except(Before).Any(), 30))
        End Using
    End Sub

End Class
