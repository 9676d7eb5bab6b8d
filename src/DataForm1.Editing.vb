' Runs the editing side of the data form: a grid of rows, detail fields for the current row, file
' commands, template building and keyboard handling. When the grid selection changes, TextEdit7–11
' and MemoEdit2 are copied into the detail fields TextEdit1–5 and RichTextBox14. Leaving a detail
' field copies its text back, commits the grid row and sets CheckBox1, which the open and new
' commands read as the unsaved-changes flag. The three spin edits fill placeholders in the
' TextBox2–4 templates, and the preview button joins three rich text boxes into an HTML file.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views

Partial Public Class DataForm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click replaces the link value with TextEdit4's current text, so the link follows edits
    ''' made to that field since the last click.
    ''' </summary>
    Private Sub HyperLinkEdit2_OpenLink(ByVal sender As Object, ByVal e As EventArgs) Handles HyperLinkEdit2.Click
        HyperLinkEdit2.EditValue = TextEdit4.Text
    End Sub
    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click

        Dim filename As String = Application.StartupPath & "\preview.html"

        ' The page is RichTextBox3, RichTextBox2 and RichTextBox4 joined in that order, with a
        ' carriage return between each.
        RichTextBox5.Text = RichTextBox3.Text & vbCr & RichTextBox2.Text & vbCr & RichTextBox4.Text
        ' The written file holds that full page, saved as plain text in the system's code page. It
        ' overwrites preview.html in the program folder each time.
        System.IO.File.WriteAllText(filename, RichTextBox5.Text, System.Text.Encoding.Default)

        ' Opens the written file with the program the system associates with .html files.
        System.Diagnostics.Process.Start(filename)

    End Sub
    ''' <summary>
    ''' Builds RichTextBox12 from TextBox2 with $wi$ set to SpinEdit2, and RichTextBox13 from
    ''' TextBox3 ($cls$) followed by TextBox4 ($hi$ set to SpinEdit3).
    ''' </summary>
    Private Sub SpinEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        Dim ti As String
        Dim ha As String
        Dim cls As String
        ' A negative value matches neither case, so cls and ha stay Nothing and RichTextBox13
        ' becomes empty.
        Select Case SpinEdit2.EditValue
            Case Is > 0
                ti = Me.TextBox2.Text
                ha = Me.TextBox4.Text.Replace("$hi$", CStr(SpinEdit3.EditValue))
                ' With a nonzero SpinEdit2, $cls$ is doubled minus one: SpinEdit1 = 3 gives 5.
                ' With SpinEdit2 at 0 it stays 3.
                cls = Me.TextBox3.Text.Replace("$cls$", CStr((SpinEdit1.EditValue * 2) - 1))
                RichTextBox12.Text = ti.Replace("$wi$", CStr(SpinEdit2.EditValue))
            Case 0
                ha = Me.TextBox4.Text.Replace("$hi$", CStr(SpinEdit3.EditValue))
                cls = Me.TextBox3.Text.Replace("$cls$", CStr(SpinEdit1.EditValue))
                RichTextBox12.Text = Nothing
        End Select
        RichTextBox13.Text = cls & ha
    End Sub

    ''' <summary>
    ''' Same composition as the SpinEdit2 handler, except that a zero SpinEdit3 empties
    ''' RichTextBox13. RichTextBox12 is left as it is.
    ''' </summary>
    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        Dim ha As String
        Dim cls As String
        Select Case SpinEdit3.EditValue
            Case 0
                RichTextBox13.Text = Nothing
            Case Else
                ha = Me.TextBox4.Text.Replace("$hi$", CStr(SpinEdit3.EditValue))
                Select Case SpinEdit2.EditValue
                    Case 0
                        cls = Me.TextBox3.Text.Replace("$cls$", CStr(SpinEdit1.EditValue))
                    Case Else
                        cls = Me.TextBox3.Text.Replace("$cls$", CStr((SpinEdit1.EditValue * 2) - 1))
                End Select
                RichTextBox13.Text = cls & ha
        End Select
    End Sub
    ''' <summary>
    ''' Repeats the SpinEdit3 composition so that a new SpinEdit1 value reaches $cls$.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Dim ha As String
        Dim cls As String
        Select Case SpinEdit3.EditValue
            Case 0
                RichTextBox13.Text = Nothing
            Case Else
                ha = Me.TextBox4.Text.Replace("$hi$", CStr(SpinEdit3.EditValue))
                Select Case SpinEdit2.EditValue
                    Case 0
                        cls = Me.TextBox3.Text.Replace("$cls$", CStr(SpinEdit1.EditValue))
                    Case Else
                        cls = Me.TextBox3.Text.Replace("$cls$", CStr((SpinEdit1.EditValue * 2) - 1))
                End Select
                RichTextBox13.Text = cls & ha
        End Select

        ' Caps SpinEdit1 at the number of rows whose ch column is true. With 4 checked rows it
        ' cannot go above 4.
        DataView1.Sort = "sort ASC"
        DataView1.RowFilter = "ch = true"
        SpinEdit1.Properties.MaxValue = DataView1.Count
    End Sub

    Private Sub RepositoryItemCheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemCheckEdit1.CheckedChanged
        ' Moving focus to TextBox5 takes it out of the grid, so GridView1_LostFocus runs and
        ' commits the checkbox change.
        TextBox5.Focus()

    End Sub
    Private Sub GridView1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.LostFocus
        ' Commits the focused row's pending edit before the view is filtered and counted. Without
        ' it, the latest check would be missed.
        GridView1.UpdateCurrentRow()
        GridControl1.RefreshDataSource()

        DataView1.Sort = "sort ASC"
        DataView1.RowFilter = "ch = true"
        ' The label shows how many rows pass the ch = true filter.
        Label27.Text = "選択データ数  " & CStr(DataView1.Count)

    End Sub
    ''' <summary>
    ''' Opens a data file, first offering to save when CheckBox1 marks unsaved edits. Every path
    ''' ends with syokiti and enabled_false.
    ''' </summary>
    Private Sub SimpleButton17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click

        If CheckBox1.Checked = True Then
            If MessageBox.Show("編集中のデータを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ' Cleared first so that only this save_file call can set it.
                CheckBox2.Checked = False
                save_file()
                ' A cancelled or failed save (CheckBox2) keeps the unsaved-changes flag.
                If CheckBox2.Checked = False Then CheckBox1.Checked = False
                ' This question is asked whether or not the save went through.
                If MessageBox.Show("続いてデータファイルを開きますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    open_file()
                    syokiti()
                    enabled_false()
                Else
                    enabled_false()
                    syokiti()
                End If
            Else
                open_file()
                syokiti()
                enabled_false()
            End If
        Else
            open_file()
            syokiti()
            enabled_false()
        End If
    End Sub
    Private Sub SimpleButton19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton19.Click
        ' The title is set from TextBox7 even when the save was cancelled or failed.
        save_file()
        Me.Text = ("らくちん表多 － " & TextBox7.Text)
    End Sub

    Private Sub SimpleButton20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton20.Click

        If CheckBox1.Checked = True Then
            If MessageBox.Show("編集中のデータを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ' Choosing to save saves first. A save clears CheckBox1, so this handler then runs again
                ' and starts the new file. A cancelled or failed save keeps the list and CheckBox1.
                save_file()
                If CheckBox1.Checked = False Then SimpleButton20_Click(sender, e)
            Else
                ' Declining to save discards the edits. The table is emptied, the flag reset, and
                ' the grid begins a new row.
                DataSet11.データテーブル.Clear()
                CheckBox1.Checked = False
                enabled_true()
                syokiti()
                GridView1.AddNewRow()
                Me.Text = "らくちん表多 － 新規データファイル"
            End If
        Else
            DataSet11.データテーブル.Clear()
            CheckBox1.Checked = False
            enabled_true()
            syokiti()
            GridView1.AddNewRow()
            Me.Text = "らくちん表多 － 新規データファイル"
        End If

    End Sub

    ''' <summary>
    ''' Loads the detail fields from the selected row's fields in reverse pairs (11→1, 10→2, 9→3,
    ''' 8→4, 7→5, MemoEdit2→RichTextBox14), then runs DataSet11_PositionChanged.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        enabled_true()
        TextEdit1.Text = TextEdit11.Text
        TextEdit2.Text = TextEdit10.Text
        TextEdit3.Text = TextEdit9.Text
        TextEdit4.Text = TextEdit8.Text
        TextEdit5.Text = TextEdit7.Text
        RichTextBox14.Text = MemoEdit2.Text
        DataSet11_PositionChanged()
    End Sub
    ''' <summary>
    ''' Each Leave handler restores the white background, copies the field back to its pair, commits
    ''' the row and sets CheckBox1. The flag is set even if the text did not change.
    ''' </summary>
    Private Sub TextEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.Leave
        Me.TextEdit1.BackColor = Color.White
        TextEdit11.Text = TextEdit1.Text
        GridView1.UpdateCurrentRow()
        CheckBox1.Checked = True
    End Sub
    Private Sub TextEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.Leave
        Me.TextEdit2.BackColor = Color.White
        TextEdit10.Text = TextEdit2.Text
        GridView1.UpdateCurrentRow()
        CheckBox1.Checked = True
    End Sub
    Private Sub TextEdit3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.Leave
        Me.TextEdit3.BackColor = Color.White
        TextEdit9.Text = TextEdit3.Text
        GridView1.UpdateCurrentRow()
        CheckBox1.Checked = True
    End Sub
    Private Sub TextEdit5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit5.Leave
        Me.TextEdit5.BackColor = Color.White
        TextEdit7.Text = TextEdit5.Text
        GridView1.UpdateCurrentRow()
        CheckBox1.Checked = True
    End Sub
    Private Sub TextEdit4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.Leave
        Me.TextEdit4.BackColor = Color.White
        TextEdit8.Text = TextEdit4.Text
        GridView1.UpdateCurrentRow()
        CheckBox1.Checked = True
    End Sub
    Private Sub RichTextBox14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox14.Leave
        Me.RichTextBox14.BackColor = Color.White
        MemoEdit2.Text = RichTextBox14.Text
        GridView1.UpdateCurrentRow()
        CheckBox1.Checked = True
    End Sub

    ''' <summary>
    ''' The Cut, Copy, Paste, Undo and Select All items act only when a RichTextBox has focus, and
    ''' do nothing otherwise.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            DirectCast(Me.ActiveControl, RichTextBox).Cut()
        End If
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        If TypeOf Me.ActiveControl Is RichTextBox Then
            DirectCast(Me.ActiveControl, RichTextBox).Copy()
        End If

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            DirectCast(Me.ActiveControl, RichTextBox).Paste()
        End If


    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            DirectCast(Me.ActiveControl, RichTextBox).Undo()
            ' Clearing the buffer right after Undo allows one undo step only. Choosing the item
            ' again does nothing until there are new edits.
            DirectCast(Me.ActiveControl, RichTextBox).ClearUndo()
        End If

    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            DirectCast(Me.ActiveControl, RichTextBox).SelectAll()
        End If

    End Sub
    Private Sub RichTextBox14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox14.Enter
        Me.RichTextBox14.BackColor = Color.LightPink
    End Sub

    ''' <summary>
    ''' Enter moves to the next control and Shift+Enter to the previous one. Ctrl+Enter does not
    ''' move focus, and a focused RichTextBox is skipped so that it keeps its line breaks.
    ''' </summary>
    Private Sub DataForm1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If TypeOf Me.ActiveControl Is RichTextBox Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            If e.Control = False Then
                Me.SelectNextControl(Me.ActiveControl, Not e.Shift, True, True, True)
            End If
        End If

    End Sub
    Private Sub DataForm1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If TypeOf Me.ActiveControl Is RichTextBox Then
            Exit Sub
        End If

        If e.KeyChar = ControlChars.Cr Then
            ' Marks the carriage return as handled so it is not passed on to the focused
            ' single-line field.
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Each detail field turns pink while it has focus, and its Leave handler sets it back to
    ''' white.
    ''' </summary>
    Private Sub Textedit1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.Enter
        Me.TextEdit1.BackColor = Color.LightPink

    End Sub
    Private Sub Textedit2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.Enter
        Me.TextEdit2.BackColor = Color.LightPink
    End Sub
    Private Sub Textedit3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.Enter
        Me.TextEdit3.BackColor = Color.LightPink

    End Sub
    Private Sub Textedit4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.Enter
        Me.TextEdit4.BackColor = Color.LightPink
    End Sub
    Private Sub Textedit5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit5.Enter
        Me.TextEdit5.BackColor = Color.LightPink
    End Sub

End Class
