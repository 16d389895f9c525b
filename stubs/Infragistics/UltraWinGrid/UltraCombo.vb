' Stand-in for Infragistics.Win.UltraWinGrid.UltraCombo: a text box whose list of rows (the
' bound DataTable, laid out, sorted and filtered like a grid) drops down in a DataGridView.
' Value is the ValueMember of the chosen row, or the typed text when no row matches; Value
' and Text raise their ...Changed events, so both can be data-bound.
Imports System.ComponentModel
Imports System.Linq

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraCombo
        Inherits TextBox
        Implements ISupportInitialize, IGridHost, IValueSource

        Friend ReadOnly Core As GridCore
        Private ReadOnly _grid As New DropList, _btn As New Button
        Private _value As Object, _inText, _setting, _deleting As Boolean
        Private _display, _valueMember As String, _style As UltraComboStyle

        Public Event InitializeLayout(sender As Object, e As InitializeLayoutEventArgs)
        Public Event RowSelected(sender As Object, e As RowSelectedEventArgs)
        Public Event BeforeDropDown As CancelEventHandler
        Public Event AfterCloseUp As EventHandler
        Public Event ValueChanged As EventHandler
        Friend Event SourceChanged As EventHandler

        ' The list drops down inside the form and never takes the focus, which stays in the text box.
        Private Class DropList
            Inherits DataGridView
            Friend Event Picked(row As Integer)
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
            End Sub
            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                Dim h = HitTest(e.X, e.Y)
                If h.Type = DataGridViewHitTestType.Cell Then RaiseEvent Picked(h.RowIndex) Else MyBase.OnMouseDown(e)
            End Sub
        End Class

        Public Sub New()
            Core = New GridCore(Me, _grid, False) With {.DeferView = True}
            With _grid
                .Visible = False : .ReadOnly = True : .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect : .RowHeadersVisible = False
                .BackgroundColor = SystemColors.Window : .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                .TabStop = False
            End With
            _btn.Dock = DockStyle.Right : _btn.Width = 17 : _btn.TabStop = False : _btn.Cursor = Cursors.Default
            Controls.Add(_btn)
            AddHandler _btn.Paint, Sub(s, e) ControlPaint.DrawComboButton(e.Graphics, _btn.ClientRectangle, If(_btn.Enabled, ButtonState.Normal, ButtonState.Inactive))
            AddHandler _btn.Click, Sub()
                                       Focus()
                                       If IsDroppedDown Then CloseUp() Else DropDown()
                                   End Sub
            AddHandler _grid.Picked, AddressOf OnListPick
        End Sub

        Private Sub Fire(id As GridEventIds, e As EventArgs) Implements IGridHost.Fire
            If id = GridEventIds.InitializeLayout Then
                RaiseEvent InitializeLayout(Me, CType(e, InitializeLayoutEventArgs))
                Rematch()
                RaiseEvent SourceChanged(Me, EventArgs.Empty)
            ElseIf id = GridEventIds.AfterRowActivate AndAlso Not _setting Then
                Dim old = _value, r = Core.Active
                _value = RowValue(r) : SetTextQuiet(RowText(r))
                If Focused Then SelectAll()
                RaiseEvent RowSelected(Me, New RowSelectedEventArgs)
                If Not Same(old, _value) Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Public Property DataSource As Object
            Get
                Return Core.Source
            End Get
            Set(value As Object)
                Core.SetSource(value)
                If value Is Nothing Then RaiseEvent SourceChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = value : Rematch() : RaiseEvent SourceChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = value : Rematch() : RaiseEvent SourceChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return Core.Layout
            End Get
        End Property
        Public ReadOnly Property Rows As RowsCollection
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
                WriteSetByCode()
            End Set
        End Property
        Public Property SelectedRow As UltraGridRow
            Get
                Return ActiveRow
            End Get
            Set(value As UltraGridRow)
                ActiveRow = value
            End Set
        End Property
        Public ReadOnly Property IsDroppedDown As Boolean
            Get
                Return _grid.Visible
            End Get
        End Property
        Public Property DropDownStyle As UltraComboStyle
            Get
                Return _style
            End Get
            Set(value As UltraComboStyle)
                _style = value : [ReadOnly] = value = UltraComboStyle.DropDownList
                BackColor = SystemColors.Window
            End Set
        End Property
        ''' <summary>
        ''' Apart from LimitToList, which OnValidating reads, this class only stores these
        ''' properties. On the real control they change how it looks, and the real control calls its
        ''' DrawFilter while painting.
        ''' </summary>
        Public Property LimitToList As Boolean
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property Appearance As New Appearance
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property FlatMode As Boolean
        Public Property SupportThemes As Boolean
        Public Property DrawFilter As IUIElementDrawFilter

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                Dim r = FindRow(value, True)
                SetTextQuiet(If(r IsNot Nothing, RowText(r), AsText(value)))
                Choose(r, value)
                WriteSetByCode()
                Took(Me, value, _value)
            End Set
        End Property

        ' A value or text set by code reaches its row, as EndCurrentEdit takes it on Windows.
        Private Sub WriteSetByCode()
            For Each b As Binding In DataBindings
                Try
                    Dim cur = b.BindingManagerBase.Current
                    Dim sv = TypeDescriptor.GetProperties(cur)(b.BindingMemberInfo.BindingField).GetValue(cur)
                    If Not GridCore.SameValue(sv, _value, GetType(Object)) Then b.WriteValue()
                Catch
                End Try
            Next
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If Core Is Nothing OrElse _inText Then MyBase.Text = value : Return
                SetTextQuiet(value)
                Dim r = FindRow(value, False)
                Choose(r, If(value = "", Nothing, value))
                WriteSetByCode()
                Took(Me, value, Text)
            End Set
        End Property

        ''' <summary>
        ''' Only Dropdown and FirstRowInTheList do anything in this stub, and True comes back for
        ''' every action, including the ones it ignores. The real control also carries out its other
        ''' combo actions, such as closing the list or moving to the next row.
        ''' </summary>
        Public Function PerformAction(action As UltraComboAction) As Boolean
            Select Case action
                Case UltraComboAction.Dropdown : DropDown()
                Case UltraComboAction.FirstRowInTheList
                    Core.EnsureBuilt()
                    If Core.Shown.Count > 0 Then Core.SetActive(Core.Shown(0))
            End Select
            Return True
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Core.Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Core.Initializing = False
            If Core.Source IsNot Nothing Then Core.Bind()
        End Sub

        Private Function Pairs(shownOnly As Boolean) As List(Of KeyValuePair(Of Object, String)) Implements IValueSource.Pairs
            Core.EnsureBuilt()
            Return If(shownOnly, Core.Shown, Core.Order).Select(Function(r) New KeyValuePair(Of Object, String)(RowValue(r), RowText(r))).ToList()
        End Function

        Private Shared Function AsText(v As Object) As String
            Return GridCore.AsText(v)
        End Function

        Private Shared Function Same(a As Object, b As Object) As Boolean
            Return If(GridCore.IsNull(a), GridCore.IsNull(b), Object.Equals(a, b))
        End Function

        Private Function Col(name As String) As UltraGridColumn
            Dim cs = Core.Band.Columns
            If cs.Count = 0 Then Return Nothing
            ' Without a member name: the first column shown, as the combo's own list shows it.
            Return If(If(String.IsNullOrEmpty(name), Nothing, cs.Find(name)), If(cs.Order.Find(Function(c) Not c.Hidden), cs(0)))
        End Function

        Private Function RowValue(r As UltraGridRow) As Object
            Dim c = Col(If(String.IsNullOrEmpty(_valueMember), _display, _valueMember))
            Return If(r Is Nothing OrElse c Is Nothing, Nothing, r.GetValue(c))
        End Function

        Private Function RowText(r As UltraGridRow) As String
            Dim c = Col(If(String.IsNullOrEmpty(_display), _valueMember, _display))
            Return If(r Is Nothing OrElse c Is Nothing, "", Core.CellText(r, c))
        End Function

        ' By value: among all rows. By text: the shown rows, exact match ignoring case.
        Private Function FindRow(v As Object, byValue As Boolean) As UltraGridRow
            Core.EnsureBuilt()
            If GridCore.IsNull(v) OrElse AsText(v) = "" Then Return Nothing
            If byValue Then
                Dim c = Col(If(String.IsNullOrEmpty(_valueMember), _display, _valueMember))
                Return If(c Is Nothing, Nothing, Core.Order.Find(Function(r) GridCore.SameValue(r.GetValue(c), v, c.DataType)))
            End If
            Return Core.Shown.Find(Function(r) String.Equals(RowText(r), CStr(v), StringComparison.OrdinalIgnoreCase))
        End Function

        Private Sub Choose(r As UltraGridRow, fallback As Object)
            Dim oldRow = Core.Active, old = _value
            _setting = True
            Try
                Core.SetActive(r)
            Finally
                _setting = False
            End Try
            _value = If(r IsNot Nothing, RowValue(r), fallback)
            If r IsNot oldRow Then RaiseEvent RowSelected(Me, New RowSelectedEventArgs)
            If Not Same(old, _value) Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        ' After (re)binding, the value (or else the text) picks its row again.
        Private Sub Rematch()
            If Core Is Nothing OrElse Core.List Is Nothing Then Return
            Dim r = If(GridCore.IsNull(_value), FindRow(Text, False), FindRow(_value, True))
            If r Is Nothing Then Return
            SetTextQuiet(RowText(r))
            Choose(r, _value)
        End Sub

        Private Sub SetTextQuiet(t As String)
            If MyBase.Text = t Then Return
            _inText = True
            Try
                MyBase.Text = t
            Finally
                _inText = False
            End Try
        End Sub

        ' Typing completes the text from the first shown row that starts with it.
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Core IsNot Nothing AndAlso Not _inText AndAlso Not _setting AndAlso Focused Then
                Dim typed = MyBase.Text
                Dim r = If(typed = "", Nothing, Core.Shown.Find(Function(x) RowText(x).StartsWith(typed, StringComparison.OrdinalIgnoreCase)))
                If r IsNot Nothing AndAlso Not _deleting AndAlso SelectionStart = typed.Length Then
                    SetTextQuiet(RowText(r))
                    SelectionStart = typed.Length : SelectionLength = MyBase.Text.Length - typed.Length
                End If
                Dim exact = If(r IsNot Nothing AndAlso String.Equals(RowText(r), MyBase.Text, StringComparison.OrdinalIgnoreCase), r, Nothing)
                Choose(exact, If(MyBase.Text = "", Nothing, MyBase.Text))
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            _deleting = e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            Select Case e.KeyCode
                Case Keys.F4
                    If IsDroppedDown Then CloseUp() Else DropDown()
                Case Keys.Down, Keys.Up
                    If e.Alt Then
                        If IsDroppedDown Then CloseUp() Else DropDown()
                    Else
                        Core.EnsureBuilt()
                        Dim i = Math.Max(0, Math.Min(Core.Shown.Count - 1, Core.Shown.IndexOf(Core.Active) + If(e.KeyCode = Keys.Down, 1, -1)))
                        If Core.Shown.Count > 0 Then Core.SetActive(Core.Shown(i)) : Core.ScrollIntoView(Core.Active)
                    End If
                Case Keys.Enter, Keys.Escape
                    If Not IsDroppedDown Then Return
                    CloseUp() : e.SuppressKeyPress = True
                Case Else
                    Return
            End Select
            e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse _style <> UltraComboStyle.DropDownList OrElse Char.IsControl(e.KeyChar) Then Return
            Core.EnsureBuilt()
            Dim n = Core.Shown.Count, s = Core.Shown.IndexOf(Core.Active)
            For k = 1 To n
                Dim r = Core.Shown((s + k + n) Mod n)
                If RowText(r).StartsWith(e.KeyChar.ToString(), StringComparison.OrdinalIgnoreCase) Then Core.SetActive(r) : Exit For
            Next
            e.Handled = True
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If _style = UltraComboStyle.DropDownList AndAlso Enabled Then
                If IsDroppedDown Then CloseUp() Else DropDown()
            End If
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            CloseUp()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            If LimitToList AndAlso Text <> "" AndAlso Core.Active Is Nothing Then e.Cancel = True : Return
            MyBase.OnValidating(e)
        End Sub

        Private Sub DropDown()
            If IsDroppedDown OrElse Not Enabled Then Return
            Dim c As New CancelEventArgs
            RaiseEvent BeforeDropDown(Me, c)
            If c.Cancel Then Return
            Core.DeferView = False : Core.Flush()
            Core.ApplySettings()
            Dim w = _grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).Sum(Function(x) x.Width) + SystemInformation.VerticalScrollBarWidth + 4
            Dim n = Math.Max(1, Math.Min(Core.Shown.Count, 10))
            Dim h = n * _grid.RowTemplate.Height + If(_grid.ColumnHeadersVisible, _grid.ColumnHeadersHeight, 0) + 4
            Dim f = FindForm()
            ' The list opens only inside a form here, so a combo that is not on a form never drops
            ' down. The real control opens its list in a popup window of its own.
            If f Is Nothing Then Return
            If _grid.Parent IsNot f Then f.Controls.Add(_grid)
            Dim p = f.PointToClient(PointToScreen(Point.Empty))
            w = Math.Min(Math.Max(Width, w), f.ClientSize.Width)
            Dim y = p.Y + Height
            If y + h > f.ClientSize.Height AndAlso p.Y > f.ClientSize.Height - y Then y = Math.Max(0, p.Y - h) : h = Math.Min(h, p.Y)
            ' The list is clipped to the form's client area and moved above the box when there is
            ' more room there. The real popup list is not limited by the form's bounds.
            _grid.Bounds = New Rectangle(Math.Max(0, Math.Min(p.X, f.ClientSize.Width - w)), y, w, Math.Min(h, f.ClientSize.Height - y))
            _grid.Visible = True : _grid.BringToFront()
            Core.ScrollIntoView(Core.Active)
            Focus()
        End Sub

        Private Sub CloseUp()
            If Not IsDroppedDown Then Return
            _grid.Visible = False : Core.DeferView = True
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub

        Private Sub OnListPick(row As Integer)
            Dim r = If(row >= 0, TryCast(_grid.Rows(row).Tag, UltraGridRow), Nothing)
            If r Is Nothing Then Return
            Core.SetActive(r)
            CloseUp()
            Focus()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _grid.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
