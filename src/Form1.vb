' Shows the executing assembly's file version in Label2 when the form loads, and closes the form
' when SimpleButton1 is clicked.
Imports System.Reflection

Public Class Form1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the version resource of the assembly file on disk, which can differ from the
        ' assembly version.
        Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo( _
        System.Reflection.Assembly.GetExecutingAssembly.Location)
        Label2.Text = "（バージョン） " & versionInfo.FileVersion
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()        '自分を閉じる
    End Sub

End Class
