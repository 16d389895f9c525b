' Stand-in for System.Data.OleDb.OleDbException and OleDbSchemaGuid.
Namespace System.Data.OleDb
    ''' <summary>
    ''' Unlike the real OleDbException, this one has no Errors collection.
    ''' </summary>
    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(message As String, errorCode As Integer)
            MyBase.New(message, errorCode)
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Catalogs As New Guid("c8b52211-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class
End Namespace
