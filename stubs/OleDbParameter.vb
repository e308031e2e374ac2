' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: a parameter of an
' OleDbCommand. As in OleDb, parameters are bound by position to the "?" marks of the SQL and
' their names are ignored.
Imports System.Collections.Generic
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>
        ''' DbType stays Object whatever Value holds, while the real OleDbParameter infers its type
        ''' from the value when none was set.
        ''' </summary>
        Public Overrides Property DbType As DbType = DbType.Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub

        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input

        Public Overrides Property IsNullable As Boolean

        Public Overrides Property ParameterName As String = ""

        Public Overrides Property Size As Integer

        Public Overrides Property SourceColumn As String = ""

        Public Overrides Property SourceColumnNullMapping As Boolean

        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current

        Public Overrides Property Value As Object

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)
        Private ReadOnly _sync As New Object

        Friend Sub New()
        End Sub

        Public Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(Cast(value))
            Return _items.Count - 1
        End Function

        ' Name and value; the name is only a label (binding is by position).
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            _items.Add(p)
            Return p
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each o As Object In values
                Add(o)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("Parametro non trovato: " & parameterName)
            Return _items(i)
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            For i As Integer = 0 To _items.Count - 1
                If String.Equals(_items(i).ParameterName, parameterName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, Cast(value))
        End Sub

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Sub Remove(ByVal value As Object)
            _items.Remove(Cast(value))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        ''' <summary>
        ''' An unknown name is silently ignored here, while the real OleDbParameterCollection throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            Dim i As Integer = IndexOf(parameterName)
            If i >= 0 Then _items.RemoveAt(i)
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = Cast(value)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("Parametro non trovato: " & parameterName)
            _items(i) = Cast(value)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _sync
            End Get
        End Property

        ''' <summary>
        ''' Null or any other type throws InvalidCastException here, where the real collection
        ''' throws ArgumentNullException for null. This stub also accepts a parameter already held
        ''' by another collection, which the real one refuses with ArgumentException.
        ''' </summary>
        Private Shared Function Cast(ByVal value As Object) As OleDbParameter
            Dim p As OleDbParameter = TryCast(value, OleDbParameter)
            If p Is Nothing Then Throw New InvalidCastException("È richiesto un OleDbParameter.")
            Return p
        End Function

    End Class

End Namespace
