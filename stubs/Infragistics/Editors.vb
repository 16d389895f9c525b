' Stand-in for the Infragistics editors: UltraWinEditors (date editor on a DateTimePicker with an
' empty state, check editor), UltraWinMaskedEdit (on a MaskedTextBox), Misc.UltraButton and
' UltraWinProgressBar; and BoundFields, which lets a bound field write to its row only when changed,
' as on Windows.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports Infragistics.Win

Namespace Infragistics.Win

    ''' <summary>
    ''' A bound field writes to its row when validated only if its value was changed (by the user or
    ''' by code) since its binding set it or took it, as on Windows. Mono's binding writes every field
    ''' it validates, and Mono validates every field of a form when the form closes, so a screen closed
    ''' untouched would read as changed. Mono's binding keeps the value it last set or took; a field
    ''' still showing it, or showing what its row holds, is held from writing for that validation. An
    ''' editor stand-in shows a value in its own form, so it tells (Took) how it showed the value it
    ''' was last given.
    ''' </summary>
    Friend Module BoundFields
        Private ReadOnly Given As Reflection.FieldInfo = GetType(Binding).GetField("data", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Private ReadOnly Looks As New ConditionalWeakTable(Of Control, Object()), Held As New ConditionalWeakTable(Of Binding, Object)

        ''' <summary>Watches the fields of a form; called before they are bound, so that it validates them first.</summary>
        Friend Sub Watch(c As Control)
            If Given Is Nothing OrElse c Is Nothing Then Return
            AddHandler c.Validating, AddressOf Hold
            AddHandler c.Validated, AddressOf Release
            For Each child As Control In c.Controls
                Watch(child)
            Next
        End Sub

        ''' <summary>An editor was given v and shows it as shown.</summary>
        Friend Sub Took(c As Control, v As Object, shown As Object)
            Looks.Remove(c)
            Looks.Add(c, {v, shown})
        End Sub

        Private Sub Hold(sender As Object, e As CancelEventArgs)
            Release(sender, e)
            Dim c = CType(sender, Control), look As Object() = Nothing
            For Each b As Binding In c.DataBindings
                Dim v = TypeDescriptor.GetProperties(c).Find(b.PropertyName, True).GetValue(c), gave = Given.GetValue(b)
                If Looks.TryGetValue(c, look) AndAlso Object.Equals(look(0), gave) Then gave = look(1)
                If b.DataSourceUpdateMode = DataSourceUpdateMode.OnValidation AndAlso (Object.Equals(v, gave) OrElse Object.Equals(v, Stored(b))) Then
                    b.DataSourceUpdateMode = DataSourceUpdateMode.Never : Held.Add(b, Nothing)
                End If
            Next
        End Sub

        Private Function Stored(b As Binding) As Object
            Dim m = b.BindingManagerBase
            If m Is Nothing OrElse m.Position < 0 Then Return Nothing
            Return TypeDescriptor.GetProperties(m.Current).Find(b.BindingMemberInfo.BindingField, True)?.GetValue(m.Current)
        End Function

        Private Sub Release(sender As Object, e As EventArgs)
            For Each b As Binding In CType(sender, Control).DataBindings
                If Held.Remove(b) Then b.DataSourceUpdateMode = DataSourceUpdateMode.OnValidation
            Next
        End Sub
    End Module

End Namespace

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A date picker whose Value is Nothing while empty (its text covered by a blank label).</summary>
    Public Class UltraDateTimeEditor
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private _empty, _quiet, _init As Boolean
        Private ReadOnly _blank As New Label With {.BackColor = SystemColors.Window, .Visible = False}

        Public Sub New()
            Format = DateTimePickerFormat.Short
            MyBase.Value = Date.Today
            Controls.Add(_blank)
            AddHandler _blank.MouseDown, Sub()
                                             Focus() : DateTime = Date.Today
                                         End Sub
            AddHandler DataBindings.CollectionChanged, Sub(s, e)
                                                           If e.Action = CollectionChangeAction.Add Then AddHandler CType(e.Element, Binding).Parse, AddressOf ParseEmpty
                                                       End Sub
        End Sub
        ' An empty editor bound through Text stores DBNull.
        Private Shared Sub ParseEmpty(sender As Object, e As ConvertEventArgs)
            If "".Equals(e.Value) Then e.Value = DBNull.Value
        End Sub
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property BorderStyle As UIElementBorderStyle

        ''' <summary>The date, or Nothing when empty; Nothing, DBNull and "" empty it.</summary>
        Public Shadows Property Value As Object
            Get
                Return If(_empty, Nothing, CObj(MyBase.Value))
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then
                    SetEmpty(True)
                Else
                    DateTime = CDate(v)
                End If
                Took(Me, v, Value)
            End Set
        End Property
        Public Property DateTime As Date
            Get
                Return MyBase.Value
            End Get
            Set(v As Date)
                Dim wasEmpty = _empty
                SetEmpty(False, False)
                If MyBase.Value <> v Then
                    MyBase.Value = v
                ElseIf wasEmpty Then
                    OnValueChanged(EventArgs.Empty)
                End If
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return If(_empty, "", MyBase.Value.ToShortDateString())
            End Get
            Set(v As String)
                Value = v
                Took(Me, v, Text)
            End Set
        End Property

        Private Sub SetEmpty(empty As Boolean, Optional raise As Boolean = True)
            If empty = _empty Then Return
            _empty = empty
            _blank.Visible = empty
            If raise Then _quiet = True : OnValueChanged(EventArgs.Empty) : _quiet = False
        End Sub

        ' No ValueChanged while the designer code sets the editor up (between BeginInit and EndInit).
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If _init Then Return
            If _empty AndAlso Not _quiet AndAlso Focused Then SetEmpty(False, False)
            MyBase.OnValueChanged(e)
            OnTextChanged(e)
            If Not Focused Then WriteSetByCode()
        End Sub
        ' A date set by code reaches its row, as EndCurrentEdit takes it on Windows.
        Private Sub WriteSetByCode()
            For Each b As Binding In DataBindings
                Try
                    Dim cur = b.BindingManagerBase.Current
                    Dim sv = TypeDescriptor.GetProperties(cur)(b.BindingMemberInfo.BindingField).GetValue(cur)
                    If IsDBNull(sv) <> _empty OrElse (Not _empty AndAlso CDate(sv).Date <> MyBase.Value.Date) Then b.WriteValue()
                Catch
                End Try
            Next
        End Sub
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            _blank.Bounds = New Rectangle(2, 2, Math.Max(0, Width - 24), Math.Max(0, Height - 4))
        End Sub
        Protected Overrides Sub OnCloseUp(e As EventArgs)
            MyBase.OnCloseUp(e)
            If _empty Then SetEmpty(False)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then Value = Nothing : e.Handled = True
            MyBase.OnKeyDown(e)
        End Sub
        ' A date is typed as the real editor takes it ("1/5/2026"): digits start in the first part, and
        ' a part typed in full, or ended by a separator, moves on to the next part (Mono's picker does neither).
        Private Shared ReadOnly Part As Reflection.MethodInfo = GetType(DateTimePicker).GetMethod("GetSelectedPartIndex", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Private Shared ReadOnly EndPart As Reflection.MethodInfo = GetType(DateTimePicker).GetMethod("EndDateEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Private Shared ReadOnly Typing As Reflection.FieldInfo = GetType(DateTimePicker).GetField("editing_part_index", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Private Shared ReadOnly OnMono As Boolean = Part IsNot Nothing AndAlso EndPart IsNot Nothing AndAlso Typing IsNot Nothing
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim sep = "/-.".IndexOf(e.KeyChar) >= 0
            If OnMono AndAlso Char.IsDigit(e.KeyChar) AndAlso CInt(Part.Invoke(Me, Nothing)) < 0 Then MyBase.OnKeyDown(New KeyEventArgs(Keys.Right))
            Dim pending = OnMono AndAlso CInt(Typing.GetValue(Me)) >= 0
            MyBase.OnKeyPress(e)
            If Not OnMono Then Return
            If sep AndAlso pending Then EndPart.Invoke(Me, {True})
            If (sep AndAlso pending) OrElse (Char.IsDigit(e.KeyChar) AndAlso CInt(Typing.GetValue(Me)) < 0) Then MyBase.OnKeyDown(New KeyEventArgs(Keys.Right))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = False
        End Sub
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinMaskedEdit

    Public Enum MaskMode
        Raw = 0
        IncludeLiterals = 1
        IncludeLiteralsWithPadding = 2
    End Enum
    Public Enum EditAsType
        UseSpecifiedMask = 0
        [String] = 1
    End Enum
    Public Enum MaskSelectAllBehavior
        SelectAllCharacters = 0
        SelectEnteredCharacters = 1
    End Enum

    ''' <summary>A masked text box: Text follows DisplayMode, Value follows DataMode.</summary>
    Public Class UltraMaskedEdit
        Inherits MaskedTextBox
        Private _input As String
        Private _display As MaskMode

        Public Event ValueChanged As EventHandler

        Public Property DataMode As MaskMode
        Public Property ClipMode As MaskMode
        Public Property EditAs As EditAsType
        Public Property SelectAllBehavior As MaskSelectAllBehavior
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Shadows Property BorderStyle As UIElementBorderStyle

        ''' <summary>The mask: # and 9 a digit, &amp; any character, others literal.</summary>
        Public Property InputMask As String
            Get
                Return _input
            End Get
            Set(v As String)
                _input = v
                Mask = If(v, "").Replace("&", "C")
            End Set
        End Property
        Public Property DisplayMode As MaskMode
            Get
                Return _display
            End Get
            Set(v As MaskMode)
                _display = v
                TextMaskFormat = If(v = MaskMode.Raw, MaskFormat.ExcludePromptAndLiterals, MaskFormat.IncludeLiterals)
            End Set
        End Property
        ''' <summary>The text as DisplayMode says; "" while nothing is entered.</summary>
        Public Overrides Property Text As String
            Get
                Return If(IsEmpty(), "", MyBase.Text)
            End Get
            Set(v As String)
                MyBase.Text = v
                Took(Me, v, Text)
            End Set
        End Property
        Public Property Value As Object
            Get
                Dim p = MaskedTextProvider
                If p Is Nothing OrElse String.IsNullOrEmpty(Mask) OrElse IsEmpty() Then Return Text
                Return p.ToString(True, False, DataMode <> MaskMode.Raw, 0, p.Length)
            End Get
            Set(v As Object)
                Text = If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
                Took(Me, v, Value)
            End Set
        End Property

        Private Function IsEmpty() As Boolean
            Return Not String.IsNullOrEmpty(Mask) AndAlso MaskedTextProvider?.AssignedEditPositionCount = 0
        End Function
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.Misc
    Public Class UltraButton
        Inherits Button
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinProgressBar

    Public Enum ProgressBarStyle
        [Default] = 0
        Continuous = 1
        Segmented = 2
    End Enum

    Public Class UltraProgressBar
        Inherits ProgressBar
        Public Shadows Property Style As ProgressBarStyle
        Public Property Appearance As New Appearance
        Public Property FillAppearance As New Appearance
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        ''' <summary>The progress, kept within Minimum..Maximum.</summary>
        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(v As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
    End Class

End Namespace
