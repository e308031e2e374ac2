' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: the Excel ISAM
' (workbooks written by "SELECT * INTO [Excel 8.0;Database=f].[s]" and read as "[Sheet$]").
' Not implemented yet: every use throws NotSupportedException.
Imports System.Collections.Generic
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetExcelWorkbook

        Private Sub New()
        End Sub

        Friend Shared Function OpenExisting(ByVal path As String) As JetExcelWorkbook
            Throw New NotSupportedException("Le cartelle di lavoro Excel non sono gestite.")
        End Function

        Friend Function SheetNames() As List(Of String)
            Throw New NotSupportedException("Le cartelle di lavoro Excel non sono gestite.")
        End Function

        Friend Function ReadSheet(ByVal sheet As String) As DataTable
            Throw New NotSupportedException("Le cartelle di lavoro Excel non sono gestite.")
        End Function

        Friend Shared Function WriteSheet(ByVal path As String, ByVal sheet As String, ByVal rows As DbDataReader) As Integer
            Throw New NotSupportedException("Le cartelle di lavoro Excel non sono gestite.")
        End Function

    End Class

End Namespace
