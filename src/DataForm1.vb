' A Windows Forms window whose designer-style constructor builds its controls, and whose Dispose
' releases the designer's component container before the base form cleans up. It declares
' DevExpress hyperlink editors, navigation, update and cancel buttons, a code text box, and Win32
' system-menu functions with their flag constants. Main starts the program by running one instance
' of this form.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Partial Public Class DataForm1
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "
    Public Sub New()
        MyBase.New()
        '
        ' Windows フォーム デザイナ サポートに必要です
        '
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not from finalization; the base call
        ' below always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    ' Windows フォーム デザイナに必要です
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HyperLinkEdit2 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents HyperLinkEdit1 As DevExpress.XtraEditors.HyperLinkEdit
    ''' <summary>
    ''' With bRevert 0, this returns a handle to the window's own copy of its system menu.
    ''' </summary>
    Private Declare Auto Function GetSystemMenu Lib "USER32.DLL" ( _
    ByVal hwnd As IntPtr, _
    ByVal bRevert As Integer _
    ) As IntPtr
    ''' <summary>
    ''' wFlags chooses whether uPosition is a command identifier (MF_BYCOMMAND) or a zero-based item
    ''' position (MF_BYPOSITION).
    ''' </summary>
    Private Declare Auto Function DeleteMenu Lib "USER32.DLL" ( _
    ByVal hMenu As IntPtr, _
    ByVal uPosition As Integer, _
    ByVal wFlags As Integer _
    ) As Integer
    ''' <summary>
    ''' Repaints the window's menu bar so menu changes become visible.
    ''' </summary>
    Private Declare Auto Function DrawMenuBar Lib "USER32.DLL" ( _
    ByVal hwnd As IntPtr _
    ) As Integer
    Const MF_BYCOMMAND As Integer = &H0
    Const SC_CLOSE As Integer = &HF060
    Const SC_Line As Integer = 5
    Const MF_BYPOSITION As Integer = &H400
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents lblNavLocation As System.Windows.Forms.Label
    Friend WithEvents btnNavFirst As System.Windows.Forms.Button
    Friend WithEvents editcode As System.Windows.Forms.TextBox
    Friend WithEvents lblcode As System.Windows.Forms.Label
    Friend WithEvents btnCancelAll As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for COM-based features such as the clipboard
    ''' and drag-and-drop.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Blocks until this form closes, which ends the program.
        Application.Run(New DataForm1())
    End Sub

End Class
