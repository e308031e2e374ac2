Partial Public Class DtsCalcoliCarriera_Ruolo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Carriera_Con_RicostruzioneDataTable
        Inherits Global.System.Data.TypedTableBase(Of Carriera_Con_RicostruzioneRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_Con_RicostruzioneRowDeleted As Carriera_Con_RicostruzioneRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddCarriera_Con_RicostruzioneRow(ByVal row As Carriera_Con_RicostruzioneRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddCarriera_Con_RicostruzioneRow( _
                    ByVal NumeroRiga As Integer,  _
                    ByVal CodiceDipende As String,  _
                    ByVal CodiceAnno As Short,  _
                    ByVal DataCorrente As Date,  _
                    ByVal CodiceMotivazione As Integer,  _
                    ByVal AnnoScolastico As String,  _
                    ByVal CodiceMansioneStipendio As Integer,  _
                    ByVal CodiceMansioneFunzione As Integer,  _
                    ByVal GiorniTot_Giuridici As Integer,  _
                    ByVal GiorniTot_Economici As Short,  _
                    ByVal GiorniTot_Scatti As Short,  _
                    ByVal NomeClasseStip As String,  _
                    ByVal AnnoClasseStip As Short,  _
                    ByVal ScattoStip As Integer,  _
                    ByVal LivelloStipendio As Short,  _
                    ByVal LivelloFunzione As Short,  _
                    ByVal AnniTotali As Integer,  _
                    ByVal MesiTotali As Integer,  _
                    ByVal GiorniTotali As Short,  _
                    ByVal AnniEconomici As Integer,  _
                    ByVal MesiEconomici As Integer,  _
                    ByVal GiorniEconomici As Short,  _
                    ByVal AnniGiuridici As Integer,  _
                    ByVal MesiGiuridici As Integer,  _
                    ByVal GiorniGiuridici As Integer,  _
                    ByVal MesiFunzione As Integer,  _
                    ByVal OreFatte As Integer,  _
                    ByVal OreMansione As Integer,  _
                    ByVal OreAggiuntive As Short,  _
                    ByVal RapportoOre As Integer,  _
                    ByVal C_Motivazione As String,  _
                    ByVal C_MansioneFunzione As String,  _
                    ByVal C_MansioneStipendio As String,  _
                    ByVal ImportoAdPersonam As Decimal) As Carriera_Con_RicostruzioneRow
            Dim rowCarriera_Con_RicostruzioneRow As Carriera_Con_RicostruzioneRow = CType(Me.NewRow,Carriera_Con_RicostruzioneRow)
            Dim columnValuesArray() As Object = New Object() {NumeroRiga, CodiceDipende, CodiceAnno, DataCorrente, CodiceMotivazione, AnnoScolastico, CodiceMansioneStipendio, CodiceMansioneFunzione, GiorniTot_Giuridici, GiorniTot_Economici, GiorniTot_Scatti, NomeClasseStip, AnnoClasseStip, ScattoStip, LivelloStipendio, LivelloFunzione, AnniTotali, MesiTotali, GiorniTotali, AnniEconomici, MesiEconomici, GiorniEconomici, AnniGiuridici, MesiGiuridici, GiorniGiuridici, MesiFunzione, OreFatte, OreMansione, OreAggiuntive, RapportoOre, C_Motivazione, C_MansioneFunzione, C_MansioneStipendio, ImportoAdPersonam}
            rowCarriera_Con_RicostruzioneRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCarriera_Con_RicostruzioneRow)
            Return rowCarriera_Con_RicostruzioneRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByNumeroRigaCodiceDipende(ByVal NumeroRiga As Integer, ByVal CodiceDipende As String) As Carriera_Con_RicostruzioneRow
            Return CType(Me.Rows.Find(New Object() {NumeroRiga, CodiceDipende}),Carriera_Con_RicostruzioneRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Carriera_Con_RicostruzioneDataTable = CType(MyBase.Clone,Carriera_Con_RicostruzioneDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Carriera_Con_RicostruzioneDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNumeroRiga = MyBase.Columns("NumeroRiga")
            Me.columnCodiceDipende = MyBase.Columns("CodiceDipende")
            Me.columnCodiceAnno = MyBase.Columns("CodiceAnno")
            Me.columnDataCorrente = MyBase.Columns("DataCorrente")
            Me.columnCodiceMotivazione = MyBase.Columns("CodiceMotivazione")
            Me.columnAnnoScolastico = MyBase.Columns("AnnoScolastico")
            Me.columnCodiceMansioneStipendio = MyBase.Columns("CodiceMansioneStipendio")
            Me.columnCodiceMansioneFunzione = MyBase.Columns("CodiceMansioneFunzione")
            Me.columnGiorniTot_Giuridici = MyBase.Columns("GiorniTot_Giuridici")
            Me.columnGiorniTot_Economici = MyBase.Columns("GiorniTot_Economici")
            Me.columnGiorniTot_Scatti = MyBase.Columns("GiorniTot_Scatti")
            Me.columnNomeClasseStip = MyBase.Columns("NomeClasseStip")
            Me.columnAnnoClasseStip = MyBase.Columns("AnnoClasseStip")
            Me.columnScattoStip = MyBase.Columns("ScattoStip")
            Me.columnLivelloStipendio = MyBase.Columns("LivelloStipendio")
            Me.columnLivelloFunzione = MyBase.Columns("LivelloFunzione")
            Me.columnAnniTotali = MyBase.Columns("AnniTotali")
            Me.columnMesiTotali = MyBase.Columns("MesiTotali")
            Me.columnGiorniTotali = MyBase.Columns("GiorniTotali")
            Me.columnAnniEconomici = MyBase.Columns("AnniEconomici")
            Me.columnMesiEconomici = MyBase.Columns("MesiEconomici")
            Me.columnGiorniEconomici = MyBase.Columns("GiorniEconomici")
            Me.columnAnniGiuridici = MyBase.Columns("AnniGiuridici")
            Me.columnMesiGiuridici = MyBase.Columns("MesiGiuridici")
            Me.columnGiorniGiuridici = MyBase.Columns("GiorniGiuridici")
            Me.columnMesiFunzione = MyBase.Columns("MesiFunzione")
            Me.columnOreFatte = MyBase.Columns("OreFatte")
            Me.columnOreMansione = MyBase.Columns("OreMansione")
            Me.columnOreAggiuntive = MyBase.Columns("OreAggiuntive")
            Me.columnRapportoOre = MyBase.Columns("RapportoOre")
            Me.columnC_Motivazione = MyBase.Columns("C_Motivazione")
            Me.columnC_MansioneFunzione = MyBase.Columns("C_MansioneFunzione")
            Me.columnC_MansioneStipendio = MyBase.Columns("C_MansioneStipendio")
            Me.columnImportoAdPersonam = MyBase.Columns("ImportoAdPersonam")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNumeroRiga = New Global.System.Data.DataColumn("NumeroRiga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRiga)
            Me.columnCodiceDipende = New Global.System.Data.DataColumn("CodiceDipende", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceDipende)
            Me.columnCodiceAnno = New Global.System.Data.DataColumn("CodiceAnno", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceAnno)
            Me.columnDataCorrente = New Global.System.Data.DataColumn("DataCorrente", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataCorrente)
            Me.columnCodiceMotivazione = New Global.System.Data.DataColumn("CodiceMotivazione", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMotivazione)
            Me.columnAnnoScolastico = New Global.System.Data.DataColumn("AnnoScolastico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnoScolastico)
            Me.columnCodiceMansioneStipendio = New Global.System.Data.DataColumn("CodiceMansioneStipendio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMansioneStipendio)
            Me.columnCodiceMansioneFunzione = New Global.System.Data.DataColumn("CodiceMansioneFunzione", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMansioneFunzione)
            Me.columnGiorniTot_Giuridici = New Global.System.Data.DataColumn("GiorniTot_Giuridici", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTot_Giuridici)
            Me.columnGiorniTot_Economici = New Global.System.Data.DataColumn("GiorniTot_Economici", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTot_Economici)
            Me.columnGiorniTot_Scatti = New Global.System.Data.DataColumn("GiorniTot_Scatti", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTot_Scatti)
            Me.columnNomeClasseStip = New Global.System.Data.DataColumn("NomeClasseStip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeClasseStip)
            Me.columnAnnoClasseStip = New Global.System.Data.DataColumn("AnnoClasseStip", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnoClasseStip)
            Me.columnScattoStip = New Global.System.Data.DataColumn("ScattoStip", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScattoStip)
            Me.columnLivelloStipendio = New Global.System.Data.DataColumn("LivelloStipendio", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLivelloStipendio)
            Me.columnLivelloFunzione = New Global.System.Data.DataColumn("LivelloFunzione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLivelloFunzione)
            Me.columnAnniTotali = New Global.System.Data.DataColumn("AnniTotali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniTotali)
            Me.columnMesiTotali = New Global.System.Data.DataColumn("MesiTotali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiTotali)
            Me.columnGiorniTotali = New Global.System.Data.DataColumn("GiorniTotali", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotali)
            Me.columnAnniEconomici = New Global.System.Data.DataColumn("AnniEconomici", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniEconomici)
            Me.columnMesiEconomici = New Global.System.Data.DataColumn("MesiEconomici", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiEconomici)
            Me.columnGiorniEconomici = New Global.System.Data.DataColumn("GiorniEconomici", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniEconomici)
            Me.columnAnniGiuridici = New Global.System.Data.DataColumn("AnniGiuridici", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniGiuridici)
            Me.columnMesiGiuridici = New Global.System.Data.DataColumn("MesiGiuridici", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiGiuridici)
            Me.columnGiorniGiuridici = New Global.System.Data.DataColumn("GiorniGiuridici", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniGiuridici)
            Me.columnMesiFunzione = New Global.System.Data.DataColumn("MesiFunzione", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiFunzione)
            Me.columnOreFatte = New Global.System.Data.DataColumn("OreFatte", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreFatte)
            Me.columnOreMansione = New Global.System.Data.DataColumn("OreMansione", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreMansione)
            Me.columnOreAggiuntive = New Global.System.Data.DataColumn("OreAggiuntive", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreAggiuntive)
            Me.columnRapportoOre = New Global.System.Data.DataColumn("RapportoOre", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRapportoOre)
            Me.columnC_Motivazione = New Global.System.Data.DataColumn("C_Motivazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Motivazione)
            Me.columnC_MansioneFunzione = New Global.System.Data.DataColumn("C_MansioneFunzione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_MansioneFunzione)
            Me.columnC_MansioneStipendio = New Global.System.Data.DataColumn("C_MansioneStipendio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_MansioneStipendio)
            Me.columnImportoAdPersonam = New Global.System.Data.DataColumn("ImportoAdPersonam", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportoAdPersonam)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNumeroRiga, Me.columnCodiceDipende}, true))
            Me.columnNumeroRiga.AllowDBNull = false
            Me.columnCodiceDipende.AllowDBNull = false
            Me.columnCodiceDipende.MaxLength = 7
            Me.columnDataCorrente.AllowDBNull = false
            Me.columnDataCorrente.Caption = "Data Corrente"
            Me.columnCodiceMotivazione.AllowDBNull = false
            Me.columnCodiceMotivazione.Caption = "Codice Motivazione"
            Me.columnCodiceMansioneStipendio.Caption = "Mansione Stipendio"
            Me.columnCodiceMansioneFunzione.Caption = "Mansione Funzione"
            Me.columnGiorniTot_Giuridici.Caption = "GiorniGiuridici"
            Me.columnGiorniTot_Economici.Caption = "GiorniEconomici"
            Me.columnGiorniTot_Scatti.Caption = "GiorniEconomici"
            Me.columnNomeClasseStip.Caption = "Classe"
            Me.columnScattoStip.Caption = "Posizione Stipendio"
            Me.columnScattoStip.DefaultValue = CType(0,Integer)
            Me.columnLivelloFunzione.Caption = "Livello Funzione"
            Me.columnAnniTotali.Caption = "Anni Totali"
            Me.columnAnniTotali.DefaultValue = CType(0,Integer)
            Me.columnMesiTotali.Caption = "Mesi Totali"
            Me.columnMesiTotali.DefaultValue = CType(0,Integer)
            Me.columnAnniEconomici.DefaultValue = CType(0,Integer)
            Me.columnMesiEconomici.DefaultValue = CType(0,Integer)
            Me.columnAnniGiuridici.Caption = "MesiGiuridici"
            Me.columnAnniGiuridici.DefaultValue = CType(0,Integer)
            Me.columnMesiGiuridici.Caption = "MesiFunzione"
            Me.columnMesiGiuridici.DefaultValue = CType(0,Integer)
            Me.columnGiorniGiuridici.Caption = "MesiFunzione"
            Me.columnGiorniGiuridici.DefaultValue = CType(0,Integer)
            Me.columnMesiFunzione.DefaultValue = CType(0,Integer)
            Me.columnOreFatte.DefaultValue = CType(0,Integer)
            Me.columnOreMansione.DefaultValue = CType(18,Integer)
            Me.columnOreAggiuntive.DefaultValue = CType(0,Short)
            Me.columnRapportoOre.DefaultValue = CType(1,Integer)
            Me.columnC_Motivazione.MaxLength = 110
            Me.columnC_MansioneStipendio.MaxLength = 30
            Me.columnImportoAdPersonam.DefaultValue = CType(0,Decimal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewCarriera_Con_RicostruzioneRow() As Carriera_Con_RicostruzioneRow
            Return CType(Me.NewRow,Carriera_Con_RicostruzioneRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Carriera_Con_RicostruzioneRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Carriera_Con_RicostruzioneRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Carriera_Con_RicostruzioneRowChanged(Me, New Carriera_Con_RicostruzioneRowChangeEvent(CType(e.Row,Carriera_Con_RicostruzioneRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Carriera_Con_RicostruzioneRowChanging(Me, New Carriera_Con_RicostruzioneRowChangeEvent(CType(e.Row,Carriera_Con_RicostruzioneRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Carriera_Con_RicostruzioneRowDeleted(Me, New Carriera_Con_RicostruzioneRowChangeEvent(CType(e.Row,Carriera_Con_RicostruzioneRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Carriera_Con_RicostruzioneRowDeleting(Me, New Carriera_Con_RicostruzioneRowChangeEvent(CType(e.Row,Carriera_Con_RicostruzioneRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveCarriera_Con_RicostruzioneRow(ByVal row As Carriera_Con_RicostruzioneRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DtsCalcoliCarriera_Ruolo = New DtsCalcoliCarriera_Ruolo()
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
            attribute2.FixedValue = "Carriera_Con_RicostruzioneDataTable"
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
    Partial Public Class Carriera_IncaricatiDataTable
        Inherits Global.System.Data.TypedTableBase(Of Carriera_IncaricatiRow)
        
        Private columnNumeroRiga As Global.System.Data.DataColumn
        
        Private columnCodiceDipende As Global.System.Data.DataColumn
        
        Private columnCodiceAnno As Global.System.Data.DataColumn
        
        Private columnDataCorrente As Global.System.Data.DataColumn
        
        Private columnCodiceMotivazione As Global.System.Data.DataColumn
        
        Private columnAnnoScolastico As Global.System.Data.DataColumn
        
        Private columnCodiceMansioneStipendio As Global.System.Data.DataColumn
        
        Private columnCodiceMansioneFunzione As Global.System.Data.DataColumn
        
        Private columnGiorniTot_Giuridici As Global.System.Data.DataColumn
        
        Private columnGiorniTot_Economici As Global.System.Data.DataColumn
        
        Private columnGiorniTot_Scatti As Global.System.Data.DataColumn
        
        Private columnNomeClasseStip As Global.System.Data.DataColumn
        
        Private columnAnnoClasseStip As Global.System.Data.DataColumn
        
        Private columnScattoStip As Global.System.Data.DataColumn
        
        Private columnLivelloStipendio As Global.System.Data.DataColumn
        
        Private columnLivelloFunzione As Global.System.Data.DataColumn
        
        Private columnAnniTotali As Global.System.Data.DataColumn
        
        Private columnMesiTotali As Global.System.Data.DataColumn
        
        Private columnGiorniTotali As Global.System.Data.DataColumn
        
        Private columnAnniEconomici As Global.System.Data.DataColumn
        
        Private columnMesiEconomici As Global.System.Data.DataColumn
        
        Private columnGiorniEconomici As Global.System.Data.DataColumn
        
        Private columnAnniGiuridici As Global.System.Data.DataColumn
        
        Private columnMesiGiuridici As Global.System.Data.DataColumn
        
        Private columnGiorniGiuridici As Global.System.Data.DataColumn
        
        Private columnMesiFunzione As Global.System.Data.DataColumn
        
        Private columnOreFatte As Global.System.Data.DataColumn
        
        Private columnOreMansione As Global.System.Data.DataColumn
        
        Private columnOreAggiuntive As Global.System.Data.DataColumn
        
        Private columnRapportoOre As Global.System.Data.DataColumn
        
        Private columnC_Motivazione As Global.System.Data.DataColumn
        
        Private columnC_MansioneFunzione As Global.System.Data.DataColumn
        
        Private columnC_MansioneStipendio As Global.System.Data.DataColumn
        
        Private columnImportoAdPersonam As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Carriera_Incaricati"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_IncaricatiRowChanging As Carriera_IncaricatiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_IncaricatiRowChanged As Carriera_IncaricatiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_IncaricatiRowDeleting As Carriera_IncaricatiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_IncaricatiRowDeleted As Carriera_IncaricatiRowChangeEventHandler
        
    End Class
    
End Class
