' Stand-in for Infragistics.Win.UltraWinExplorerBar (groups and items in a TreeView),
' UltraWinTree (on a TreeView), UltraWinTabbedMdi (settings accepted) and AppStyling.StyleManager
' (the .isl style files are not shipped: Load does nothing).
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.AppStyling
    Public NotInheritable Class StyleManager
        Public Shared Sub Load(fileName As String)
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinTabbedMdi
    Public Enum ViewStyle
        [Default] = 0
        Office2007 = 1
    End Enum
    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        ''' <summary>
        ''' MdiParent and the other settings here are only stored: this stub never shows the
        ''' parent's MDI children as tabs, as the Infragistics manager does.
        ''' </summary>
        Public Property MdiParent As Form
        Public Property Enabled As Boolean = True
        Public Property AllowNestedTabGroups As DefaultableBoolean
        Public Property ViewStyle As ViewStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum AnimationSpeed
        [Default] = 0
        Medium = 1
    End Enum
    Public Enum GroupStyle
        [Default] = 0
        SmallImagesWithText = 1
    End Enum
    Public Enum StateButtonCheckStyle
        [Default] = 0
        RadioButton = 1
    End Enum
    Public Enum UltraExplorerBarStyle
        [Default] = 0
        OutlookNavigator = 1
    End Enum
    Public Enum UltraExplorerBarViewStyle
        [Default] = 0
        Office2007 = 1
    End Enum

    Public Class UltraExplorerBarItemSettings
        Public ReadOnly Property AppearancesLarge As New AppearanceHolder
        Public ReadOnly Property AppearancesSmall As New AppearanceHolder
    End Class
    Public Class UltraExplorerBarGroupSettings
        Inherits UltraExplorerBarItemSettings
        Public Property NavigationAllowHide As DefaultableBoolean
        Public Property Style As GroupStyle
    End Class

    Public Class UltraExplorerBarItem
        Friend Bar As UltraExplorerBar
        Private _text As String
        Private _visible As Boolean = True
        Public Property Key As String
        Public Property Tag As Object
        Public Property ToolTipText As String
        Public ReadOnly Property Settings As New UltraExplorerBarItemSettings
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(v As String)
                _text = v : Bar?.Rebuild()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : Bar?.Rebuild()
            End Set
        End Property
    End Class

    Public Class UltraExplorerBarItemsCollection
        Inherits ObjectModel.Collection(Of UltraExplorerBarItem)
        Friend Group As UltraExplorerBarGroup
        Public Sub AddRange(items As UltraExplorerBarItem())
            For Each i In items
                Add(i)
            Next
            ' Only AddRange, an item's Text or Visible, a group's Text and EndInit rebuild the
            ' tree here, so items added one by one with Add stay unseen until one of those runs;
            ' the Infragistics bar shows an added item without that step.
            Group.Bar?.Rebuild()
        End Sub
    End Class

    Public Class UltraExplorerBarGroup
        Friend Bar As UltraExplorerBar
        Private _text As String
        Public Sub New()
            Items = New UltraExplorerBarItemsCollection With {.Group = Me}
        End Sub
        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public Property Key As String
        Public Property Tag As Object
        Public ReadOnly Property Settings As New UltraExplorerBarGroupSettings
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(v As String)
                _text = v : Bar?.Rebuild()
            End Set
        End Property
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Inherits ObjectModel.Collection(Of UltraExplorerBarGroup)
        Friend Bar As UltraExplorerBar
        Public Sub AddRange(groups As UltraExplorerBarGroup())
            For Each g In groups
                g.Bar = Bar : Add(g)
            Next
            Bar.Rebuild()
        End Sub
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    ''' <summary>Each group is a bold node holding its visible items; clicking an item raises ItemClick.</summary>
    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _tree As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False, .ShowRootLines = False, .FullRowSelect = True, .ShowNodeToolTips = True}

        Public Event ItemClick(sender As Object, e As ItemEventArgs)

        Public Sub New()
            Groups = New UltraExplorerBarGroupsCollection With {.Bar = Me}
            Controls.Add(_tree)
            AddHandler _tree.NodeMouseClick, Sub(s, e) Clicked(e.Node)
            AddHandler _tree.KeyDown, Sub(s, e)
                                          If e.KeyCode = Keys.Enter Then Clicked(_tree.SelectedNode)
                                      End Sub
        End Sub
        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
        Public ReadOnly Property GroupSettings As New UltraExplorerBarGroupSettings
        Public ReadOnly Property ItemSettings As New UltraExplorerBarItemSettings
        Public Property AnimationSpeed As AnimationSpeed
        Public Property Appearance As New Appearance
        Public Property ImageSizeLarge As Size
        Public Property ImageSizeSmall As Size
        Public Property NavigationAllowGroupReorder As Boolean
        Public Property ShowDefaultContextMenu As Boolean
        Public Property StateButtonCheckStyle As StateButtonCheckStyle
        Public Property Style As UltraExplorerBarStyle
        Public Property UseLargeGroupHeaderImages As DefaultableBoolean
        Public Property ViewStyle As UltraExplorerBarViewStyle

        Private Sub Clicked(n As TreeNode)
            Dim item = TryCast(n?.Tag, UltraExplorerBarItem)
            If item IsNot Nothing Then RaiseEvent ItemClick(Me, New ItemEventArgs(item))
        End Sub

        Friend Sub Rebuild()
            _tree.BeginUpdate()
            _tree.Nodes.Clear()
            For Each g In Groups
                g.Items.Group = g
                Dim gn = _tree.Nodes.Add(g.Text)
                gn.NodeFont = New Font(_tree.Font, FontStyle.Bold)
                gn.Text = g.Text
                For Each i In g.Items
                    i.Bar = Me
                    If i.Visible Then gn.Nodes.Add(New TreeNode(i.Text) With {.Tag = i, .ToolTipText = i.ToolTipText})
                Next
                gn.Expand()
            Next
            _tree.EndUpdate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinTree

    ''' <summary>
    ''' This stub's SelectEventArgs carries nothing, while the Infragistics one lists the newly
    ''' selected nodes.
    ''' </summary>
    Public Class SelectEventArgs
        Inherits EventArgs
    End Class

    Public Class TreeNodesCollection
        Private ReadOnly _nodes As TreeNodeCollection
        Friend Sub New(nodes As TreeNodeCollection)
            _nodes = nodes
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraTreeNode
            Get
                Return CType(_nodes(index), UltraTreeNode)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _nodes.Count
            End Get
        End Property
        Public Sub AddRange(nodes As UltraTreeNode())
            _nodes.AddRange(nodes)
        End Sub
    End Class

    Public Class UltraTreeNode
        Inherits TreeNode
        Public Property Key As String
            Get
                Return Name
            End Get
            Set(v As String)
                Name = v
            End Set
        End Property
        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
            Get
                Return New TreeNodesCollection(MyBase.Nodes)
            End Get
        End Property
        Public Shadows ReadOnly Property Parent As UltraTreeNode
            Get
                Return TryCast(MyBase.Parent, UltraTreeNode)
            End Get
        End Property
        Public Property Selected As Boolean
            Get
                Return IsSelected
            End Get
            Set(v As Boolean)
                ' Setting False leaves the node selected in this stub, and so does setting True on
                ' a node not yet in a tree; the Infragistics node deselects on False.
                If v AndAlso TreeView IsNot Nothing Then TreeView.SelectedNode = Me
            End Set
        End Property
    End Class

    Public Class UltraTree
        Inherits TreeView
        Implements ISupportInitialize

        Public Shadows Event AfterSelect(sender As Object, e As SelectEventArgs)

        Public Sub New()
            HideSelection = False
        End Sub
        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
            Get
                Return New TreeNodesCollection(MyBase.Nodes)
            End Get
        End Property
        Public Property ActiveNode As UltraTreeNode
            Get
                Return TryCast(SelectedNode, UltraTreeNode)
            End Get
            Set(v As UltraTreeNode)
                SelectedNode = v
            End Set
        End Property
        Public Property ImageTransparentColor As Color
        Public Property NodeConnectorColor As Color

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseEvent AfterSelect(Me, New SelectEventArgs())
        End Sub
        ' The focus alone selects no node (Mono's TreeView selects its first one and raises AfterSelect).
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If SelectedNode IsNot Nothing Then MyBase.OnGotFocus(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
