''' <summary>
''' Checks the exit button's chain of prompts, then the edit menu and the Enter key. With the list
''' marked changed, exit asks to save; Yes opens the save dialog, and a cancel, a failed write, or
''' No followed by No to the quit confirmation each leave the window open with its own message. Only
''' a completed save, or No then Yes to the confirmation, disposes the window. The edit menu items
''' act on the text area that has focus, and Enter moves focus in one-line boxes but breaks lines in
''' text areas.
''' </summary>
Public Class ExitAndEditTests
    ''' <summary>
    ''' Exit is expected to delete this preview file beside the program.
    ''' </summary>
    Private Shared ReadOnly Preview As String = Path.Combine(Application.StartupPath, "preview.html")
    Private Const Ask As String = "ファイルを保存しますか？|確認"

    <Fact>
    Public Sub ExitWithUnsavedChangesSavesOrConfirmsThenCloses()
        Dim saved As String = Path.Combine(Ui.NewFolder(), "exit.csv")
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            form.CheckBox1.Checked = True
            answers.Reply(DialogResult.Yes)
            answers.Choose(form.SaveFileDialog1, Nothing)
            answers.Reply(DialogResult.OK)
            form.SimpleButton6.PerformClick()
            answers.Reply(DialogResult.Yes)
            ' A path under /proc cannot be written, so the save fails and its exception message is
            ' shown with an empty caption.
            answers.Choose(form.SaveFileDialog1, "/proc/x.csv")
            answers.Reply(DialogResult.OK)
            form.SimpleButton6.PerformClick()
            answers.Reply(DialogResult.No)
            answers.Reply(DialogResult.No)
            form.SimpleButton6.PerformClick()
            Assert.False(form.IsDisposed)

            IO.File.WriteAllText(Preview, "")
            answers.Reply(DialogResult.Yes)
            answers.Choose(form.SaveFileDialog1, saved)
            answers.Reply(DialogResult.OK)
            form.SimpleButton6.PerformClick()
            Assert.Equal({Ask, "ファイルを保存しませんでした！|確認", Ask, "Could not find file ""/proc/x.csv""|", Ask, "本当に保存しないで終了しますか？|確認", Ask, "ファイルを保存しました！|確認"}, answers.Messages)
            Assert.True(IO.File.Exists(saved))
            Assert.False(IO.File.Exists(Preview))
            Assert.True(form.IsDisposed)
        End Using
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            form.CheckBox1.Checked = True
            answers.Reply(DialogResult.No)
            answers.Reply(DialogResult.Yes)
            form.SimpleButton6.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub EditMenuActsOnTheFocusedTextArea()
        Using form As DataForm1 = Ui.Open()
            Dim area As RichTextBox = form.RichTextBox1
            area.Focus()
            Ui.Pump()
            area.Text = "abc"
            form.MenuItem5.PerformClick()
            Assert.Equal("abc", area.SelectedText)
            form.MenuItem2.PerformClick()
            Assert.Equal("abc", Clipboard.GetText())
            form.MenuItem1.PerformClick()
            Assert.Equal("", area.Text)
            form.MenuItem8.PerformClick()
            ' TrimEnd ignores any trailing line break the box adds.
            Assert.Equal("abc", area.Text.TrimEnd())
            area.Select(3, 0)
            form.MenuItem3.PerformClick()
            Assert.Equal("abcabc", area.Text.TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub EnterMovesBetweenOneLineBoxesAndMakesANewLineInTextAreas()
        Using form As DataForm1 = Ui.Open()
            form.TextEdit3.Focus()
            Ui.Press(form, "Return")
            Assert.Equal("TextEdit4", form.ActiveControl.Name)
            Ui.Press(form, "shift+Return")
            Assert.Equal("TextEdit3", form.ActiveControl.Name)

            form.RichTextBox1.Focus()
            ' In the text area Return inserts a line break and keeps focus.
            Ui.Press(form, "a Return b")
            Assert.Same(form.RichTextBox1, form.ActiveControl)
            Assert.Equal({"a", "b"}, form.RichTextBox1.Lines)
        End Using
    End Sub
End Class
