Imports System.Text

Public Class DataFileTests
    ''' <summary>
    ''' Every CSV fixture is written in Shift_JIS, and the save test reads the saved file back with
    ''' the same encoding, so the Japanese fields must survive both ways.
    ''' </summary>
    Private Shared ReadOnly Sjis As Encoding = Encoding.GetEncoding("Shift_JIS")
    ''' <summary>
    ''' Nine columns in the order the form's table is expected to hold; the short-file test leaves
    ''' off url1 and ch to make the load fail.
    ''' </summary>
    Private Const Header As String = "code,image,key,memo,sort,title,url,url1,ch"
    Private Const Ask As String = "編集中のデータを保存しますか？|確認"

    ''' <summary>Three entries: a quoted comma, Japanese text with a two-line memo, empty fields.</summary>
    Friend Shared Function WriteList(ByVal folder As String) As String
        ' The second entry's memo carries a CRLF inside quotes, so the reader must keep a quoted
        ' line break within one field; the third entry leaves image, key, memo and both urls empty
        ' and is the only one not ticked.
        Dim file As String = Path.Combine(folder, "list.csv")
        IO.File.WriteAllText(file, Header & vbCrLf &
            "A1,a.png,k1,""one, two"",2,Alpha,http://a.example/,http://a2.example/,True" & vbCrLf &
            "B2,b.png,k2,""一行目" & vbCrLf & "二行目"",1,日本語の題,http://b.example/,,True" & vbCrLf &
            "C3,,,,3,Gamma,,,False" & vbCrLf, Sjis)
        Return file
    End Function

    ''' <summary>
    ''' The dialog answer is queued before the click because the click blocks inside the modal file
    ''' dialog until Ui's timer answers it; Nothing cancels it. Pump then lets the grid and bindings
    ''' catch up.
    ''' </summary>
    Friend Shared Sub OpenList(ByVal form As DataForm1, ByVal answers As Ui, ByVal file As String)
        answers.Choose(form.OpenFileDialog2, file)
        form.SimpleButton17.PerformClick()
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub OpenFillsTheGridAndClearsTheTicks()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            OpenList(form, answers, WriteList(Ui.NewFolder()))

            Dim table As DataTable = form.DataSet11.データテーブル
            Assert.Equal(3, table.Rows.Count)
            Assert.Equal(3, form.GridView1.RowCount)
            Assert.Equal("one, two", table.Rows(0)("memo"))
            Assert.Equal("一行目" & vbCrLf & "二行目", table.Rows(1)("memo"))
            Assert.Equal("日本語の題", table.Rows(1)("title"))
            ' Two entries are ticked in the file, yet every row comes back unticked.
            Assert.All(table.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(False, r("ch")))
            Assert.Equal("らくちん表多 － list.csv", form.Text)
            Assert.Equal("選択データ数  0", form.Label27.Text)
            Assert.Equal("日本語の題", form.GridControl1.Rows(1).Cells("title").Value)
        End Using
    End Sub

    <Fact>
    Public Sub OpenWithUnsavedChangesAsksToSaveFirst()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            ' CheckBox1 marks the list as changed, so opening asks to save first; No declines the
            ' save, and the cancelled file dialog then leaves the mark in place.
            form.CheckBox1.Checked = True
            answers.Reply(DialogResult.No)
            OpenList(form, answers, Nothing)
            Assert.True(form.CheckBox1.Checked)
            answers.Reply(DialogResult.No)
            OpenList(form, answers, WriteList(Ui.NewFolder()))
            ' Both opens asked, since the mark survived the cancelled one; file dialog answers add
            ' nothing to Messages.
            Assert.Equal({Ask, Ask}, answers.Messages)
            Assert.Equal(3, form.GridView1.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub OpenOfAFileThatLacksAColumnShowsTheErrorAndLeavesTheListEmpty()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            Dim file As String = Path.Combine(Ui.NewFolder(), "short.csv")
            IO.File.WriteAllText(file, "code,image,key,memo,sort,title,url" & vbCrLf & "A,,,,1,T,U" & vbCrLf, Sjis)
            ' Answers are taken in the order queued: the file dialog first, then OK for the error
            ' box that follows the read.
            answers.Choose(form.OpenFileDialog2, file)
            answers.Reply(DialogResult.OK)
            form.SimpleButton17.PerformClick()

            Assert.Equal({"データが正しくありません|読込エラー"}, answers.Messages)
            Assert.Equal(0, form.DataSet11.データテーブル.Rows.Count)
            Assert.Equal("らくちん表多", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesShiftJisThatOpensAgainToTheSameRows()
        Dim folder As String = Ui.NewFolder()
        Dim saved As String = Path.Combine(folder, "saved.csv")
        Dim list As String = WriteList(folder)
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            OpenList(form, answers, list)
            ' The expected text swaps True for False across the whole file, which works only
            ' because the fixture has True nowhere but in the ch column.
            answers.Choose(form.SaveFileDialog1, saved)
            answers.Reply(DialogResult.OK)
            form.SimpleButton19.PerformClick()

            Assert.Equal({"ファイルを保存しました！|確認"}, answers.Messages)
            Assert.Equal("らくちん表多 － saved.csv", form.Text)
            ' The same lines as the file opened, written as save_file quotes them, ticks cleared.
            Assert.Equal(IO.File.ReadAllText(list, Sjis).Replace("True", "False"), IO.File.ReadAllText(saved, Sjis))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledSaveSaysSoAndMarksTheCancel()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            ' Cancelling the save dialog still shows a notice, answered by the queued OK, and
            ' CheckBox2 is left set to mark the cancel.
            answers.Choose(form.SaveFileDialog1, Nothing)
            answers.Reply(DialogResult.OK)
            form.SimpleButton19.PerformClick()

            Assert.Equal({"ファイルを保存しませんでした！|確認"}, answers.Messages)
            Assert.True(form.CheckBox2.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub NewEmptiesTheListAndGivesOneRowToEdit()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            OpenList(form, answers, WriteList(Ui.NewFolder()))
            form.SimpleButton20.PerformClick()
            Ui.Pump()
            ' The new row has no sort; a code typed into it reaches it when the box is left.
            form.TextEdit1.Focus()
            ' The keys go through the X server, so the box must hold focus first; Return moves
            ' focus on and so counts as leaving it.
            Ui.Press(form, "n 1 Return")

            Assert.Equal(1, form.GridView1.RowCount)
            Assert.Equal("n1", form.DataSet11.データテーブル.Rows(0)("code"))
            Assert.Equal("n1", form.GridControl1.Rows(0).Cells("code").Value)
            Assert.Equal("らくちん表多 － 新規データファイル", form.Text)
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub NewWithUnsavedChangesAsksToSaveFirst()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            OpenList(form, answers, WriteList(Ui.NewFolder()))
            ' With the mark set, No to the prompt discards the list: one blank row replaces the
            ' three and the mark is cleared.
            form.CheckBox1.Checked = True
            answers.Reply(DialogResult.No)
            form.SimpleButton20.PerformClick()
            Ui.Pump()

            Assert.Equal({Ask}, answers.Messages)
            Assert.Equal(1, form.GridView1.RowCount)
            Assert.False(form.CheckBox1.Checked)

            ' Saved first, then started anew.
            form.SimpleButton10.PerformClick()
            ' The queued answers expect adding an entry to set the mark again: Yes to the prompt,
            ' the path for the save dialog, then OK for the notice.
            answers.Reply(DialogResult.Yes)
            answers.Choose(form.SaveFileDialog1, Path.Combine(Ui.NewFolder(), "new.csv"))
            answers.Reply(DialogResult.OK)
            form.SimpleButton20.PerformClick()
            Ui.Pump()
            Assert.Equal(1, form.GridView1.RowCount)
        End Using
    End Sub
End Class
