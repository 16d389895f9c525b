' Stand-in for the Infragistics grid layout objects: layout, band, columns, headers, overrides,
' column filters and sorted columns. Functional settings drive the grid; appearances are stored.
Imports System.ComponentModel
Imports System.Linq

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGridLayout
        Friend ReadOnly Core As GridCore
        Private _fit As AutoFitStyle
        Friend Sub New(core As GridCore)
            Me.Core = core
            Override = New UltraGridOverride(core)
            Bands = New BandsCollection(New UltraGridBand(core))
        End Sub
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Bands As BandsCollection
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public ReadOnly Property RowScrollRegions As New RowScrollRegionsCollection(Me)
        Public Property Appearance As New Appearance
        Public Property ScrollBounds As ScrollBounds
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
        Public Property UseFixedHeaders As Boolean
        Public Property AutoFitStyle As AutoFitStyle
            Get
                Return _fit
            End Get
            Set(value As AutoFitStyle)
                _fit = value : Core.ApplySettings()
            End Set
        End Property
        Public Property AutoFitColumns As Boolean
            Get
                Return _fit = AutoFitStyle.ResizeAllColumns
            End Get
            Set(value As Boolean)
                AutoFitStyle = If(value, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)
            End Set
        End Property
        ''' <summary>
        ''' The body is empty in this stub, so calling it changes nothing. In Infragistics, Reset
        ''' methods return their property to its default value.
        ''' </summary>
        Public Sub ResetColumnChooserEnabled()
        End Sub
    End Class

    Public Class GroupByBox
        Public Property Hidden As Boolean
        Public Property Appearance As New Appearance
        Public Property BandLabelAppearance As New Appearance
        Public Property PromptAppearance As New Appearance
        Public Property BorderStyle As UIElementBorderStyle
    End Class

    Public Class RowScrollRegionsCollection
        Private ReadOnly _r As RowScrollRegion
        Friend Sub New(l As UltraGridLayout)
            _r = New RowScrollRegion(l.Core)
        End Sub
        ''' <summary>
        ''' Every index, including negative ones, returns the same single region here. Infragistics
        ''' keeps a separate region for each split the user or code creates.
        ''' </summary>
        Default Public ReadOnly Property Item(index As Integer) As RowScrollRegion
            Get
                Return _r
            End Get
        End Property
    End Class

    Public Class RowScrollRegion
        Private ReadOnly _c As GridCore
        Friend Sub New(c As GridCore)
            _c = c
        End Sub
        Public Sub ScrollRowIntoView(row As UltraGridRow)
            _c.ScrollIntoView(row)
        End Sub
    End Class

    Public Class UltraGridOverride
        Private ReadOnly _c As GridCore
        Private _hca As HeaderClickAction, _cca As CellClickAction, _upd, _del, _sel As DefaultableBoolean
        Private _str As SelectType, _add As AllowAddNew, _mov As AllowColMoving, _siz As AllowColSizing, _rh As Integer
        Friend Sub New(c As GridCore)
            _c = c
        End Sub
        Public Property HeaderClickAction As HeaderClickAction
            Get
                Return _hca
            End Get
            Set(value As HeaderClickAction)
                _hca = value : _c.ApplySettings()
            End Set
        End Property
        Public Property CellClickAction As CellClickAction
            Get
                Return _cca
            End Get
            Set(value As CellClickAction)
                _cca = value : _c.ApplySettings()
            End Set
        End Property
        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return _upd
            End Get
            Set(value As DefaultableBoolean)
                _upd = value : _c.ApplySettings()
            End Set
        End Property
        Public Property AllowDelete As DefaultableBoolean
            Get
                Return _del
            End Get
            Set(value As DefaultableBoolean)
                _del = value
            End Set
        End Property
        Public Property RowSelectors As DefaultableBoolean
            Get
                Return _sel
            End Get
            Set(value As DefaultableBoolean)
                _sel = value : _c.ApplySettings()
            End Set
        End Property
        Public Property SelectTypeRow As SelectType
            Get
                Return _str
            End Get
            Set(value As SelectType)
                _str = value : _c.ApplySettings()
            End Set
        End Property
        Public Property AllowAddNew As AllowAddNew
            Get
                Return _add
            End Get
            Set(value As AllowAddNew)
                _add = value : _c.ApplySettings() : _c.RequestView()
            End Set
        End Property
        Public Property AllowColMoving As AllowColMoving
            Get
                Return _mov
            End Get
            Set(value As AllowColMoving)
                _mov = value : _c.ApplySettings()
            End Set
        End Property
        Public Property AllowColSizing As AllowColSizing
            Get
                Return _siz
            End Get
            Set(value As AllowColSizing)
                _siz = value : _c.ApplySettings()
            End Set
        End Property
        Public Property DefaultRowHeight As Integer
            Get
                Return _rh
            End Get
            Set(value As Integer)
                _rh = value : _c.ApplySettings() : _c.RequestView()
            End Set
        End Property
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property MinRowHeight As Integer
        Public Property CellPadding As Integer
        Public Property TipStyleScroll As TipStyle
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSizing As RowSizing
        Public Property CellMultiLine As DefaultableBoolean
        Public Property FixedRowStyle As FixedRowStyle
        Public Property FixedRowIndicator As FixedRowIndicator
        Public Property FixedRowSortOrder As FixedRowSortOrder
        Public Property SpecialRowSeparator As SpecialRowSeparator
        Public Property FixedRowsLimit As Integer
        Public Property SummaryFooterCaptionVisible As DefaultableBoolean
        Public Property RowSelectorHeaderStyle As RowSelectorHeaderStyle
        Public Property HeaderAppearance As New Appearance
        Public Property RowAppearance As New Appearance
        Public Property RowAlternateAppearance As New Appearance
        Public Property ActiveRowAppearance As New Appearance
        Public Property ActiveCellAppearance As New Appearance
        Public Property CellAppearance As New Appearance
        Public Property TemplateAddRowAppearance As New Appearance
        Public Property CardAreaAppearance As New Appearance
        Public Property GroupByRowAppearance As New Appearance
        Public Property EditCellAppearance As New Appearance
        Public Property SelectedRowAppearance As New Appearance
        Public Property SummaryValueAppearance As New Appearance
        Public Property RowSelectorAppearance As New Appearance
        Public Property AddRowCellAppearance As New Appearance
        Public Property FixedRowAppearance As New Appearance
    End Class

    Public Class BandsCollection
        Private ReadOnly _b As UltraGridBand
        Friend Sub New(b As UltraGridBand)
            _b = b
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                ' This stub has a single band, so only index 0 works and any other index throws.
                ' Infragistics keeps one band for each level of hierarchical data, so child bands
                ' are reachable there.
                If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return _b
            End Get
        End Property
    End Class

    Public Class UltraGridBand
        Friend ReadOnly Core As GridCore
        Friend Sub New(core As GridCore)
            Me.Core = core
            Override = New UltraGridOverride(core)
            Columns = New ColumnsCollection(Me)
            ColumnFilters = New ColumnFiltersCollection(Me)
            SortedColumns = New SortedColumnsCollection(Me)
        End Sub
        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property ColumnFilters As ColumnFiltersCollection
        Public ReadOnly Property SortedColumns As SortedColumnsCollection
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Summaries As New SummarySettingsCollection
        Public Property ScrollTipField As String
        Public ReadOnly Property Index As Integer
            Get
                Return 0
            End Get
        End Property
        Private _hdr As Boolean = True
        Public Property ColHeadersVisible As Boolean
            Get
                Return _hdr
            End Get
            Set(value As Boolean)
                _hdr = value : Core.ApplySettings()
            End Set
        End Property
        Public Function AddNew() As UltraGridRow
            Return Core.AddNew()
        End Function
    End Class

    Public Class ColumnsCollection
        Implements IEnumerable
        Friend ReadOnly Band As UltraGridBand
        Friend ReadOnly Items As New List(Of UltraGridColumn)
        Friend Order As New List(Of UltraGridColumn)
        Friend Sub New(b As UltraGridBand)
            Band = b
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return Items(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return c
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
        Friend Function Find(key As String) As UltraGridColumn
            Return Items.Find(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        ' Columns follow the bound list's properties; a column kept across a rebind keeps its settings.
        Friend Sub Sync(props As PropertyDescriptorCollection)
            Dim old As New List(Of UltraGridColumn)(Items)
            Items.Clear()
            If props IsNot Nothing Then
                For Each p As PropertyDescriptor In props
                    Dim c = old.Find(Function(x) x.Key = p.Name)
                    If c Is Nothing Then c = New UltraGridColumn(Band, p.Name)
                    c.Prop = p : c.Idx = Items.Count
                    Items.Add(c)
                Next
            End If
            Dim ord = Order.FindAll(Function(c) Items.Contains(c))
            ord.AddRange(Items.FindAll(Function(c) Not ord.Contains(c)))
            Order = ord
            Band.SortedColumns.Items.RemoveAll(Function(c) Not Items.Contains(c))
            Band.ColumnFilters.Prune()
        End Sub

        Friend Sub Move(c As UltraGridColumn, pos As Integer)
            Order.Remove(c)
            Order.Insert(Math.Max(0, Math.Min(pos, Order.Count)), c)
            Band.Core.RequestColumns()
        End Sub
    End Class

    Public Class UltraGridColumn
        Friend ReadOnly Band As UltraGridBand
        Friend Prop As PropertyDescriptor
        Friend Idx As Integer
        Friend View As DataGridViewColumn
        Private _hidden As Boolean, _width, _max As Integer, _style As ColumnStyle, _vl As Object
        Private _act As Activation, _cca As CellClickAction, _sort As SortIndicator, _fmt, _mask As String

        Friend Sub New(b As UltraGridBand, key As String)
            Band = b : Me.Key = key
            Header = New ColumnHeader(Me)
        End Sub
        Public ReadOnly Property Key As String
        Public ReadOnly Property Header As ColumnHeader
        Public Property DefaultCellValue As Object
        Public Property MaskDisplayMode As Object
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property ExcludeFromColumnChooser As ExcludeFromColumnChooser
        Public ReadOnly Property Index As Integer
            Get
                Return Idx
            End Get
        End Property
        Friend ReadOnly Property DataType As Type
            Get
                Return If(Prop Is Nothing, GetType(Object), Prop.PropertyType)
            End Get
        End Property
        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value
                If View IsNot Nothing AndAlso View.Visible = value Then Band.Core.RequestColumns()
            End Set
        End Property
        Public Property Width As Integer
            Get
                If View IsNot Nothing Then Return View.Width
                Return If(_width > 0, _width, 100)
            End Get
            Set(value As Integer)
                _width = value
                If View IsNot Nothing AndAlso value > 0 Then View.Width = value
            End Set
        End Property
        Public Property MaxLength As Integer
            Get
                Return _max
            End Get
            Set(value As Integer)
                _max = value
                Dim t = TryCast(View, DataGridViewTextBoxColumn)
                If t IsNot Nothing AndAlso value > 0 Then t.MaxInputLength = value
            End Set
        End Property
        Public Property Format As String
            Get
                Return _fmt
            End Get
            Set(value As String)
                _fmt = value : Band.Core.RequestColumns()
            End Set
        End Property
        Public Property MaskInput As String
            Get
                Return _mask
            End Get
            Set(value As String)
                _mask = value : Band.Core.RequestColumns()
            End Set
        End Property
        Public Property Style As ColumnStyle
            Get
                Return _style
            End Get
            Set(value As ColumnStyle)
                _style = value : Band.Core.RequestColumns()
            End Set
        End Property
        Public Property ValueList As Object
            Get
                Return _vl
            End Get
            Set(value As Object)
                _vl = value : Band.Core.RequestColumns()
            End Set
        End Property
        Public Property CellActivation As Activation
            Get
                Return _act
            End Get
            Set(value As Activation)
                _act = value : Band.Core.ApplySettings()
            End Set
        End Property
        Public Property CellClickAction As CellClickAction
            Get
                Return _cca
            End Get
            Set(value As CellClickAction)
                _cca = value : Band.Core.ApplySettings()
            End Set
        End Property
        Public Property SortIndicator As SortIndicator
            Get
                Return _sort
            End Get
            Set(value As SortIndicator)
                _sort = value
                Dim l = Band.SortedColumns.Items
                If value = SortIndicator.None Then
                    l.Remove(Me)
                ElseIf Not l.Contains(Me) Then
                    l.Add(Me)
                End If
                Band.Core.Resort()
            End Set
        End Property
        Friend ReadOnly Property Editable As Boolean
            Get
                Return _act = Activation.AllowEdit AndAlso _cca <> CellClickAction.RowSelect
            End Get
        End Property
        Public Function GetRelatedVisibleColumn(relation As VisibleRelation) As UltraGridColumn
            Dim v = Band.Columns.Order.FindAll(Function(c) Not c.Hidden)
            If v.Count = 0 Then Return Nothing
            ' Only First is handled on its own. Every other relation, Next and Previous included,
            ' returns the last visible column here. Infragistics resolves Next and Previous
            ' relative to this column's visible position.
            Return If(relation = VisibleRelation.First, v(0), v(v.Count - 1))
        End Function
    End Class

    Public Class ColumnHeader
        Private ReadOnly _col As UltraGridColumn
        Private _cap As String
        Friend Sub New(c As UltraGridColumn)
            _col = c
        End Sub
        Public Property ToolTipText As String
        Public Property Appearance As New Appearance
        Public Property Caption As String
            Get
                Return If(_cap, _col.Key)
            End Get
            Set(value As String)
                _cap = value
                If _col.View IsNot Nothing Then _col.View.HeaderText = Caption
            End Set
        End Property
        Public Property VisiblePosition As Integer
            Get
                Return _col.Band.Columns.Order.IndexOf(_col)
            End Get
            Set(value As Integer)
                _col.Band.Columns.Move(_col, value)
            End Set
        End Property
    End Class

    Public Class ColumnFiltersCollection
        Private ReadOnly _band As UltraGridBand
        Private ReadOnly _f As New Dictionary(Of UltraGridColumn, ColumnFilter)
        Friend Sub New(b As UltraGridBand)
            _band = b
        End Sub
        Default Public ReadOnly Property Item(key As String) As ColumnFilter
            Get
                Return ForColumn(_band.Columns(key))
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As ColumnFilter
            Get
                Return ForColumn(_band.Columns(index))
            End Get
        End Property
        Private Function ForColumn(c As UltraGridColumn) As ColumnFilter
            Dim f As ColumnFilter = Nothing
            If Not _f.TryGetValue(c, f) Then f = New ColumnFilter(_band.Core, c) : _f(c) = f
            Return f
        End Function
        Public Sub ClearAllFilters()
            For Each f In _f.Values
                f.FilterConditions.Items.Clear()
            Next
            _band.Core.Refilter()
        End Sub
        Friend Function Passes(r As UltraGridRow) As Boolean
            For Each f In _f.Values
                If Not f.Passes(r) Then Return False
            Next
            Return True
        End Function
        Friend Sub Prune()
            For Each c In _f.Keys.Where(Function(k) Not _band.Columns.Items.Contains(k)).ToList()
                _f.Remove(c)
            Next
        End Sub
    End Class

    Public Class ColumnFilter
        Friend ReadOnly Column As UltraGridColumn
        Friend Sub New(core As GridCore, c As UltraGridColumn)
            Column = c
            FilterConditions = New FilterConditionsCollection(core)
        End Sub
        Public ReadOnly Property FilterConditions As FilterConditionsCollection
        Public Sub ClearFilterConditions()
            FilterConditions.Clear()
        End Sub

        ' All conditions of a column must hold. Equals compares after converting the operand to
        ' the column's type, else as text without case; Like uses * and ? wildcards.
        Friend Function Passes(r As UltraGridRow) As Boolean
            Dim v = r.GetValue(Column)
            For Each fc In FilterConditions.Items
                Dim ok As Boolean
                If fc.Op = FilterComparisionOperator.Like Then
                    ok = LCase(GridCore.AsText(v)) Like LCase(GridCore.AsText(fc.Value))
                Else
                    ' Any operator other than Like counts as "not equal" here. For example,
                    ' GreaterThan with an operand of 5 passes every row whose value is not 5.
                    ' Infragistics evaluates the comparison, string and range operators by their
                    ' own meaning.
                    ok = GridCore.SameValue(v, fc.Value, Column.DataType) = (fc.Op = FilterComparisionOperator.Equals)
                End If
                If Not ok Then Return False
            Next
            Return True
        End Function
    End Class

    Public Class FilterCondition
        Friend Op As FilterComparisionOperator, Value As Object
    End Class

    Public Class FilterConditionsCollection
        Private ReadOnly _c As GridCore
        Friend ReadOnly Items As New List(Of FilterCondition)
        Friend Sub New(c As GridCore)
            _c = c
        End Sub
        Public Function Add(op As FilterComparisionOperator, compareValue As Object) As FilterCondition
            Dim f As New FilterCondition With {.Op = op, .Value = compareValue}
            Items.Add(f) : _c.Refilter()
            Return f
        End Function
        Public Sub Clear()
            Items.Clear() : _c.Refilter()
        End Sub
    End Class

    Public Class SortedColumnsCollection
        Private ReadOnly _b As UltraGridBand
        Friend ReadOnly Items As New List(Of UltraGridColumn)
        Friend Sub New(b As UltraGridBand)
            _b = b
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return Items(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    Public Class SummarySettings
        Public Property DisplayFormat As String
        Friend Property Type As SummaryType
        Friend Property Column As UltraGridColumn
        Public ReadOnly Property SourceColumn As UltraGridColumn
            Get
                Return Column
            End Get
        End Property
    End Class

    Public Class SummarySettingsCollection
        Private ReadOnly _l As New List(Of SummarySettings)
        Default Public ReadOnly Property Item(index As Integer) As SummarySettings
            Get
                Return _l(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _l.Count
            End Get
        End Property
        Public Function Add(type As SummaryType, column As UltraGridColumn) As SummarySettings
            Dim s As New SummarySettings With {.Type = type, .Column = column}
            _l.Add(s)
            Return s
        End Function
        Public Sub Clear()
            _l.Clear()
        End Sub
    End Class

End Namespace
