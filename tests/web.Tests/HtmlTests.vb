Imports System.Text

Public Class HtmlTests
    ''' <summary>
    ''' Shown both when creating and when previewing without a template path in TextEdit6.
    ''' </summary>
    Private Const NoTemplate As String = "テンプレートが指定されていません。" & vbCrLf & "指定してからもう一度作成してください。|警告！"
    ''' <summary>
    ''' $url_2$ is filled from TextEdit5, which the preview test leaves empty, so two spaces remain
    ''' between the link and the image there.
    ''' </summary>
    Private Const Template As String = "<a href=""$url_1$"">$title$</a> $url_2$ <img src=""$image$""> $memo$"
    ''' <summary>
    ''' Copy takes the result as it stands, but saving and the browser preview wrap it in this page,
    ''' its lines joined by CR.
    ''' </summary>
    Private Const Page As String = "<html><body>" & vbCr & "<table>表</table>" & vbCr & "</body></html>"

    Private Shared Sub LoadTemplate(ByVal form As DataForm1, ByVal answers As Ui)
        Dim file As String = Path.Combine(Ui.NewFolder(), "template.html")
        IO.File.WriteAllText(file, Template)
        answers.Choose(form.OpenFileDialog1, file)
        ' SimpleButton1 opens OpenFileDialog1 and puts the chosen path in TextEdit6 and the
        ' template text in RichTextBox1.
        form.SimpleButton1.PerformClick()
        Assert.Equal(file, form.TextEdit6.Text)
    End Sub

    ''' <summary>Line breaks as written, whatever the text box keeps them as.</summary>
    Private Shared Function Lines(ByVal text As String) As String
        ' CRLF is replaced before a lone CR so one break never turns into two.
        Return text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
    End Function

    <Fact>
    Public Sub TemplateIsLoadedAndPreviewFillsItFromTheEditBoxes()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            LoadTemplate(form, answers)
            Assert.Equal(Template, form.RichTextBox1.Text)

            form.TextEdit2.Text = "題"
            form.TextEdit3.Text = "http://a.example/"
            form.TextEdit4.Text = "a.png"
            form.RichTextBox14.Text = "一行目" & vbLf & "二行目"
            form.SimpleButton2.PerformClick()

            Assert.Equal("<a href=""http://a.example/"">題</a>  <img src=""a.png""> 一行目<BR>二行目", form.RichTextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LayoutBuildsTheSpacerCells()
        Using form As DataForm1 = Ui.Open()
            ' SpinEdit3 sets the height of the spacer row between table rows, SpinEdit2 the width
            ' of the spacer cell between entries, SpinEdit1 the entries per row.
            form.SpinEdit3.EditValue = 50
            Assert.Equal("<td colspan=""1"" height=""50""></td>", form.RichTextBox13.Text)
            form.SpinEdit2.EditValue = 100
            Assert.Equal("<td width=""100""></td>", form.RichTextBox12.Text)
            ' Each value typed into the box is taken once it is left.
            For Each typed As Integer In {3, 2}
                form.SpinEdit1.Focus()
                Ui.Press(form, "ctrl+a " & typed & " Return")
                ' The spacer row spans the entries plus the spacers between them: 3 entries give 3
                ' + 2 = 5 columns, 2 give 3.
                Assert.Equal("<td colspan=""" & (typed * 2 - 1) & """ height=""50""></td>", form.RichTextBox13.Text)
            Next
            form.SpinEdit2.EditValue = 0
            Assert.Equal("", form.RichTextBox12.Text)
            ' With no width there is no spacer cell, so the span falls to the entry count, 2.
            Assert.Equal("<td colspan=""2"" height=""50""></td>", form.RichTextBox13.Text)
            form.SpinEdit3.EditValue = 0
            Assert.Equal("", form.RichTextBox13.Text)
            form.SpinEdit1.EditValue = 0
            ' Zero is raised to the minimum of 1, held as a Decimal.
            Assert.Equal(1D, form.SpinEdit1.EditValue)
        End Using
    End Sub

    <Fact>
    Public Sub CreateBuildsTheTableOfTheTickedRowsInSortOrder()
        Dim folder As String = Ui.NewFolder()
        Dim list As String = Path.Combine(folder, "five.csv")
        ' Rows are stored out of sort order, and b's memo has a quoted line break that must come
        ' out as <BR>.
        IO.File.WriteAllText(list, "code,image,key,memo,sort,title,url,url1,ch" & vbCrLf &
            "c,,,,3,T3,u3,,True" & vbCrLf & "e,,,,5,T5,u5,,True" & vbCrLf & "a,i1,,m1,1,T1,u1,v1,True" & vbCrLf &
            "d,,,,4,T4,u4,,True" & vbCrLf & "b,,,""x" & vbCrLf & "y"",2,T2,u2,,True" & vbCrLf, Encoding.GetEncoding("Shift_JIS"))
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            LoadTemplate(form, answers)
            DataFileTests.OpenList(form, answers, list)
            ' SimpleButton11 ticks every row; with three per row, the five entries sorted 1 to 5
            ' fill one row of three and one of two.
            form.SimpleButton11.PerformClick()
            form.SpinEdit1.EditValue = 3
            form.SpinEdit2.EditValue = 100
            form.SpinEdit3.EditValue = 50
            form.SimpleButton7.PerformClick()

            ' TextBox6 holds the table row count, 5 / 3 rounded up to 2.
            Assert.Equal("2", form.TextBox6.Text)
            Dim entry = Function(n As Integer, url As String, url2 As String, image As String, memo As String) _
                "<td>" & vbCr & "<a href=""" & url & """>T" & n & "</a> " & url2 & " <img src=""" & image & """> " & memo & vbCr & "</td>" & vbCr
            ' A spacer cell goes only between entries, not after the last in a row; the spacer row
            ' with colspan 5 goes only between table rows, and the short last row is not padded.
            Dim spacer As String = "<td width=""100""></td>" & vbCr
            Dim expected As String = "<table>" & vbCr &
                "<tr>" & vbCr & entry(1, "u1", "v1", "i1", "m1") &
                spacer & entry(2, "u2", "", "", "x<BR>y") &
                spacer & entry(3, "u3", "", "", "") & "</tr>" & vbCr & "<tr><td colspan=""5"" height=""50""></td></tr>" & vbCr &
                "<tr>" & vbCr & entry(4, "u4", "", "", "") &
                spacer & entry(5, "u5", "", "", "") & "</tr>" & vbCr &
                "</table>" & vbCr
            Assert.Equal(Lines(expected), Lines(form.RichTextBox2.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CreateWarnsWithoutATemplateOrATickedRow()
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            ' Each Reply answers one warning box, so one is queued for each expected warning.
            answers.Reply(DialogResult.OK)
            form.SimpleButton7.PerformClick()
            LoadTemplate(form, answers)
            answers.Reply(DialogResult.OK)
            form.SimpleButton7.PerformClick()
            answers.Reply(DialogResult.OK)
            form.TextEdit6.Text = ""
            ' Preview checks TextEdit6 too, so clearing it brings the template warning back.
            form.SimpleButton2.PerformClick()

            Assert.Equal({NoTemplate,
                          "データがありません。" & vbCrLf & "データを選択してからもう一度作成してください。|警告！",
                          NoTemplate}, answers.Messages)
            Assert.Equal("", form.RichTextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsTheResultOnTheClipboardAndSaveWritesIt()
        Dim saved As String = Path.Combine(Ui.NewFolder(), "table.html")
        Using form As DataForm1 = Ui.Open(), answers As New Ui()
            form.RichTextBox2.Text = "<table>表</table>"
            form.SimpleButton3.PerformClick()
            Assert.Equal("<table>表</table>", Clipboard.GetText())

            answers.Choose(form.SaveFileDialog1, saved)
            ' No reply is queued, so saving is expected to write the file without a message box.
            form.SimpleButton4.PerformClick()
            Assert.Equal(Page, IO.File.ReadAllText(saved))
        End Using
    End Sub

    ''' <summary>Puts a stand-in xdg-open first on PATH and returns what it was asked to open.</summary>
    Private Shared Function Opened(ByVal action As Action) As String
        Dim bin As String = Ui.NewFolder()
        Dim log As String = Path.Combine(bin, "opened")
        ' echo ends the line with LF, so a log ending in LF means the script has finished writing
        ' it.
        IO.File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & log & vbLf)
        ' Shell waits for chmod so the script is executable before the action runs.
        Shell("chmod +x " & Path.Combine(bin, "xdg-open"), AppWinStyle.Hide, True)
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            action()
            ' Up to 100 checks 50 ms apart, about five seconds, since xdg-open is started without
            ' waiting; Nothing means it was never called.
            For i As Integer = 1 To 100
                If IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).EndsWith(vbLf) Then Return IO.File.ReadAllText(log).TrimEnd()
                Threading.Thread.Sleep(50)
            Next
            Return Nothing
        Finally
            ' PATH is put back even when the action throws, so later tests see the PATH they had
            ' before.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Function

    <Fact>
    Public Sub BrowserPreviewWritesPreviewHtmlBesideTheProgramAndOpensIt()
        Using form As DataForm1 = Ui.Open()
            form.RichTextBox2.Text = "<table>表</table>"
            Dim preview As String = Path.Combine(Application.StartupPath, "preview.html")
            Assert.Equal(preview, Opened(Sub() form.SimpleButton16.PerformClick()))
            Assert.Equal(Page, IO.File.ReadAllText(preview))
            IO.File.Delete(preview)
        End Using
    End Sub

    <Fact>
    Public Sub LinksOpenTheUrlsAndTheImageOfTheEditBoxes()
        Using form As DataForm1 = Ui.Open()
            form.TextEdit3.Text = "http://a.example/"
            form.TextEdit5.Text = "http://b.example/"
            form.TextEdit4.Text = "http://a.example/a.png"
            ' Control.OnClick is protected, so it is called through reflection to raise Click
            ' without moving the mouse.
            Dim click = Sub(link As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {EventArgs.Empty})
            Assert.Equal("http://a.example/", Opened(Sub() click(form.HyperLinkEdit1)))
            Assert.Equal("http://b.example/", Opened(Sub() click(form.HyperLinkEdit3)))
            ' HyperLinkEdit1 opens the url in TextEdit3, HyperLinkEdit3 the one in TextEdit5 and
            ' HyperLinkEdit2 the image in TextEdit4.
            Assert.Equal("http://a.example/a.png", Opened(Sub() click(form.HyperLinkEdit2)))
        End Using
    End Sub

    <Fact>
    Public Sub CalcHasuRoundsByPlaceAndRule()
        ' Places 1 to 4 (万円 to 十円) by rule 1 down, 2 up, 3 half-up.
        Assert.Equal(10000D, 四捨五入.calc_hasu(12345, 1, 1))
        ' 12001 rounded up at the thousands place gives 13000: any remainder rounds up.
        Assert.Equal(13000D, 四捨五入.calc_hasu(12001, 2, 2))
        ' Half-up at the hundreds place: 45 is below 50, so 12345 gives 12300.
        Assert.Equal(12300D, 四捨五入.calc_hasu(12345, 3, 3))
        ' Place 5 (円) as create uses it: five rows, three to a row, make two rows.
        Assert.Equal(2D, 四捨五入.calc_hasu(5 / 3, 5, 2))
        ' 5 / 3 is about 1.67; rounding down keeps 1.
        Assert.Equal(1D, 四捨五入.calc_hasu(5 / 3, 5, 1))
        ' Places 6 and 7 (角, 銭) keep decimals.
        Assert.Equal(1.2D, 四捨五入.calc_hasu(1.24, 6, 3))
        ' Rule 1 drops the third decimal even though 1.235 sits at a half.
        Assert.Equal(1.23D, 四捨五入.calc_hasu(1.235, 7, 1))
        ' Unknown codes and DBNull answer 0.
        Assert.Equal(0D, 四捨五入.calc_hasu(12345, 8, 1))
        ' Rule 4 is unknown, like place 8.
        Assert.Equal(0D, 四捨五入.calc_hasu(12345, 3, 4))
        Assert.Equal(0D, 四捨五入.calc_hasu(DBNull.Value, 3, 3))
    End Sub
End Class
