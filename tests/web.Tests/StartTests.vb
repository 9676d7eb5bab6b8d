''' <summary>
''' Starts the program through Main and checks the window it shows, the help path and the About
''' window. Main stays in its message loop until the window closes, so a timer tick reads state from
''' the open window into its Tag, then clicks exit with nothing changed, which lets Main return. The
''' values are checked afterwards from the disposed window's Tag. Help and About run on a window
''' from Ui.Open, with the About window answered through Ui.Handle.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainOpensTheWindowWithItsControlsAndLoadSetsTheHelpPath()
        Dim shown As DataForm1 = Nothing
        ' Ticks run on the UI thread inside Main's loop; stopping the timer first makes the
        ' handler run once.
        Dim checker As New Timer With {.Interval = 100}
        AddHandler checker.Tick, Sub()
                                     checker.Stop()
                                     shown = Application.OpenForms.OfType(Of DataForm1)().Single()
                                     shown.Tag = New Object() {shown.Text, shown.HelpProvider1.HelpNamespace, shown.GridControl1.Visible,
                                                               shown.SimpleButton17.Text, shown.Label27.Text}
                                     shown.SimpleButton6.PerformClick()
                                 End Sub
        checker.Start()
        DataForm1.Main()

        Dim seen As Object() = DirectCast(shown.Tag, Object())
        Assert.Equal("らくちん表多", seen(0))
        Assert.EndsWith("hyoutaHelp.chm", CStr(seen(1)))
        Assert.StartsWith(Path.GetDirectoryName(GetType(DataForm1).Assembly.Location), CStr(seen(1)))
        Assert.Equal(True, seen(2))
        Assert.Equal("開く", seen(3))
        Assert.Equal("選択データ数  0", seen(4))
        Assert.True(shown.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpHandsTheHelpFileToTheHelpViewer()
        Using form As DataForm1 = Ui.Open()
            form.SimpleButton13.PerformClick()
            Assert.EndsWith("hyoutaHelp.chm", form.HelpProvider1.HelpNamespace)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndClosesOnItsButton()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            Dim version As String = Nothing
            ' The steps read Label2 and then close the About window with its button, so
            ' SimpleButton14's click can return.
            answers.Handle(Sub(about)
                          version = DirectCast(about, Form1).Label2.Text
                          DirectCast(about, Form1).SimpleButton1.PerformClick()
                      End Sub)
            form.SimpleButton14.PerformClick()
            Assert.Equal("（バージョン） 1.0.0.0", version)
        End Using
    End Sub
End Class
