' Stand-in for DevExpress.XtraGrid: a grid built on DataGridView. It shows the rows of its
' DataSource and DataMember through the form's BindingContext, so the grid, the bound boxes and
' BindingContext(DataSource, DataMember) share one current row.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraGrid

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class GridControl
        Inherits DataGridView

        Private _mainView As DevExpress.XtraGrid.Views.Grid.GridView
        Private _userMove As Boolean
        Private _lastRow As Integer = -1

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            MultiSelect = False
            SelectionMode = DataGridViewSelectionMode.CellSelect
        End Sub

        Public Property MainView() As DevExpress.XtraGrid.Views.Grid.GridView
            Get
                Return _mainView
            End Get
            Set(ByVal value As DevExpress.XtraGrid.Views.Grid.GridView)
                _mainView = value
                value.GridControl = Me
            End Set
        End Property

        ''' <summary>The current-row manager that the form's bound boxes share.</summary>
        Friend ReadOnly Property Manager() As CurrencyManager
            Get
                Return CType(BindingContext(DataSource, DataMember), CurrencyManager)
            End Get
        End Property

        ''' <summary>Redraws the rows from the data.</summary>
        Public Sub RefreshDataSource()
            Invalidate()
        End Sub

        Protected Overrides Sub OnCreateControl()
            For Each column As DevExpress.XtraGrid.Columns.GridColumn In _mainView.Columns
                Dim shown As DataGridViewColumn
                If TypeOf column.ColumnEdit Is RepositoryItemCheckEdit Then
                    shown = New DataGridViewCheckBoxColumn()
                Else
                    shown = New DataGridViewTextBoxColumn()
                End If
                shown.DataPropertyName = column.FieldName
                shown.HeaderText = column.Caption
                shown.Name = column.FieldName
                shown.Tag = column
                Columns.Add(shown)
            Next
            MyBase.OnCreateControl()
        End Sub

        ' A row that the user moves to by mouse or keyboard is made current first, so that the
        ' bound boxes show it when SelectionChanged is raised.
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            _userMove = True
            MyBase.OnMouseDown(e)
            _userMove = False
        End Sub

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            _userMove = True
            ProcessDataGridViewKey = MyBase.ProcessDataGridViewKey(e)
            _userMove = False
        End Function

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim lastRow As Integer = _lastRow
            _lastRow = If(CurrentCell Is Nothing, -1, CurrentCell.RowIndex)
            If Not _userMove OrElse _lastRow < 0 OrElse _lastRow = lastRow Then Return
            Manager.Position = _lastRow
            _mainView.RaiseSelectionChanged()
        End Sub

        ' A click on a tick, or Space on it, commits it to the row and raises its editor's CheckedChanged.
        Protected Overrides Sub OnCellContentClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            CommitTick()
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            If e.KeyCode = Keys.Space Then CommitTick()
        End Sub

        Private Sub CommitTick()
            If CurrentCell Is Nothing OrElse Not IsCurrentCellInEditMode Then Return
            Dim column As DevExpress.XtraGrid.Columns.GridColumn = TryCast(CurrentCell.OwningColumn.Tag, DevExpress.XtraGrid.Columns.GridColumn)
            Dim checkEdit As RepositoryItemCheckEdit = TryCast(column?.ColumnEdit, RepositoryItemCheckEdit)
            If checkEdit Is Nothing Then Return
            EndEdit()
            checkEdit.RaiseCheckedChanged(Me)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            _mainView.RaiseLostFocus()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Inherits Component

        Public Property Caption() As String = ""
        Public Property FieldName() As String = ""
        Public Property ColumnEdit() As RepositoryItem
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits Component

        Public Event SelectionChanged As EventHandler(Of DevExpress.XtraGrid.SelectionChangedEventArgs)
        Public Event LostFocus As EventHandler

        Public ReadOnly Property Columns() As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
        Public Property GridControl() As DevExpress.XtraGrid.GridControl

        ''' <summary>The number of rows shown.</summary>
        Public ReadOnly Property RowCount() As Integer
            Get
                Return GridControl.Rows.Count
            End Get
        End Property

        ''' <summary>Adds a row through the shared current-row manager and makes it current.</summary>
        Public Sub AddNewRow()
            GridControl.Manager.AddNew()
        End Sub

        ''' <summary>
        ''' Ends the grid's cell edit and the current row's edit: what the bound boxes hold is
        ''' written to the row first. A box that still shows the row's own value is left alone,
        ''' so an empty box bound to a number column is not written back.
        ''' </summary>
        Public Sub UpdateCurrentRow()
            GridControl.EndEdit()
            Dim manager As CurrencyManager = GridControl.Manager
            If manager.Count = 0 Then Return
            Dim fields As PropertyDescriptorCollection = manager.GetItemProperties()
            For Each binding As Binding In manager.Bindings
                Dim shown As Object = TypeDescriptor.GetProperties(binding.Control)(binding.PropertyName).GetValue(binding.Control)
                Dim held As Object = fields(binding.BindingMemberInfo.BindingField).GetValue(manager.Current)
                If Convert.ToString(shown) <> Convert.ToString(held) Then binding.WriteValue()
            Next
            manager.EndCurrentEdit()
            ' Mono's grid shows a committed new row twice: it is shown anew from the data.
            If GridControl.Rows.Count <> manager.Count Then manager.Refresh()
        End Sub

        Friend Sub RaiseSelectionChanged()
            RaiseEvent SelectionChanged(Me, New DevExpress.XtraGrid.SelectionChangedEventArgs())
        End Sub

        Friend Sub RaiseLostFocus()
            RaiseEvent LostFocus(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
