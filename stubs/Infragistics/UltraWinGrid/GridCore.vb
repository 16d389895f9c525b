' Stand-in for the Infragistics grid engine, shared by UltraGrid and the UltraCombo dropdown:
' binds to the list (a grid shares the form's CurrencyManager), keeps one stable row object per
' list item, sorts and filters rows on its own (the bound list is never reordered, so ListIndex
' and CurrencyManager positions keep pointing into the table) and shows them in a DataGridView
' that it fills itself (unbound), pushing edits back into the DataRowView.
Imports System.ComponentModel
Imports System.Linq

Namespace Infragistics.Win.UltraWinGrid

    Friend Interface IGridHost
        Sub Fire(id As GridEventIds, e As EventArgs)
    End Interface

    Friend Interface IValueSource
        Function Pairs(shownOnly As Boolean) As List(Of KeyValuePair(Of Object, String))
    End Interface

    Friend Class GridCore
        Friend ReadOnly Host As Control, View As DataGridView, IsGrid As Boolean
        Friend ReadOnly Layout As UltraGridLayout, Rows As RowsCollection, Selected As Selected
        Friend ReadOnly Events As New GridEventManager
        Friend Source As Object, List As IList, Cm As CurrencyManager
        Friend Order As New List(Of UltraGridRow), Shown As New List(Of UltraGridRow)
        Friend Active As UltraGridRow, ActiveCol As UltraGridColumn
        Friend Initializing, DeferView As Boolean, Updating, Sync, InEvent As Integer
        Private ReadOnly _byKey As New Dictionary(Of Object, UltraGridRow)
        Private _dirty, _viewDirty, _colsDirty, _curDirty, _posted, _cmSetting, _restore, _binding As Boolean
        Private _list As IBindingList, _cm As CurrencyManager

        Friend Sub New(host As Control, view As DataGridView, isGrid As Boolean)
            Me.Host = host : Me.View = view : Me.IsGrid = isGrid
            Layout = New UltraGridLayout(Me)
            Rows = New RowsCollection(Me) : Selected = New Selected(Me)
            view.AllowUserToAddRows = False : view.AllowUserToDeleteRows = False
            view.AllowUserToResizeRows = False
            AddHandler host.HandleCreated, Sub() Flush()
            AddHandler host.Disposed, Sub() Unhook()
            AddHandler view.CurrentCellChanged, AddressOf OnViewCurrent
            AddHandler view.SelectionChanged, AddressOf OnViewSelection
            AddHandler view.ColumnHeaderMouseClick, AddressOf OnHeaderClick
            If Not isGrid Then Return
            AddHandler view.CellLeave, AddressOf OnViewCellLeave
            AddHandler view.CellValueChanged, AddressOf OnViewValue
            AddHandler view.CellClick, AddressOf OnViewClick
            AddHandler view.CellContentClick, AddressOf OnViewContentClick
            AddHandler view.CellDoubleClick, AddressOf OnViewDoubleClick
            AddHandler view.RowHeaderMouseClick, AddressOf OnViewRowHeader
            AddHandler view.DataError, AddressOf OnViewError
            AddHandler view.EditingControlShowing, AddressOf OnViewEditor
            AddHandler host.BindingContextChanged, AddressOf OnBindingContext
        End Sub

        Friend ReadOnly Property Band As UltraGridBand
            Get
                ' Everything here works on the first band alone, and rows are built only from the
                ' top-level list. The real UltraGrid also shows related child lists as nested
                ' bands beneath their parent rows.
                Return Layout.Bands(0)
            End Get
        End Property

        Friend Sub Fire(id As GridEventIds, e As EventArgs)
            If Events.IsEnabled(id) Then CType(Host, IGridHost).Fire(id, e)
        End Sub

#Region "Binding and rows"
        Friend Sub SetSource(value As Object)
            Source = value
            If Not Initializing Then Bind()
        End Sub

        Friend Sub Bind()
            _binding = True : _colsDirty = True
            Try
                BindCore()
            Finally
                _binding = False
            End Try
            ' The CurrencyManager's row becomes the active one, quietly: AfterRowActivate waits for a move.
            If Cm IsNot Nothing AndAlso Not _cmSetting Then
                EnsureBuilt()
                Dim r = RowAt(Cm.Position)
                If r IsNot Nothing Then SetActive(r, True, True)
            End If
            RequestView()
        End Sub

        Private Sub BindCore()
            Unhook()
            Active = Nothing : ActiveCol = Nothing : _onTemplate = False
            _byKey.Clear() : Order = New List(Of UltraGridRow) : Shown = New List(Of UltraGridRow)
            List = Nothing : Cm = Nothing
            If Source IsNot Nothing Then
                If IsGrid AndAlso Context() IsNot Nothing Then Cm = TryCast(Context()(Source), CurrencyManager)
                List = If(Cm IsNot Nothing, Cm.List, TryCast(ListBindingHelper.GetList(Source), IList))
            End If
            Band.Columns.Sync(If(List Is Nothing, Nothing, If(ListBindingHelper.GetListItemType(List) Is GetType(String),
                New PropertyDescriptorCollection({New ItemItself}), ListBindingHelper.GetListItemProperties(List))))
            Hook()
            _dirty = True : EnsureBuilt()
            If List IsNot Nothing Then Fire(GridEventIds.InitializeLayout, New InitializeLayoutEventArgs(Layout))
            _colsDirty = True
        End Sub

        ' A list of strings shows each string in one column "Value" (not its Length).
        Private Class ItemItself
            Inherits PropertyDescriptor
            Friend Sub New()
                MyBase.New("Value", Nothing)
            End Sub
            Public Overrides Function GetValue(component As Object) As Object
                Return component
            End Function
            Public Overrides ReadOnly Property PropertyType As Type = GetType(String)
            Public Overrides ReadOnly Property ComponentType As Type = GetType(String)
            Public Overrides ReadOnly Property IsReadOnly As Boolean = True
            Public Overrides Function CanResetValue(component As Object) As Boolean
                Return False
            End Function
            Public Overrides Sub ResetValue(component As Object)
            End Sub
            Public Overrides Sub SetValue(component As Object, value As Object)
            End Sub
            Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
                Return False
            End Function
        End Class

        Private Sub Hook()
            _list = TryCast(List, IBindingList) : _cm = Cm
            If _list IsNot Nothing Then AddHandler _list.ListChanged, AddressOf OnListChanged
            If _cm IsNot Nothing Then AddHandler _cm.PositionChanged, AddressOf OnCmPosition
        End Sub

        Private Sub Unhook()
            If _list IsNot Nothing Then RemoveHandler _list.ListChanged, AddressOf OnListChanged
            If _cm IsNot Nothing Then RemoveHandler _cm.PositionChanged, AddressOf OnCmPosition
            _list = Nothing : _cm = Nothing
        End Sub

        ' The form's binding context, which the form's code uses too (a container between them may
        ' have its own).
        Private Function Context() As BindingContext
            Dim f = Host.FindForm()
            Return If(f IsNot Nothing, f.BindingContext, Host.BindingContext)
        End Function

        ' A grid bound before it had a parent binds again to the form's CurrencyManager.
        Private Sub OnBindingContext(sender As Object, e As EventArgs)
            If _binding OrElse Source Is Nothing OrElse Context() Is Nothing OrElse Initializing Then Return
            Dim m = TryCast(Context()(Source), CurrencyManager)
            If m Is Nothing OrElse m Is Cm Then Return
            Unhook() : Cm = m : List = m.List : Hook()
            _dirty = True : OnCmPosition(Nothing, Nothing)
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged
                    Dim r = If(_dirty, Nothing, RowAt(e.NewIndex))
                    If r IsNot Nothing Then RefreshRow(r) : Return
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorDeleted, ListChangedType.PropertyDescriptorChanged
                    Band.Columns.Sync(ListBindingHelper.GetListItemProperties(List)) : _colsDirty = True
                Case ListChangedType.ItemAdded
                    ' A new row takes the columns' default values, whether the grid or the form's own
                    ' CurrencyManager adds it.
                    Dim d = If(e.NewIndex >= 0 AndAlso e.NewIndex < List.Count, TryCast(List(e.NewIndex), DataRowView), Nothing)
                    If IsGrid AndAlso d IsNot Nothing AndAlso d.IsNew Then
                        For Each c In Band.Columns.Items
                            If c.DefaultCellValue IsNot Nothing AndAlso c.Prop IsNot Nothing Then c.Prop.SetValue(d, c.DefaultCellValue)
                        Next
                    End If
            End Select
            _dirty = True : Schedule()
        End Sub

        Private Sub OnCmPosition(sender As Object, e As EventArgs)
            If _cmSetting OrElse Cm Is Nothing Then Return
            EnsureBuilt()
            Dim r = RowAt(Cm.Position)
            If r IsNot Nothing AndAlso r IsNot Active Then SetActive(r, True)
        End Sub

        Private Shared Function KeyOf(item As Object) As Object
            Dim d = TryCast(item, DataRowView)
            Return If(d IsNot Nothing, d.Row, item)
        End Function

        Friend Function RowAt(listIndex As Integer) As UltraGridRow
            Dim r As UltraGridRow = Nothing
            If List IsNot Nothing AndAlso listIndex >= 0 AndAlso listIndex < List.Count Then _byKey.TryGetValue(KeyOf(List(listIndex)), r)
            Return r
        End Function

        ' Rows are rebuilt lazily after the list changed; a row keeps its object while its item lives.
        Friend Sub EnsureBuilt()
            If Not _dirty Then Return
            _dirty = False
            Dim n = If(List Is Nothing, 0, List.Count)
            Dim ord As New List(Of UltraGridRow)(n), keep As New HashSet(Of Object)
            For i = 0 To n - 1
                Dim it = List(i), k = KeyOf(it), r As UltraGridRow = Nothing
                If Not _byKey.TryGetValue(k, r) Then r = New UltraGridRow(Me) : _byKey(k) = r
                r.Item = it : r.ListIdx = i
                ord.Add(r) : keep.Add(k)
            Next
            For Each k In _byKey.Keys.Where(Function(x) Not keep.Contains(x)).ToList()
                Dim r = _byKey(k)
                r.ListIdx = -1 : r.Idx = -1 : r.Sel = False
                If r Is Active Then Active = Nothing
                _byKey.Remove(k)
            Next
            Order = ord
            SortRows() : FilterRows()
            _viewDirty = True : Schedule()
        End Sub

        Private Shared Function IsNewRow(r As UltraGridRow) As Boolean
            Return r.Drv IsNot Nothing AndAlso r.Drv.IsNew
        End Function

        Private Sub SortRows()
            Dim cols = Band.SortedColumns.Items
            If cols.Count > 0 Then
                Order.Sort(Function(a, b)
                               If IsNewRow(a) <> IsNewRow(b) Then Return If(IsNewRow(a), 1, -1)
                               For Each c In cols
                                   Dim x = CompareValues(a.GetValue(c), b.GetValue(c))
                                   If x <> 0 Then Return If(c.SortIndicator = SortIndicator.Descending, -x, x)
                               Next
                               Return a.ListIdx.CompareTo(b.ListIdx)
                           End Function)
            End If
            For i = 0 To Order.Count - 1
                Order(i).Idx = i
            Next
            For Each c In Band.Columns.Items
                If c.View IsNot Nothing Then c.View.HeaderCell.SortGlyphDirection = CType(If(c.SortIndicator = SortIndicator.Descending, SortOrder.Descending, If(c.SortIndicator = SortIndicator.Ascending, SortOrder.Ascending, SortOrder.None)), SortOrder)
            Next
        End Sub

        Private Sub FilterRows()
            Shown = New List(Of UltraGridRow)
            For Each r In Order
                r.Filtered = Not (IsNewRow(r) OrElse Band.ColumnFilters.Passes(r))
                If Not r.Filtered AndAlso Not r.HiddenFlag Then Shown.Add(r)
            Next
        End Sub

        Friend Sub Refilter()
            EnsureBuilt()
            ' A new row the filter now hides is left, and so saved to its list, as the real grid does.
            If Active IsNot Nothing AndAlso IsNewRow(Active) AndAlso Not Band.ColumnFilters.Passes(Active) Then EndViewEdit(False) : CommitRow(Active)
            FilterRows() : RequestView()
        End Sub

        Friend Sub Resort()
            EnsureBuilt() : SortRows() : FilterRows() : RequestView()
        End Sub

        Friend Shared Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        Friend Shared Function AsText(v As Object) As String
            Return If(IsNull(v), "", Convert.ToString(v))
        End Function

        Friend Shared Function SameValue(v As Object, o As Object, t As Type) As Boolean
            If IsNull(v) OrElse IsNull(o) Then Return AsText(v) = AsText(o)
            t = If(Nullable.GetUnderlyingType(t), t)
            If t IsNot GetType(String) AndAlso t IsNot GetType(Object) AndAlso TypeOf o Is IConvertible AndAlso GetType(IConvertible).IsAssignableFrom(t) Then
                Try
                    Return Object.Equals(Convert.ChangeType(v, t), Convert.ChangeType(o, t))
                Catch ex As Exception
                End Try
            End If
            Return String.Equals(AsText(v), AsText(o), StringComparison.OrdinalIgnoreCase)
        End Function

        Friend Shared Function CompareValues(a As Object, b As Object) As Integer
            If IsNull(a) OrElse IsNull(b) Then Return If(IsNull(a), 0, 1) - If(IsNull(b), 0, 1)
            If TypeOf a Is String OrElse a.GetType() IsNot b.GetType() OrElse Not TypeOf a Is IComparable Then
                Return String.Compare(AsText(a), AsText(b), StringComparison.CurrentCultureIgnoreCase)
            End If
            Return CType(a, IComparable).CompareTo(b)
        End Function
#End Region

#Region "Editing and activation"
        Private Function Eff(f As Func(Of UltraGridOverride, Object)) As Integer
            Dim v = CInt(f(Band.Override))
            Return If(v <> 0, v, CInt(f(Layout.Override)))
        End Function

        Friend ReadOnly Property CanUpdate As Boolean
            Get
                Return Eff(Function(o) o.AllowUpdate) <> DefaultableBoolean.False
            End Get
        End Property

        Private ReadOnly Property HasTemplate As Boolean
            Get
                Dim a = CType(Eff(Function(o) o.AllowAddNew), AllowAddNew)
                Return IsGrid AndAlso List IsNot Nothing AndAlso CanUpdate AndAlso (a = AllowAddNew.TemplateOnBottom OrElse a = AllowAddNew.FixedAddRowOnTop)
            End Get
        End Property

        Friend ReadOnly Property RowHeight As Integer
            Get
                Return View.RowTemplate.Height
            End Get
        End Property

        ' The user's cell is in the template row: the view keeps it there, the row left stays the active row.
        Private _quiet, _onTemplate As Boolean
        Friend Function SetActive(r As UltraGridRow, Optional fromCm As Boolean = False, Optional quiet As Boolean = False) As Boolean
            EnsureBuilt()
            If r Is Active Then
                ' A row made active quietly by binding is announced when code or the user activates it.
                If _quiet AndAlso Not quiet AndAlso r IsNot Nothing Then _quiet = False : Fire(GridEventIds.AfterRowActivate, EventArgs.Empty)
                Return True
            End If
            If IsGrid AndAlso Active IsNot Nothing AndAlso Not fromCm Then
                Dim c As New CancelEventArgs
                Fire(GridEventIds.BeforeRowDeactivate, c)
                If c.Cancel Then Return False
                EndViewEdit(False)
                If Not CommitRow(Active) Then Return False
                EnsureBuilt()
            End If
            Active = r : _onTemplate = False
            If r Is Nothing Then RequestCurrent() : Return True
            If Not fromCm Then MoveCm(r)
            For Each x In Order
                x.Sel = x Is r
            Next
            RequestCurrent()
            ShowSelection()
            _quiet = quiet
            If Not quiet Then Fire(GridEventIds.AfterRowActivate, EventArgs.Empty)
            Return True
        End Function

        ' The form's CurrencyManager follows the active row.
        Private Sub MoveCm(r As UltraGridRow)
            If Cm Is Nothing OrElse r.ListIdx < 0 Then Return
            _cmSetting = True
            Try
                Cm.Position = r.ListIdx
            Catch ex As Exception
                ReportError(ex)
            Finally
                _cmSetting = False
            End Try
        End Sub

        Friend Property ActiveCell As UltraGridCell
            Get
                EnsureBuilt()
                If Active Is Nothing OrElse ActiveCol Is Nothing Then Return Nothing
                Return Active.Cells.ForColumn(ActiveCol)
            End Get
            Set(value As UltraGridCell)
                If value Is Nothing Then ActiveCol = Nothing : Return
                If SetActive(value.Row) Then ActiveCol = value.Column : RequestCurrent()
            End Set
        End Property

        Friend Sub SelectRow(r As UltraGridRow, value As Boolean)
            EnsureBuilt()
            If Not IsGrid Then
                If value Then SetActive(r)
                Return
            End If
            If value AndAlso Not View.MultiSelect Then
                For Each x In Order
                    x.Sel = False
                Next
            End If
            r.Sel = value
            ShowSelection()
        End Sub

        ' Writes go into the DataRowView; the active row stays in edit until it is left or
        ' committed, other rows are written at once.
        Friend Sub SetCellValue(r As UltraGridRow, c As UltraGridColumn, v As Object, Optional fromView As Boolean = False)
            If c.Prop Is Nothing OrElse r.Item Is Nothing Then Return
            Dim d = r.Drv
            Try
                If d IsNot Nothing AndAlso Not d.IsEdit AndAlso Not d.IsNew Then d.BeginEdit()
                c.Prop.SetValue(r.Item, If(v, DBNull.Value))
                If r IsNot Active AndAlso d IsNot Nothing AndAlso Not d.IsNew Then d.EndEdit()
            Catch ex As Exception
                If Not fromView Then Throw
                ReportError(ex) : RefreshRow(r) : Return
            End Try
            r.Changed = True
            If Not fromView Then RefreshRow(r)
            Fire(GridEventIds.AfterCellUpdate, New CellEventArgs(r.Cells.ForColumn(c)))
        End Sub

        Friend Function CommitRow(r As UltraGridRow) As Boolean
            Dim d = If(r Is Nothing, Nothing, r.Drv)
            If d Is Nothing OrElse Not (d.IsEdit OrElse d.IsNew) Then Return True
            Dim c As New CancelableRowEventArgs
            Fire(GridEventIds.BeforeRowUpdate, c)
            If c.Cancel Then Return False
            Try
                d.EndEdit()
            Catch ex As Exception
                ReportError(ex)
                Return False
            End Try
            r.Changed = False
            Fire(GridEventIds.AfterRowUpdate, New RowEventArgs)
            Return True
        End Function

        Friend Sub CancelRow(r As UltraGridRow)
            Dim d = r.Drv
            If d Is Nothing Then Return
            If r Is Active Then EndViewEdit(True)
            If Cm IsNot Nothing AndAlso Cm.Position >= 0 AndAlso Cm.Position < Cm.Count AndAlso Cm.Current Is d Then Cm.CancelCurrentEdit() Else d.CancelEdit()
            EnsureBuilt()
            If r.ListIdx >= 0 Then RefreshRow(r)
        End Sub

        Friend Sub ReportError(ex As Exception)
            Dim e As New ErrorEventArgs(ex)
            Fire(GridEventIds.Error, e)
            If Not e.Cancel Then MessageBox.Show(e.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Friend Function AddNew() As UltraGridRow
            EnsureBuilt()
            If List Is Nothing Then Return Nothing
            ' The row being left is committed first, so BeforeRowInsert finds it in its table.
            EndViewEdit(False)
            If Active IsNot Nothing AndAlso Not CommitRow(Active) Then Return Nothing
            Dim b As New BeforeRowInsertEventArgs
            Fire(GridEventIds.BeforeRowInsert, b)
            If b.Cancel Then Return Nothing
            Dim item = If(Cm IsNot Nothing, Nothing, CType(List, IBindingList).AddNew())
            If Cm IsNot Nothing Then Cm.AddNew() : item = Cm.Current
            _dirty = True : EnsureBuilt()
            Dim r = _byKey(KeyOf(item))
            r.Changed = True
            SetActive(r, True)
            RefreshRow(r)
            Fire(GridEventIds.AfterRowInsert, New RowEventArgs)
            Return r
        End Function

        Private Function TryAddNew() As UltraGridRow
            Try
                Return AddNew()
            Catch ex As Exception
                ReportError(ex)
                Return Nothing
            End Try
        End Function

        Friend Sub DeleteSelected(prompt As Boolean)
            EnsureBuilt()
            Dim sel = Order.FindAll(Function(r) r.Sel)
            ' AllowDelete governs the user's Delete key only; code deletes whatever is selected.
            If sel.Count = 0 Then Return
            Dim e As New BeforeRowsDeletedEventArgs(sel.ToArray(), prompt)
            Fire(GridEventIds.BeforeRowsDeleted, e)
            If e.Cancel Then Return
            If e.DisplayPromptMsg AndAlso MessageBox.Show("You have selected " & sel.Count & " row(s) for deletion." & vbCrLf & "Choose Yes to delete the row(s) or No to exit.", "Delete Rows", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> DialogResult.Yes Then Return
            EndViewEdit(True)
            For Each r In sel
                Dim d = r.Drv
                If d Is Nothing Then
                    List.Remove(r.Item)
                ElseIf d.IsNew Then
                    d.CancelEdit()
                Else
                    If d.IsEdit Then d.CancelEdit()
                    d.Delete()
                End If
            Next
            Fire(GridEventIds.AfterRowsDeleted, EventArgs.Empty)
        End Sub

        Friend Function PerformAction(a As UltraGridAction) As Boolean
            Flush()
            Select Case a
                Case UltraGridAction.ExitEditMode : EndViewEdit(False)
                Case UltraGridAction.EnterEditMode : Return View.CurrentCell IsNot Nothing AndAlso View.BeginEdit(True)
                Case UltraGridAction.CommitRow : EndViewEdit(False) : Return CommitRow(Active)
                Case UltraGridAction.AboveCell, UltraGridAction.SelectPrevRowInAll : Return MoveRow(-1)
                Case UltraGridAction.SelectNextRowInAll : Return MoveRow(1)
                Case UltraGridAction.PrevCell : Return Not View.IsCurrentCellInEditMode AndAlso MoveCell(-1, False)
                Case UltraGridAction.PrevCellByTab : Return MoveCell(-1, True)
                Case UltraGridAction.NextCellByTab : Return MoveCell(1, True)
            End Select
            Return True
        End Function

        Private Function MoveRow(d As Integer) As Boolean
            EndViewEdit(False)
            Dim i = Shown.IndexOf(Active) + d
            Return i >= 0 AndAlso i < Shown.Count AndAlso SetActive(Shown(i))
        End Function

        Private Function MoveCell(d As Integer, byTab As Boolean) As Boolean
            Dim cols = Band.Columns.Order.FindAll(Function(c) Not c.Hidden AndAlso c.View IsNot Nothing)
            If cols.Count = 0 OrElse Active Is Nothing Then Return False
            EndViewEdit(False)
            Dim p = cols.IndexOf(ActiveCol) + d
            If p < 0 OrElse p >= cols.Count Then
                If Not MoveRow(d) Then Return False
                p = If(d > 0, 0, cols.Count - 1)
            End If
            ActiveCol = cols(p) : RequestCurrent()
            If byTab AndAlso ActiveCol.Editable AndAlso CanUpdate Then View.BeginEdit(True)
            Return True
        End Function

        ' Never from inside the view's own events: its commit would re-enter them.
        Friend Sub EndViewEdit(cancel As Boolean)
            If InEvent > 0 OrElse Not View.IsCurrentCellInEditMode Then Return
            If cancel Then View.CancelEdit()
            View.EndEdit()
        End Sub

        Friend Function EditorFor(cell As UltraGridCell) As Control
            If cell.Row IsNot Active OrElse cell.Column.View Is Nothing OrElse Not View.IsCurrentCellInEditMode OrElse View.CurrentCell.ColumnIndex <> cell.Column.View.Index Then Return Nothing
            Return View.EditingControl
        End Function

        Friend ReadOnly Property State As UltraGridState
            Get
                Dim s = UltraGridState.None
                If Active IsNot Nothing Then s = s Or UltraGridState.Row
                If Active IsNot Nothing AndAlso IsNewRow(Active) Then s = s Or UltraGridState.AddRow
                If ActiveCol IsNot Nothing AndAlso Active IsNot Nothing Then s = s Or UltraGridState.Cell
                If View.IsCurrentCellInEditMode Then s = s Or UltraGridState.InEdit
                Return s
            End Get
        End Property

        ' Keys the grid handles itself (the view's own handling of them differs between runtimes).
        Friend Function IsGridKey(keyData As Keys) As Boolean
            Return keyData = Keys.Escape OrElse keyData = Keys.Enter OrElse CType(Host, UltraGrid).KeyActionMappings.Find(keyData, State) IsNot Nothing
        End Function

        Friend Function HandleKey(keyData As Keys) As Boolean
            Dim m = CType(Host, UltraGrid).KeyActionMappings.Find(keyData, State)
            If m IsNot Nothing Then
                PerformAction(m.ActionCode)
                Return True
            End If
            If keyData = Keys.Escape Then
                If View.IsCurrentCellInEditMode Then
                    EndViewEdit(True)
                ElseIf Active IsNot Nothing AndAlso Active.Drv IsNot Nothing AndAlso (Active.Drv.IsEdit OrElse Active.Drv.IsNew) Then
                    CancelRow(Active)
                Else
                    Return False
                End If
                Return True
            End If
            If keyData = Keys.Enter AndAlso View.IsCurrentCellInEditMode Then EndViewEdit(False) : Return True
            If keyData = Keys.Delete AndAlso Not View.IsCurrentCellInEditMode AndAlso Eff(Function(o) o.AllowDelete) = DefaultableBoolean.True Then OnViewSelection(Nothing, Nothing) : DeleteSelected(True) : Return True
            Return False
        End Function

        ' Only a row edited through the grid is saved on leaving it (not one the form's own
        ' CurrencyManager added for its bound fields).
        Friend Sub LostFocus()
            If Not IsGrid OrElse Host.Disposing Then Return
            EndViewEdit(False)
            If CType(Host, UltraGrid).UpdateMode <> UpdateMode.OnUpdate AndAlso Active IsNot Nothing AndAlso Active.Changed Then CommitRow(Active)
        End Sub

        Friend Sub ScrollIntoView(r As UltraGridRow)
            Flush()
            Dim i = Shown.IndexOf(r)
            If i >= 0 AndAlso i < View.Rows.Count Then
                Try
                    View.FirstDisplayedScrollingRowIndex = i
                Catch ex As Exception
                End Try
            End If
        End Sub
#End Region

#Region "The view"
        Friend Sub RequestView()
            _viewDirty = True : Schedule()
        End Sub

        Friend Sub RequestColumns()
            _colsDirty = True : Schedule()
        End Sub

        Friend Sub RequestCurrent()
            _curDirty = True
            If InEvent = 0 Then Flush() Else Schedule()
        End Sub

        Friend Sub Schedule()
            If _posted OrElse Initializing OrElse Not Host.IsHandleCreated Then Return
            _posted = True
            Host.BeginInvoke(New MethodInvoker(Sub()
                                                   _posted = False
                                                   Flush()
                                               End Sub))
        End Sub

        Friend Sub Flush()
            If InEvent > 0 OrElse Initializing Then Return
            EnsureBuilt()
            If DeferView OrElse Updating > 0 Then Return
            If _colsDirty Then BuildColumns()
            If _viewDirty Then SyncView()
            If _curDirty Then SyncCurrent() : ShowSelection()
        End Sub

        Private Sub BeginViewEvent()
            InEvent += 1
        End Sub

        Private Sub EndViewEvent()
            InEvent -= 1
            If InEvent = 0 AndAlso (_dirty OrElse _viewDirty OrElse _colsDirty OrElse _curDirty) Then Schedule()
        End Sub

        Private Sub BuildColumns()
            _colsDirty = False
            EndViewEdit(False)
            Sync += 1
            Try
                View.Rows.Clear() : View.Columns.Clear()
                For Each c In Band.Columns.Items
                    c.View = Nothing
                Next
                For Each c In Band.Columns.Order
                    Dim dc As DataGridViewColumn, t = c.DataType
                    If TypeOf c.ValueList Is IValueSource Then
                        dc = New DataGridViewComboBoxColumn With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                        Dim uc = TryCast(c.ValueList, UltraCombo)
                        If uc IsNot Nothing Then
                            RemoveHandler uc.SourceChanged, AddressOf OnValueSourceChanged
                            AddHandler uc.SourceChanged, AddressOf OnValueSourceChanged
                        End If
                    ElseIf c.Style = ColumnStyle.CheckBox OrElse t Is GetType(Boolean) Then
                        dc = New DataGridViewCheckBoxColumn
                    ElseIf c.Style = ColumnStyle.EditButton Then
                        ' An EditButton column becomes a plain button cell that shows the cell's
                        ' text, so the user cannot type into it. In the real grid the EditButton
                        ' style is an editable text cell with a small button at its edge.
                        dc = New DataGridViewButtonColumn
                    Else
                        Dim tc As New DataGridViewTextBoxColumn
                        If c.MaxLength > 0 Then tc.MaxInputLength = c.MaxLength
                        If String.IsNullOrEmpty(c.MaskInput) AndAlso (t.IsPrimitive OrElse t Is GetType(Decimal) OrElse t Is GetType(Date)) Then tc.ValueType = t
                        dc = tc
                    End If
                    dc.Name = c.Key : dc.HeaderText = c.Header.Caption
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    dc.Width = c.Width : dc.Visible = Not c.Hidden
                    dc.DefaultCellStyle.Format = If(c.Format, If(t Is GetType(Date), "d", ""))
                    View.Columns.Add(dc)
                    c.View = dc
                Next
            Finally
                Sync -= 1
            End Try
            ApplySettings() : SortRows()
            SyncView()
        End Sub

        Private Sub OnValueSourceChanged(sender As Object, e As EventArgs)
            RequestView()
        End Sub

        Friend Sub ApplySettings()
            If Not IsGrid Then
                View.ColumnHeadersVisible = Band.ColHeadersVisible
                Return
            End If
            Sync += 1
            Try
                ' Rows are always selected whole here. The real grid can also select single cells
                ' and columns, governed by its SelectTypeCell and SelectTypeCol settings, which
                ' this stub never reads.
                If View.SelectionMode <> DataGridViewSelectionMode.FullRowSelect Then View.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Dim st = CType(Eff(Function(o) o.SelectTypeRow), SelectType)
                View.MultiSelect = st = SelectType.Default OrElse st = SelectType.Extended
                View.ReadOnly = Not CanUpdate
                View.RowHeadersVisible = Eff(Function(o) o.RowSelectors) <> DefaultableBoolean.False
                View.ColumnHeadersVisible = Band.ColHeadersVisible
                ' Users can never drag columns here, whatever AllowColMoving says. In the real
                ' grid, WithinBand lets the user move columns inside their band.
                View.AllowUserToOrderColumns = False
                View.AllowUserToResizeColumns = Eff(Function(o) o.AllowColSizing) <> AllowColSizing.None
                ' ExtendLastColumn is treated like None here. In the real grid it widens the last
                ' column to fill the space left over.
                View.AutoSizeColumnsMode = If(Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                Dim h = Eff(Function(o) o.DefaultRowHeight)
                If h > 0 Then View.RowTemplate.Height = h
                For Each c In Band.Columns.Items
                    If c.View IsNot Nothing Then c.View.ReadOnly = Not c.Editable OrElse TypeOf c.View Is DataGridViewCheckBoxColumn
                Next
            Finally
                Sync -= 1
            End Try
        End Sub

        ' Fonts and row colours from the layout's appearances; the rest of the look is stored only.
        ' The layout's row colours are laid over the band's: the screens set a scheme on the band
        ' and then the preferred colours on the layout, and show the latter.
        Private Sub ApplyLooks()
            Dim f = Layout.Appearance.FontData
            If f.Name IsNot Nothing OrElse f.SizeInPoints > 0 OrElse f.Bold = DefaultableBoolean.True OrElse f.Italic = DefaultableBoolean.True Then
                Dim st = If(f.Bold = DefaultableBoolean.True, FontStyle.Bold, FontStyle.Regular) Or If(f.Italic = DefaultableBoolean.True, FontStyle.Italic, FontStyle.Regular)
                Dim nf As New Font(If(f.Name, View.Font.Name), If(f.SizeInPoints > 0, f.SizeInPoints, View.Font.SizeInPoints), st)
                If Not nf.Equals(View.Font) Then View.Font = nf
            End If
            If Not Layout.Appearance.BackColor.IsEmpty Then View.BackgroundColor = Layout.Appearance.BackColor
            For Each o In {Band.Override, Layout.Override}
                If Not o.RowAppearance.BackColor.IsEmpty Then View.RowsDefaultCellStyle.BackColor = o.RowAppearance.BackColor
                If Not o.RowAppearance.ForeColor.IsEmpty Then View.RowsDefaultCellStyle.ForeColor = o.RowAppearance.ForeColor
                If Not o.RowAlternateAppearance.BackColor.IsEmpty Then View.AlternatingRowsDefaultCellStyle.BackColor = o.RowAlternateAppearance.BackColor
                If Not o.RowAlternateAppearance.ForeColor.IsEmpty Then View.AlternatingRowsDefaultCellStyle.ForeColor = o.RowAlternateAppearance.ForeColor
            Next
        End Sub

        Private Sub SyncView()
            _viewDirty = False
            EndViewEdit(False)
            Sync += 1
            Try
                For Each c In Band.Columns.Items
                    Dim cb = TryCast(c.View, DataGridViewComboBoxColumn)
                    If cb Is Nothing Then Continue For
                    Dim texts As New List(Of String)
                    For Each p In CType(c.ValueList, IValueSource).Pairs(False)
                        If Not texts.Contains(p.Value) Then texts.Add(p.Value)
                    Next
                    For Each r In Shown
                        Dim s = CellText(r, c)
                        If s <> "" AndAlso Not texts.Contains(s) Then texts.Add(s)
                    Next
                    cb.Items.Clear() : cb.Items.AddRange(texts.ToArray())
                Next
                View.Rows.Clear()
                Dim vrs As New List(Of DataGridViewRow)
                For Each r In Shown
                    Dim vr As New DataGridViewRow With {.Height = View.RowTemplate.Height}
                    vr.CreateCells(View)
                    For Each c In Band.Columns.Items
                        If c.View IsNot Nothing Then vr.Cells(c.View.Index).Value = ViewValue(r, c)
                    Next
                    vr.Tag = r : vrs.Add(vr)
                Next
                If HasTemplate Then
                    Dim vr As New DataGridViewRow
                    vr.CreateCells(View)
                    Dim bc = Layout.Override.TemplateAddRowAppearance.BackColor
                    vr.DefaultCellStyle.BackColor = If(bc.IsEmpty, Color.LightYellow, bc)
                    vrs.Add(vr)
                End If
                If View.Columns.Count > 0 Then View.Rows.AddRange(vrs.ToArray())
                ApplyLooks()
            Finally
                Sync -= 1
            End Try
            SyncCurrent() : ShowSelection()
        End Sub

        Private Sub SyncCurrent()
            _curDirty = False
            Dim i = If(_onTemplate AndAlso HasTemplate, View.Rows.Count - 1, If(Active Is Nothing, -1, Shown.IndexOf(Active)))
            Sync += 1
            Try
                If i < 0 OrElse i >= View.Rows.Count Then
                    If View.CurrentCell IsNot Nothing Then View.CurrentCell = Nothing
                Else
                    Dim col = If(ActiveCol IsNot Nothing AndAlso ActiveCol.View IsNot Nothing AndAlso ActiveCol.View.Visible, ActiveCol, Band.Columns.Order.Find(Function(c) c.View IsNot Nothing AndAlso c.View.Visible))
                    If col IsNot Nothing AndAlso (View.CurrentCell Is Nothing OrElse View.CurrentCell.RowIndex <> i OrElse View.CurrentCell.ColumnIndex <> col.View.Index) Then
                        View.CurrentCell = View.Rows(i).Cells(col.View.Index)
                    End If
                End If
            Catch ex As InvalidOperationException
            Finally
                Sync -= 1
            End Try
        End Sub

        Friend Sub ShowSelection()
            If DeferView OrElse _viewDirty Then Return
            Sync += 1
            Try
                For Each vr As DataGridViewRow In View.Rows
                    Dim r = TryCast(vr.Tag, UltraGridRow)
                    Dim want = r IsNot Nothing AndAlso r.Sel
                    If vr.Selected <> want Then vr.Selected = want
                Next
            Finally
                Sync -= 1
            End Try
        End Sub

        Friend Sub RefreshRow(r As UltraGridRow)
            If _viewDirty OrElse _colsDirty OrElse DeferView Then Return
            Dim i = Shown.IndexOf(r)
            If i < 0 OrElse i >= View.Rows.Count OrElse View.Rows(i).Tag IsNot r Then Return
            Sync += 1
            Try
                For Each c In Band.Columns.Items
                    If c.View Is Nothing Then Continue For
                    If View.IsCurrentCellInEditMode AndAlso View.CurrentCell.RowIndex = i AndAlso View.CurrentCell.ColumnIndex = c.View.Index Then Continue For
                    View.Rows(i).Cells(c.View.Index).Value = ViewValue(r, c)
                Next
            Finally
                Sync -= 1
            End Try
        End Sub

        Private Function ViewValue(r As UltraGridRow, c As UltraGridColumn) As Object
            Dim v = r.GetValue(c)
            If TypeOf c.View Is DataGridViewCheckBoxColumn Then
                Try
                    Return Not IsNull(v) AndAlso Convert.ToBoolean(v)
                Catch ex As Exception
                    Return False
                End Try
            End If
            If IsNull(v) OrElse TypeOf v Is Byte() Then Return Nothing
            If TypeOf c.View Is DataGridViewComboBoxColumn OrElse Not String.IsNullOrEmpty(c.MaskInput) OrElse TypeOf c.View Is DataGridViewButtonColumn Then Return CellText(r, c)
            If TypeOf c.View Is DataGridViewTextBoxColumn AndAlso c.View.ValueType Is Nothing AndAlso Not TypeOf v Is String Then Return AsText(v)
            Return v
        End Function

        ' The text a cell shows: value-list text, masked text, formatted value.
        Friend Function CellText(r As UltraGridRow, c As UltraGridColumn) As String
            Dim v = r.GetValue(c)
            If IsNull(v) Then Return ""
            Dim src = TryCast(c.ValueList, IValueSource)
            If src IsNot Nothing Then
                For Each p In src.Pairs(False)
                    If SameValue(p.Key, v, c.DataType) Then Return p.Value
                Next
                Return AsText(v)
            End If
            If Not String.IsNullOrEmpty(c.MaskInput) Then Return Masked(c.MaskInput, AsText(v))
            Dim fmt = If(c.Format, If(TypeOf v Is Date, "d", Nothing))
            If fmt IsNot Nothing AndAlso TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(fmt, Nothing)
            Return AsText(v)
        End Function

        Private Shared Function Masked(mask As String, raw As String) As String
            Dim slots = mask.Count(Function(ch) "#9&A?aC".IndexOf(ch) >= 0)
            If raw.Length <> slots Then Return raw
            Dim sb As New Text.StringBuilder, k = 0
            For Each ch In mask
                If "#9&A?aC".IndexOf(ch) >= 0 Then sb.Append(raw(k)) : k += 1 Else sb.Append(ch)
            Next
            Return sb.ToString()
        End Function

        Private Function FromView(c As UltraGridColumn, v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim src = TryCast(c.ValueList, IValueSource)
            If src IsNot Nothing Then
                Dim s = AsText(v)
                If s = "" Then Return DBNull.Value
                For Each p In src.Pairs(False)
                    If String.Equals(p.Value, s, StringComparison.OrdinalIgnoreCase) Then Return p.Key
                Next
                Return s
            End If
            If Not String.IsNullOrEmpty(c.MaskInput) Then Return New String(AsText(v).Where(Function(ch) Char.IsLetterOrDigit(ch)).ToArray())
            If TypeOf v Is String AndAlso CStr(v) = "" AndAlso c.DataType IsNot GetType(String) Then Return DBNull.Value
            Return v
        End Function

        Private Function IsTemplate(i As Integer) As Boolean
            Return HasTemplate AndAlso i >= 0 AndAlso i = View.Rows.Count - 1 AndAlso View.Rows(i).Tag Is Nothing
        End Function

        Private Function RowOfView(i As Integer) As UltraGridRow
            Return If(i >= 0 AndAlso i < View.Rows.Count, TryCast(View.Rows(i).Tag, UltraGridRow), Nothing)
        End Function

        Private Function ColOfView(i As Integer) As UltraGridColumn
            Return Band.Columns.Items.Find(Function(c) c.View IsNot Nothing AndAlso c.View.Index = i)
        End Function
#End Region

#Region "View events"
        ' The view has already moved; a cancelled deactivation or a row that cannot be saved
        ' moves it back once its event is over.
        Private Sub OnViewCurrent(sender As Object, e As EventArgs)
            If Sync > 0 OrElse Not IsGrid OrElse View.CurrentCell Is Nothing Then Return
            BeginViewEvent()
            Try
                Dim cc = View.CurrentCell, r = RowOfView(cc.RowIndex)
                ' Until the view is rebuilt, a row just added still shows as the template row.
                If r Is Nothing AndAlso _viewDirty AndAlso Active IsNot Nothing AndAlso IsNewRow(Active) Then r = Active
                If Not _restore AndAlso Active IsNot Nothing AndAlso r IsNot Active Then
                    Dim c As New CancelEventArgs
                    Fire(GridEventIds.BeforeRowDeactivate, c)
                    _restore = c.Cancel OrElse Not CommitRow(Active)
                End If
                If _restore Then
                    _restore = False : _curDirty = True
                    Return
                End If
                ActiveCol = ColOfView(cc.ColumnIndex)
                _onTemplate = r Is Nothing AndAlso IsTemplate(cc.RowIndex)
                If r IsNot Nothing AndAlso r IsNot Active Then
                    Active = r : MoveCm(r)
                    Fire(GridEventIds.AfterRowActivate, EventArgs.Empty)
                End If
            Finally
                EndViewEvent()
            End Try
        End Sub

        Private Sub OnViewCellLeave(sender As Object, e As DataGridViewCellEventArgs)
            If Sync > 0 OrElse RowOfView(e.RowIndex) Is Nothing OrElse Not View.ContainsFocus Then Return
            ' The cell left is the active cell, also in a row code made active (it has none until then).
            If ActiveCol Is Nothing AndAlso RowOfView(e.RowIndex) Is Active Then ActiveCol = ColOfView(e.ColumnIndex)
            If ActiveCell Is Nothing Then Return
            BeginViewEvent()
            Try
                Dim c As New CancelEventArgs
                Fire(GridEventIds.BeforeCellDeactivate, c)
                _restore = c.Cancel
            Finally
                EndViewEvent()
            End Try
        End Sub

        ' A value entered in the template row first adds the new row (leaving it empty adds none).
        Private Sub OnViewValue(sender As Object, e As DataGridViewCellEventArgs)
            Dim r = RowOfView(e.RowIndex), c = ColOfView(e.ColumnIndex)
            If Sync > 0 OrElse c Is Nothing OrElse (r Is Nothing AndAlso Not IsTemplate(e.RowIndex)) Then Return
            BeginViewEvent()
            Try
                Dim v = FromView(c, View.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If r IsNot Nothing AndAlso Object.Equals(r.GetValue(c), v) Then Return
                If r Is Nothing AndAlso IsNull(v) Then Return
                If r Is Nothing Then r = TryAddNew()
                If r Is Nothing Then Return
                SetCellValue(r, c, v, True)
                If CType(Host, UltraGrid).UpdateMode = UpdateMode.OnCellChangeOrLostFocus Then CommitRow(r)
            Finally
                EndViewEvent()
            End Try
        End Sub

        Private Sub OnViewClick(sender As Object, e As DataGridViewCellEventArgs)
            Dim c = ColOfView(e.ColumnIndex)
            ' A click on the view's current cell moves no current cell, yet makes it the active cell.
            If Sync = 0 AndAlso c IsNot Nothing AndAlso Active IsNot Nothing AndAlso RowOfView(e.RowIndex) Is Active Then ActiveCol = c
            If Sync > 0 OrElse (RowOfView(e.RowIndex) Is Nothing AndAlso Not IsTemplate(e.RowIndex)) OrElse c Is Nothing OrElse View.IsCurrentCellInEditMode Then Return
            Dim a = If(c.CellClickAction <> CellClickAction.Default, c.CellClickAction, CType(Eff(Function(o) o.CellClickAction), CellClickAction))
            If (a = CellClickAction.Edit OrElse a = CellClickAction.EditAndSelectText) AndAlso (TypeOf c.View Is DataGridViewTextBoxColumn OrElse TypeOf c.View Is DataGridViewComboBoxColumn) Then View.BeginEdit(a = CellClickAction.EditAndSelectText)
        End Sub

        ' A click on a row selector activates that row as well.
        Private Sub OnViewRowHeader(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim r = RowOfView(e.RowIndex)
            If Sync = 0 AndAlso r IsNot Nothing Then SetActive(r)
        End Sub

        ' Check boxes are toggled here (the view keeps them read-only); buttons raise ClickCellButton.
        Private Sub OnViewContentClick(sender As Object, e As DataGridViewCellEventArgs)
            Dim r = RowOfView(e.RowIndex), c = ColOfView(e.ColumnIndex)
            If Sync > 0 OrElse c Is Nothing OrElse (r Is Nothing AndAlso Not IsTemplate(e.RowIndex)) Then Return
            BeginViewEvent()
            Try
                If TypeOf c.View Is DataGridViewCheckBoxColumn AndAlso c.Editable AndAlso CanUpdate Then
                    Dim v = Not CBool(View.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                    If r Is Nothing Then r = TryAddNew()
                    If r IsNot Nothing Then SetCellValue(r, c, v)
                ElseIf TypeOf c.View Is DataGridViewButtonColumn Then
                    If r Is Nothing Then r = TryAddNew()
                    If r IsNot Nothing Then ActiveCol = c : Fire(GridEventIds.ClickCellButton, New CellEventArgs(r.Cells.ForColumn(c)))
                End If
            Finally
                EndViewEvent()
            End Try
        End Sub

        Private Sub OnViewDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
            Dim r = RowOfView(e.RowIndex)
            If Sync > 0 OrElse r Is Nothing Then Return
            BeginViewEvent()
            Try
                Fire(GridEventIds.DoubleClickRow, New DoubleClickRowEventArgs)
            Finally
                EndViewEvent()
            End Try
        End Sub

        Private Sub OnViewError(sender As Object, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            If Sync > 0 OrElse (e.Context And (DataGridViewDataErrorContexts.Parsing Or DataGridViewDataErrorContexts.Commit)) = 0 Then Return
            BeginViewEvent()
            Try
                Dim d As New CellDataErrorEventArgs
                Fire(GridEventIds.CellDataError, d)
                ReportError(If(e.Exception, New FormatException("Unable to update the data value.")))
                e.Cancel = d.StayInEditMode
                If Not d.StayInEditMode Then View.CancelEdit()
            Finally
                EndViewEvent()
            End Try
        End Sub

        Private Sub OnViewEditor(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
            Dim g = CType(Host, UltraGrid)
            RemoveHandler e.Control.KeyDown, AddressOf g.EditorKeyDown
            AddHandler e.Control.KeyDown, AddressOf g.EditorKeyDown
            RemoveHandler e.Control.KeyPress, AddressOf g.EditorKeyPress
            AddHandler e.Control.KeyPress, AddressOf g.EditorKeyPress
            ' The cell being edited is the active cell, also when the user typed into it without a click.
            If Active IsNot Nothing AndAlso RowOfView(View.CurrentCell.RowIndex) Is Active Then ActiveCol = ColOfView(View.CurrentCell.ColumnIndex)
            ' A value list offers only the rows its source shows (its filters apply), plus the current text.
            Dim cb = TryCast(e.Control, ComboBox), c = ColOfView(View.CurrentCell.ColumnIndex)
            If cb Is Nothing OrElse c Is Nothing OrElse Not TypeOf c.ValueList Is IValueSource Then Return
            Dim cur = AsText(View.CurrentCell.Value)
            Dim texts = CType(c.ValueList, IValueSource).Pairs(True).Select(Function(p) p.Value).Distinct().ToList()
            If cur <> "" AndAlso Not texts.Contains(cur) Then texts.Insert(0, cur)
            cb.Items.Clear() : cb.Items.AddRange(texts.ToArray())
            cb.SelectedItem = If(cur = "", Nothing, cur)
        End Sub

        Private Sub OnViewSelection(sender As Object, e As EventArgs)
            If Sync > 0 OrElse Not IsGrid Then Return
            For Each r In Order
                r.Sel = False
            Next
            For Each vr As DataGridViewRow In View.SelectedRows
                Dim r = TryCast(vr.Tag, UltraGridRow)
                If r IsNot Nothing Then r.Sel = True
            Next
        End Sub

        Private Sub OnHeaderClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim c = ColOfView(e.ColumnIndex)
            Dim a = CType(Eff(Function(o) o.HeaderClickAction), HeaderClickAction)
            If Sync > 0 OrElse c Is Nothing OrElse e.Button <> MouseButtons.Left OrElse a = HeaderClickAction.Select Then Return
            BeginViewEvent()
            Try
                Dim dir = If(c.SortIndicator = SortIndicator.Ascending, SortIndicator.Descending, SortIndicator.Ascending)
                If Not (a = HeaderClickAction.SortMulti AndAlso (Control.ModifierKeys And Keys.Control) <> 0) Then
                    For Each x In Band.SortedColumns.Items.ToArray()
                        If x IsNot c Then x.SortIndicator = SortIndicator.None
                    Next
                End If
                c.SortIndicator = dir
                Fire(GridEventIds.AfterSortChange, New BandEventArgs)
            Finally
                EndViewEvent()
            End Try
        End Sub
#End Region

    End Class

End Namespace
