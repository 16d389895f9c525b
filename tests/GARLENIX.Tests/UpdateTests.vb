Imports System.Net
Imports GARLENIX

''' <summary>The update check and download against the update-server stand-in on this machine.</summary>
Public Class UpdateTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test gets its own temp
    ''' folder, named by a fresh GUID in "N" format (no hyphens), for the served files.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Started in the constructor and killed in Dispose, so the server lives exactly as long as one
    ''' test.
    ''' </summary>
    Private ReadOnly server As Process

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' The update executable and the server program are taken from beside the test assembly;
        ' the copy of HRUpdate.exe placed in the folder is the file the download test later
        ' compares byte for byte.
        Dim here As String = IO.Path.GetDirectoryName(GetType(UpdateTests).Assembly.Location)
        IO.File.Copy(IO.Path.Combine(here, "HRUpdate.exe"), IO.Path.Combine(folder, "HRUpdate.exe"))
        ' Binding to port 0 lets the OS choose a free loopback port; the listener is stopped at
        ' once so the server can bind that number itself.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        server = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(here, "UpdateServer.exe") & """ " & port & " """ & folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the server prints its first line, so no request is sent before the server
        ' has started.
        server.StandardOutput.ReadLine()
        ' WebRequest calls that set no proxy of their own go through this loopback proxy, so
        ' requests to any host, including the Link in the served file, reach the local server.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        ' AppPath is pointed into the temp folder so the download lands where the test can read it
        ' back.
        AppPath = IO.Path.Combine(folder, "app")
        IO.Directory.CreateDirectory(AppPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        ' Resetting the default proxy lets later code in the same process make direct requests
        ' again.
        WebRequest.DefaultWebProxy = Nothing
    End Sub

    ''' <summary>
    ''' The served file is alternating key and value lines joined by CRLF, giving version
    ''' 2.0.&lt;build&gt;; the tests treat 2.0.0 as the version in use, so build 1 is offered and
    ''' build 0 counts as the latest.
    ''' </summary>
    Private Sub ServeVersion(ByVal build As Integer)
        IO.File.WriteAllText(IO.Path.Combine(folder, "HRUpdates2008.txt"), String.Join(vbCrLf, {"Major", "2", "Minor", "0", "Build", CStr(build),
            "Link", "http://updates.example/UserService/HRUpdate.exe", "NoUpdate", "0", "Must", "0", "Full", "", "Version", "", "Log", "", "Other", "Fixes", "Minor", "", "Major", ""}))
    End Sub

    <Fact>
    Public Sub NewerVersionIsShownAndDownloaded()
        ServeVersion(1)
        ' With True the result appears in a frmUpdate form read back from Application.OpenForms;
        ' with False it is reported through message boxes that DialogAnswers records.
        gp_GetUpdates(True)
        Dim notice As frmUpdate = Application.OpenForms.OfType(Of frmUpdate)().Single()
        Assert.Contains("Upgrade Version available = 2.0.1", notice.txtMessage.Text)
        notice.Close()

        ' RunUpdate is set to "0" first so that finding "1" afterwards proves the download wrote
        ' it.
        Dim reg As New clsBQHRRegistry(Space(255))
        reg.gp_WritetoReg("Software\BRINOMEX\GARLENIX\", "RunUpdate", "0")
        Using answers As New DialogAnswers()
            gp_GetUpdates(False)
            Assert.Equal("Message: Download completed successfully!", answers.Shown.Single())
        End Using
        Assert.Equal("1", reg.gf_GetfromReg("Software\BRINOMEX\GARLENIX\", "RunUpdate"))
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(folder, "HRUpdate.exe")), IO.File.ReadAllBytes(IO.Path.Combine(AppPath, "HRUpdate.exe")))
    End Sub

    <Fact>
    Public Sub SameVersionIsTheLatest()
        ServeVersion(0)
        gp_GetUpdates(True)
        ' No notice form opens when the served version is not newer.
        Assert.Empty(Application.OpenForms.OfType(Of frmUpdate)())
        Using answers As New DialogAnswers()
            gp_GetUpdates(False)
            Assert.Equal("Message: You are using the latest version of VelroVio HR 2008.", answers.Shown.Single())
        End Using
    End Sub

    <Fact>
    Public Sub NewerMajorVersionIsOffered()
        ' Major 3 with minor and build 0 must still be offered, so a higher major outranks a lower
        ' build.
        IO.File.WriteAllText(IO.Path.Combine(folder, "HRUpdates2008.txt"), String.Join(vbCrLf, {"Major", "3", "Minor", "0", "Build", "0",
            "Link", "http://updates.example/UserService/HRUpdate.exe", "NoUpdate", "0", "Must", "0", "Full", "", "Version", "", "Log", "", "Other", "Fixes", "Minor", "", "Major", ""}))
        gp_GetUpdates(True)
        Dim notice As frmUpdate = Application.OpenForms.OfType(Of frmUpdate)().Single()
        Assert.Contains("Upgrade Version available = 3.0.0", notice.txtMessage.Text)
        notice.Close()
    End Sub

End Class
