' Stand-in for DevExpress.Utils: the look that a HyperLinkEdit's Properties.Style gives it.
Namespace DevExpress.Utils

    Public Enum StyleOptions
        StyleEnabled
    End Enum

    Public Enum HorzAlignment
        Center
    End Enum

    Public Enum VertAlignment
        Center
    End Enum

    Public Class ViewStyle
        Public ReadOnly Font As Font
        Public ReadOnly BackColor As Color

        ''' <summary>
        ''' Only font and backColor are kept here; the DevExpress ViewStyle also keeps the other
        ''' arguments.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal parentName As String, ByVal font As Font, ByVal imageKey As String,
                       ByVal options As StyleOptions, ByVal useFont As Boolean, ByVal useImage As Boolean, ByVal wordWrap As Boolean,
                       ByVal horzAlignment As HorzAlignment, ByVal vertAlignment As VertAlignment, ByVal image As Image,
                       ByVal backColor As Color, ByVal foreColor As Color)
            Me.Font = font
            Me.BackColor = backColor
        End Sub
    End Class

End Namespace
