<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Checks that Form1 starts with four toolbar images, four toolbar buttons and an icon, and that
''' each click on the help menu item opens another visible Form2.
''' </summary>
Public Class Form1Tests

    <Fact>
    Sub StartsWithItsFourToolbarImages()
        Using Form As Form1 = Shown()
            Assert.Equal(4, Form.ImageList1.Images.Count)
            Assert.Equal(4, Form.ToolBar1.Buttons.Count)
            Assert.NotNull(Form.Icon)
        End Using
    End Sub

    <Fact>
    Sub HelpOpensANewForm2OnEachClick()
        Using Form As Form1 = Shown()
            Form.MenuTasukete.PerformClick()
            Form.MenuTasukete.PerformClick()
            Dim Helps As Form2() = Application.OpenForms.OfType(Of Form2).ToArray()
            ' Two clicks must give two open Form2 windows, not one window reused.
            Assert.Equal(2, Helps.Length)
            Assert.True(Helps.All(Function(h) h.Visible))
            For Each Help As Form2 In Helps
                Help.Close()
            Next
        End Using
    End Sub

End Class
