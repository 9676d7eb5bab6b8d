' Stand-in for DevExpress.XtraEditors: buttons, text, number and link editors built on the
' Windows Forms controls, with the members that web.exe calls.
Imports System.ComponentModel
Imports System.Diagnostics

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        NoBorder
        Dark
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor; the designer brackets them with BeginInit and EndInit.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The check box editor of a grid column: CheckedChanged is raised when a click changes a tick.</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Event CheckedChanged As EventHandler

        Friend Sub RaiseCheckedChanged(ByVal editor As Object)
            RaiseEvent CheckedChanged(editor, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItem

        Private ReadOnly _owner As NumericUpDown
        Private _maxValue As Decimal

        Friend Sub New(ByVal owner As NumericUpDown)
            _owner = owner
            MaxValue = 0
        End Sub

        ''' <summary>The highest value; 0 sets no cap.</summary>
        Public Property MaxValue() As Decimal
            Get
                Return _maxValue
            End Get
            Set(ByVal value As Decimal)
                _maxValue = value
                _owner.Maximum = If(value = 0, Decimal.MaxValue, Math.Max(value, _owner.Minimum))
            End Set
        End Property

        Public Property MinValue() As Decimal
            Get
                Return _owner.Minimum
            End Get
            Set(ByVal value As Decimal)
                _owner.Minimum = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItem

        Private ReadOnly _owner As HyperLinkEdit
        Private _caption As String = ""
        Private _nullText As String = ""
        Private _style As DevExpress.Utils.ViewStyle

        Friend Sub New(ByVal owner As HyperLinkEdit)
            _owner = owner
        End Sub

        Public Property BorderStyle() As DevExpress.XtraEditors.Controls.BorderStyles

        ''' <summary>The text shown in place of the link's target.</summary>
        Public Property Caption() As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                _owner.ShowCaption()
            End Set
        End Property

        ''' <summary>The text shown when there is neither a caption nor a target.</summary>
        Public Property NullText() As String
            Get
                Return _nullText
            End Get
            Set(ByVal value As String)
                _nullText = value
                _owner.ShowCaption()
            End Set
        End Property

        Public Property Style() As DevExpress.Utils.ViewStyle
            Get
                Return _style
            End Get
            Set(ByVal value As DevExpress.Utils.ViewStyle)
                _style = value
                _owner.Font = value.Font
                _owner.BackColor = value.BackColor
                _owner.TextAlign = ContentAlignment.MiddleCenter
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Class SimpleButton
        Inherits Button

        Public Property ButtonStyle() As DevExpress.XtraEditors.Controls.BorderStyles
    End Class

    ''' <summary>A text box whose EditValue is its text.</summary>
    Public Class TextEdit
        Inherits TextBox

        Public Property EditValue() As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    ''' <summary>A number box: EditValue is its Decimal value, EditValueChanged follows every change.</summary>
    Public Class SpinEdit
        Inherits NumericUpDown

        Public Event EditValueChanged As EventHandler
        Private ReadOnly _properties As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit

        Public Sub New()
            _properties = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit(Me)
        End Sub

        Public ReadOnly Property Properties() As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue() As Object
            Get
                Return Value
            End Get
            Set(ByVal value As Object)
                ' A value out of range is taken to the nearest end of it.
                Me.Value = Math.Min(Math.Max(Convert.ToDecimal(value), Minimum), Maximum)
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        ' Mono's NumericUpDown marks its own write-back of the text and takes the next text change
        ' for it; when the text was already the same no change comes, and the next value typed
        ' would be dropped. The mark is cleared once the write-back is done, as on Windows.
        Protected Overrides Sub UpdateEditText()
            MyBase.UpdateEditText()
            ChangingText = False
        End Sub
    End Class

    ''' <summary>
    ''' A link: it shows its caption and, once its Click handlers have run, opens its EditValue
    ''' through xdg-open.
    ''' </summary>
    Public Class HyperLinkEdit
        Inherits Label

        Private _editValue As Object
        Private ReadOnly _properties As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit

        Public Sub New()
            _properties = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit(Me)
            ForeColor = Color.Blue
            Font = New Font(Font, FontStyle.Underline)
        End Sub

        Public ReadOnly Property Properties() As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue() As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                _editValue = value
                ShowCaption()
            End Set
        End Property

        Friend Sub ShowCaption()
            Dim target As String = Convert.ToString(_editValue)
            If _properties Is Nothing Then Return
            If _properties.Caption <> "" Then
                Text = _properties.Caption
            ElseIf target <> "" Then
                Text = target
            Else
                Text = _properties.NullText
            End If
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Dim target As String = Convert.ToString(_editValue)
            ' The desktop's opener stands in for the Windows shell.
            If target <> "" Then Process.Start(New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
        End Sub
    End Class

End Namespace
