' Stand-in support for the Jet SQL dialect: rewrites the program's Jet DDL and DML into SQLite SQL.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace System.Data.OleDb
    Friend Module JetSql
        Private Const IC As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private ReadOnly Quoted As New Regex("('(?:[^']|'')*'|`[^`]*`)")

        Function Translate(sql As String, c As SqliteConnection) As String
            Dim m = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+(\S+)\s+ADD\s+(CONSTRAINT\s+\S+\s+FOREIGN\s+KEY\b[^;]*)", IC)
            If m.Success Then Return Rebuild(m.Groups(1).Value, m.Groups(2).Value.Trim(), c)
            m = Regex.Match(sql, "^\s*CREATE\s+TABLE\s+(\S+)\s*\((.*)\)\s*;?\s*$", IC)
            If m.Success Then Return CreateTable(m.Groups(1).Value, m.Groups(2).Value)
            ' WITH PRIMARY is dropped, so the index does not become the table's primary key as it
            ' does in Jet; any other WITH option stays in the text.
            If Regex.IsMatch(sql, "^\s*CREATE\s+(UNIQUE\s+)?INDEX\b", IC) Then Return Regex.Replace(sql, "\s+WITH\s+PRIMARY\b", "", IC)
            ' Outside '...' strings and backquoted names, only #date# literals and UCASE are
            ' rewritten; every other Jet function or keyword is passed to SQLite unchanged.
            Dim parts = Quoted.Split(sql)
            For k = 0 To parts.Length - 1 Step 2
                parts(k) = Regex.Replace(parts(k), "#([^#]+)#", Function(d) "'" & Date.Parse(d.Groups(1).Value, CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture) & "'")
                parts(k) = Regex.Replace(parts(k), "\bUCASE\s*\(", "UPPER(", IC)
            Next
            Return String.Concat(parts)
        End Function

        ' IDENTITY/COUNTER -> INTEGER PRIMARY KEY AUTOINCREMENT, MEMO -> TEXT, text compared without case, key columns NOT NULL.
        Private Function CreateTable(name As String, body As String) As String
            Dim items As New List(Of String), depth = 0, start = 0
            For k = 0 To body.Length
                If k = body.Length OrElse (body(k) = ","c AndAlso depth = 0) Then
                    items.Add(body.Substring(start, k - start).Trim()) : start = k + 1
                ElseIf body(k) = "("c Then
                    depth += 1
                ElseIf body(k) = ")"c Then
                    depth -= 1
                End If
            Next
            Dim pkItem = items.Find(Function(s) Regex.IsMatch(s, "^PRIMARY\s+KEY\s*\(", IC))
            Dim pk = If(pkItem Is Nothing, New String() {}, pkItem.Substring(pkItem.IndexOf("("c) + 1).TrimEnd(")"c, " "c).Split(","c))
            Dim isPk = Function(col As String) Array.Exists(pk, Function(p) String.Equals(p.Trim(), col, StringComparison.OrdinalIgnoreCase))
            Dim out As New List(Of String), identity As String = Nothing
            For Each s In items
                Dim m = Regex.Match(s, "^(\S+)\s+\[?(\w+)\]?(\s*\(\s*\d+(?:\s*,\s*\d+)?\s*\))?(.*)$", IC)
                If s Is pkItem OrElse Not m.Success OrElse Regex.IsMatch(s, "^(CONSTRAINT|FOREIGN|UNIQUE|CHECK)\b", IC) Then
                    If s IsNot pkItem Then out.Add(s)
                    Continue For
                End If
                Dim col = m.Groups(1).Value, type = m.Groups(2).Value, size = m.Groups(3).Value, rest = m.Groups(4).Value
                If Regex.IsMatch(rest, "\bIDENTITY\b", IC) OrElse type.Equals("COUNTER", StringComparison.OrdinalIgnoreCase) Then
                    identity = col
                    out.Add(col & " INTEGER PRIMARY KEY AUTOINCREMENT" & Regex.Replace(rest, "\bIDENTITY\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?", "", IC))
                    Continue For
                End If
                Select Case type.ToUpperInvariant()
                    Case "MEMO", "TEXT", "NTEXT", "LONGTEXT"
                        type = "TEXT COLLATE NOCASE" : size = ""
                    Case "VARCHAR", "CHAR", "NVARCHAR", "NCHAR"
                        size &= " COLLATE NOCASE"
                End Select
                If isPk(col) AndAlso Not Regex.IsMatch(rest, "\bNOT\s+NULL\b", IC) Then rest &= " NOT NULL"
                out.Add(col & " " & type & size & rest)
            Next
            If pkItem IsNot Nothing AndAlso (identity Is Nothing OrElse Not isPk(identity)) Then out.Add(pkItem)
            Return "CREATE TABLE " & name & " (" & String.Join(", ", out) & ")"
        End Function

        ' ALTER TABLE ... ADD CONSTRAINT ... FOREIGN KEY: SQLite cannot add a constraint, so the table is made again with it.
        Private Function Rebuild(table As String, constraint As String, c As SqliteConnection) As String
            Dim sql = TryCast(JetFile.Scalar(c, "SELECT sql FROM sqlite_master WHERE type='table' AND name=? COLLATE NOCASE", table), String)
            If sql Is Nothing Then Throw New OleDbException("Cannot find table '" & table & "'.", JetFile.E_FAIL)
            Dim tmp = table & "_rebuild"
            Dim b As New Text.StringBuilder("PRAGMA foreign_keys=OFF; ")
            b.Append("CREATE TABLE " & tmp & " " & sql.Substring(sql.IndexOf("("c), sql.LastIndexOf(")"c) - sql.IndexOf("("c)) & ", " & constraint & "); ")
            b.Append("INSERT INTO " & tmp & " SELECT * FROM " & table & "; DROP TABLE " & table & "; ALTER TABLE " & tmp & " RENAME TO " & table & "; ")
            For Each ix In JetFile.Column(c, "SELECT sql FROM sqlite_master WHERE type='index' AND tbl_name=? COLLATE NOCASE AND sql IS NOT NULL", table)
                b.Append(ix & "; ")
            Next
            Return b.Append("PRAGMA foreign_keys=ON").ToString()
        End Function
    End Module
End Namespace
