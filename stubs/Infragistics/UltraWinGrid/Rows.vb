' Stand-in for the Infragistics grid rows, cells, selection, event manager, key mappings and
' event argument types. A row wraps one item (DataRowView) of the bound list.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGridRow
        Friend ReadOnly Core As GridCore
        Friend Item As Object
        Friend ListIdx As Integer = -1, Idx As Integer = -1
        Friend Filtered, HiddenFlag, Sel, Changed As Boolean
        Private _cells As CellsCollection, _height As Integer

        Friend Sub New(c As GridCore)
            Core = c
        End Sub
        Public ReadOnly Property Cells As CellsCollection
            Get
                If _cells Is Nothing Then _cells = New CellsCollection(Me)
                Return _cells
            End Get
        End Property
        Public ReadOnly Property Band As UltraGridBand
            Get
                Return Core.Band
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Core.EnsureBuilt()
                Return Idx
            End Get
        End Property
        Public ReadOnly Property ListIndex As Integer
            Get
                Core.EnsureBuilt()
                Return ListIdx
            End Get
        End Property
        Public ReadOnly Property VisibleIndex As Integer
            Get
                Core.EnsureBuilt()
                Return Core.Shown.IndexOf(Me)
            End Get
        End Property
        Public Property Selected As Boolean
            Get
                Return Sel
            End Get
            Set(value As Boolean)
                Core.SelectRow(Me, value)
            End Set
        End Property
        Public Property Hidden As Boolean
            Get
                Return HiddenFlag
            End Get
            Set(value As Boolean)
                HiddenFlag = value : Core.Refilter()
            End Set
        End Property
        Public Property Activated As Boolean
            Get
                Return Core.Active Is Me
            End Get
            Set(value As Boolean)
                If value Then Core.SetActive(Me)
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return If(_height > 0, _height, Core.RowHeight)
            End Get
            Set(value As Integer)
                _height = value
            End Set
        End Property
        Public Property Fixed As Boolean
        Public Sub CancelUpdate()
            Core.CancelRow(Me)
        End Sub
        Public Function Update() As Boolean
            Return Core.CommitRow(Me)
        End Function
        Public Sub RefreshSortPosition()
            Core.Resort()
        End Sub
        Friend ReadOnly Property Drv As DataRowView
            Get
                Return TryCast(Item, DataRowView)
            End Get
        End Property
        Friend Function GetValue(c As UltraGridColumn) As Object
            If c.Prop Is Nothing OrElse Item Is Nothing Then Return DBNull.Value
            Try
                Return If(c.Prop.GetValue(Item), DBNull.Value)
            Catch ex As DataException
                Return DBNull.Value
            End Try
        End Function
    End Class

    Public Class CellsCollection
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _cells As New Dictionary(Of UltraGridColumn, UltraGridCell)
        Friend Sub New(r As UltraGridRow)
            _row = r
        End Sub
        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Return ForColumn(_row.Core.Band.Columns(key))
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridCell
            Get
                Return ForColumn(_row.Core.Band.Columns(index))
            End Get
        End Property
        Friend Function ForColumn(c As UltraGridColumn) As UltraGridCell
            Dim x As UltraGridCell = Nothing
            If Not _cells.TryGetValue(c, x) Then x = New UltraGridCell(_row, c) : _cells(c) = x
            Return x
        End Function
    End Class

    Public Class UltraGridCell
        Private ReadOnly _row As UltraGridRow, _col As UltraGridColumn
        Friend Sub New(r As UltraGridRow, c As UltraGridColumn)
            _row = r : _col = c
        End Sub
        Friend ReadOnly Property Row As UltraGridRow
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Column As UltraGridColumn
            Get
                Return _col
            End Get
        End Property
        Public Property Value As Object
            Get
                Return _row.GetValue(_col)
            End Get
            Set(value As Object)
                _row.Core.SetCellValue(_row, _col, value)
            End Set
        End Property
        ' While the cell is being edited this is the editor's text, as the grid shows it.
        Public ReadOnly Property Text As String
            Get
                Dim ed = _row.Core.EditorFor(Me)
                If ed IsNot Nothing Then Return ed.Text
                Return _row.Core.CellText(_row, _col)
            End Get
        End Property
        Public ReadOnly Property DroppedDown As Boolean
            Get
                Dim cb = TryCast(_row.Core.EditorFor(Me), ComboBox)
                Return cb IsNot Nothing AndAlso cb.DroppedDown
            End Get
        End Property
        Public Property SelStart As Integer
            Get
                Dim t = TryCast(_row.Core.EditorFor(Me), TextBoxBase)
                Return If(t Is Nothing, 0, t.SelectionStart)
            End Get
            Set(value As Integer)
                Dim t = TryCast(_row.Core.EditorFor(Me), TextBoxBase)
                If t IsNot Nothing Then t.SelectionStart = value
            End Set
        End Property
        Public Property SelLength As Integer
            Get
                Dim t = TryCast(_row.Core.EditorFor(Me), TextBoxBase)
                Return If(t Is Nothing, 0, t.SelectionLength)
            End Get
            Set(value As Integer)
                Dim t = TryCast(_row.Core.EditorFor(Me), TextBoxBase)
                If t IsNot Nothing Then t.SelectionLength = value
            End Set
        End Property
    End Class

    Public Class RowsCollection
        Private ReadOnly _c As GridCore
        Friend Sub New(c As GridCore)
            _c = c
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                _c.EnsureBuilt()
                Return _c.Order(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                _c.EnsureBuilt()
                Return _c.Order.Count
            End Get
        End Property
        Public ReadOnly Property FilteredInRowCount As Integer
            Get
                _c.EnsureBuilt()
                Return _c.Order.FindAll(Function(r) Not r.Filtered).Count
            End Get
        End Property
        Public ReadOnly Property ColumnFilters As ColumnFiltersCollection
            Get
                Return _c.Band.ColumnFilters
            End Get
        End Property
        Public Function GetRowAtVisibleIndex(index As Integer) As UltraGridRow
            _c.EnsureBuilt()
            Return If(index >= 0 AndAlso index < _c.Shown.Count, _c.Shown(index), Nothing)
        End Function
        Public Function IndexOf(row As UltraGridRow) As Integer
            _c.EnsureBuilt()
            Return _c.Order.IndexOf(row)
        End Function
    End Class

    Public Class Selected
        Friend Sub New(c As GridCore)
            Rows = New SelectedRowsCollection(c)
        End Sub
        Public ReadOnly Property Rows As SelectedRowsCollection
    End Class

    Public Class SelectedRowsCollection
        Private ReadOnly _c As GridCore
        Friend Sub New(c As GridCore)
            _c = c
        End Sub
        Private Function List() As List(Of UltraGridRow)
            _c.EnsureBuilt()
            Return _c.Order.FindAll(Function(r) r.Sel)
        End Function
        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return List()(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property
        Public Sub Clear()
            For Each r In List()
                r.Sel = False
            Next
            _c.ShowSelection()
        End Sub
    End Class

    ' Rows handed to BeforeRowsDeleted (the code reads e.Rows.Item(0) and loops over e.Rows).
    Public Class RowsArrayProxy
        Implements IEnumerable
        Private ReadOnly _r As UltraGridRow()
        Friend Sub New(r As UltraGridRow())
            _r = r
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return _r(index)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _r.GetEnumerator()
        End Function
    End Class

    Public Class GridEventManager
        Private ReadOnly _off As New HashSet(Of GridEventIds)
        Public Property AllEventsEnabled As Boolean = True
        Public Sub SetEnabled(id As GridEventIds, enabled As Boolean)
            If enabled Then _off.Remove(id) Else _off.Add(id)
        End Sub
        Friend Function IsEnabled(id As GridEventIds) As Boolean
            Return AllEventsEnabled AndAlso Not _off.Contains(id)
        End Function
    End Class

    Public Class GridKeyActionMapping
        Public Sub New(keyCode As Keys, actionCode As UltraGridAction, stateDisallowed As UltraGridState, stateRequired As UltraGridState, specialKeysDisallowed As GridSpecialKeys, specialKeysRequired As GridSpecialKeys)
            Me.KeyCode = keyCode : Me.ActionCode = actionCode
            Me.StateDisallowed = stateDisallowed : Me.StateRequired = stateRequired
            Me.SpecialKeysDisallowed = specialKeysDisallowed : Me.SpecialKeysRequired = specialKeysRequired
        End Sub
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property ActionCode As UltraGridAction
        Public ReadOnly Property StateDisallowed As UltraGridState
        Public ReadOnly Property StateRequired As UltraGridState
        Public ReadOnly Property SpecialKeysDisallowed As GridSpecialKeys
        Public ReadOnly Property SpecialKeysRequired As GridSpecialKeys
    End Class

    ' Tab and Shift+Tab are what the grid maps by default; the program copies them onto Enter.
    Public Class GridKeyActionMappings
        Implements IEnumerable
        ''' <summary>
        ''' Only the two Tab mappings are preloaded. The Infragistics default collection also maps
        ''' arrow keys, Home, End, Page Up/Down and others, so here Find gives Nothing for those
        ''' keys unless a mapping is added.
        ''' </summary>
        Friend ReadOnly Items As New List(Of GridKeyActionMapping) From {
            New GridKeyActionMapping(Keys.Tab, UltraGridAction.NextCellByTab, UltraGridState.None, UltraGridState.Cell, GridSpecialKeys.Shift Or GridSpecialKeys.Ctrl Or GridSpecialKeys.Alt, GridSpecialKeys.None),
            New GridKeyActionMapping(Keys.Tab, UltraGridAction.PrevCellByTab, UltraGridState.None, UltraGridState.Cell, GridSpecialKeys.Ctrl Or GridSpecialKeys.Alt, GridSpecialKeys.Shift)}
        Public Sub Add(mapping As GridKeyActionMapping)
            Items.Add(mapping)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToArray().GetEnumerator()
        End Function
        Friend Function Find(keyData As Keys, state As UltraGridState) As GridKeyActionMapping
            Dim sp = If((keyData And Keys.Shift) <> 0, GridSpecialKeys.Shift, 0) Or If((keyData And Keys.Control) <> 0, GridSpecialKeys.Ctrl, 0) Or If((keyData And Keys.Alt) <> 0, GridSpecialKeys.Alt, 0)
            Return Items.Find(Function(m) m.KeyCode = (keyData And Keys.KeyCode) AndAlso (sp And m.SpecialKeysRequired) = m.SpecialKeysRequired AndAlso (sp And m.SpecialKeysDisallowed) = 0 AndAlso (state And m.StateRequired) = m.StateRequired AndAlso (state And m.StateDisallowed) = 0)
        End Function
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Friend Sub New(l As UltraGridLayout)
            Layout = l
        End Sub
        Public ReadOnly Property Layout As UltraGridLayout
    End Class

    ''' <summary>
    ''' This stub's event arguments carry no members beyond EventArgs, unlike Infragistics, where
    ''' RowEventArgs exposes the Row the event concerns.
    ''' </summary>
    Public Class RowEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' There is no Row here, unlike Infragistics, where CancelableRowEventArgs exposes the row
    ''' along with Cancel.
    ''' </summary>
    Public Class CancelableRowEventArgs
        Inherits CancelEventArgs
    End Class

    ''' <summary>
    ''' In Infragistics this exposes the selected Row. In this stub it is empty.
    ''' </summary>
    Public Class RowSelectedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' In Infragistics this carries the double-clicked Row. In this stub it carries nothing.
    ''' </summary>
    Public Class DoubleClickRowEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' In Infragistics this carries the Band and the ParentRow of the insert. This stub only offers
    ''' Cancel.
    ''' </summary>
    Public Class BeforeRowInsertEventArgs
        Inherits CancelEventArgs
    End Class

    Public Class BeforeRowsDeletedEventArgs
        Inherits CancelEventArgs
        Friend Sub New(rows As UltraGridRow(), prompt As Boolean)
            Me.Rows = New RowsArrayProxy(rows) : DisplayPromptMsg = prompt
        End Sub
        Public ReadOnly Property Rows As RowsArrayProxy
        ''' <summary>
        ''' DisplayPromptMsg is Friend here, so handlers cannot turn off the delete prompt, unlike
        ''' Infragistics, where it is a public settable property.
        ''' </summary>
        Friend Property DisplayPromptMsg As Boolean
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Friend Sub New(c As UltraGridCell)
            Cell = c
        End Sub
        Public ReadOnly Property Cell As UltraGridCell
    End Class

    Public Class CellDataErrorEventArgs
        Inherits EventArgs
        Public Property StayInEditMode As Boolean = True
    End Class

    ''' <summary>
    ''' In Infragistics this exposes the Band. In this stub it is empty.
    ''' </summary>
    Public Class BandEventArgs
        Inherits EventArgs
    End Class

    Public Class DataErrorInfo
        Friend Sub New(ex As Exception)
            Exception = ex
        End Sub
        Public ReadOnly Property Exception As Exception
    End Class

    Public Class ErrorEventArgs
        Inherits CancelEventArgs
        Friend Sub New(ex As Exception)
            DataErrorInfo = New DataErrorInfo(ex) : ErrorText = ex.Message
        End Sub
        Public ReadOnly Property DataErrorInfo As DataErrorInfo
        Public Property ErrorText As String
    End Class

    ' The column chooser is only reached from helpers the program never calls.
    Public Class BeforeColumnChooserDisplayedEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Dialog As New ColumnChooserDialog
    End Class

    Public Class ColumnChooserDialog
        Inherits Form
        Public Property DisposeOnClose As DefaultableBoolean
        Public ReadOnly Property ColumnChooserControl As New UltraGridColumnChooser
    End Class

    Public Class UltraGridColumnChooser
        Public Property MultipleBandSupport As MultipleBandSupport
        Public Property Style As ColumnChooserStyle
    End Class

End Namespace
