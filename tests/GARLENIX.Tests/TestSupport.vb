Imports Microsoft.Win32
Imports GARLENIX

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh registry section and a datafile made by the program's own
''' creation code, and an answerer for the message boxes and dialogs a job opens.
''' </summary>
Public Module TestSupport

    Public Function NewDatafile() As String
        Registry.CurrentUser.DeleteSubKeyTree("Software\BRINOMEX", False)
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "hr" & Guid.NewGuid().ToString("N") & ".mdb")
        Dim creator As New clsBQHRCreateNewAccessDB(path)
        creator.CreateAccessDB()
        ' The shared connection rebuilds its string from the registry at its next use.
        BQHRConnectionObject.sBQHRConnectString = ""
        BQHRConnectionObject.BQHRConnection.Close()
        Return path
    End Function

    Public Function Scalar(ByVal sql As String) As Object
        Dim cmd As New OleDb.OleDbCommand(sql, BQHRConnectionObject.BQHRConnection)
        Return cmd.ExecuteScalar()
    End Function

    ''' <summary>Clicks the menu or toolbar item a form's toolbars manager made for a tool, as a user does.</summary>
    Public Sub ClickTool(ByVal owner As Control, ByVal key As String, Optional ByVal menu As String = Nothing)
        Dim item As ToolStripItem = FindTool(owner, key, menu)
        Assert.NotNull(item)
        item.PerformClick()
    End Sub

    Private Function FindTool(ByVal c As Control, ByVal key As String, ByVal menu As String) As ToolStripItem
        If TypeOf c Is ToolStrip Then
            Dim found As ToolStripItem = FindTool(CType(c, ToolStrip).Items, key, menu)
            If found IsNot Nothing Then Return found
        End If
        For Each child As Control In c.Controls
            Dim found As ToolStripItem = FindTool(child, key, menu)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Function FindTool(ByVal items As ToolStripItemCollection, ByVal key As String, ByVal menu As String) As ToolStripItem
        For Each item As ToolStripItem In items
            Dim tool = TryCast(item.Tag, Infragistics.Win.UltraWinToolbars.ToolBase)
            If tool IsNot Nothing AndAlso tool.Key = key AndAlso (menu Is Nothing OrElse (tool.OwningMenu IsNot Nothing AndAlso CType(tool.OwningMenu, Infragistics.Win.UltraWinToolbars.ToolBase).Key = menu)) Then Return item
            If TypeOf item Is ToolStripDropDownItem Then
                Dim found As ToolStripItem = FindTool(CType(item, ToolStripDropDownItem).DropDownItems, key, menu)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>Raises a control's click the way a user's click does (also for labels and links).</summary>
    Public Sub ClickControl(ByVal c As Control)
        If TypeOf c Is Button Then
            CType(c, Button).PerformClick()
        ElseIf TypeOf c Is LinkLabel Then
            Dim link = CType(c, LinkLabel)
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

End Module

''' <summary>
''' While it lives, each tick of a timer on the test's thread (which runs inside any modal loop)
''' answers the newest open dialog with the next button text given, and keeps its text.
''' </summary>
Public Class DialogAnswers
    Implements IDisposable
    Private WithEvents tick As New Windows.Forms.Timer With {.Interval = 100}
    Private ReadOnly answers As New Queue(Of String)
    Public ReadOnly Shown As New List(Of String)

    Public Sub New(ByVal ParamArray buttons() As String)
        For Each b As String In buttons
            answers.Enqueue(b)
        Next
        tick.Start()
    End Sub

    Private Sub tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tick.Tick
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Dim f As Form = Application.OpenForms(i)
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Shown.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
            Dim answer As String = If(answers.Count > 0, answers.Dequeue(), "OK")
            ' "text:..." types into the dialog's text box (an InputBox) and takes OK.
            If answer.StartsWith("text:") Then
                For Each c As Control In f.Controls
                    If TypeOf c Is TextBox Then c.Text = answer.Substring(5)
                Next
                answer = "OK"
            End If
            ' "tool:..." clicks the form's toolbar tool of that key once this tick is over, so that a
            ' message it shows is answered too.
            If answer.StartsWith("tool:") Then
                f.BeginInvoke(New MethodInvoker(Sub() ClickTool(f, answer.Substring(5))))
                Exit Sub
            End If
            ' A control's name (a form's image button or link) is clicked wherever it sits.
            Dim named() As Control = f.Controls.Find(answer, True)
            If named.Length > 0 Then
                ClickControl(named(0))
                Exit Sub
            End If
            For Each c As Control In f.Controls
                If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = answer Then
                    CType(c, Button).PerformClick()
                    Exit Sub
                End If
            Next
            ' "type:..." types into every text and combo box (a file name, a login) and takes the default
            ' button once this tick is over, so that a message it shows is answered too.
            If answer.StartsWith("type:") Then
                TypeInto(f, answer.Substring(5))
                f.BeginInvoke(New MethodInvoker(AddressOf CType(f.AcceptButton, Button).PerformClick))
                Exit Sub
            End If
            f.Close()
            Exit Sub
        Next
    End Sub

    Private Shared Sub TypeInto(ByVal c As Control, ByVal text As String)
        If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox Then c.Text = text
        For Each child As Control In c.Controls
            TypeInto(child, text)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Stop()
        tick.Dispose()
    End Sub
End Class
