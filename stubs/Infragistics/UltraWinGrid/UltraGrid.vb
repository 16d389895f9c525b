' Stand-in for Infragistics.Win.UltraWinGrid.UltraGrid: a DataGridView that shows, edits and
' saves its bound DataTable through GridCore and raises the grid's events.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits DataGridView
        Implements ISupportInitialize, IGridHost

        Friend ReadOnly Core As GridCore

        Public Event InitializeLayout(sender As Object, e As InitializeLayoutEventArgs)
        Public Event AfterRowActivate As EventHandler
        Public Event BeforeRowDeactivate As CancelEventHandler
        Public Event BeforeCellDeactivate As CancelEventHandler
        Public Event BeforeRowInsert(sender As Object, e As BeforeRowInsertEventArgs)
        Public Event AfterRowInsert(sender As Object, e As RowEventArgs)
        Public Event BeforeRowUpdate(sender As Object, e As CancelableRowEventArgs)
        Public Event AfterRowUpdate(sender As Object, e As RowEventArgs)
        Public Event AfterCellUpdate(sender As Object, e As CellEventArgs)
        Public Event BeforeRowsDeleted(sender As Object, e As BeforeRowsDeletedEventArgs)
        Public Event AfterRowsDeleted As EventHandler
        Public Event CellDataError(sender As Object, e As CellDataErrorEventArgs)
        Public Event [Error](sender As Object, e As ErrorEventArgs)
        Public Event DoubleClickRow(sender As Object, e As DoubleClickRowEventArgs)
        Public Event ClickCellButton(sender As Object, e As CellEventArgs)
        Public Event AfterSortChange(sender As Object, e As BandEventArgs)
        ' Raised for keys typed in the grid and in its cell editors alike.
        Public Shadows Event KeyDown As KeyEventHandler
        Public Shadows Event KeyPress As KeyPressEventHandler

        Public Sub New()
            Core = New GridCore(Me, Me, True)
            BackgroundColor = SystemColors.Window
        End Sub

        Private Sub Fire(id As GridEventIds, e As EventArgs) Implements IGridHost.Fire
            Select Case id
                Case GridEventIds.InitializeLayout : RaiseEvent InitializeLayout(Me, CType(e, InitializeLayoutEventArgs))
                Case GridEventIds.AfterRowActivate : RaiseEvent AfterRowActivate(Me, e)
                Case GridEventIds.BeforeRowDeactivate : RaiseEvent BeforeRowDeactivate(Me, CType(e, CancelEventArgs))
                Case GridEventIds.BeforeCellDeactivate : RaiseEvent BeforeCellDeactivate(Me, CType(e, CancelEventArgs))
                Case GridEventIds.BeforeRowInsert : RaiseEvent BeforeRowInsert(Me, CType(e, BeforeRowInsertEventArgs))
                Case GridEventIds.AfterRowInsert : RaiseEvent AfterRowInsert(Me, CType(e, RowEventArgs))
                Case GridEventIds.BeforeRowUpdate : RaiseEvent BeforeRowUpdate(Me, CType(e, CancelableRowEventArgs))
                Case GridEventIds.AfterRowUpdate : RaiseEvent AfterRowUpdate(Me, CType(e, RowEventArgs))
                Case GridEventIds.AfterCellUpdate : RaiseEvent AfterCellUpdate(Me, CType(e, CellEventArgs))
                Case GridEventIds.BeforeRowsDeleted : RaiseEvent BeforeRowsDeleted(Me, CType(e, BeforeRowsDeletedEventArgs))
                Case GridEventIds.AfterRowsDeleted : RaiseEvent AfterRowsDeleted(Me, e)
                Case GridEventIds.CellDataError : RaiseEvent CellDataError(Me, CType(e, CellDataErrorEventArgs))
                Case GridEventIds.Error : RaiseEvent [Error](Me, CType(e, ErrorEventArgs))
                Case GridEventIds.DoubleClickRow : RaiseEvent DoubleClickRow(Me, CType(e, DoubleClickRowEventArgs))
                Case GridEventIds.ClickCellButton : RaiseEvent ClickCellButton(Me, CType(e, CellEventArgs))
                Case GridEventIds.AfterSortChange : RaiseEvent AfterSortChange(Me, CType(e, BandEventArgs))
            End Select
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return Core.Source
            End Get
            Set(value As Object)
                Core.SetSource(value)
            End Set
        End Property
        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return Core.Layout
            End Get
        End Property
        Public Shadows ReadOnly Property Rows As RowsCollection
            Get
                Return Core.Rows
            End Get
        End Property
        Public Property ActiveRow As UltraGridRow
            Get
                Core.EnsureBuilt()
                Return Core.Active
            End Get
            Set(value As UltraGridRow)
                Core.SetActive(value)
            End Set
        End Property
        Public Property ActiveCell As UltraGridCell
            Get
                Return Core.ActiveCell
            End Get
            Set(value As UltraGridCell)
                Core.ActiveCell = value
            End Set
        End Property
        Public ReadOnly Property Selected As Selected
            Get
                Return Core.Selected
            End Get
        End Property
        Public ReadOnly Property EventManager As GridEventManager
            Get
                Return Core.Events
            End Get
        End Property
        Public ReadOnly Property CurrentState As UltraGridState
            Get
                Return Core.State
            End Get
        End Property
        Public ReadOnly Property KeyActionMappings As New GridKeyActionMappings
        Public Property UpdateMode As UpdateMode
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property FlatMode As Boolean
        Public Property SupportThemes As Boolean
        Public Property DrawFilter As IUIElementDrawFilter
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property CharacterCasing As CharacterCasing
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property Appearance As New Appearance

        ''' <summary>
        ''' This stub ignores shift and ctrl. The real grid treats them as held modifier keys, for
        ''' example to extend the selection while it moves.
        ''' </summary>
        Public Function PerformAction(action As UltraGridAction, Optional shift As Boolean = False, Optional ctrl As Boolean = False) As Boolean
            Return Core.PerformAction(action)
        End Function

        Public Sub DeleteSelectedRows(Optional displayPrompt As Boolean = True)
            Core.DeleteSelected(displayPrompt)
        End Sub

        Public Function GetRow(child As ChildRow) As UltraGridRow
            Core.EnsureBuilt()
            If Core.Order.Count = 0 Then Return Nothing
            Return Core.Order(If(child = ChildRow.First, 0, Core.Order.Count - 1))
        End Function

        Public Sub BeginUpdate()
            Core.Updating += 1
        End Sub

        Public Sub EndUpdate()
            Core.Updating = Math.Max(0, Core.Updating - 1)
            Core.RequestView() : Core.Flush()
        End Sub

        Public Overrides Sub Refresh()
            Core.Flush()
            MyBase.Refresh()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Core.Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Core.Initializing = False
            If Core.Source IsNot Nothing Then Core.Bind() Else Core.Schedule()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
            If e.Handled Then Return
            If Core.HandleKey(e.KeyData) Then e.Handled = True Else MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub

        ' Grid keys typed in a cell editor run once the editor's own event is over.
        Friend Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
            If e.Handled OrElse Not Core.IsGridKey(e.KeyData) Then Return
            e.Handled = True : e.SuppressKeyPress = True
            Dim k = e.KeyData
            BeginInvoke(New MethodInvoker(Sub() Core.HandleKey(k)))
        End Sub

        Friend Sub EditorKeyPress(sender As Object, e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Return Core.HandleKey(keyData) OrElse MyBase.ProcessDialogKey(keyData)
        End Function

        ' A click gives the grid the keys, also while Mono, after a dialog closed, still counts it as
        ' the form's active control and so does not focus it again.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not ContainsFocus Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            Core.LostFocus()
        End Sub

        ' A form validates its active control before it closes: the row being typed is left then too.
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            Core.LostFocus()
        End Sub
    End Class

    ' Only used as a parameter type by a helper the program never calls.
    Public Class UltraDropDown
        Inherits Control
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    ' Stand-in for the grid's Excel exporter (reached only from a helper the program never calls):
    ' writes the visible columns and rows as tab-separated text.
    Public Class UltraGridExcelExporter
        Inherits Component

        Public Function Export(grid As UltraGrid, fileName As String) As Object
            Dim cols = grid.DisplayLayout.Bands(0).Columns.Order.FindAll(Function(c) Not c.Hidden)
            Using w As New IO.StreamWriter(fileName)
                w.WriteLine(String.Join(vbTab, cols.ConvertAll(Function(c) c.Header.Caption)))
                For i = 0 To grid.Rows.Count - 1
                    Dim r = grid.Rows(i)
                    If r.VisibleIndex >= 0 Then w.WriteLine(String.Join(vbTab, cols.ConvertAll(Function(c) r.Cells.ForColumn(c).Text)))
                Next
            End Using
            ' This stub returns Nothing. The real exporter returns the workbook it built.
            Return Nothing
        End Function
    End Class

End Namespace
