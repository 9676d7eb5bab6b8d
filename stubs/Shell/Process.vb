' Stand-in for the Windows shell's opening of a document or address (Process.Start with a file
' name): Mono here does not hand it on, so it goes to xdg-open. Compiled into web.exe when not
' building on Windows.
Imports System.IO

Namespace Global.System.Diagnostics

    Public Class Process
        ''' <summary>Opens the file or address in the desktop's program for it.</summary>
        Public Shared Sub Start(ByVal fileName As String)
            ' The Windows shell takes \ as a folder separator too.
            If File.Exists(fileName.Replace("\"c, "/"c)) Then fileName = fileName.Replace("\"c, "/"c)
            Microsoft.VisualBasic.Interaction.Shell("xdg-open """ & fileName & """", Microsoft.VisualBasic.AppWinStyle.NormalFocus)
        End Sub
    End Class

End Namespace
