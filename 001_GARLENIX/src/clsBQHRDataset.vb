' Wraps OleDb command execution in a DataSet subclass, with methods for scalar queries (as String,
' Double or a raw Object), queries that return a DataTable, and non-queries. All but
' gf_genericQueryExecuteBQ run on the shared BQHRConnectionObject.BQHRConnection. The
' ExecuteScalar and ExecuteNonQuery paths need that connection to be open already, while
' DataAdapter.Fill opens a closed connection itself. Only the String and Double scalar methods
' take their command timeout from the registry field. Every method catches its own exceptions and
' returns a fixed default instead, so callers see an empty or zero result rather than an error.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Public Class clsBQHRDataset
    Inherits DataSet

    '//============================================================================================================
    '// Set the registry object to the general location tree for all the calls to the registry in this class
    '//============================================================================================================
    Dim BQHRGenRegSettings As New clsBQHRRegistry("GENERAL")

    Public Function gf_ExecuteQueryScalarSTR(ByVal pString As String) As String

        '//============================================================================================================
        '//Return a string for the scalar call
        '//============================================================================================================
        Try
            ' Trim means whitespace-only SQL returns without touching the database. A Nothing
            ' argument throws here, and the Catch turns that into String.Empty.
            If pString.Trim = "" Then
                Return String.Empty
            End If

            Dim lcnt As Object
            Dim cmdScalar As OleDb.OleDbCommand
            cmdScalar = New OleDb.OleDbCommand
            With cmdScalar
                .Connection = BQHRConnectionObject.BQHRConnection
                .CommandType = CommandType.Text

                '//============================================================================================================
                '//Set the timeout for the command from the registry
                '//============================================================================================================
                .CommandTimeout = BQHRGenRegSettings.gf_GetRegSetting("CommandTimeOut", "90")
                .CommandText = pString
            End With

            ' ExecuteScalar gives the first column of the first row, or Nothing when there are no
            ' rows. Nothing fails the DBNull test below, so lcnt.ToString throws and the Catch
            ' returns String.Empty.
            lcnt = cmdScalar.ExecuteScalar()


            If lcnt Is DBNull.Value Then
                Return String.Empty
            End If

            Return lcnt.ToString

        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Public Function gf_ExecuteQueryScalarDBL(ByVal pString As String) As Double

        '//============================================================================================================
        '//Execute the Scalar call to the database
        '//============================================================================================================
        Try
            If pString.Trim = "" Then
                Return 0
            End If

            Dim lcnt As Object
            Dim cmdScalar As OleDb.OleDbCommand
            cmdScalar = New OleDb.OleDbCommand
            With cmdScalar
                .Connection = BQHRConnectionObject.BQHRConnection
                .CommandType = CommandType.Text

                '//============================================================================================================
                '//Set the timeout for the command from the registry
                '//============================================================================================================
                .CommandTimeout = BQHRGenRegSettings.gf_GetRegSetting("CommandTimeOut", "90")
                .CommandText = pString
            End With

            lcnt = cmdScalar.ExecuteScalar()

            If lcnt Is DBNull.Value Then
                Return 0
            End If

            ' CDbl(Nothing) is 0, so a query with no rows yields 0. A value such as "12.5" becomes
            ' 12.5, but "abc" throws, and the empty Catch lets the function return the Double
            ' default of 0.
            Return CDbl(lcnt)

        Catch ex As Exception
        End Try
    End Function

    Public Function gf_genericQueryExecute(ByVal pSQL As String) As DataTable

        ' VB's = treats Nothing as equal to String.Empty, so a Nothing argument also returns
        ' Nothing here. Whitespace-only SQL is not trimmed and reaches the database, where it
        ' fails and returns Nothing.
        If pSQL = String.Empty Then
            Return Nothing
        End If
        Dim L_cmdSQL As OleDb.OleDbCommand = Nothing
        Dim L_daSQL As OleDb.OleDbDataAdapter = Nothing
        Try
            Dim L_dtSQL As DataTable

            L_cmdSQL = New OleDb.OleDbCommand
            With L_cmdSQL
                .CommandType = CommandType.Text
                .Connection = BQHRConnectionObject.BQHRConnection
                .CommandText = pSQL
            End With

            L_dtSQL = New DataTable
            L_daSQL = New System.Data.OleDb.OleDbDataAdapter(L_cmdSQL)
            ' Fill opens the shared connection if it is closed and restores its original state
            ' afterwards.
            L_daSQL.Fill(L_dtSQL)
            L_daSQL.Dispose()
            L_cmdSQL.Dispose()
            Return L_dtSQL
        Catch ex As Exception
            ' The disposals above are skipped when Fill throws, so they are repeated here. Each
            ' reference is checked because the failure may happen before the object exists.
            If L_daSQL IsNot Nothing Then L_daSQL.Dispose()
            If L_cmdSQL IsNot Nothing Then L_cmdSQL.Dispose()
            Return Nothing
        End Try

    End Function

    Public Function gf_genericQueryExecuteBQ(ByVal pSQL As String, ByVal connStringBQ As String) As DataTable

        If pSQL = String.Empty Then
            Return Nothing
        End If
        Try
            Dim L_cmdSQL As OleDb.OleDbCommand
            Dim L_daSQL As OleDb.OleDbDataAdapter
            Dim L_dtSQL As DataTable
            Dim L_cnBQ As New OleDb.OleDbConnection(connStringBQ)

            L_cmdSQL = New OleDb.OleDbCommand
            With L_cmdSQL
                .CommandType = CommandType.Text
                .Connection = L_cnBQ
                .CommandText = pSQL
            End With

            L_dtSQL = New DataTable
            L_daSQL = New System.Data.OleDb.OleDbDataAdapter(L_cmdSQL)
            L_daSQL.Fill(L_dtSQL)
            L_daSQL.Dispose()
            L_cmdSQL.Dispose()
            L_cnBQ.Dispose()
            Return L_dtSQL
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function gf_genericScalarExecute(ByVal pSQL As String) As Object
        If pSQL = String.Empty Then
            Return Nothing
        End If
        Try
            Dim L_cmdSQL As OleDb.OleDbCommand

            L_cmdSQL = New OleDb.OleDbCommand
            With L_cmdSQL
                .CommandType = CommandType.Text
                .Connection = BQHRConnectionObject.BQHRConnection
                .CommandText = pSQL
            End With


            ' Returns the raw value, which may be Nothing (no rows) or DBNull.Value (a null
            ' column), so the caller must test for both.
            Dim L_result As Object = L_cmdSQL.ExecuteScalar
            L_cmdSQL.Dispose()
            Return L_result
        Catch ex As Exception
            ' A failure yields String.Empty, while empty SQL yields Nothing.
            Return String.Empty
        End Try


    End Function

    Public Function gf_GenericNonQueryExecute(ByVal pSQL As String) As Integer
        'Non-Queries should be those INSERT, UPDATE Statements, etc.
        If pSQL = String.Empty Then
            Return 0
        End If

        Try
            Dim L_cmdSQL As OleDb.OleDbCommand

            L_cmdSQL = New OleDb.OleDbCommand
            With L_cmdSQL
                .CommandType = CommandType.Text
                .Connection = BQHRConnectionObject.BQHRConnection
                .CommandText = pSQL
            End With

            ' Returns the affected row count. Statements other than INSERT, UPDATE or DELETE give
            ' -1. On an exception the empty Catch returns 0, the same result as empty SQL.
            Dim L_result As Integer = L_cmdSQL.ExecuteNonQuery
            L_cmdSQL.Dispose()
            Return L_result


        Catch ex As Exception

        End Try
    End Function

End Class
