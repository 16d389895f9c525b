Imports GARLENIX

''' <summary>The native stand-ins as the program calls them: licence engine, sister-datafile locator, print engine.</summary>
Public Class NativeStandInTests

    <Fact>
    Public Sub LicenceEngineRefusesKeys()
        NewDatafile()
        Dim lock As New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        Assert.Equal(-1, lock.gf_ValidateAndSaveRegKey("ABCD-EFGH-IJKL-MNOP", "Acme", "BQHR08E", "2008V200"))
        Assert.False(lock.gf_ValidateLicenseKey("Acme", "BQHR08E", "VelroVio HR", "2008V200", "ABCD-EFGH-IJKL-MNOP"))
    End Sub

    <Fact>
    Public Sub SisterDatafileIsFoundThroughTheEnvironment()
        Dim file As String = IO.Path.GetTempFileName()
        Try
            Environment.SetEnvironmentVariable("BQ90_DATAFILE", Nothing)
            gs_BQConnectString = ""
            Assert.NotEqual(0, gp_getBQDBParams())
            Assert.Equal("", gs_BQConnectString)
            Environment.SetEnvironmentVariable("BQ90_DATAFILE", file)
            Assert.Equal(0, gp_getBQDBParams())
            Assert.Contains("Data Source=" & file, gs_BQConnectString)
        Finally
            Environment.SetEnvironmentVariable("BQ90_DATAFILE", Nothing)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub PrintEngineLoadsAndCloses()
        Assert.True(gf_LoadCrystalLibrary(True))
        Assert.True(gf_LoadCrystalLibrary(False))
    End Sub

End Class
