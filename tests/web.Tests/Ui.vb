Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Answers the dialogs and message boxes in turn as a user would, while the program waits on them.</summary>
Friend Class Ui
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}
    ''' <summary>The text and caption of each message box answered, "text|caption".</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub New()
        timer.Start()
    End Sub

    ''' <summary>Answers the next message box by clicking the button of the given result.</summary>
    Public Sub Reply(ByVal answer As DialogResult)
        answers.Enqueue(Sub(box)
                            Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                            Messages.Add(text & "|" & box.Text)
                            box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = answer.ToString()).PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Types the path into the file dialog and clicks its open or save button; Nothing cancels.</summary>
    Public Sub Choose(ByVal dialog As FileDialog, ByVal path As String)
        answers.Enqueue(Sub(form)
                            Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                            If path Is Nothing Then
                                DirectCast(field("cancelButton"), Button).PerformClick()
                            Else
                                DirectCast(field("fileNameComboBox"), ComboBox).Text = path
                                DirectCast(field("openSaveButton"), Button).PerformClick()
                            End If
                        End Sub)
    End Sub

    ''' <summary>Handles the next modal window with the given steps.</summary>
    Public Sub Handle(ByVal steps As Action(Of Form))
        answers.Enqueue(steps)
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        If answers.Count = 0 Then Return
        ' A dialog that is closed is answered again when it is shown again (Mono's file dialogs reuse their form).
        seen.RemoveWhere(Function(f) Not f.Visible)
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.Modal AndAlso form.Visible AndAlso seen.Add(form) Then
                Try
                    answers.Dequeue()(form)
                Catch ex As Exception
                    Messages.Add("unanswered: " & ex.Message)
                    form.DialogResult = DialogResult.Cancel
                End Try
                Return
            End If
        Next
    End Sub

    ''' <summary>Lets the window process what is waiting: layout, focus, bindings.</summary>
    Public Shared Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Presses keys in the window through the X server, as a keyboard does (xdotool key names).</summary>
    Public Shared Sub Press(ByVal form As Form, ByVal keys As String)
        Shell("xdotool windowfocus --sync " & form.Handle.ToString() & " key " & keys, AppWinStyle.Hide, True)
        Pump()
    End Sub

    ''' <summary>Clicks the point of the control through the X server, as a mouse does.</summary>
    Public Shared Sub Click(ByVal control As Control, ByVal point As Drawing.Point)
        point = control.PointToScreen(point)
        Shell("xdotool mousemove --sync " & point.X & " " & point.Y & " click 1", AppWinStyle.Hide, True)
        Pump()
    End Sub

    ''' <summary>A new empty folder for the files of one test.</summary>
    Public Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "web-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A new main window, shown and loaded.</summary>
    Public Shared Function Open() As DataForm1
        Dim form As New DataForm1()
        form.Show()
        form.Activate()
        Pump()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
