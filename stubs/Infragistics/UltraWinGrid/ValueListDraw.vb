' Stand-in for Infragistics.Win's value lists (data value -> display text, used by grid columns)
' and its draw-filter types. Draw filters are accepted and stored by the grids, not called.
Namespace Infragistics.Win

    Public Class ValueList
        Implements UltraWinGrid.IValueSource
        Public ReadOnly Property ValueListItems As New ValueListItemsCollection

        Friend Function Pairs(shownOnly As Boolean) As List(Of KeyValuePair(Of Object, String)) Implements UltraWinGrid.IValueSource.Pairs
            Dim l As New List(Of KeyValuePair(Of Object, String))
            For Each i In ValueListItems.Items
                l.Add(New KeyValuePair(Of Object, String)(i.DataValue, i.DisplayText))
            Next
            Return l
        End Function
    End Class

    Public Class ValueListItem
        Public Property DataValue As Object
        Public Property DisplayText As String
    End Class

    Public Class ValueListItemsCollection
        Friend ReadOnly Items As New List(Of ValueListItem)
        Public Function Add(dataValue As Object, displayText As String) As ValueListItem
            Dim i As New ValueListItem With {.DataValue = dataValue, .DisplayText = displayText}
            Items.Add(i)
            Return i
        End Function
    End Class

    <Flags()> Public Enum DrawPhase
        None = 0
        BeforeDrawElement = 1
        BeforeDrawBorders = 2
        BeforeDrawFocus = 4
        AfterDrawElement = 8
    End Enum

    Public Interface IUIElementDrawFilter
        Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase
        Function DrawElement(drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean
    End Interface

    Public Class UIElement
        Public Property Rect As Rectangle
    End Class

    ' The grids never call draw filters, so no element is ever handed out to be drawn.
    Public Structure UIElementDrawParams
        Public Property Element As UIElement
        Public Sub DrawBorders(style As UIElementBorderStyle, sides As Border3DSide, rect As Rectangle)
        End Sub
    End Structure

End Namespace

Namespace Infragistics.Win.UltraWinGrid
    Public Class CellUIElement
        Inherits UIElement
    End Class
End Namespace
