' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: the Excel ISAM, on real
' BIFF8 .xls workbooks through NPOI. "SELECT * INTO [Excel 8.0;Database=f].[s] FROM ..." writes
' sheet s (row 1 the column names, then the rows: numbers, dates, TRUE/FALSE, text, NULL as an
' empty cell), adding it to the workbook or making the workbook; a sheet already there is refused
' as Jet does. A workbook connection lists its sheets as "s$" and reads "SELECT * FROM [s$]" with
' the first row as column names and the types Jet gives (Double, DateTime, Boolean, String).
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetExcelWorkbook

        Private ReadOnly _book As IWorkbook

        Private Sub New(ByVal book As IWorkbook)
            _book = book
        End Sub

        Friend Shared Function OpenExisting(ByVal path As String) As JetExcelWorkbook
            Return New JetExcelWorkbook(Load(path))
        End Function

        Private Shared Function Load(ByVal path As String) As IWorkbook
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Try
                    Return New HSSFWorkbook(fs)
                Catch ex As Exception
                    Throw New InvalidOperationException("Formato della tabella esterna non previsto: '" & path & "'.", ex)
                End Try
            End Using
        End Function

        Friend Function SheetNames() As List(Of String)
            Dim l As New List(Of String)
            For i As Integer = 0 To _book.NumberOfSheets - 1
                l.Add(_book.GetSheetName(i))
            Next
            Return l
        End Function

        Friend Function ReadSheet(ByVal sheet As String) As DataTable
            Dim sh As ISheet = FindSheet(_book, sheet)
            If sh Is Nothing Then
                Throw New InvalidOperationException("Il motore di database Microsoft Jet non è riuscito a trovare l'oggetto '" & sheet & "$'.")
            End If
            Dim t As New DataTable(sheet)
            Dim head As IRow = sh.GetRow(sh.FirstRowNum)
            If head Is Nothing Then Return t
            Dim first As Integer = sh.FirstRowNum + 1
            Dim n As Integer = head.LastCellNum
            For c As Integer = 0 To n - 1
                Dim name As String = CellText(head.GetCell(c))
                If name = "" Then name = "F" & (c + 1).ToString()
                ' Every row of the column is scanned here, and a column whose cells hold more than
                ' one type becomes String, with each cell given as its formatted text. Jet instead
                ' guesses the type from the first rows only (TypeGuessRows, 8 by default) and
                ' takes the majority type. Unless IMEX=1 is set, Jet returns null for the cells
                ' that are not of that type.
                Dim type As Type = Nothing
                For r As Integer = first To sh.LastRowNum
                    Dim row As IRow = sh.GetRow(r)
                    Dim ct As Type = TypeOfCell(If(row Is Nothing, Nothing, row.GetCell(c)))
                    If ct Is Nothing Then Continue For
                    If type Is Nothing Then
                        type = ct
                    ElseIf type IsNot ct Then
                        type = GetType(String)
                        Exit For
                    End If
                Next
                t.Columns.Add(name, If(type, GetType(String)))
            Next
            For r As Integer = first To sh.LastRowNum
                Dim row As IRow = sh.GetRow(r)
                If row Is Nothing Then Continue For
                Dim values(n - 1) As Object
                Dim any As Boolean = False
                For c As Integer = 0 To n - 1
                    values(c) = CellValue(row.GetCell(c), t.Columns(c).DataType)
                    If values(c) IsNot DBNull.Value Then any = True
                Next
                If any Then t.Rows.Add(values)
            Next
            t.AcceptChanges()
            Return t
        End Function

        ' Returns the number of rows written.
        Friend Shared Function WriteSheet(ByVal path As String, ByVal sheet As String, ByVal rows As DbDataReader) As Integer
            Dim book As IWorkbook = If(File.Exists(path), Load(path), New HSSFWorkbook())
            If FindSheet(book, sheet) IsNot Nothing Then
                Throw New InvalidOperationException("La tabella '" & sheet & "' esiste già.")
            End If
            Dim sh As ISheet = book.CreateSheet(sheet)
            Dim dateStyle As ICellStyle = book.CreateCellStyle()
            dateStyle.DataFormat = book.CreateDataFormat().GetFormat("dd/mm/yyyy")
            Dim dateTimeStyle As ICellStyle = book.CreateCellStyle()
            dateTimeStyle.DataFormat = book.CreateDataFormat().GetFormat("dd/mm/yyyy hh:mm:ss")
            Dim head As IRow = sh.CreateRow(0)
            For c As Integer = 0 To rows.FieldCount - 1
                head.CreateCell(c).SetCellValue(rows.GetName(c))
            Next
            Dim count As Integer = 0
            While rows.Read()
                count += 1
                Dim row As IRow = sh.CreateRow(count)
                For c As Integer = 0 To rows.FieldCount - 1
                    Dim v As Object = rows.GetValue(c)
                    If v Is Nothing OrElse v Is DBNull.Value Then Continue For
                    Dim cell As ICell = row.CreateCell(c)
                    If TypeOf v Is DateTime Then
                        Dim d As DateTime = DirectCast(v, DateTime)
                        cell.SetCellValue(d)
                        cell.CellStyle = If(d.TimeOfDay = TimeSpan.Zero, dateStyle, dateTimeStyle)
                    ElseIf TypeOf v Is Boolean Then
                        cell.SetCellValue(DirectCast(v, Boolean))
                    ElseIf TypeOf v Is String Then
                        cell.SetCellValue(DirectCast(v, String))
                    ElseIf TypeOf v Is IConvertible Then
                        cell.SetCellValue(Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture))
                    Else
                        cell.SetCellValue(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                    End If
                Next
            End While
            Dim tmp As String = path & ".tmp"
            Using fs As New FileStream(tmp, FileMode.Create, FileAccess.Write)
                book.Write(fs)
            End Using
            If File.Exists(path) Then File.Delete(path)
            File.Move(tmp, path)
            Return count
        End Function

        Private Shared Function FindSheet(ByVal book As IWorkbook, ByVal sheet As String) As ISheet
            For i As Integer = 0 To book.NumberOfSheets - 1
                If String.Equals(book.GetSheetName(i), sheet, StringComparison.OrdinalIgnoreCase) Then Return book.GetSheetAt(i)
            Next
            Return Nothing
        End Function

        Private Shared Function KindOf(ByVal cell As ICell) As CellType
            If cell Is Nothing Then Return CellType.Blank
            If cell.CellType = CellType.Formula Then Return cell.CachedFormulaResultType
            Return cell.CellType
        End Function

        Private Shared Function TypeOfCell(ByVal cell As ICell) As Type
            Select Case KindOf(cell)
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return GetType(DateTime)
                    Return GetType(Double)
                Case CellType.Boolean
                    Return GetType(Boolean)
                Case CellType.String
                    Return GetType(String)
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Shared Function CellValue(ByVal cell As ICell, ByVal type As Type) As Object
            Dim own As Type = TypeOfCell(cell)
            If own Is Nothing Then Return DBNull.Value
            If own Is type Then
                If type Is GetType(DateTime) Then Return cell.DateCellValue.Value
                If type Is GetType(Double) Then Return cell.NumericCellValue
                If type Is GetType(Boolean) Then Return cell.BooleanCellValue
                Return cell.StringCellValue
            End If
            Return CellText(cell)
        End Function

        Private Shared Function CellText(ByVal cell As ICell) As String
            If cell Is Nothing Then Return ""
            Return New DataFormatter(Globalization.CultureInfo.InvariantCulture).FormatCellValue(cell).Trim()
        End Function

    End Class

End Namespace
