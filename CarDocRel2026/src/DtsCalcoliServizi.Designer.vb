Option Strict Off
Option Explicit On

Partial Public Class DtsCalcoliServizi
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Servizi_RicalcolatiDataTable
        Inherits Global.System.Data.TypedTableBase(Of Servizi_RicalcolatiRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddServizi_RicalcolatiRow( _
                    ByVal CodiceDipende As String,  _
                    ByVal CodiceAnno As Short,  _
                    ByVal Codicemansione As Integer,  _
                    ByVal DataInizio As Date,  _
                    ByVal DataFine As Date,  _
                    ByVal Mesi As Integer,  _
                    ByVal Giorni As Integer,  _
                    ByVal GiorniTotali As Integer,  _
                    ByVal GiorniComplessiviTraleDueDate As Integer,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal Scuola_Valida As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal ValidoCarriera As String,  _
                    ByVal OrarioMansione As Short,  _
                    ByVal C_Mansione As String,  _
                    ByVal C_AnnoScolastico As String,  _
                    ByVal NumeroRiga As Integer) As Servizi_RicalcolatiRow
            Dim rowServizi_RicalcolatiRow As Servizi_RicalcolatiRow = CType(Me.NewRow,Servizi_RicalcolatiRow)
            Dim columnValuesArray() As Object = New Object() {CodiceDipende, CodiceAnno, Codicemansione, DataInizio, DataFine, Mesi, Giorni, GiorniTotali, GiorniComplessiviTraleDueDate, OrarioSvolto, Scuola_Valida, RagioniStrutturali, PossessoTitolo, ValidoCarriera, OrarioMansione, C_Mansione, C_AnnoScolastico, NumeroRiga}
            rowServizi_RicalcolatiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServizi_RicalcolatiRow)
            Return rowServizi_RicalcolatiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddServizi_RicalcolatiRow( _
                    ByVal CodiceDipende As String,  _
                    ByVal CodiceAnno As Short,  _
                    ByVal Codicemansione As Integer,  _
                    ByVal DataInizio As Date,  _
                    ByVal DataFine As Date,  _
                    ByVal Mesi As Integer,  _
                    ByVal Giorni As Integer,  _
                    ByVal GiorniComplessiviTraleDueDate As Integer,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal Scuola_Valida As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal ValidoCarriera As String,  _
                    ByVal OrarioMansione As Short,  _
                    ByVal C_Mansione As String,  _
                    ByVal C_AnnoScolastico As String,  _
                    ByVal NumeroRiga As Integer) As Servizi_RicalcolatiRow
            Dim rowServizi_RicalcolatiRow As Servizi_RicalcolatiRow = CType(Me.NewRow,Servizi_RicalcolatiRow)
            Dim columnValuesArray() As Object = New Object() {CodiceDipende, CodiceAnno, Codicemansione, DataInizio, DataFine, Mesi, Giorni, Nothing, GiorniComplessiviTraleDueDate, OrarioSvolto, Scuola_Valida, RagioniStrutturali, PossessoTitolo, ValidoCarriera, OrarioMansione, C_Mansione, C_AnnoScolastico, NumeroRiga}
            rowServizi_RicalcolatiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServizi_RicalcolatiRow)
            Return rowServizi_RicalcolatiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByCodiceDipendeCodiceAnnoCodicemansioneDataInizio( _
                    ByVal CodiceDipende As String,  _
                    ByVal CodiceAnno As Short,  _
                    ByVal Codicemansione As Integer,  _
                    ByVal DataInizio As Date) As Servizi_RicalcolatiRow
            Return CType(Me.Rows.Find(New Object() {CodiceDipende, CodiceAnno, Codicemansione, DataInizio}),Servizi_RicalcolatiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Servizi_RicalcolatiDataTable = CType(MyBase.Clone,Servizi_RicalcolatiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Servizi_RicalcolatiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCodiceDipende = MyBase.Columns("CodiceDipende")
            Me.columnCodiceAnno = MyBase.Columns("CodiceAnno")
            Me.columnCodicemansione = MyBase.Columns("Codicemansione")
            Me.columnDataInizio = MyBase.Columns("DataInizio")
            Me.columnDataFine = MyBase.Columns("DataFine")
            Me.columnMesi = MyBase.Columns("Mesi")
            Me.columnGiorni = MyBase.Columns("Giorni")
            Me.columnGiorniTotali = MyBase.Columns("GiorniTotali")
            Me.columnGiorniComplessiviTraleDueDate = MyBase.Columns("GiorniComplessiviTraleDueDate")
            Me.columnOrarioSvolto = MyBase.Columns("OrarioSvolto")
            Me.columnScuola_Valida = MyBase.Columns("Scuola_Valida")
            Me.columnRagioniStrutturali = MyBase.Columns("RagioniStrutturali")
            Me.columnPossessoTitolo = MyBase.Columns("PossessoTitolo")
            Me.columnValidoCarriera = MyBase.Columns("ValidoCarriera")
            Me.columnOrarioMansione = MyBase.Columns("OrarioMansione")
            Me.columnC_Mansione = MyBase.Columns("C_Mansione")
            Me.columnC_AnnoScolastico = MyBase.Columns("C_AnnoScolastico")
            Me.columnNumeroRiga = MyBase.Columns("NumeroRiga")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCodiceDipende = New Global.System.Data.DataColumn("CodiceDipende", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceDipende)
            Me.columnCodiceAnno = New Global.System.Data.DataColumn("CodiceAnno", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceAnno)
            Me.columnCodicemansione = New Global.System.Data.DataColumn("Codicemansione", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodicemansione)
            Me.columnDataInizio = New Global.System.Data.DataColumn("DataInizio", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataInizio)
            Me.columnDataFine = New Global.System.Data.DataColumn("DataFine", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataFine)
            Me.columnMesi = New Global.System.Data.DataColumn("Mesi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesi)
            Me.columnGiorni = New Global.System.Data.DataColumn("Giorni", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorni)
            Me.columnGiorniTotali = New Global.System.Data.DataColumn("GiorniTotali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotali)
            Me.columnGiorniComplessiviTraleDueDate = New Global.System.Data.DataColumn("GiorniComplessiviTraleDueDate", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniComplessiviTraleDueDate)
            Me.columnOrarioSvolto = New Global.System.Data.DataColumn("OrarioSvolto", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrarioSvolto)
            Me.columnScuola_Valida = New Global.System.Data.DataColumn("Scuola_Valida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScuola_Valida)
            Me.columnRagioniStrutturali = New Global.System.Data.DataColumn("RagioniStrutturali", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRagioniStrutturali)
            Me.columnPossessoTitolo = New Global.System.Data.DataColumn("PossessoTitolo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPossessoTitolo)
            Me.columnValidoCarriera = New Global.System.Data.DataColumn("ValidoCarriera", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValidoCarriera)
            Me.columnOrarioMansione = New Global.System.Data.DataColumn("OrarioMansione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrarioMansione)
            Me.columnC_Mansione = New Global.System.Data.DataColumn("C_Mansione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Mansione)
            Me.columnC_AnnoScolastico = New Global.System.Data.DataColumn("C_AnnoScolastico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_AnnoScolastico)
            Me.columnNumeroRiga = New Global.System.Data.DataColumn("NumeroRiga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRiga)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCodiceDipende, Me.columnCodiceAnno, Me.columnCodicemansione, Me.columnDataInizio}, true))
            Me.columnCodiceDipende.AllowDBNull = false
            Me.columnCodiceDipende.MaxLength = 7
            Me.columnCodiceAnno.AllowDBNull = false
            Me.columnCodicemansione.AllowDBNull = false
            Me.columnCodicemansione.Caption = "Mansione Funzione"
            Me.columnDataInizio.AllowDBNull = false
            Me.columnDataInizio.Caption = "Data Inizio"
            Me.columnDataFine.AllowDBNull = false
            Me.columnDataFine.Caption = "Data Fine"
            Me.columnMesi.Caption = "GiorniTotali"
            Me.columnMesi.DefaultValue = CType(0,Integer)
            Me.columnGiorni.Caption = "GiorniTotali"
            Me.columnGiorni.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotali.ReadOnly = true
            Me.columnGiorniTotali.DefaultValue = CType(0,Integer)
            Me.columnGiorniComplessiviTraleDueDate.Caption = "GiorniTotali"
            Me.columnGiorniComplessiviTraleDueDate.DefaultValue = CType(0,Integer)
            Me.columnOrarioSvolto.AllowDBNull = false
            Me.columnOrarioSvolto.Caption = "Ore Fatte"
            Me.columnOrarioSvolto.DefaultValue = CType(1,Short)
            Me.columnScuola_Valida.DefaultValue = CType(true,Boolean)
            Me.columnRagioniStrutturali.DefaultValue = CType(false,Boolean)
            Me.columnPossessoTitolo.DefaultValue = CType(false,Boolean)
            Me.columnValidoCarriera.DefaultValue = "False"
            Me.columnC_AnnoScolastico.ReadOnly = true
            Me.columnNumeroRiga.AllowDBNull = false
            Me.columnNumeroRiga.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewServizi_RicalcolatiRow() As Servizi_RicalcolatiRow
            Return CType(Me.NewRow,Servizi_RicalcolatiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Servizi_RicalcolatiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Servizi_RicalcolatiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.GiorniTotaliColumn.Expression = "Mesi*30+giorni"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Servizi_RicalcolatiRowChanged(Me, New Servizi_RicalcolatiRowChangeEvent(CType(e.Row,Servizi_RicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Servizi_RicalcolatiRowChanging(Me, New Servizi_RicalcolatiRowChangeEvent(CType(e.Row,Servizi_RicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Servizi_RicalcolatiRowDeleted(Me, New Servizi_RicalcolatiRowChangeEvent(CType(e.Row,Servizi_RicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Servizi_RicalcolatiRowDeleting(Me, New Servizi_RicalcolatiRowChangeEvent(CType(e.Row,Servizi_RicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveServizi_RicalcolatiRow(ByVal row As Servizi_RicalcolatiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DtsCalcoliServizi = New DtsCalcoliServizi()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Servizi_RicalcolatiDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DatiUtiliCalcolatiRow
        Inherits Global.System.Data.DataRow
        
        Private tableDatiUtiliCalcolati As DatiUtiliCalcolatiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDatiUtiliCalcolati = CType(Me.Table,DatiUtiliCalcolatiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CodiceDipende() As String
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.CodiceDipendeColumn),String)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.CodiceDipendeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CodiceAnno() As Short
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.CodiceAnnoColumn),Short)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.CodiceAnnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PossessoTitolo() As Boolean
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.PossessoTitoloColumn),Boolean)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.PossessoTitoloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Scuola_Valida() As Boolean
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.Scuola_ValidaColumn),Boolean)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.Scuola_ValidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Codicemansione() As Short
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.CodicemansioneColumn),Short)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.CodicemansioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NumeroGiorniMaggiori180() As Boolean
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.NumeroGiorniMaggiori180Column),Boolean)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.NumeroGiorniMaggiori180Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ServizioDaInizioFebbraio() As Boolean
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.ServizioDaInizioFebbraioColumn),Boolean)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.ServizioDaInizioFebbraioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AnnoValido_Calcolato() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.AnnoValido_CalcolatoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'AnnoValido_Calcolato' nella tabella 'DatiUtiliCalcolati' è "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.AnnoValido_CalcolatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Mesi() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.MesiColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mesi' nella tabella 'DatiUtiliCalcolati' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.MesiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Giorni() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.GiorniColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Giorni' nella tabella 'DatiUtiliCalcolati' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.GiorniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property GiorniTotali() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.GiorniTotaliColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'GiorniTotali' nella tabella 'DatiUtiliCalcolati' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.GiorniTotaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OrarioSvolto() As Short
            Get
                Return CType(Me(Me.tableDatiUtiliCalcolati.OrarioSvoltoColumn),Short)
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.OrarioSvoltoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RagioniStrutturali() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.RagioniStrutturaliColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'RagioniStrutturali' nella tabella 'DatiUtiliCalcolati' è "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.RagioniStrutturaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OrarioMansione() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.OrarioMansioneColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'OrarioMansione' nella tabella 'DatiUtiliCalcolati' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.OrarioMansioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property C_Mansione() As String
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.C_MansioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'C_Mansione' nella tabella 'DatiUtiliCalcolati' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.C_MansioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property C_AnnoScolastico() As String
            Get
                Try 
                    Return CType(Me(Me.tableDatiUtiliCalcolati.C_AnnoScolasticoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'C_AnnoScolastico' nella tabella 'DatiUtiliCalcolati' è D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDatiUtiliCalcolati.C_AnnoScolasticoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
