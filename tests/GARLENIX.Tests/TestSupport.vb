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
            For Each c As Control In f.Controls
                If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = answer Then
                    CType(c, Button).PerformClick()
                    Exit Sub
                End If
            Next
            f.Close()
            Exit Sub
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Stop()
        tick.Dispose()
    End Sub
End Class
