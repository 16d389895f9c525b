' Stand-in for Infragistics.Win.UltraWinTabControl (and the UltraWinTabs enums it uses): a WinForms
' TabControl whose pages are the designer's page controls, in the order and with the texts of the
' UltraTab objects; the Wizard style hides the tab strip, shared controls show on every tab.
Imports System.ComponentModel
Imports System.Linq
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTabs
    Public Enum TabLayoutStyle
        [Default] = 0
        SingleRowFixed = 1
    End Enum
    Public Enum TabOrientation
        [Default] = 0
        TopLeft = 1
    End Enum
    Public Enum TabStyle
        [Default] = 0
        Office2007 = 1
    End Enum
End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Enum UltraTabControlStyle
        Standard = 0
        Wizard = 1
        Office2003RoundedTab = 2
        VisualStudio2005 = 3
        Office2003 = 4
        OneNote = 5
        Office2007Ribbon = 6
        WindowsVista = 7
    End Enum
    Public Enum ViewStyle
        [Default] = 0
        Office2003 = 1
        Office2007 = 2
    End Enum

    Public Class UltraTabPageControl
        Inherits TabPage
        Friend Tab As UltraTab
    End Class

    ''' <summary>Holds the controls shown on every tab; they move to the selected page.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        Public Sub New(tab As UltraTab)
            Me.Tab = tab
        End Sub
        Public ReadOnly Property Tab As UltraTab
    End Class

    Public Class TabControlEventManager
        Public Property AllEventsEnabled As Boolean = True
    End Class

    Public Class UltraTab
        Friend Owner As UltraTabControl
        Private _page As UltraTabPageControl
        Private _text, _tip As String
        Private _visible As Boolean = True
        Public Property Key As String
        Public Property TabPage As UltraTabPageControl
            Get
                Return _page
            End Get
            Set(v As UltraTabPageControl)
                _page = v
                If v IsNot Nothing Then v.Tab = Me : v.Text = _text : v.ToolTipText = _tip
                Owner?.Rebuild()
            End Set
        End Property
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(v As String)
                _text = v
                If _page IsNot Nothing Then _page.Text = v
            End Set
        End Property
        Public Property ToolTipText As String
            Get
                Return _tip
            End Get
            Set(v As String)
                _tip = v
                If _page IsNot Nothing Then _page.ToolTipText = v
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                Owner?.Rebuild()
            End Set
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.Tabs.IndexOf(Me))
            End Get
        End Property
        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(v As Boolean)
                If v AndAlso Owner IsNot Nothing Then Owner.SelectedTab = Me
            End Set
        End Property
    End Class

    Public Class UltraTabsCollection
        Inherits ObjectModel.Collection(Of UltraTab)
        Private ReadOnly _owner As UltraTabControl
        Friend Sub New(owner As UltraTabControl)
            _owner = owner
        End Sub
        Public Sub AddRange(tabs As UltraTab())
            For Each t In tabs
                t.Owner = _owner : Add(t)
            Next
            _owner.Rebuild()
        End Sub
        Default Public Overloads ReadOnly Property Item(key As String) As UltraTab
            Get
                For Each t In Me
                    If t.Key = key Then Return t
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property
        Public Overloads Function IndexOf(key As String) As Integer
            For i = 0 To Count - 1
                If Me(i).Key = key Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class UltraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Private _style As UltraTabControlStyle
        Private _busy, _init As Boolean

        Public Event SelectedTabChanged(sender As Object, e As SelectedTabChangedEventArgs)

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
        End Sub
        Public ReadOnly Property Tabs As UltraTabsCollection
        Public ReadOnly Property EventManager As New TabControlEventManager
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public ReadOnly Property SharedControls As New List(Of Control)
        ''' <summary>
        ''' ViewStyle and the settings from here down to TabHeaderAreaAppearance are only stored: no
        ''' code in this stub reads them, so the control keeps the plain WinForms tab look, whereas
        ''' the Infragistics control draws its tabs and header area by these values.
        ''' </summary>
        Public Property ViewStyle As ViewStyle
        Public Property TabOrientation As UltraWinTabs.TabOrientation
        Public Property TabLayoutStyle As UltraWinTabs.TabLayoutStyle
        Public Property BackColorInternal As Color
        Public Property ImageTransparentColor As Color
        Public Property ShowTabListButton As DefaultableBoolean
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property DrawFilter As Object
        Public Property ActiveTabAppearance As New Appearance
        Public Property HotTrackAppearance As New Appearance
        Public Property TabHeaderAreaAppearance As New Appearance

        Public Property Style As UltraTabControlStyle
            Get
                Return _style
            End Get
            Set(v As UltraTabControlStyle)
                ' Wizard is the only style that changes anything in this stub, by making
                ' DisplayRectangle hide the tab strip. Every other value leaves the standard
                ' WinForms strip, whereas the Infragistics control draws a different look for each
                ' style.
                _style = v
                For Each p As TabPage In TabPages
                    p.Bounds = DisplayRectangle
                Next
                PerformLayout() : Invalidate()
            End Set
        End Property

        ''' <summary>The Wizard style has no tab strip: the pages fill the control.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return If(_style = UltraTabControlStyle.Wizard, ClientRectangle, MyBase.DisplayRectangle)
            End Get
        End Property

        Public Shadows Property SelectedTab As UltraTab
            Get
                Dim p = TryCast(MyBase.SelectedTab, UltraTabPageControl)
                Return p?.Tab
            End Get
            Set(v As UltraTab)
                If v IsNot Nothing AndAlso v.TabPage IsNot Nothing AndAlso TabPages.Contains(v.TabPage) Then MyBase.SelectedTab = v.TabPage
            End Set
        End Property
        Public ReadOnly Property ActiveTab As UltraTab
            Get
                Return SelectedTab
            End Get
        End Property

        ' Shows the pages of the visible tabs, in tab order, keeping the selection.
        Friend Sub Rebuild()
            Dim sel = SelectedTab
            Dim want = Tabs.Where(Function(t) t.Visible AndAlso t.TabPage IsNot Nothing).Select(Function(t) CType(t.TabPage, TabPage)).ToList()
            If Not want.SequenceEqual(TabPages.Cast(Of TabPage)()) Then
                _busy = True
                If ContainsFocus Then Focus()
                SuspendLayout()
                If TabCount > 0 Then SelectedIndex = 0
                TabPages.Clear()
                For Each p In want
                    TabPages.Add(p)
                Next
                If sel IsNot Nothing Then SelectedTab = sel
                ResumeLayout()
                _busy = False
                If SelectedTab IsNot sel Then OnSelectedIndexChanged(EventArgs.Empty)
            End If
            MoveShared()
        End Sub

        Private Sub MoveShared()
            Dim page = MyBase.SelectedTab
            If page Is Nothing Then Return
            If SharedControlsPage IsNot Nothing Then
                For Each c In SharedControlsPage.Controls.Cast(Of Control)().ToArray()
                    If Not SharedControls.Contains(c) Then SharedControls.Add(c)
                Next
            End If
            For Each c In SharedControls
                If c.Parent IsNot page Then page.Controls.Add(c) : c.BringToFront()
            Next
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _busy Then Return
            MoveShared()
            If EventManager.AllEventsEnabled AndAlso Not _init Then RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(SelectedTab))
        End Sub

        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New PageCollection(Me)
        End Function

        ' The designer adds the shared controls page to Controls too; it is kept out of the tabs.
        Private Class PageCollection
            Inherits TabControl.ControlCollection
            Public Sub New(owner As TabControl)
                MyBase.New(owner)
            End Sub
            Public Overrides Sub Add(value As Control)
                If TypeOf value Is UltraTabSharedControlsPage Then Return
                MyBase.Add(value)
            End Sub
        End Class

        ' SelectedTabChanged is not raised while the designer code builds the control.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
            _init = False
        End Sub
    End Class

End Namespace
