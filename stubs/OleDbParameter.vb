' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: a parameter of an
' OleDbCommand. As in OleDb, parameters are bound by position to the "?" marks of the SQL and
' their names are ignored.
Imports System.Collections.Generic
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private _dbType As DbType = DbType.Object
        Private _dbTypeSet As Boolean
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _name As String = ""
        Private _sourceColumn As String = ""
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current
        Private _value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            _name = If(name, "")
            _value = value
        End Sub

        Public Overrides Property DbType As DbType
            Get
                If _dbTypeSet Then Return _dbType
                If _value Is Nothing OrElse TypeOf _value Is DBNull Then Return DbType.Object
                Select Case Type.GetTypeCode(_value.GetType())
                    Case TypeCode.Boolean : Return DbType.Boolean
                    Case TypeCode.Byte : Return DbType.Byte
                    Case TypeCode.Int16 : Return DbType.Int16
                    Case TypeCode.Int32 : Return DbType.Int32
                    Case TypeCode.Int64 : Return DbType.Int64
                    Case TypeCode.Single : Return DbType.Single
                    Case TypeCode.Double : Return DbType.Double
                    Case TypeCode.Decimal : Return DbType.Decimal
                    Case TypeCode.DateTime : Return DbType.DateTime
                    Case TypeCode.String : Return DbType.String
                    Case Else : Return DbType.Object
                End Select
            End Get
            Set(ByVal value As DbType)
                _dbType = value
                _dbTypeSet = True
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _dbTypeSet = False
            _dbType = DbType.Object
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(ByVal value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(ByVal value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                _value = value
            End Set
        End Property

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim p As New OleDbParameter(_name, _value)
            If _dbTypeSet Then p.DbType = _dbType
            p.Direction = _direction
            p.IsNullable = IsNullable
            p.Size = Size
            p.SourceColumn = _sourceColumn
            p.SourceColumnNullMapping = SourceColumnNullMapping
            p.SourceVersion = _sourceVersion
            Return p
        End Function

        Public Overrides Function ToString() As String
            Return _name
        End Function

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)
        Private ReadOnly _sync As New Object

        Friend Sub New()
        End Sub

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            If value Is Nothing Then Throw New ArgumentNullException("value")
            _items.Add(value)
            Return value
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(Cast(value))
            Return _items.Count - 1
        End Function

        ' Name and value; the name is only a label (binding is by position).
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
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

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                _items(index) = Cast(value)
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return DirectCast(GetParameter(parameterName), OleDbParameter)
            End Get
            Set(ByVal value As OleDbParameter)
                SetParameter(parameterName, value)
            End Set
        End Property

        Private Shared Function Cast(ByVal value As Object) As OleDbParameter
            Dim p As OleDbParameter = TryCast(value, OleDbParameter)
            If p Is Nothing Then Throw New InvalidCastException("È richiesto un OleDbParameter.")
            Return p
        End Function

    End Class

End Namespace
