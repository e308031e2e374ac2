Option Strict Off
Option Explicit On

Partial Public Class DtsArchivi
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DatiUtiliDataTable
        Inherits Global.System.Data.TypedTableBase(Of DatiUtiliRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function AddDatiUtiliRow( _
                    ByVal Numero_Riga As Integer,  _
                    ByVal parentAnagrafeRowByFK_Anagrafe_DatiUtili As AnagrafeRow,  _
                    ByVal parentAnniScolasticiRowByAnniScolastici_DatiUtili As AnniScolasticiRow,  _
                    ByVal parentTabMansioneRowByTabMansione_DatiUtili As TabMansioneRow,  _
                    ByVal GiorniComplessivi As Short,  _
                    ByVal GiorniTotIncarichi As Short,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal ScuolaStatale As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal ValidoCarriera As Boolean,  _
                    ByVal parentTabMotivazioneRowByTabMotivazione_DatiUtili As TabMotivazioneRow,  _
                    ByVal CodiceMotivazione_Derivato As Short,  _
                    ByVal ValidoCarriera_Ricavato As Boolean,  _
                    ByVal C_Mesi As Short,  _
                    ByVal C_Giorni As String,  _
                    ByVal MesiUtili_Scatti As Short,  _
                    ByVal MesiUtili_Carriera As Short,  _
                    ByVal AnnoUtile_Scatti As String,  _
                    ByVal AnnoUtile_Carriera As String,  _
                    ByVal GiorniSupplenze As Short,  _
                    ByVal GiorniTotDetratti As Short,  _
                    ByVal GiorniComplessiviEffettivi As Short,  _
                    ByVal GiorniTotIncarichiEffettivi As Short,  _
                    ByVal C_ScuolaValida As Boolean,  _
                    ByVal CodiceTipoScuola As String,  _
                    ByVal NumeroRiga As Integer) As DatiUtiliRow
            Dim rowDatiUtiliRow As DatiUtiliRow = CType(Me.NewRow,DatiUtiliRow)
            Dim columnValuesArray() As Object = New Object() {Numero_Riga, Nothing, Nothing, Nothing, GiorniComplessivi, GiorniTotIncarichi, OrarioSvolto, ScuolaStatale, RagioniStrutturali, PossessoTitolo, ValidoCarriera, Nothing, CodiceMotivazione_Derivato, ValidoCarriera_Ricavato, Nothing, Nothing, Nothing, Nothing, Nothing, C_Mesi, C_Giorni, Nothing, MesiUtili_Scatti, MesiUtili_Carriera, AnnoUtile_Scatti, AnnoUtile_Carriera, GiorniSupplenze, GiorniTotDetratti, GiorniComplessiviEffettivi, GiorniTotIncarichiEffettivi, C_ScuolaValida, CodiceTipoScuola, NumeroRiga}
            If (Not (parentAnagrafeRowByFK_Anagrafe_DatiUtili) Is Nothing) Then
                columnValuesArray(1) = parentAnagrafeRowByFK_Anagrafe_DatiUtili(0)
            End If
            If (Not (parentAnniScolasticiRowByAnniScolastici_DatiUtili) Is Nothing) Then
                columnValuesArray(2) = parentAnniScolasticiRowByAnniScolastici_DatiUtili(0)
            End If
            If (Not (parentTabMansioneRowByTabMansione_DatiUtili) Is Nothing) Then
                columnValuesArray(3) = parentTabMansioneRowByTabMansione_DatiUtili(0)
            End If
            If (Not (parentTabMotivazioneRowByTabMotivazione_DatiUtili) Is Nothing) Then
                columnValuesArray(11) = parentTabMotivazioneRowByTabMotivazione_DatiUtili(0)
            End If
            rowDatiUtiliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDatiUtiliRow)
            Return rowDatiUtiliRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByCodiceLavoratoreCodiceAnnoCodiceMansione(ByVal CodiceLavoratore As String, ByVal CodiceAnno As Short, ByVal CodiceMansione As Short) As DatiUtiliRow
            Return CType(Me.Rows.Find(New Object() {CodiceLavoratore, CodiceAnno, CodiceMansione}),DatiUtiliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DatiUtiliDataTable = CType(MyBase.Clone,DatiUtiliDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DatiUtiliDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNumero_Riga = MyBase.Columns("Numero_Riga")
            Me.columnCodiceLavoratore = MyBase.Columns("CodiceLavoratore")
            Me.columnCodiceAnno = MyBase.Columns("CodiceAnno")
            Me.columnCodiceMansione = MyBase.Columns("CodiceMansione")
            Me.columnGiorniComplessivi = MyBase.Columns("GiorniComplessivi")
            Me.columnGiorniTotIncarichi = MyBase.Columns("GiorniTotIncarichi")
            Me.columnOrarioSvolto = MyBase.Columns("OrarioSvolto")
            Me.columnScuolaStatale = MyBase.Columns("ScuolaStatale")
            Me.columnRagioniStrutturali = MyBase.Columns("RagioniStrutturali")
            Me.columnPossessoTitolo = MyBase.Columns("PossessoTitolo")
            Me.columnValidoCarriera = MyBase.Columns("ValidoCarriera")
            Me.columnCodiceMotivazione = MyBase.Columns("CodiceMotivazione")
            Me.columnCodiceMotivazione_Derivato = MyBase.Columns("CodiceMotivazione_Derivato")
            Me.columnValidoCarriera_Ricavato = MyBase.Columns("ValidoCarriera_Ricavato")
            Me.columnC_ValidoCarriera = MyBase.Columns("C_ValidoCarriera")
            Me.columnC_Mansione = MyBase.Columns("C_Mansione")
            Me.columnC_AnnoScolastico = MyBase.Columns("C_AnnoScolastico")
            Me.columnC_DataInizio = MyBase.Columns("C_DataInizio")
            Me.columnC_DataFine = MyBase.Columns("C_DataFine")
            Me.columnC_Mesi = MyBase.Columns("C_Mesi")
            Me.columnC_Giorni = MyBase.Columns("C_Giorni")
            Me.columnC_Motivazione = MyBase.Columns("C_Motivazione")
            Me.columnMesiUtili_Scatti = MyBase.Columns("MesiUtili_Scatti")
            Me.columnMesiUtili_Carriera = MyBase.Columns("MesiUtili_Carriera")
            Me.columnAnnoUtile_Scatti = MyBase.Columns("AnnoUtile_Scatti")
            Me.columnAnnoUtile_Carriera = MyBase.Columns("AnnoUtile_Carriera")
            Me.columnGiorniSupplenze = MyBase.Columns("GiorniSupplenze")
            Me.columnGiorniTotDetratti = MyBase.Columns("GiorniTotDetratti")
            Me.columnGiorniComplessiviEffettivi = MyBase.Columns("GiorniComplessiviEffettivi")
            Me.columnGiorniTotIncarichiEffettivi = MyBase.Columns("GiorniTotIncarichiEffettivi")
            Me.columnC_ScuolaValida = MyBase.Columns("C_ScuolaValida")
            Me.columnCodiceTipoScuola = MyBase.Columns("CodiceTipoScuola")
            Me.columnNumeroRiga = MyBase.Columns("NumeroRiga")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNumero_Riga = New Global.System.Data.DataColumn("Numero_Riga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero_Riga)
            Me.columnCodiceLavoratore = New Global.System.Data.DataColumn("CodiceLavoratore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceLavoratore)
            Me.columnCodiceAnno = New Global.System.Data.DataColumn("CodiceAnno", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceAnno)
            Me.columnCodiceMansione = New Global.System.Data.DataColumn("CodiceMansione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMansione)
            Me.columnGiorniComplessivi = New Global.System.Data.DataColumn("GiorniComplessivi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniComplessivi)
            Me.columnGiorniTotIncarichi = New Global.System.Data.DataColumn("GiorniTotIncarichi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotIncarichi)
            Me.columnOrarioSvolto = New Global.System.Data.DataColumn("OrarioSvolto", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrarioSvolto)
            Me.columnScuolaStatale = New Global.System.Data.DataColumn("ScuolaStatale", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScuolaStatale)
            Me.columnRagioniStrutturali = New Global.System.Data.DataColumn("RagioniStrutturali", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRagioniStrutturali)
            Me.columnPossessoTitolo = New Global.System.Data.DataColumn("PossessoTitolo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPossessoTitolo)
            Me.columnValidoCarriera = New Global.System.Data.DataColumn("ValidoCarriera", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValidoCarriera)
            Me.columnCodiceMotivazione = New Global.System.Data.DataColumn("CodiceMotivazione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMotivazione)
            Me.columnCodiceMotivazione_Derivato = New Global.System.Data.DataColumn("CodiceMotivazione_Derivato", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMotivazione_Derivato)
            Me.columnValidoCarriera_Ricavato = New Global.System.Data.DataColumn("ValidoCarriera_Ricavato", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValidoCarriera_Ricavato)
            Me.columnC_ValidoCarriera = New Global.System.Data.DataColumn("C_ValidoCarriera", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_ValidoCarriera)
            Me.columnC_Mansione = New Global.System.Data.DataColumn("C_Mansione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Mansione)
            Me.columnC_AnnoScolastico = New Global.System.Data.DataColumn("C_AnnoScolastico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_AnnoScolastico)
            Me.columnC_DataInizio = New Global.System.Data.DataColumn("C_DataInizio", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_DataInizio)
            Me.columnC_DataFine = New Global.System.Data.DataColumn("C_DataFine", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_DataFine)
            Me.columnC_Mesi = New Global.System.Data.DataColumn("C_Mesi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Mesi)
            Me.columnC_Giorni = New Global.System.Data.DataColumn("C_Giorni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Giorni)
            Me.columnC_Motivazione = New Global.System.Data.DataColumn("C_Motivazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Motivazione)
            Me.columnMesiUtili_Scatti = New Global.System.Data.DataColumn("MesiUtili_Scatti", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiUtili_Scatti)
            Me.columnMesiUtili_Carriera = New Global.System.Data.DataColumn("MesiUtili_Carriera", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiUtili_Carriera)
            Me.columnAnnoUtile_Scatti = New Global.System.Data.DataColumn("AnnoUtile_Scatti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnoUtile_Scatti)
            Me.columnAnnoUtile_Carriera = New Global.System.Data.DataColumn("AnnoUtile_Carriera", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnoUtile_Carriera)
            Me.columnGiorniSupplenze = New Global.System.Data.DataColumn("GiorniSupplenze", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniSupplenze)
            Me.columnGiorniTotDetratti = New Global.System.Data.DataColumn("GiorniTotDetratti", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotDetratti)
            Me.columnGiorniComplessiviEffettivi = New Global.System.Data.DataColumn("GiorniComplessiviEffettivi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniComplessiviEffettivi)
            Me.columnGiorniTotIncarichiEffettivi = New Global.System.Data.DataColumn("GiorniTotIncarichiEffettivi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotIncarichiEffettivi)
            Me.columnC_ScuolaValida = New Global.System.Data.DataColumn("C_ScuolaValida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_ScuolaValida)
            Me.columnCodiceTipoScuola = New Global.System.Data.DataColumn("CodiceTipoScuola", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceTipoScuola)
            Me.columnNumeroRiga = New Global.System.Data.DataColumn("NumeroRiga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRiga)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCodiceLavoratore, Me.columnCodiceAnno, Me.columnCodiceMansione}, true))
            Me.columnNumero_Riga.AllowDBNull = false
            Me.columnNumero_Riga.DefaultValue = CType(0,Integer)
            Me.columnCodiceLavoratore.AllowDBNull = false
            Me.columnCodiceLavoratore.MaxLength = 7
            Me.columnCodiceAnno.AllowDBNull = false
            Me.columnCodiceMansione.AllowDBNull = false
            Me.columnGiorniComplessivi.DefaultValue = CType(0,Short)
            Me.columnGiorniTotIncarichi.DefaultValue = CType(0,Short)
            Me.columnOrarioSvolto.DefaultValue = CType(0,Short)
            Me.columnScuolaStatale.DefaultValue = CType(true,Boolean)
            Me.columnRagioniStrutturali.DefaultValue = CType(false,Boolean)
            Me.columnPossessoTitolo.DefaultValue = CType(false,Boolean)
            Me.columnValidoCarriera.DefaultValue = CType(false,Boolean)
            Me.columnValidoCarriera_Ricavato.Caption = "ValidoCarriera"
            Me.columnValidoCarriera_Ricavato.DefaultValue = CType(false,Boolean)
            Me.columnC_ValidoCarriera.ReadOnly = true
            Me.columnC_ValidoCarriera.DefaultValue = CType(false,Boolean)
            Me.columnC_Mansione.ReadOnly = true
            Me.columnC_AnnoScolastico.ReadOnly = true
            Me.columnC_DataInizio.ReadOnly = true
            Me.columnC_DataFine.ReadOnly = true
            Me.columnC_Mesi.DefaultValue = CType(0,Short)
            Me.columnC_Giorni.DefaultValue = "0"
            Me.columnC_Motivazione.ReadOnly = true
            Me.columnC_Motivazione.MaxLength = 120
            Me.columnMesiUtili_Scatti.Caption = "MesiUtili"
            Me.columnMesiUtili_Scatti.DefaultValue = CType(0,Short)
            Me.columnMesiUtili_Carriera.DefaultValue = CType(0,Short)
            Me.columnAnnoUtile_Scatti.Caption = "AnnoUtileCarriera"
            Me.columnAnnoUtile_Carriera.Caption = "AnnoUtileCarriera"
            Me.columnGiorniSupplenze.Caption = "GiorniComplessivi"
            Me.columnGiorniSupplenze.DefaultValue = CType(0,Short)
            Me.columnGiorniTotDetratti.DefaultValue = CType(0,Short)
            Me.columnC_ScuolaValida.ReadOnly = true
            Me.columnC_ScuolaValida.DefaultValue = CType(true,Boolean)
            Me.columnCodiceTipoScuola.AllowDBNull = false
            Me.columnCodiceTipoScuola.MaxLength = 5
            Me.columnNumeroRiga.AllowDBNull = false
            Me.columnNumeroRiga.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewDatiUtiliRow() As DatiUtiliRow
            Return CType(Me.NewRow,DatiUtiliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DatiUtiliRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DatiUtiliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.C_ValidoCarrieraColumn.Expression = "IIF(PossessoTitolo = TRUE and ScuolaStatale = TRUE, TRUE,FALSE)"
            Me.C_MansioneColumn.Expression = "Parent(TabMansione_DatiUtili).NomeMansione"
            Me.C_AnnoScolasticoColumn.Expression = "Parent(AnniScolastici_DatiUtili).Annoscolastico"
            Me.C_DataInizioColumn.Expression = "Parent(AnniScolastici_DatiUtili).DataInizio"
            Me.C_DataFineColumn.Expression = "Parent(AnniScolastici_DatiUtili).DataFine"
            Me.C_MotivazioneColumn.Expression = "Parent(TabMotivazione_DatiUtili).NomeMotivazione"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DatiUtiliRowChanged(Me, New DatiUtiliRowChangeEvent(CType(e.Row,DatiUtiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DatiUtiliRowChanging(Me, New DatiUtiliRowChangeEvent(CType(e.Row,DatiUtiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DatiUtiliRowDeleted(Me, New DatiUtiliRowChangeEvent(CType(e.Row,DatiUtiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DatiUtiliRowDeleting(Me, New DatiUtiliRowChangeEvent(CType(e.Row,DatiUtiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveDatiUtiliRow(ByVal row As DatiUtiliRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DtsArchivi = New DtsArchivi()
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
            attribute2.FixedValue = "DatiUtiliDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ServiziDetrattiDataTable
        Inherits Global.System.Data.TypedTableBase(Of ServiziDetrattiRow)
        
        Private columnCodiceLavoratore As Global.System.Data.DataColumn
        
        Private columnNumero_Riga As Global.System.Data.DataColumn
        
        Private columnDataInizio As Global.System.Data.DataColumn
        
        Private columnDataFine As Global.System.Data.DataColumn
        
        Private columnCodiceMotivazione As Global.System.Data.DataColumn
        
        Private columnCodiceAnno As Global.System.Data.DataColumn
        
        Private columnAnni As Global.System.Data.DataColumn
        
        Private columnMesi As Global.System.Data.DataColumn
        
        Private columnGiorni As Global.System.Data.DataColumn
        
        Private columnGiorniTotali As Global.System.Data.DataColumn
        
        Private columnC_AnnoScolastico As Global.System.Data.DataColumn
        
        Private columnC_Motivazione As Global.System.Data.DataColumn
        
        Private columnAnnoScolastico As Global.System.Data.DataColumn
        
        Private columnGiorniComplessiviTraleDueDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            Me.New(False)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "ServiziDetratti"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then
                Me.InitExpressions
            End If
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CodiceLavoratoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceLavoratore
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Numero_RigaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero_Riga
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataInizioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataInizio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataFineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataFine
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CodiceMotivazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceMotivazione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CodiceAnnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceAnno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AnniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnni
            End Get
        End Property
        
        Public Event ServiziDetrattiRowChanging As ServiziDetrattiRowChangeEventHandler
        
        Public Event ServiziDetrattiRowChanged As ServiziDetrattiRowChangeEventHandler
        
        Public Event ServiziDetrattiRowDeleting As ServiziDetrattiRowChangeEventHandler
        
        Public Event ServiziDetrattiRowDeleted As ServiziDetrattiRowChangeEventHandler
        
    End Class
    
End Class
