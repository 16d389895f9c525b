Imports GARLENIX
Imports BQToBQHRIntegration

''' <summary>Rules of the program's own helpers: the registry password encryption, the 002 string and date helpers.</summary>
Public Class ProgramRulesTests

    <Fact>
    Public Sub RegistryPasswordSurvivesEncryptAndDecrypt()
        ' The spaces around the password are expected to be gone after the round trip, and the
        ' stored text must differ from the plain password.
        Dim stored As String = gf_doEncrypt(" s3cret pass ")
        Assert.NotEqual("s3cret pass", stored)
        Assert.Equal("s3cret pass", DoDecrypt(stored))
        Assert.Equal("", DoDecrypt(Nothing))
    End Sub

    <Fact>
    Public Sub ImportHelpersQuoteTextAndWriteUsDates()
        ' GetUninitializedObject makes the instance without running any constructor, so these
        ' helpers are called with every field at its default.
        Dim employees = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(clsGetBQToBQHREmployees)), clsGetBQToBQHREmployees)
        ' Each single quote is doubled, the way a quote is escaped inside an SQL text literal.
        Assert.Equal("O''Brien''s", employees.gf_CleanString("O'Brien's"))
        Assert.Equal("", employees.gf_CleanString(Nothing))
        Dim hours = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(clsGetSickVacfromBQ)), clsGetSickVacfromBQ)
        Assert.Equal("3/7/2008", hours.MakeUSDATE(New Date(2008, 3, 7)))
    End Sub

End Class
