' Stand-in for Infragistics.Win.UltraWinDock: the designer's docking area panels keep hosting their
' pane controls where the designer put them; the manager shows, hides, pins (docked) and unpins
' (collapsed to a tab in the unpinned tab area) them, with a caption bar holding Pin and Close.
Imports System.ComponentModel
Imports System.Linq
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinDock

    Public Enum DockedLocation
        Floating = 0
        DockedLeft = 1
        DockedRight = 2
        DockedTop = 3
        DockedBottom = 4
    End Enum
    Public Enum PaneButton
        Close = 0
        Pin = 1
    End Enum
    Public Enum CaptionStyle
        [Default] = 0
        Office2003 = 1
        Office2007 = 2
        VisualStudio2005 = 3
    End Enum
    Public Enum WindowStyle
        [Default] = 0
        Office2007 = 1
    End Enum

    Public Class DockablePaneSettings
        Public Property Appearance As New Appearance
    End Class

    Public MustInherit Class DockablePaneBase
        Friend Area As DockAreaPane
        Public Property Text As String
        Public Property TextTab As String
        Public Property ToolTipCaption As String
        Public Property ToolTipTab As String
        Public Property Size As Size
        Public ReadOnly Property Settings As New DockablePaneSettings
    End Class

    Public Class DockableControlPane
        Inherits DockablePaneBase
        ''' <summary>
        ''' This constructor ignores its ids and indexes, which in the library tie a pane to its
        ''' parent group. Here a pane joins an area only through DockablePanesCollection.AddRange,
        ''' which sets its Area, and it sits wherever the designer code put its control.
        ''' </summary>
        Public Sub New(id As Guid, parentId As Guid, index As Integer, dockedParentId As Guid, dockedIndex As Integer)
        End Sub
        Public Property Control As Control
        Public Property OriginalControlBounds As Rectangle
    End Class

    Public Class DockablePanesCollection
        Inherits ObjectModel.Collection(Of DockablePaneBase)
        Private ReadOnly _owner As DockAreaPane
        Friend Sub New(owner As DockAreaPane)
            _owner = owner
        End Sub
        Public Sub AddRange(panes As DockablePaneBase())
            For Each p In panes
                p.Area = _owner : Add(p)
            Next
        End Sub
    End Class

    Public Class DockAreaPane
        Friend Manager As UltraDockManager
        Friend Closed, Unpinned, Out As Boolean
        Public Sub New(location As DockedLocation, id As Guid)
            Me.Location = location
            Panes = New DockablePanesCollection(Me)
        End Sub
        Public ReadOnly Property Location As DockedLocation
        Public ReadOnly Property Panes As DockablePanesCollection
        Public Property Size As Size
        ''' <summary>True while the area is shown docked (not hidden, not unpinned).</summary>
        Public ReadOnly Property IsVisible As Boolean
            Get
                Return (Manager Is Nothing OrElse Manager.Visible) AndAlso Not Closed AndAlso Not Unpinned
            End Get
        End Property
        Friend Function Holds(c As Control) As Boolean
            Return Panes.OfType(Of DockableControlPane).Any(Function(p) p.Control IsNot Nothing AndAlso (c Is p.Control OrElse c.Contains(p.Control)))
        End Function
    End Class

    Public Class DockAreasCollection
        Inherits ObjectModel.Collection(Of DockAreaPane)
        Private ReadOnly _owner As UltraDockManager
        Friend Sub New(owner As UltraDockManager)
            _owner = owner
        End Sub
        Public Sub AddRange(areas As DockAreaPane())
            For Each a In areas
                a.Manager = _owner : Add(a)
            Next
        End Sub
    End Class

    Public Class PaneButtonEventArgs
        Inherits EventArgs
        Public Sub New(pane As DockablePaneBase, button As PaneButton)
            Me.Pane = pane : Me.Button = button
        End Sub
        Public ReadOnly Property Pane As DockablePaneBase
        Public ReadOnly Property Button As PaneButton
    End Class
    Public Class CancelablePaneButtonEventArgs
        Inherits CancelEventArgs
        Public Sub New(pane As DockablePaneBase, button As PaneButton)
            Me.Pane = pane : Me.Button = button
        End Sub
        Public ReadOnly Property Pane As DockablePaneBase
        Public ReadOnly Property Button As PaneButton
    End Class

    ''' <summary>Base of the container controls the designer places for the manager.</summary>
    Public Class DockPart
        Inherits Panel
        Private _owner As UltraDockManager
        Public Property Owner As UltraDockManager
            Get
                Return _owner
            End Get
            Set(v As UltraDockManager)
                _owner = v
                If v IsNot Nothing Then v.Parts.Add(Me)
            End Set
        End Property
    End Class

    ''' <summary>The docked panel of one area; its inner edge can be dragged to resize it.</summary>
    Public Class WindowDockingArea
        Inherits DockPart
        Private ReadOnly _grip As New Panel With {.Width = 4, .Height = 4}
        Private _from As Point, _size As Size
        Public Sub New()
            Controls.Add(_grip)
            AddHandler _grip.MouseDown, Sub(s, e)
                                            _from = Cursor.Position : _size = Size
                                        End Sub
            AddHandler _grip.MouseMove, Sub(s, e)
                                            If e.Button <> MouseButtons.Left Then Return
                                            Dim d = Cursor.Position - New Size(_from)
                                            Select Case Dock
                                                Case DockStyle.Left : Width = Math.Max(20, _size.Width + d.X)
                                                Case DockStyle.Right : Width = Math.Max(20, _size.Width - d.X)
                                                Case DockStyle.Top : Height = Math.Max(20, _size.Height + d.Y)
                                                Case DockStyle.Bottom : Height = Math.Max(20, _size.Height - d.Y)
                                            End Select
                                        End Sub
        End Sub
        Public ReadOnly Property Pane As DockAreaPane
            Get
                Return Owner?.DockAreas.FirstOrDefault(Function(a) a.Holds(Me))
            End Get
        End Property
        Protected Overrides Sub OnDockChanged(e As EventArgs)
            MyBase.OnDockChanged(e)
            Select Case Dock
                Case DockStyle.Left : _grip.Dock = DockStyle.Right : _grip.Cursor = Cursors.VSplit
                Case DockStyle.Right : _grip.Dock = DockStyle.Left : _grip.Cursor = Cursors.VSplit
                Case DockStyle.Top : _grip.Dock = DockStyle.Bottom : _grip.Cursor = Cursors.HSplit
                Case DockStyle.Bottom : _grip.Dock = DockStyle.Top : _grip.Cursor = Cursors.HSplit
            End Select
            _grip.SendToBack()
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _grip.SendToBack()
        End Sub
    End Class

    ''' <summary>Shows one pane: a caption bar with its text, Pin and Close, over the pane's control.</summary>
    Public Class DockableWindow
        Inherits DockPart
        Private ReadOnly _caption As New Panel With {.Dock = DockStyle.Top, .Height = 20}
        Private ReadOnly _text As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Public Sub New()
            Dock = DockStyle.Fill
            _caption.BackColor = SystemColors.ActiveCaption : _text.ForeColor = SystemColors.ActiveCaptionText
            _caption.Controls.Add(_text)
            ' Every caption gets exactly these two buttons, drawn as plain labels. The manager
            ' stores CaptionStyle, CaptionButtonStyle and WindowStyle, but no shown code reads
            ' them, so the library's styled captions are not reproduced.
            For Each b In {PaneButton.Pin, PaneButton.Close}
                Dim btn As New Label With {.Dock = DockStyle.Right, .Width = 18, .Tag = b, .TextAlign = ContentAlignment.MiddleCenter,
                                           .Text = If(b = PaneButton.Close, "x", "-"), .ForeColor = SystemColors.ActiveCaptionText}
                AddHandler btn.Click, Sub(s, e) Owner?.ButtonClick(ShownPane, CType(CType(s, Control).Tag, PaneButton))
                _caption.Controls.Add(btn)
            Next
            Controls.Add(_caption)
        End Sub
        Friend ReadOnly Property ShownPane As DockableControlPane
            Get
                If Owner Is Nothing Then Return Nothing
                Return Owner.DockAreas.SelectMany(Function(a) a.Panes.OfType(Of DockableControlPane)).FirstOrDefault(Function(p) p.Control IsNot Nothing AndAlso Contains(p.Control))
            End Get
        End Property
        Friend Sub UpdateView()
            Dim p = ShownPane
            _text.Text = If(p?.Text, "")
            Visible = p IsNot Nothing ' an empty window would cover its area's other windows
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _caption.SendToBack()
        End Sub
    End Class

    ''' <summary>Holds a tab for each unpinned area on its side; clicking it slides the area in or out.</summary>
    Public Class UnpinnedTabArea
        Inherits DockPart
        Friend ReadOnly Shown As New List(Of DockAreaPane)
        Private ReadOnly Property Vertical As Boolean
            Get
                Return Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            End Get
        End Property
        Friend Function Side() As DockedLocation
            Select Case Dock
                Case DockStyle.Left : Return DockedLocation.DockedLeft
                Case DockStyle.Right : Return DockedLocation.DockedRight
                Case DockStyle.Top : Return DockedLocation.DockedTop
                Case DockStyle.Bottom : Return DockedLocation.DockedBottom
            End Select
            Return DockedLocation.Floating
        End Function
        Private Function Tabs() As List(Of KeyValuePair(Of DockAreaPane, Rectangle))
            Dim r As New List(Of KeyValuePair(Of DockAreaPane, Rectangle)), pos = 2
            For Each a In Shown
                Dim t = TabText(a)
                Dim len = TextRenderer.MeasureText(t, Font).Width + 12
                r.Add(New KeyValuePair(Of DockAreaPane, Rectangle)(a, If(Vertical, New Rectangle(1, pos, 20, len), New Rectangle(pos, 1, len, 20))))
                pos += len + 2
            Next
            Return r
        End Function
        Private Shared Function TabText(a As DockAreaPane) As String
            Dim p = a.Panes.FirstOrDefault()
            Return If(p?.TextTab, p?.Text)
        End Function
        Friend Sub UpdateView()
            If Vertical Then Width = If(Shown.Count > 0, 22, 0) Else Height = If(Shown.Count > 0, 22, 0)
            Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each kv In Tabs()
                Dim r = kv.Value
                e.Graphics.FillRectangle(SystemBrushes.ControlLight, r)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                Dim st = e.Graphics.Save()
                If Vertical Then
                    e.Graphics.TranslateTransform(r.Right, r.Top)
                    e.Graphics.RotateTransform(90)
                    r = New Rectangle(0, 0, r.Height, r.Width)
                End If
                TextRenderer.DrawText(e.Graphics, TabText(kv.Key), Font, r, SystemColors.ControlText)
                e.Graphics.Restore(st)
            Next
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each kv In Tabs()
                If kv.Value.Contains(e.Location) Then kv.Key.Out = Not kv.Key.Out : Owner?.Apply()
            Next
        End Sub
    End Class

    ''' <summary>
    ''' This is an empty panel in this stub. An unpinned area does not fly out on hover as in the
    ''' library. Instead it slides into its own WindowDockingArea when its tab is clicked.
    ''' AutoHideDelay is stored but never read.
    ''' </summary>
    Public Class AutoHideControl
        Inherits DockPart
    End Class

    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize
        Friend ReadOnly Parts As New List(Of DockPart)
        Private _visible As Boolean = True

        Public Event BeforePaneButtonClick(sender As Object, e As CancelablePaneButtonEventArgs)
        Public Event AfterPaneButtonClick(sender As Object, e As PaneButtonEventArgs)

        Public Sub New()
            DockAreas = New DockAreasCollection(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public ReadOnly Property DockAreas As DockAreasCollection
        Public Property HostControl As Control
        Public Property AutoHideDelay As Integer
        Public Property BorderStyleSplitterBars As UIElementBorderStyle
        Public Property BorderStyleUnpinnedTabArea As UIElementBorderStyle
        Public Property CaptionButtonStyle As UIElementButtonStyle
        Public Property CaptionStyle As CaptionStyle
        Public Property Cursor As Cursor
        Public Property SplitterBarAppearance As New Appearance
        Public Property SplitterBarWidth As Integer
        Public Property UnpinnedTabAreaAppearance As New Appearance
        Public Property UnpinnedTabStyle As UltraWinTabs.TabStyle
        Public Property WindowStyle As WindowStyle
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : Apply()
            End Set
        End Property

        ' Closed panes are shown and unpinned ones docked again.
        Public Sub ShowAll()
            SetAll(Sub(a)
                       a.Closed = False : a.Unpinned = False
                   End Sub)
        End Sub
        Public Sub HideAll()
            SetAll(Sub(a) a.Closed = True)
        End Sub
        Public Sub PinAll()
            SetAll(Sub(a) a.Unpinned = False)
        End Sub
        Public Sub UnpinAll()
            SetAll(Sub(a) a.Unpinned = True)
        End Sub
        Private Sub SetAll(change As Action(Of DockAreaPane))
            For Each a In DockAreas
                change(a) : a.Out = False
            Next
            Apply()
        End Sub

        Friend Sub ButtonClick(pane As DockableControlPane, button As PaneButton)
            If pane Is Nothing Then Return
            Dim before As New CancelablePaneButtonEventArgs(pane, button)
            RaiseEvent BeforePaneButtonClick(Me, before)
            If before.Cancel Then Return
            If button = PaneButton.Close Then pane.Area.Closed = True Else pane.Area.Unpinned = Not pane.Area.Unpinned
            pane.Area.Out = False
            Apply()
            RaiseEvent AfterPaneButtonClick(Me, New PaneButtonEventArgs(pane, button))
        End Sub

        ' Shows each docking area and unpinned tab as its area's state says.
        Friend Sub Apply()
            For Each w In Parts.OfType(Of WindowDockingArea)
                Dim a = w.Pane ' an area that holds no pane is never shown
                w.Visible = a IsNot Nothing AndAlso _visible AndAlso Not a.Closed AndAlso (Not a.Unpinned OrElse a.Out)
            Next
            For Each t In Parts.OfType(Of UnpinnedTabArea)
                t.Shown.Clear()
                If _visible Then t.Shown.AddRange(DockAreas.Where(Function(a) a.Unpinned AndAlso Not a.Closed AndAlso a.Location = t.Side()))
                t.UpdateView()
            Next
            For Each d In Parts.OfType(Of DockableWindow)
                d.UpdateView()
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ''' <summary>
        ''' EndInit only makes each pane's control fill its parent and then applies the area states.
        ''' The pane and area sizes, OriginalControlBounds and the appearance settings given during
        ''' initialization play no part in layout here, unlike in the library.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each p In DockAreas.SelectMany(Function(a) a.Panes).OfType(Of DockableControlPane)
                If p.Control IsNot Nothing Then p.Control.Dock = DockStyle.Fill
            Next
            Apply()
        End Sub
    End Class

End Namespace
