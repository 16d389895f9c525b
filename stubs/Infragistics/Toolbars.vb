' Stand-in for Infragistics.Win.UltraWinToolbars: the designer's tool tree becomes real WinForms
' menus and toolbars (MenuStrip, ToolStrip, ContextMenuStrip) in the form's dock areas.
' Tools of one key share one SharedProps; clicks, Enter in a text box tool and shortcuts raise ToolClick.
Imports System.ComponentModel
Imports System.Linq
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Left = 0
        Top = 1
        Right = 2
        Bottom = 3
    End Enum
    Public Enum ToolDisplayStyle
        [Default] = 0
        ImageOnlyOnToolbars = 1
        TextOnlyAlways = 2
        ImageAndText = 3
    End Enum
    Public Enum ToolbarStyle
        [Default] = 0
        Office2003 = 1
        Office2007 = 2
    End Enum
    Public Enum MenuAnimationStyle
        None = 0
        Random = 1
    End Enum
    Public Enum PopupStyle
        Menu = 0
        Toolbar = 1
    End Enum
    Public Enum ToolbarEventIds
        AfterToolCheckedChange = 0
    End Enum

    Public Class SharedProps
        Friend Tool As ToolBase
        Private _caption, _tip As String
        Private _enabled As Boolean = True, _visible As Boolean = True
        Private _shortcut As Shortcut
        Friend Sub New(t As ToolBase)
            Tool = t
        End Sub
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = v : Tool.Changed()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(v As Boolean)
                _enabled = v : Tool.Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : Tool.Changed()
            End Set
        End Property
        Public Property ToolTipText As String
            Get
                Return _tip
            End Get
            Set(v As String)
                _tip = v : Tool.Changed()
            End Set
        End Property
        Public Property Shortcut As Shortcut
            Get
                Return _shortcut
            End Get
            Set(v As Shortcut)
                _shortcut = v : Tool.Changed()
            End Set
        End Property
        Public Property Tag As Object
        Public Property Category As String
        Public Property DisplayStyle As ToolDisplayStyle
        Public Property Width As Integer
        ''' <summary>
        ''' No code in this stub reads these appearances or DisplayStyle, so each tool item shows
        ''' only its caption without an image. The Infragistics toolbars draw the image of these
        ''' appearances, as the display style asks.
        ''' </summary>
        Public ReadOnly Property AppearancesSmall As New AppearanceHolder
        Public ReadOnly Property AppearancesLarge As New AppearanceHolder
    End Class

    Public Class InstanceProps
        Friend Tool As ToolBase
        Private _visible As Boolean = True
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : Tool.Changed()
            End Set
        End Property
        Public Property IsFirstInGroup As Boolean
        Public Property Width As Integer
        Public Property RecentlyUsed As Boolean
    End Class

    Public MustInherit Class ToolBase
        Private ReadOnly _shared As SharedProps
        Friend Root As ToolBase
        Friend Manager As UltraToolbarsManager
        Friend _owningMenu As PopupMenuTool

        Protected Sub New(key As String)
            Me.Key = key
            _shared = New SharedProps(Me)
            InstanceProps = New InstanceProps With {.Tool = Me}
        End Sub
        Public ReadOnly Property Key As String
        Public ReadOnly Property InstanceProps As InstanceProps
        Public Property Tag As Object
        ''' <summary>The props of the manager's tool of this key, shared by all its instances.</summary>
        Public ReadOnly Property SharedProps As SharedProps
            Get
                Return If(Root, Me)._shared
            End Get
        End Property
        Public ReadOnly Property SharedPropsInternal As SharedProps
            Get
                Return SharedProps
            End Get
        End Property
        ''' <summary>The popup menu tool this instance was clicked in (Nothing on a toolbar).</summary>
        Public ReadOnly Property OwningMenu As PopupMenuTool
            Get
                Return _owningMenu
            End Get
        End Property
        Friend ReadOnly Property Main As ToolBase
            Get
                Return If(Root, Me)
            End Get
        End Property
        Friend Sub Changed()
            Dim m = If(Main.Manager, Manager)
            If m IsNot Nothing Then m.Sync(Key)
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class StateButtonTool
        Inherits ButtonTool
        Private _checked As Boolean
        Public Sub New(key As String, optionSetKey As String)
            MyBase.New(key)
            Me.OptionSetKey = optionSetKey
        End Sub
        ''' <summary>
        ''' OptionSetKey is only stored here. Checking one state button does not uncheck the others
        ''' of the same option set, unlike the library, where the tools of an option set are
        ''' mutually exclusive.
        ''' </summary>
        Public ReadOnly Property OptionSetKey As String
        Public Property Checked As Boolean
            Get
                Return CType(Main, StateButtonTool)._checked
            End Get
            Set(v As Boolean)
                CType(Main, StateButtonTool)._checked = v : Changed()
            End Set
        End Property
    End Class

    Public Class TextBoxTool
        Inherits ToolBase
        Private _text As String = ""
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
        Public Property Text As String
            Get
                Return CType(Main, TextBoxTool)._text
            End Get
            Set(v As String)
                CType(Main, TextBoxTool)._text = If(v, "") : Changed()
            End Set
        End Property
        Friend Sub TextFromUser(t As String)
            CType(Main, TextBoxTool)._text = t
        End Sub
    End Class

    Public Class FontListTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
        ''' <summary>
        ''' This stub gives a font list tool no font drop-down: MakeItem turns it into a plain
        ''' button or menu item that raises ToolClick. The library's FontListTool shows a list of
        ''' installed font names.
        ''' </summary>
        Public Property Text As String
    End Class

    Public Class ControlContainerTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
        Public Property Control As Control
    End Class

    Public Class MdiWindowListTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
        Public ReadOnly Property Tools As New ToolsCollection(Nothing)
        Public ReadOnly Property Settings As New PopupMenuSettings
    End Class

    Public Class PopupMenuSettings
        Public Property IsSideStripVisible As DefaultableBoolean
        Public Property PopupStyle As PopupStyle
        Public Property SideStripAppearance As New Appearance
        Public Property SideStripText As String
    End Class

    Public Class ToolsCollection
        Inherits ObjectModel.Collection(Of ToolBase)
        Private ReadOnly _owner As UltraToolbarsManager
        Friend Sub New(owner As UltraToolbarsManager)
            _owner = owner
        End Sub
        Public Sub AddRange(tools As ToolBase())
            For Each t In tools
                Add(t)
                If _owner IsNot Nothing Then t.Manager = _owner
            Next
        End Sub
        ' Keys are found without regard to case, as the forms write them both ways.
        Default Public Overloads ReadOnly Property Item(key As String) As ToolBase
            Get
                Dim t = Find(key)
                If t Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return t
            End Get
        End Property
        Friend Function Find(key As String) As ToolBase
            For Each t In Me
                If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
            Return Nothing
        End Function
    End Class

    Public Class ToolbarSettingsBase
        Public Property ToolDisplayStyle As ToolDisplayStyle
        Public Property AllowCustomize As DefaultableBoolean
        Public Property AllowDockBottom As DefaultableBoolean
        Public Property AllowDockLeft As DefaultableBoolean
        Public Property AllowDockRight As DefaultableBoolean
        Public Property AllowDockTop As DefaultableBoolean
        Public Property AllowFloating As DefaultableBoolean
        Public Property AllowHiding As DefaultableBoolean
        Public Property CaptionPlacement As TextPlacement
        Public Property FillEntireRow As DefaultableBoolean
    End Class

    Public Class UltraToolbar
        Private _pos As DockedPosition = DockedPosition.Top
        Private _visible As Boolean = True
        Friend Manager As UltraToolbarsManager
        Friend Strip As ToolStrip
        Public Sub New(key As String)
            Me.Key = key
            Tools = New ToolsCollection(Nothing)
        End Sub
        Public ReadOnly Property Key As String
        Public Property Text As String
        Public ReadOnly Property Tools As ToolsCollection
        Public ReadOnly Property NonInheritedTools As ToolsCollection
            Get
                Return Tools
            End Get
        End Property
        Public Property IsMainMenuBar As Boolean
        Public ReadOnly Property Settings As New ToolbarSettingsBase
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property FloatingLocation As Point
        Public Property FloatingSize As Size
        Public Property DockedPosition As DockedPosition
            Get
                Return _pos
            End Get
            Set(v As DockedPosition)
                If v = _pos Then Return
                _pos = v
                If Manager IsNot Nothing Then Manager.Place(Me)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                If Strip IsNot Nothing Then Strip.Visible = v : Strip.Parent?.PerformLayout()
            End Set
        End Property
    End Class

    Public Class UltraToolbarsCollection
        Inherits ObjectModel.Collection(Of UltraToolbar)
        Private ReadOnly _owner As UltraToolbarsManager
        Friend Sub New(owner As UltraToolbarsManager)
            _owner = owner
        End Sub
        Public Sub AddRange(bars As UltraToolbar())
            For Each b In bars
                Add(b) : b.Manager = _owner
            Next
        End Sub
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub
        Public ReadOnly Property Tool As ToolBase
    End Class
    Public Class ToolDropdownEventArgs
        Inherits EventArgs
        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub
        Public ReadOnly Property Tool As ToolBase
    End Class
    Public Class BeforeToolDropdownEventArgs
        Inherits EventArgs
    End Class

    Public Class ToolbarsEventManager
        Private ReadOnly _off As New HashSet(Of ToolbarEventIds)
        ''' <summary>
        ''' The ids collected in _off are never read by this stub, so disabling an event here does
        ''' not stop it, unlike the library, where a disabled event is not raised.
        ''' </summary>
        Public Sub SetEnabled(id As ToolbarEventIds, enabled As Boolean)
            If enabled Then _off.Remove(id) Else _off.Add(id)
        End Sub
    End Class

    ''' <summary>A form's edge where the manager's toolbars of that DockedPosition are placed.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel
        Private _pos As DockedPosition
        Private _mgr As UltraToolbarsManager
        Public Property DockedPosition As DockedPosition
            Get
                Return _pos
            End Get
            Set(v As DockedPosition)
                _pos = v
                Dock = {DockStyle.Left, DockStyle.Top, DockStyle.Right, DockStyle.Bottom}(v)
            End Set
        End Property
        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return _mgr
            End Get
            Set(v As UltraToolbarsManager)
                _mgr = v
                If v IsNot Nothing Then v.Areas.Add(Me)
            End Set
        End Property
        Friend ReadOnly Property Horizontal As Boolean
            Get
                Return _pos = DockedPosition.Top OrElse _pos = DockedPosition.Bottom
            End Get
        End Property
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim s = 0
            For Each c As Control In Controls
                If TypeOf c.Tag Is UltraToolbar AndAlso CType(c.Tag, UltraToolbar).Visible Then s += If(Horizontal, c.Height, c.Width)
            Next
            If Horizontal Then Height = s Else Width = s
        End Sub
    End Class

    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Private Shared ReadOnly Live As New List(Of UltraToolbarsManager)
        Private Shared _filter As KeyFilter
        Friend ReadOnly Areas As New List(Of UltraToolbarsDockArea)
        Private ReadOnly _items As New List(Of ToolStripItem)
        Private ReadOnly _contexts As New List(Of KeyValuePair(Of Control, String))
        Private _built As Boolean

        Public Event ToolClick(sender As Object, e As ToolClickEventArgs)
        Public Event BeforeToolDropdown(sender As Object, e As BeforeToolDropdownEventArgs)
        Public Event AfterToolDropdown(sender As Object, e As ToolDropdownEventArgs)

        Public Sub New()
            Tools = New ToolsCollection(Me)
            Toolbars = New UltraToolbarsCollection(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
        Public ReadOnly Property Toolbars As UltraToolbarsCollection
        Public ReadOnly Property ToolbarSettings As New ToolbarSettingsBase
        Public ReadOnly Property EventManager As New ToolbarsEventManager
        Public Property DockWithinContainer As Control
        Public Property DockWithinContainerBaseType As Type
        Public Property DesignerFlags As Integer
        Public Property ShowFullMenusDelay As Integer
        Public Property ImageSizeSmall As Size
        Public Property Style As ToolbarStyle
        Public Property MdiMergeable As Boolean
        Public Property LockToolbars As Boolean
        Public Property ShowQuickCustomizeButton As Boolean
        Public Property AlwaysShowMenusExpanded As DefaultableBoolean
        Public Property FloatingToolbarFadeDelay As Integer
        Public Property MenuAnimationStyle As MenuAnimationStyle
        Public Property ShowFontNamesInFont As Boolean
        Public Property RightAlignedMenus As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _built Then Return
            _built = True
            ' The screen's fields, all made by now and bound later, write only when changed.
            BoundFields.Watch(TryCast(DockWithinContainer, Form))
            For Each bar In Toolbars
                Dim strip As ToolStrip = If(bar.IsMainMenuBar, New MenuStrip(), New ToolStrip())
                strip.GripStyle = ToolStripGripStyle.Hidden
                strip.Tag = bar : strip.Text = bar.Text : strip.Visible = bar.Visible
                bar.Strip = strip
                Fill(strip.Items, bar.Tools, Nothing, bar.IsMainMenuBar, 0)
                If bar.IsMainMenuBar AndAlso TypeOf DockWithinContainer Is Form Then
                    CType(DockWithinContainer, Form).MainMenuStrip = CType(strip, MenuStrip)
                End If
            Next
            ' Only DockedRow orders the strips here, and each strip docks as its own full row or
            ' column of its area. DockedColumn, which the library uses to place several toolbars
            ' side by side in one row, is ignored, as are the floating location and size.
            For Each bar In Toolbars.OrderBy(Function(b) b.DockedRow)
                Place(bar)
            Next
            For Each kv In _contexts
                Context(kv.Key, kv.Value)
            Next
            SyncLock Live
                Live.Add(Me)
                If _filter Is Nothing Then _filter = New KeyFilter : Application.AddMessageFilter(_filter)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Both BeginUpdate and EndUpdate are empty in this stub, so changes made between them
        ''' apply at once. The Infragistics manager holds back its updates until EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub
        Public Sub EndUpdate()
        End Sub

        ''' <summary>Shows the popup tool <paramref name="key"/> as the control's context menu.</summary>
        Public Sub SetContextMenuUltra(control As Control, key As String)
            If _built Then Context(control, key) Else _contexts.Add(New KeyValuePair(Of Control, String)(control, key))
        End Sub

        Private Sub Context(control As Control, key As String)
            Dim pop = TryCast(Tools.Find(key), PopupMenuTool)
            If pop Is Nothing Then Return
            Dim cms As New ContextMenuStrip()
            Fill(cms.Items, pop.Tools, pop, True, 1)
            AddHandler cms.Opening, Sub() Dropping(cms.Items)
            AddHandler cms.Opened, Sub() Dropped(pop)
            control.ContextMenuStrip = cms
        End Sub

        ' Adds one item per tool instance; popup tools get their own tool's instances as sub-items.
        Private Sub Fill(target As ToolStripItemCollection, tools As ToolsCollection, owner As PopupMenuTool, menu As Boolean, depth As Integer)
            For Each inst In tools
                inst.Manager = Me
                inst._owningMenu = owner
                Dim r = Me.Tools.Find(inst.Key)
                If r IsNot inst Then inst.Root = r
                If inst.InstanceProps.IsFirstInGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                Dim item = MakeItem(inst, menu, depth)
                item.Tag = inst
                target.Add(item)
                _items.Add(item)
                Apply(item)
            Next
        End Sub

        Private Function MakeItem(inst As ToolBase, menu As Boolean, depth As Integer) As ToolStripItem
            Dim main = inst.Main
            If TypeOf main Is PopupMenuTool Then
                Dim pop = CType(main, PopupMenuTool)
                Dim dd As ToolStripDropDownItem
                If menu OrElse depth > 0 Then dd = New ToolStripMenuItem() Else dd = New ToolStripDropDownButton()
                If depth < 8 Then Fill(dd.DropDownItems, pop.Tools, pop, True, depth + 1)
                AddHandler dd.DropDownOpening, Sub() Dropping(dd.DropDownItems)
                AddHandler dd.DropDownOpened, Sub() Dropped(pop)
                Return dd
            ElseIf TypeOf main Is TextBoxTool Then
                Dim tb As New ToolStripTextBox()
                Dim w = If(inst.InstanceProps.Width > 0, inst.InstanceProps.Width, main.SharedProps.Width)
                If w > 0 Then tb.AutoSize = False : tb.Size = New Size(w, tb.Height)
                AddHandler tb.TextChanged, Sub() CType(main, TextBoxTool).TextFromUser(tb.Text)
                AddHandler tb.KeyDown, Sub(s, e)
                                           If e.KeyCode = Keys.Enter Then e.Handled = True : e.SuppressKeyPress = True : Click(inst)
                                       End Sub
                Return tb
            ElseIf TypeOf main Is ControlContainerTool AndAlso CType(main, ControlContainerTool).Control IsNot Nothing Then
                Dim host As New ToolStripControlHost(CType(main, ControlContainerTool).Control)
                Dim w = If(inst.InstanceProps.Width > 0, inst.InstanceProps.Width, main.SharedProps.Width)
                If w > 0 Then host.AutoSize = False : host.Size = New Size(w, host.Height)
                Return host
            ElseIf TypeOf main Is MdiWindowListTool Then
                Return New ToolStripSeparator()
            End If
            Dim it As ToolStripItem
            If menu OrElse depth > 0 Then it = New ToolStripMenuItem() Else it = New ToolStripButton()
            AddHandler it.Click, Sub() Click(inst)
            Return it
        End Function

        Private Sub Click(inst As ToolBase)
            If Not inst.SharedProps.Enabled Then Return
            Dim sb = TryCast(inst, StateButtonTool)
            If sb IsNot Nothing Then sb.Checked = Not sb.Checked
            ' A value typed in the focused field reaches its row first, as EndCurrentEdit takes it on Windows.
            Dim c = TryCast(DockWithinContainer, ContainerControl)?.ActiveControl
            Do While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
                c = CType(c, ContainerControl).ActiveControl
            Loop
            If c IsNot Nothing Then
                For Each b As Binding In c.DataBindings
                    Try
                        Dim cur = b.BindingManagerBase.Current
                        Dim typed = TypeDescriptor.GetProperties(c).Find(b.PropertyName, True).GetValue(c)
                        Dim stored = TypeDescriptor.GetProperties(cur).Find(b.BindingMemberInfo.BindingField, True).GetValue(cur)
                        If Convert.ToString(typed) <> Convert.ToString(stored) Then b.WriteValue()
                    Catch
                    End Try
                Next
            End If
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(inst))
        End Sub

        Private Sub Dropping(items As ToolStripItemCollection)
            RaiseEvent BeforeToolDropdown(Me, New BeforeToolDropdownEventArgs())
            For i = items.Count - 1 To 0 Step -1
                If "mdi".Equals(items(i).Tag) Then items.RemoveAt(i)
            Next
            Dim f = TryCast(DockWithinContainer, Form)
            For i = items.Count - 1 To 0 Step -1
                If TypeOf items(i).Tag Is MdiWindowListTool AndAlso f IsNot Nothing Then
                    For Each child In f.MdiChildren.Reverse()
                        Dim c = child
                        Dim mi As New ToolStripMenuItem(c.Text) With {.Tag = "mdi", .Checked = c Is f.ActiveMdiChild}
                        AddHandler mi.Click, Sub() c.Activate()
                        items.Insert(i + 1, mi)
                    Next
                End If
            Next
        End Sub

        Private Sub Dropped(pop As PopupMenuTool)
            RaiseEvent AfterToolDropdown(Me, New ToolDropdownEventArgs(pop))
        End Sub

        ' Puts the toolbar's strip into the dock area of its DockedPosition.
        Friend Sub Place(bar As UltraToolbar)
            If bar.Strip Is Nothing Then Return
            Dim area = Areas.FirstOrDefault(Function(a) a.DockedPosition = bar.DockedPosition)
            If area Is Nothing AndAlso DockWithinContainer IsNot Nothing Then
                area = New UltraToolbarsDockArea() With {.DockedPosition = bar.DockedPosition}
                area.ToolbarsManager = Me
                DockWithinContainer.Controls.Add(area)
            End If
            If area Is Nothing Then Return
            bar.Strip.Dock = If(area.Horizontal, DockStyle.Top, DockStyle.Left)
            area.Controls.Add(bar.Strip)
            bar.Strip.BringToFront()
            area.PerformLayout()
        End Sub

        Friend Sub Sync(key As String)
            For Each it In _items
                If CType(it.Tag, ToolBase).Key = key Then Apply(it)
            Next
        End Sub

        Private Shared Sub Apply(item As ToolStripItem)
            Dim inst = CType(item.Tag, ToolBase)
            Dim sp = inst.SharedProps
            If TypeOf item Is ToolStripTextBox Then
                Dim t = CType(inst, TextBoxTool).Text
                If item.Text <> t Then item.Text = t
            ElseIf Not TypeOf item Is ToolStripControlHost Then
                item.Text = sp.Caption
            End If
            item.ToolTipText = sp.ToolTipText
            item.Enabled = sp.Enabled
            ' A tool shown again is laid out again (Mono's strip lays out anew only items it has placed).
            Dim avail = sp.Visible AndAlso inst.InstanceProps.Visible AndAlso Not TypeOf inst Is MdiWindowListTool
            If item.Available <> avail Then item.Available = avail : item.Owner?.PerformLayout()
            Dim sb = TryCast(inst, StateButtonTool)
            If TypeOf item Is ToolStripMenuItem Then
                Dim mi = CType(item, ToolStripMenuItem)
                If sb IsNot Nothing Then mi.Checked = sb.Checked
                mi.ShortcutKeyDisplayString = If(sp.Shortcut = Shortcut.None, Nothing, New KeysConverter().ConvertToString(CType(sp.Shortcut, Keys)))
            ElseIf TypeOf item Is ToolStripButton AndAlso sb IsNot Nothing Then
                CType(item, ToolStripButton).Checked = sb.Checked
            End If
        End Sub

        ' A shortcut pressed in the container's form (or one of its MDI children) clicks its tool.
        Private Function TryShortcut(form As Form, keys As Keys) As Boolean
            If DockWithinContainer Is Nothing OrElse DockWithinContainer.IsDisposed Then Return False
            If DockWithinContainer.FindForm() IsNot form Then Return False
            For Each it In _items
                Dim inst = CType(it.Tag, ToolBase)
                If inst.SharedProps.Shortcut <> Shortcut.None AndAlso CType(inst.SharedProps.Shortcut, Keys) = keys _
                   AndAlso inst.SharedProps.Enabled AndAlso inst.SharedProps.Visible Then
                    Click(inst)
                    Return True
                End If
            Next
            Return False
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            SyncLock Live
                Live.Remove(Me)
            End SyncLock
            MyBase.Dispose(disposing)
        End Sub

        Private Class KeyFilter
            Implements IMessageFilter
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg <> &H100 AndAlso m.Msg <> &H104 Then Return False
                Dim keys = CType(m.WParam.ToInt32() And &HFFFF, Keys) Or Control.ModifierKeys
                Dim f = Control.FromHandle(m.HWnd)?.FindForm()
                While f IsNot Nothing
                    For Each mgr In Live.ToArray()
                        If mgr.TryShortcut(f, keys) Then Return True
                    Next
                    f = f.MdiParent
                End While
                Return False
            End Function
        End Class
    End Class

End Namespace
