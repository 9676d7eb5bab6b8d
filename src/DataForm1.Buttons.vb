' Loads a delimited text file into the typed table of DataSet11, lets the user edit rows and tick
' them through the ch column, and saves the whole table back as Shift_JIS CSV. Ticked rows, sorted
' by their sort value, are merged into the template text held in RichTextBox1 by replacing
' $title$, $url_1$, $url_2$, $image$ and $memo$. The merged entries are grouped with the text of
' other boxes and shown in RichTextBox2 for copying or saving as a page. CheckBox1 serves as the
' unsaved-changes flag and CheckBox2 as the failed-save flag. TextBox7 and TextBox8 hold the
' loaded file's name and folder, which the save dialogs reuse.
Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports DevExpress.XtraEditors

Partial Public Class DataForm1
    Inherits System.Windows.Forms.Form

#Region " アップデート "

    ''' <summary>
    ''' Pending edits to the current row are dropped by the currency manager, and the position label
    ''' is then redrawn.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '現在の行をキャンセルする
        Me.BindingContext(Me.DataSet11, "データテーブル").CancelCurrentEdit()
        DataSet11_PositionChanged()

    End Sub

    Private Sub btnNavFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavFirst.Click
        '一番前へ
        Me.BindingContext(Me.DataSet11, "データテーブル").Position = 0
        DataSet11_PositionChanged()

    End Sub

    ''' <summary>
    ''' The last index is Rows.Count - 1, so on an empty table the requested position is -1.
    ''' </summary>
    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        '一番後ろへ
        Me.BindingContext(Me.DataSet11, "データテーブル").Position = Me.DataSet11.Tables("データテーブル").Rows.Count - 1
        DataSet11_PositionChanged()

    End Sub
    Private Sub DataSet11_PositionChanged()
        ' The position is 0-based, so the label adds one: position 2 of 5 bound rows reads "3 /
        ' 5", and no current row (position -1) reads "0 / 5".
        lblNavLocation.Text = (Me.BindingContext(Me.DataSet11, "データテーブル").Position + 1).ToString _
            + " / " + Me.BindingContext(Me.DataSet11, "データテーブル").Count.ToString

    End Sub


    ''' <summary>
    ''' Every row is reverted to its state at the last AcceptChanges, whether that came from Fill or
    ''' from UpdateDataSet. Added rows disappear and edited rows get back their old values, but the
    ''' position label is not redrawn.
    ''' </summary>
    Private Sub btnCancelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelAll.Click

        Me.DataSet11.RejectChanges()


    End Sub

    '-----------------------------------------------------------------------------------
    '//概要:
    '   1行づつデータセットを更新する関数
    '
    '//機能:
    '   現在の行をデータセットの１行目にコピーし、また１行削除することにより
    '   編集した行を、１行目に格納する。
    '
    '//備考:
    '   GridView1でデータを更新した場合はデータセットは更新されないため
    '   この関数を呼んでデータセットを更新しなくてはならない
    '
    '/////////////////////////////////////////////////////////////////////////

    Sub UpdateDataSet()
        ' A freshly built, empty DataSet1 is merged in, so no rows are added by the merge.
        Dim aDs1 As DataSet1 = New DataSet1

        '現在の行のデータをいったん格納
        Me.BindingContext(Me.DataSet11, "データテーブル").EndCurrentEdit()

        If Not (aDs1 Is Nothing) Then
            Try
                '新たに行を追加したあと、データセット更新
                Me.DataSet11.Merge(aDs1)
                ' AcceptChanges makes every pending change final; rows removed before this call
                ' can no longer be brought back by btnCancelAll's RejectChanges.
                Me.DataSet11.AcceptChanges()
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub
#End Region

#Region "OPEN"
    ''' <summary>
    ''' Replaces the table's contents with the chosen file, records its name and folder in TextBox7
    ''' and TextBox8, clears every tick, and resets the selection count and CheckBox1.
    ''' </summary>
    Private Sub open_file()
        Me.GridControl1.RefreshDataSource()
        Dim aDRow As DataRow
        Dim aRowcnt As Integer
        Dim aConn As OleDbConnection = New OleDbConnection()
        Dim aCmd As OleDbCommand = New OleDbCommand()
        Dim aDAdapter As OleDbDataAdapter = New OleDbDataAdapter()
        Dim i As Integer
        Dim strDir As String

        OpenFileDialog2.RestoreDirectory = True
        ' Resetting FileName stops the dialog from offering the previously chosen file.
        OpenFileDialog2.FileName = Nothing
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            ' The table is emptied before the read, so a file that fails to load leaves it empty.
            Me.DataSet11.データテーブル.Clear()
            strDir = System.IO.Path.GetDirectoryName(OpenFileDialog2.FileName)
            Dim StrFile As String = System.IO.Path.GetFileName(OpenFileDialog2.FileName)
            TextBox7.Text = StrFile
            TextBox8.Text = strDir
            Try
                ' The Jet text driver treats the folder as the database and each file in it as a
                ' table; HDR=YES takes the first line as column names, and FMT=Delimited splits
                ' fields on the delimiter.
                aConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" +
                                         "Data Source=" + strDir + "\" + ";" +
                                         "Extended Properties=""Text;" +
                                         "HDR=YES;FMT=Delimited" + """"
                aCmd.Connection = aConn
                ' The nine columns are selected by name, so the file's header must contain each of
                ' them, or Fill throws and the load error message is shown. Brackets let a file
                ' name with dots or spaces act as the table name.
                aCmd.CommandText = "SELECT " + "code, " + "image, " + "key, " + "memo, " +
                                   "sort, " + "title, " + "url, " + "url1, " + "ch" + " " + "FROM [" + StrFile + "]"
                aDAdapter.SelectCommand = aCmd

                ' Fill appends to the typed table, and its rows arrive unchanged because Fill
                ' accepts changes by default.
                aDAdapter.Fill(Me.DataSet11.データテーブル)
                Me.Text = "らくちん表多" + "" + " － " + TextBox7.Text
            Catch ex As Exception
                MessageBox.Show("データが正しくありません", "読込エラー", MessageBoxButtons.OK)
                Me.Text = "らくちん表多"
            End Try
            '----
            lblNavLocation.Text = "0" + " / " & Me.GridView1.RowCount
        Else
            Me.BindingContext(Me.DataSet11, "データテーブル").CancelCurrentEdit()
            lblNavLocation.Text = "0" + " / " & Me.GridView1.RowCount
            ' A cancelled dialog keeps the ticks and the unsaved-changes flag as they were.
            Exit Sub
        End If
        ''----row0クリア"cg"リセット
        aRowcnt = Me.DataSet11.データテーブル.Rows.Count
        ' Each row's ch is set to False, so a freshly loaded file starts with nothing ticked
        ' whatever the file held. This marks the rows as modified, so RejectChanges would restore
        ' the ch values read from the file.
        For i = 0 To aRowcnt - 1
            aDRow = Me.DataSet11.データテーブル.Rows(i)
            aDRow("ch") = False
        Next
        i = 0
        Me.GridControl1.RefreshDataSource()
        '-----表示ソート
        Me.DataView1.Sort = "sort ASC"
        Me.DataView1.RowFilter = "ch = true"
        ' DataView1 shows only ticked rows in ascending sort order, and its count feeds the
        ' selection label; here it reads 0 after the loop.
        Me.Label27.Text = "選択データ数  " & Me.DataView1.Count
        ' Clearing CheckBox1 records that the just-loaded data has nothing unsaved.
        Me.CheckBox1.Checked = False
    End Sub
#End Region

#Region "SAVE"
    ''' <summary>
    ''' Writes every row of the table, ticked or not, including the ch column: first a header line
    ''' of column captions, then one line per row, in Shift_JIS with CRLF endings.
    ''' </summary>
    Private Sub save_file()
        Me.GridControl1.RefreshDataSource()
        Me.SaveFileDialog1.Filter =
                "csvファイル(*.csv)|*.csv|" +
                "テキストファイル(*.txt)|*.txt"
        Me.SaveFileDialog1.InitialDirectory = TextBox8.Text

        ' The dialog suggests the loaded file's name in its folder, so a plain OK overwrites the
        ' source file.
        Me.SaveFileDialog1.FileName = TextBox7.Text
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim strPath As String = SaveFileDialog1.FileName
                Dim aDataTable As DataTable = Me.DataSet11.データテーブル
                ': カンマ区切りの最終列を判断するため項目数を控えておく
                Dim aColCnt As Integer = aDataTable.Columns.Count
                ' Index of the last column; no comma is written after it.
                Dim aColCntEnd As Integer = aColCnt - 1
                ': 引数に渡された文字列を返すメソッド
                Dim aEncSjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
                ' Append is False, so an existing file is overwritten.
                Dim sw As StreamWriter = New StreamWriter(strPath, False, aEncSjis)
                '列名書Loop
                For i As Integer = 0 To aColCntEnd
                    Dim aColName As String = aDataTable.Columns(i).Caption
                    ' A field is quoted when it holds a quote, comma, CR or LF, or starts or ends
                    ' with a space or tab. Inner quotes are doubled first, so a"b becomes "a""b"
                    ' and a,b becomes "a,b".
                    If aColName.IndexOf(""""c) > -1 _
                       OrElse aColName.IndexOf(","c) > -1 _
                       OrElse aColName.IndexOf(ControlChars.Cr) > -1 _
                       OrElse aColName.IndexOf(ControlChars.Lf) > -1 _
                       OrElse aColName.StartsWith(" ") _
                       OrElse aColName.StartsWith(vbTab) _
                       OrElse aColName.EndsWith(" ") _
                       OrElse aColName.EndsWith(vbTab) _
                    Then
                        '"を""に置換してから、全体を"で囲む
                        If aColName.IndexOf(""""c) > -1 Then aColName = aColName.Replace("""", """""")
                        aColName = """" & aColName & """"
                    End If
                    sw.Write(aColName)
                    '最終列でなければカンマを書き込む
                    If aColCntEnd > i Then sw.Write(","c)
                Next
                sw.Write(vbCrLf)
                '行書Loop
                For Each aDataRow As DataRow In aDataTable.Rows
                    '列Loop
                    For i As Integer = 0 To aColCntEnd

                        ' DBNull gives an empty string, so null fields are written as empty, and
                        ' the Boolean ch is written as True or False.
                        Dim aObj As String = aDataRow(i).ToString()
                        If aObj.IndexOf(""""c) > -1 _
                           OrElse aObj.IndexOf(","c) > -1 _
                           OrElse aObj.IndexOf(ControlChars.Cr) > -1 _
                           OrElse aObj.IndexOf(ControlChars.Lf) > -1 _
                           OrElse aObj.StartsWith(" ") _
                           OrElse aObj.StartsWith(vbTab) _
                           OrElse aObj.EndsWith(" ") _
                           OrElse aObj.EndsWith(vbTab) _
                        Then
                            '"を""に置換してから、全体を"で囲む
                            If aObj.IndexOf(""""c) > -1 Then aObj = aObj.Replace("""", """""")
                            aObj = """" & aObj & """"
                        End If
                        sw.Write(aObj)
                        '最終列でなければカンマを書き込む
                        If aColCntEnd > i Then sw.Write(","c)
                    Next
                    '行終わりで改行
                    sw.Write(vbCrLf)
                Next
                sw.Close()
                ' CheckBox1 is cleared only after a successful write. TextBox7 takes the new name
                ' so that the next save suggests it, while TextBox8 keeps the loaded file's
                ' folder.
                CheckBox1.Checked = False
                TextBox7.Text = System.IO.Path.GetFileName(SaveFileDialog1.FileName)
                MessageBox.Show("ファイルを保存しました！", "確認", MessageBoxButtons.OK)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' A failed save sets CheckBox2, which keeps the exit handler from closing the
                ' form.
                CheckBox2.Checked = True
            End Try
        Else
            MessageBox.Show("ファイルを保存しませんでした！", "確認", MessageBoxButtons.OK)
            ' CheckBox2 tells the exit handler not to close the form after a save that was
            ' cancelled or failed.
            CheckBox2.Checked = True
        End If
    End Sub
#End Region

#Region "VOID"
    ''' <summary>
    ''' Greys out and disables the five edit fields, the memo box and the delete button, undoing
    ''' enabled_true.
    ''' </summary>
    Private Sub enabled_false()
        TextEdit1.BackColor = SystemColors.Control
        TextEdit2.BackColor = SystemColors.Control
        TextEdit3.BackColor = SystemColors.Control
        TextEdit4.BackColor = SystemColors.Control
        TextEdit5.BackColor = SystemColors.Control
        RichTextBox14.BackColor = SystemColors.Control
        TextEdit1.Enabled = False
        TextEdit2.Enabled = False
        TextEdit3.Enabled = False
        TextEdit4.Enabled = False
        TextEdit5.Enabled = False
        RichTextBox14.Enabled = False
        SimpleButton9.Enabled = False
    End Sub

    Private Sub enabled_true()
        TextEdit1.BackColor = SystemColors.Window
        TextEdit2.BackColor = SystemColors.Window
        TextEdit3.BackColor = SystemColors.Window
        TextEdit4.BackColor = SystemColors.Window
        TextEdit5.BackColor = SystemColors.Window
        RichTextBox14.BackColor = SystemColors.Window
        TextEdit1.Enabled = True
        TextEdit2.Enabled = True
        TextEdit3.Enabled = True
        TextEdit4.Enabled = True
        TextEdit5.Enabled = True
        RichTextBox14.Enabled = True
        SimpleButton9.Enabled = True
    End Sub

    ''' <summary>
    ''' Blanks the text of the edit fields and the memo box.
    ''' </summary>
    Private Sub syokiti()
        TextEdit1.Text = ""
        TextEdit2.Text = ""
        TextEdit3.Text = ""
        TextEdit4.Text = ""
        TextEdit5.Text = ""
        RichTextBox14.Text = ""
    End Sub
#End Region

#Region "TEMPLATE"
    ''' <summary>
    ''' The chosen template file's path goes into TextEdit6 and its contents, decoded with the
    ''' system's default ANSI code page, into RichTextBox1, which every merge uses as the per-entry
    ''' template.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The stream from OpenFile is not read; it is closed once the contents have been
            ' fetched.
            Dim aFile As IO.Stream = OpenFileDialog1.OpenFile()
            If Not (aFile Is Nothing) Then
                Dim strPath As String = OpenFileDialog1.FileName()
                TextEdit6.EditValue = strPath
                Try
                    Dim profile As Byte()
                    Dim myWebClient As New WebClient()
                    Dim str As String
                    Dim source As String
                    source = TextEdit6.EditValue
                    ' WebClient accepts a local file path as well as a URL, so DownloadData reads
                    ' the template file's raw bytes.
                    profile = myWebClient.DownloadData(source)
                    str = System.Text.Encoding.Default.GetString(profile)
                    RichTextBox1.Text = str
                Catch ex As WebException
                    ' On a WebException the exception text replaces the template; other exceptions
                    ' are not caught here.
                    RichTextBox1.Text = ex.ToString
                End Try
                aFile.Close()

            End If
        End If
    End Sub
#End Region

#Region "ボタン"
    '-----------------------------------------------------------------------------------
    '//概要:
    '   ボタン押されたときの処理
    '
    '//機能:
    '   データテーブルを更新し、ボタンが押された時の処理を開始する
    '
    '//備考:
    '-----------------------------------------------------------------------------------
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim strresult As String
        ' The grid's pending cell edit is committed before the preview is built.
        GridView1.UpdateCurrentRow()
        ' Only the template path is checked; the merge itself uses RichTextBox1's text.
        If TextEdit6.Text.Length > 0 Then
        Else
            MessageBox.Show("テンプレートが指定されていません。" + vbCrLf + _
                            "指定してからもう一度作成してください。", "警告！", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        strresult = RichTextBox1.Text


        If TextEdit2.Text.Length > 0 Then
            ' Replace swaps every occurrence, and an empty field removes the placeholder instead
            ' of leaving it in the output.
            strresult = strresult.Replace("$title$", TextEdit2.Text)
        Else
            strresult = strresult.Replace("$title$", "")
        End If
        If TextEdit3.Text.Length > 0 Then
            strresult = strresult.Replace("$url_1$", TextEdit3.Text)
        Else
            strresult = strresult.Replace("$url_1$", "")
        End If
        If TextEdit5.Text.Length > 0 Then
            strresult = strresult.Replace("$url_2$", TextEdit5.Text)
        Else
            strresult = strresult.Replace("$url_2$", "")
        End If
        If TextEdit4.Text.Length > 0 Then
            strresult = strresult.Replace("$image$", TextEdit4.Text)
        Else
            strresult = strresult.Replace("$image$", "")
        End If


        If RichTextBox14.Text.Length > 0 Then
            Dim i As Integer
            ' The memo lines are joined with <BR>, using RichTextBox15 as a scratch buffer: the
            ' lines "a" and "b" become "a<BR>b".
            Dim aLength As Integer = RichTextBox14.Lines.Length

            i = 0
            RichTextBox15.Text = ""
            For i = 0 To aLength - 1
                If i = 0 Then
                    RichTextBox15.AppendText(RichTextBox14.Lines(i))
                Else
                    RichTextBox15.AppendText("<BR>" + RichTextBox14.Lines(i))
                End If
            Next
            strresult = strresult.Replace("$memo$", RichTextBox15.Text)
        Else
            strresult = strresult.Replace("$memo$", "")
        End If


        ' The single-entry preview is shown without the header and footer boxes that SimpleButton7
        ' adds.
        RichTextBox2.Text = strresult

    End Sub

    ''' <summary>
    ''' The Close command is removed from the window's system menu, which DrawMenuBar then redraws,
    ''' so closing goes through SimpleButton6. The help file is looked up in the application's base
    ''' folder.
    ''' </summary>
    Private Sub DataForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'CLOSEポタンを無効にする
        DeleteMenu(GetSystemMenu(Me.Handle, 0), SC_CLOSE, MF_BYCOMMAND)
        DeleteMenu(GetSystemMenu(Me.Handle, 0), SC_Line, MF_BYPOSITION)
        DrawMenuBar(Me.Handle)
        'ヘルプ
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "hyoutaHelp.chm"
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        '全選択まーく
        '全選択configue
        RichTextBox2.SelectAll()
        ' SelectAll only highlights; the full text of RichTextBox2 is what goes to the clipboard.
        Clipboard.SetDataObject(RichTextBox2.Text)
    End Sub

    ''' <summary>
    ''' Saves the page built from RichTextBox3, the merged output and RichTextBox4, separated by CR.
    ''' FileName is not reset, so the dialog suggests the last name it was given, which may be the
    ''' CSV name.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.SaveFileDialog1.Filter =
                                "HTMLファイル(*.html)|*.html|" +
                                "テキストファイル(*.txt)|*.txt"
        Me.SaveFileDialog1.InitialDirectory = TextBox8.Text
        Dim strPath As String

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            RichTextBox5.Text = RichTextBox3.Text + vbCr + RichTextBox2.Text + vbCr + RichTextBox4.Text
            strPath = SaveFileDialog1.FileName
            ' The full page in RichTextBox5 is written, as plain text in the system's code page
            ' (Mono's RichTextBox.SaveFile writes plain text as ASCII).
            File.WriteAllText(strPath, RichTextBox5.Text, System.Text.Encoding.Default)
        End If
    End Sub
#End Region

#Region "FILEメニュー"
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click


        Dim strbuf_bin2 As String

        ' CheckBox1 set means there are unsaved changes, so the user is asked before leaving.
        If CheckBox1.Checked = True Then
            '選択を何かしているので
            If MessageBox.Show("ファイルを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
                DialogResult.Yes Then
                ' save_file sets CheckBox2 only when a save is cancelled or fails, so it must be
                ' cleared first; a True left from an earlier failed save would otherwise block
                ' closing.
                CheckBox2.Checked = False
                save_file()
                If CheckBox2.Checked = False Then
                    strbuf_bin2 = Application.StartupPath + "\" + "preview.html"
                    ' The preview.html in the startup folder is removed before leaving;
                    ' File.Delete does not throw when the file is absent.
                    File.Delete(strbuf_bin2)
                    Me.Dispose()
                End If

            Else
                If MessageBox.Show("本当に保存しないで終了しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    strbuf_bin2 = Application.StartupPath + "\" + "preview.html"
                    File.Delete(strbuf_bin2)
                    Me.Dispose()
                Else
                    ' Declining both prompts keeps the form open after committing the grid's
                    ' current edit.
                    GridView1.UpdateCurrentRow()
                End If
            End If
        Else
            strbuf_bin2 = Application.StartupPath + "\" + "preview.html"
            File.Delete(strbuf_bin2)
            Me.Dispose()
        End If
    End Sub


#End Region

#Region "DATA系"
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        If MessageBox.Show("削除しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then

            ' The count check keeps RemoveAt from being called with position -1 on an empty table.
            If Me.BindingContext(Me.DataSet11, "データテーブル").Count > 0 Then
                '削除対象Rowを削除
                Me.BindingContext(Me.DataSet11, "データテーブル").RemoveAt(Me.BindingContext(Me.DataSet11, "データテーブル").Position)
                DataSet11_PositionChanged()
                ' UpdateDataSet accepts the removal at once, so btnCancelAll cannot restore a
                ' deleted row.
                UpdateDataSet()
                syokiti()
                CheckBox1.Checked = True
                enabled_false()
                syokiti()
                ' This replaces the label written a few steps above with "0 / n", where n is the
                ' grid's row count.
                lblNavLocation.Text = "0" + " / " & Me.GridView1.RowCount
            End If
        End If


    End Sub

    ''' <summary>
    ''' Enables the editor, adds a blank row in the grid, marks the data unsaved and blanks the
    ''' fields; TextBox1 gets 1 as in SimpleButton8.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        enabled_true()
        '新規ローを追加
        GridView1.AddNewRow()
        CheckBox1.Checked = True
        syokiti()
        TextBox1.Text = 1
        DataSet11_PositionChanged()
    End Sub

    ''' <summary>
    ''' Disables and blanks the editor and marks the data unsaved.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        enabled_false()
        syokiti()
        TextBox1.Text = 1
        CheckBox1.Checked = True
    End Sub


#End Region

#Region "選択"
    ''' <summary>
    ''' Ticks every row, refreshes the grid, and reapplies the ticked-only view so the label shows
    ''' the new count, for example 12 rows gives "選択データ数  12".
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        GridView1.UpdateCurrentRow()
        Dim aDRow As DataRow
        Dim aRowcnt As Integer
        Dim i As Integer
        aRowcnt = Me.DataSet11.データテーブル.Rows.Count
        For i = 0 To aRowcnt - 1
            aDRow = Me.DataSet11.データテーブル.Rows(i)
            aDRow("ch") = True
        Next
        i = 0
        Me.GridControl1.RefreshDataSource()
        '-----表示ソート
        Me.DataView1.Sort = "sort ASC"
        Me.DataView1.RowFilter = "ch = true"
        Me.Label27.Text = "選択データ数  " & Me.DataView1.Count
    End Sub

    ''' <summary>
    ''' Unticks every row; the ticked-only view is then empty and the label reads 0.
    ''' </summary>
    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        GridView1.UpdateCurrentRow()
        Dim aDRow As DataRow
        Dim aRowcnt As Integer
        Dim i As Integer
        aRowcnt = Me.DataSet11.データテーブル.Rows.Count
        For i = 0 To aRowcnt - 1
            aDRow = Me.DataSet11.データテーブル.Rows(i)
            aDRow("ch") = False
        Next
        i = 0
        Me.GridControl1.RefreshDataSource()
        '-----表示ソート
        Me.DataView1.Sort = "sort ASC"
        Me.DataView1.RowFilter = "ch = true"
        Me.Label27.Text = "選択データ数  " & Me.DataView1.Count
    End Sub
#End Region

#Region "作成"

    ''' <summary>
    ''' Builds the page in RichTextBox2 from the ticked rows in ascending sort order. Each entry is
    ''' the template in RichTextBox1 framed by RichTextBox8 and RichTextBox9, with placeholders
    ''' filled from the row. Entries are grouped SpinEdit1 at a time: RichTextBox10 opens a group,
    ''' RichTextBox12 precedes the others, and RichTextBox11 closes it. Between groups the separator
    ''' RichTextBox10 + RichTextBox13 + RichTextBox11 is added.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        Dim chk As Integer
        Dim str_temp As String

        Dim aRow As DataRow
        Dim count As Integer
        Dim i, n As Integer


        Dim strresult As String


        If TextEdit6.Text.Length > 0 Then
        Else
            MessageBox.Show("テンプレートが指定されていません。" + vbCrLf + _
                            "指定してからもう一度作成してください。", "警告！", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        Dim StrMemo As String


        Me.DataView1.Sort = "sort ASC"
        Me.DataView1.RowFilter = "ch = true"

        ' With no ticked rows there is nothing to merge and the output is left unchanged.
        If Me.DataView1.Count <= 0 Then
            MessageBox.Show("データがありません。" + vbCrLf + _
                            "データを選択してからもう一度作成してください。", "警告！", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        GridView1.UpdateCurrentRow()
        ' The filter and sort are set again after UpdateCurrentRow so that a pending grid edit to
        ' ch or sort is counted, in the page count too. Entries are emitted in ascending sort order.
        Me.DataView1.Sort = "sort ASC"
        Me.DataView1.RowFilter = "ch = true"
        count = Me.DataView1.Count
        'ページ数の計算
        TextBox6.Text = 四捨五入.calc_hasu(Me.DataView1.Count / SpinEdit1.EditValue, 5, 2)
        i = 0
        chk = 1
        n = 1
        ' With SpinEdit1 at 3 and 7 ticked rows, chk runs 1, 2, 3 for rows 1 to 3. Row 3 closes
        ' the group, gets the separator unless n equals TextBox6, and resets chk. Rows 4 to 6
        ' repeat this, and row 7 opens a third group that the last-entry rule closes.
        For i = 0 To count - 1

            If SpinEdit1.EditValue = 1 Then
                ' With one entry per group, each entry opens and closes its own group; only the
                ' group whose number equals TextBox6 gets no separator.
                If CType(TextBox6.Text, Double) = n Then
                    str_temp = (RichTextBox10.Text + vbCr + _
                 RichTextBox8.Text + vbCr + _
                 RichTextBox1.Text + vbCr + _
                 RichTextBox9.Text + vbCr + _
                 RichTextBox11.Text + vbCr)
                Else
                    str_temp = (RichTextBox10.Text + vbCr + _
                 RichTextBox8.Text + vbCr + _
                 RichTextBox1.Text + vbCr + _
                 RichTextBox9.Text + vbCr + _
                 RichTextBox11.Text + vbCr + _
                 RichTextBox10.Text + RichTextBox13.Text + RichTextBox11.Text + vbCr)
                    n = n + 1
                End If
            Else
                Select Case chk
                    Case 1
                        str_temp = (RichTextBox10.Text + vbCr + _
                                    RichTextBox8.Text + vbCr + _
                                    RichTextBox1.Text + vbCr + _
                                    RichTextBox9.Text + vbCr)
                    ' Case 1 is tested first, so this arm is reached only for the last entry of a
                    ' group; chk is set to 0 and the increment below brings it back to 1.
                    Case SpinEdit1.EditValue
                        If CType(TextBox6.Text, Double) = n Then
                            str_temp = (RichTextBox12.Text + vbCr + _
                                        RichTextBox8.Text + vbCr + _
                                        RichTextBox1.Text + vbCr + _
                                        RichTextBox9.Text + vbCr + _
                                        RichTextBox11.Text + vbCr)
                            chk = 0
                        Else
                            str_temp = (RichTextBox12.Text + vbCr + _
                                        RichTextBox8.Text + vbCr + _
                                        RichTextBox1.Text + vbCr + _
                                        RichTextBox9.Text + vbCr + _
                                        RichTextBox11.Text + vbCr + _
                                        RichTextBox10.Text + RichTextBox13.Text + RichTextBox11.Text + vbCr)
                            chk = 0
                            n = n + 1
                        End If
                    Case Else
                        str_temp = (RichTextBox12.Text + vbCr + _
                                    RichTextBox8.Text + vbCr + _
                                    RichTextBox1.Text + vbCr + _
                                    RichTextBox9.Text + vbCr)
                End Select
                ' The last entry closes a row that is not full with RichTextBox11. A full row has
                ' closed it already and set chk to 0.
                If i = count - 1 AndAlso chk <> 0 Then str_temp = str_temp + RichTextBox11.Text + vbCr
            End If

            strresult = str_temp
            ' Items are taken from the filtered, sorted view, so index i follows the output order
            ' rather than the table's order.
            aRow = Me.DataView1.Item(i).Row


            ' A DBNull column removes its placeholder, and any other value replaces every
            ' occurrence.
            If aRow("title") Is System.DBNull.Value Then
                strresult = strresult.Replace("$title$", "")
            Else
                strresult = strresult.Replace("$title$", CType(aRow("title"), String))
            End If

            If aRow("url") Is System.DBNull.Value Then
                strresult = strresult.Replace("$url_1$", "")
            Else
                strresult = strresult.Replace("$url_1$", CType(aRow("url"), String))
            End If

            If aRow("url1") Is System.DBNull.Value Then
                strresult = strresult.Replace("$url_2$", "")
            Else
                strresult = strresult.Replace("$url_2$", CType(aRow("url1"), String))
            End If

            If aRow("image") Is System.DBNull.Value Then
                strresult = strresult.Replace("$image$", "")
            Else
                strresult = strresult.Replace("$image$", CType(aRow("image"), String))
            End If

            If aRow("memo") Is System.DBNull.Value Then
                strresult = strresult.Replace("$memo$", "")
            Else
                ' Temporary RichTextBoxes split the memo into lines and join them with <BR>, as
                ' SimpleButton2 does; both are disposed for each row.
                Dim RTB As New RichTextBox
                Dim RTB2 As New RichTextBox
                'RichTextBoxにテキストを設定する
                RTB.Text = CType(aRow("memo"), String)

                Dim j As Integer
                Dim aLength As Integer = RTB.Lines.Length
                j = 0

                For j = 0 To aLength - 1
                    If j = 0 Then
                        RTB2.AppendText(RTB.Lines(j))
                    Else
                        RTB2.AppendText("<BR>" + RTB.Lines(j))
                    End If
                Next
                strresult = strresult.Replace("$memo$", RTB2.Text)

                j = 0
                RTB2.Text = ""
                RTB.Text = ""
                RTB2.Dispose()
                RTB.Dispose()
            End If
            ' Entries are concatenated without separators of their own; all line breaks come from
            ' the vbCr in the pieces above.
            StrMemo = StrMemo + strresult
            chk = chk + 1
        Next

        i = 0
        ' The entries are wrapped in the header RichTextBox6 and footer RichTextBox7;
        ' SimpleButton3 copies this result and SimpleButton4 saves it between RichTextBox3 and
        ' RichTextBox4.
        RichTextBox2.Text = (RichTextBox6.Text + vbCr + _
                                   StrMemo + _
                                   RichTextBox7.Text + vbCr)

    End Sub

#End Region

#Region "設定&ヘルプ"

    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        ' Form1 is shown modally with this form as owner and is disposed once it closes.
        Dim oForm1 As New Form1

        oForm1.ShowDialog(Me)
        oForm1.Dispose()

    End Sub

    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        ' Opens the help file whose path DataForm1_Load stored in HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic)
    End Sub

    Private Sub HyperLinkEdit1_OpenLink(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperLinkEdit1.Click
        ' Clicking the link copies the current text of TextEdit3 into it as its value;
        ' HyperLinkEdit3 below does the same with TextEdit5.
        HyperLinkEdit1.EditValue = TextEdit3.Text
    End Sub

    Private Sub HyperLinkEdit3_OpenLink(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperLinkEdit3.Click
        HyperLinkEdit3.EditValue = TextEdit5.Text
    End Sub
#End Region
End Class
