' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: rewrites the Jet-only SQL
' forms the program sends into SQLite SQL, and recognises the Excel ISAM forms.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Sub New()
        End Sub

        Friend NotInheritable Class SelectIntoExcel
            Friend Path As String
            Friend Sheet As String
            Friend Rest As String
        End Class

        Private Shared ReadOnly DeleteStar As New Regex("\bDELETE\s+\*\s*FROM\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly JetDate As New Regex("#\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2}))?)?\s*#")
        Private Shared ReadOnly IntoExcel As New Regex(
            "^\s*select\s+\*\s+into\s+\[(?<p>Excel[^;\]]*);\s*Database=(?<path>[^\]]+)\]\.\[(?<sheet>[^\]]+)\]\s+from\s+(?<rest>.+)$",
            RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly ExcelSource As New Regex(
            "^\s*select\s+\*\s+from\s+\[(?<sheet>[^\]]+?)\$?\]\s*;?\s*$", RegexOptions.IgnoreCase)

        ' DELETE * FROM t -> DELETE FROM t; #m/d/yyyy[ h:mm[:ss]]# -> 'yyyy-MM-dd HH:mm:ss' (the
        ' form Mono.Data.Sqlite stores dates in). Text between quotes is left alone.
        Friend Shared Function Translate(ByVal sql As String) As String
            If String.IsNullOrEmpty(sql) Then Return sql
            Dim sb As New StringBuilder()
            Dim i As Integer = 0
            While i < sql.Length
                Dim q As Integer = sql.IndexOfAny(New Char() {"'"c, """"c}, i)
                If q < 0 Then
                    sb.Append(TranslatePlain(sql.Substring(i)))
                    Exit While
                End If
                sb.Append(TranslatePlain(sql.Substring(i, q - i)))
                Dim quote As Char = sql(q)
                Dim e As Integer = q + 1
                While e < sql.Length
                    If sql(e) = quote Then
                        If e + 1 < sql.Length AndAlso sql(e + 1) = quote Then
                            e += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    e += 1
                End While
                e = Math.Min(e, sql.Length - 1)
                sb.Append(sql, q, e - q + 1)
                i = e + 1
            End While
            Return sb.ToString()
        End Function

        Private Shared Function TranslatePlain(ByVal s As String) As String
            s = DeleteStar.Replace(s, "DELETE FROM")
            Return JetDate.Replace(s, AddressOf DateLiteral)
        End Function

        Private Shared Function DateLiteral(ByVal m As Match) As String
            Dim d As New DateTime(CInt(m.Groups(3).Value), CInt(m.Groups(1).Value), CInt(m.Groups(2).Value))
            If m.Groups(4).Success Then
                d = d.AddHours(CInt(m.Groups(4).Value)).AddMinutes(CInt(m.Groups(5).Value))
                If m.Groups(6).Success Then d = d.AddSeconds(CInt(m.Groups(6).Value))
            End If
            Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        End Function

        Friend Shared Function MatchSelectIntoExcel(ByVal sql As String) As SelectIntoExcel
            Dim m As Match = IntoExcel.Match(If(sql, ""))
            If Not m.Success Then Return Nothing
            Return New SelectIntoExcel With {
                .Path = m.Groups("path").Value.Trim(),
                .Sheet = m.Groups("sheet").Value.Trim(),
                .Rest = Translate(m.Groups("rest").Value)}
        End Function

        ' "Select * From [Anagrafe$]" -> "Anagrafe".
        Friend Shared Function ExcelSheetOf(ByVal sql As String) As String
            ' Only SELECT * FROM [sheet] is accepted here, with or without the trailing $. Jet's
            ' Excel ISAM also takes column lists, WHERE and ORDER BY clauses and cell ranges such
            ' as [Sheet1$A1:C10]. Jet also reads a name without $ as a named range rather than as
            ' a sheet.
            Dim m As Match = ExcelSource.Match(If(sql, ""))
            If Not m.Success Then
                Throw New NotSupportedException("Su una cartella di lavoro Excel è gestita solo la forma SELECT * FROM [Foglio$]: " & sql)
            End If
            Return m.Groups("sheet").Value
        End Function

        ' Decimal goes as Double (Mono.Data.Sqlite would write it as text in the current
        ' culture); Nothing goes as NULL.
        Friend Shared Function ToSqliteValue(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Decimal Then Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            Return value
        End Function

    End Class

End Namespace
