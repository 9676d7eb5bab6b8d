Imports System.Drawing

Public Class RecordTests

    ''' <summary>
    ''' A new window with the three-entry list of DataFileTests opened in it.
    ''' </summary>
    Private Shared Function OpenWithList(ByVal answers As Ui) As DataForm1
        Dim form As DataForm1 = Ui.Open()
        DataFileTests.OpenList(form, answers, DataFileTests.WriteList(Ui.NewFolder()))
        Return form
    End Function

    ''' <summary>
    ''' Clicks the middle of the cell through xdotool; column 3 by default, while column 0 holds the
    ''' tick box.
    ''' </summary>
    Private Shared Sub ClickRow(ByVal form As DataForm1, ByVal row As Integer, Optional ByVal column As Integer = 3)
        Dim cell As Rectangle = form.GridControl1.GetCellDisplayRectangle(column, row, False)
        Ui.Click(form.GridControl1, New Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2))
    End Sub

    Private Shared Sub TypeInto(ByVal box As Control, ByVal text As String, ByVal nextBox As Control)
        box.Focus()
        Ui.Pump()
        ' Setting Text alone does not reach the row; moving focus to the next box is what hands
        ' the value on, and each Pump lets the focus events run.
        box.Text = text
        nextBox.Focus()
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub AddedEntryGetsWhatIsTypedInEachBoxWhenTheBoxIsLeft()
        Using answers As New Ui(), form As DataForm1 = OpenWithList(answers)
            ' SimpleButton10 adds an entry, which becomes the fourth row, index 3.
            form.SimpleButton10.PerformClick()
            Ui.Pump()
            TypeInto(form.TextEdit1, "D4", form.TextEdit2)
            TypeInto(form.TextEdit2, "Delta", form.TextEdit3)
            TypeInto(form.TextEdit3, "http://d.example/", form.TextEdit4)
            TypeInto(form.TextEdit4, "d.png", form.TextEdit5)
            TypeInto(form.TextEdit5, "http://d2.example/", form.RichTextBox14)
            TypeInto(form.RichTextBox14, "memo", form.TextEdit1)

            Dim row As DataRow = form.DataSet11.データテーブル.Rows(3)
            Assert.Equal({"D4", "Delta", "http://d.example/", "d.png", "http://d2.example/", "memo", "1"},
                         {row("code"), row("title"), row("url"), row("image"), row("url1"), row("memo"), row("sort").ToString()})
            Assert.Equal(4, form.GridView1.RowCount)
            Assert.Equal("Delta", form.GridControl1.Rows(3).Cells("title").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnARowShowsItsFieldsAndPosition()
        Using answers As New Ui(), form As DataForm1 = OpenWithList(answers)
            ClickRow(form, 1)

            ' The memo is compared with CR removed so it does not matter how the box stores line
            ' breaks.
            Assert.Equal({"B2", "日本語の題", "http://b.example/", "b.png", "", "一行目" & vbLf & "二行目"},
                         {form.TextEdit1.Text, form.TextEdit2.Text, form.TextEdit3.Text, form.TextEdit4.Text, form.TextEdit5.Text, form.RichTextBox14.Text.Replace(vbCr, "")})
            ' Position is one-based, followed by the row count.
            Assert.Equal("2 / 3", form.lblNavLocation.Text)
            Assert.True(form.TextEdit1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCurrentRowOnYesAndKeepsItOnNo()
        Using answers As New Ui(), form As DataForm1 = OpenWithList(answers)
            ClickRow(form, 1)
            ' The first delete is answered No and the second Yes, so both prompts are recorded but
            ' only B2 is removed.
            answers.Reply(DialogResult.No)
            form.SimpleButton9.PerformClick()
            Assert.Equal(3, form.DataSet11.データテーブル.Rows.Count)

            answers.Reply(DialogResult.Yes)
            form.SimpleButton9.PerformClick()
            Ui.Pump()
            Assert.Equal({"削除しますか？|確認", "削除しますか？|確認"}, answers.Messages)
            Assert.Equal({"A1", "C3"}, form.DataSet11.データテーブル.Rows.Cast(Of DataRow)().Select(Function(r) r("code")))
            Assert.Equal(2, form.GridView1.RowCount)
            ' With the current row gone, the edit boxes are disabled.
            Assert.False(form.TextEdit1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesAndDisablesTheBoxes()
        Using answers As New Ui(), form As DataForm1 = OpenWithList(answers)
            ClickRow(form, 0)
            form.SimpleButton8.PerformClick()

            Assert.Equal("", form.TextEdit1.Text & form.RichTextBox14.Text)
            ' Or does not short-circuit, so both boxes are read; the test passes only if neither
            ' is enabled.
            Assert.False(form.TextEdit2.Enabled Or form.RichTextBox14.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FirstLastAndTheTwoCancels()
        Using answers As New Ui(), form As DataForm1 = OpenWithList(answers)
            Dim rows As DataRowCollection = form.DataSet11.データテーブル.Rows
            form.btnLast.PerformClick()
            Assert.Equal("3 / 3", form.lblNavLocation.Text)
            ' TextEdit11 shows the code of the current row.
            Assert.Equal("C3", form.TextEdit11.Text)
            form.btnNavFirst.PerformClick()
            Assert.Equal("1 / 3", form.lblNavLocation.Text)
            Assert.Equal("A1", form.TextEdit11.Text)

            ' The current edit, a row added and not yet left, is undone.
            form.SimpleButton10.PerformClick()
            Assert.Equal("4 / 4", form.lblNavLocation.Text)
            ' btnCancel drops the added row that was never left, back to three.
            form.btnCancel.PerformClick()
            Assert.Equal("3 / 3", form.lblNavLocation.Text)
            Assert.Equal(3, form.GridView1.RowCount)

            ' Changes since the last accept are all undone: an edit ended and a row added.
            ClickRow(form, 0)
            TypeInto(form.TextEdit2, "Changed", form.TextEdit3)
            form.SimpleButton10.PerformClick()
            ' UpdateCurrentRow ends the grid's edit so the added row reaches the table, making
            ' four.
            form.GridView1.UpdateCurrentRow()
            Assert.Equal(4, rows.Count)
            ' btnCancelAll undoes both the title change and the added row.
            form.btnCancelAll.PerformClick()
            Ui.Pump()
            Assert.Equal(3, rows.Count)
            Assert.Equal("Alpha", rows(0)("title"))
        End Using
    End Sub

    <Fact>
    Public Sub TickInTheGridIsCountedAndAllOrNoneCanBeTicked()
        Using answers As New Ui(), form As DataForm1 = OpenWithList(answers)
            ' Clicking the tick cell of row 1 ticks B2, moves focus to TextBox5 and brings the
            ' count to 1.
            ClickRow(form, 1, 0)
            Assert.Same(form.TextBox5, form.ActiveControl)
            Assert.Equal(True, form.DataSet11.データテーブル.Rows(1)("ch"))
            Assert.Equal("選択データ数  1", form.Label27.Text)

            ' SimpleButton11 ticks all three; SimpleButton12 clears every tick.
            form.SimpleButton11.PerformClick()
            Assert.Equal("選択データ数  3", form.Label27.Text)
            form.SimpleButton12.PerformClick()
            Assert.Equal("選択データ数  0", form.Label27.Text)
        End Using
    End Sub
End Class
