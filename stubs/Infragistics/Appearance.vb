' Stand-in for Infragistics.Win's appearance objects: the designer code sets these on every
' control; they are accepted and stored, and the controls that can show them read BackColor,
' ForeColor and Image.
Namespace Infragistics.Win

    Public Class Appearance
        Public Property Image As Object
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackColorDisabled As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackHatchStyle As BackHatchStyle
        Public Property TextHAlign As HAlign
        Public Property TextVAlign As VAlign
        Public Property TextHAlignAsString As String
        Public Property TextVAlignAsString As String
        Public Property TextTrimming As TextTrimming
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign
        Public Property ImageBackgroundStyle As ImageBackgroundStyle
        Public Property ThemedElementAlpha As Alpha
        Public ReadOnly Property FontData As New FontData
    End Class

    ''' <summary>Holder of the appearances the designer sets on tools, items and groups.</summary>
    Public Class AppearanceHolder
        Public Property Appearance As New Appearance
        Public Property HeaderAppearance As New Appearance
    End Class

    Public Class FontData
        Public Property Bold As DefaultableBoolean
        Public Property Italic As DefaultableBoolean
        Public Property Name As String
        Public Property SizeInPoints As Single
        Public Property BoldAsString As String
        Public Sub Reset()
            Bold = DefaultableBoolean.Default : Italic = DefaultableBoolean.Default
            Name = Nothing : SizeInPoints = 0 : BoldAsString = Nothing
        End Sub
    End Class

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum Alpha
        [Default] = 0
        Opaque = 1
        Transparent = 2
    End Enum

    Public Enum BackHatchStyle
        [Default] = 0
        None = 1
        NarrowHorizontal = 2
    End Enum

    Public Enum GradientAlignment
        [Default] = 0
        Element = 1
        Form = 2
    End Enum

    ''' <summary>
    ''' This stub defines only five gradient styles. Infragistics has more, such as BackwardDiagonal
    ''' and Elliptical, so designer code that names another style will not compile against it.
    ''' </summary>
    Public Enum GradientStyle
        [Default] = 0
        None = 1
        Vertical = 2
        Horizontal = 3
        ForwardDiagonal = 4
    End Enum

    Public Enum HAlign
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum VAlign
        [Default] = 0
        Top = 1
        Middle = 2
        Bottom = 3
    End Enum

    Public Enum ImageBackgroundStyle
        [Default] = 0
        Centered = 1
        Stretched = 2
        Tiled = 3
    End Enum

    Public Enum TextTrimming
        [Default] = 0
        None = 1
        EllipsisCharacter = 2
    End Enum

    Public Enum TextPlacement
        [Default] = 0
        Left = 1
        BelowImage = 2
        RightOfImage = 3
        Absent = 4
        After = 5
        Near = 6
        LeftOfImage = 7
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default] = 0
        Office2007 = 1
    End Enum

    Public Enum HeaderStyle
        [Default] = 0
        WindowsXPCommand = 1
    End Enum

    ''' <summary>
    ''' Only seven border styles are defined here. Infragistics also has others, such as Raised,
    ''' Etched and Dashed.
    ''' </summary>
    Public Enum UIElementBorderStyle
        [Default] = 0
        None = 1
        Solid = 2
        Dotted = 3
        Inset = 4
        InsetSoft = 5
        RaisedSoft = 6
    End Enum

    Public Enum UIElementButtonStyle
        [Default] = 0
        VisualStudio2005ToolWindowCaptionButton = 1
        Office2007RibbonButton = 2
        WindowsXPCommandButton = 3
        VisualStudio2005Button = 4
        WindowsVistaButton = 5
    End Enum

End Namespace
