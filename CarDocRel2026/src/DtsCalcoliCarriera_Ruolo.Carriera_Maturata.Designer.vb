Option Strict Off
Option Explicit On

Partial Public Class DtsCalcoliCarriera_Ruolo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Carriera_MaturataDataTable
        Inherits Global.System.Data.TypedTableBase(Of Carriera_MaturataRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property LivelloStipendioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLivelloStipendio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property LivelloFunzioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLivelloFunzione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AnniTotaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnniTotali
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MesiTotaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesiTotali
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GiorniTotaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiorniTotali
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AnniEconomiciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnniEconomici
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MesiEconomiciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesiEconomici
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GiorniEconomiciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiorniEconomici
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AnniGiuridiciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnniGiuridici
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MesiGiuridiciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesiGiuridici
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GiorniGiuridiciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiorniGiuridici
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MesiFunzioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesiFunzione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OreFatteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOreFatte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OreMansioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOreMansione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OreAggiuntiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOreAggiuntive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RapportoOreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRapportoOre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_MotivazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_Motivazione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_MansioneFunzioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_MansioneFunzione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_MansioneStipendioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_MansioneStipendio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ImportoAdPersonamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImportoAdPersonam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Carriera_MaturataRow
            Get
                Return CType(Me.Rows(index),Carriera_MaturataRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_MaturataRowChanging As Carriera_MaturataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_MaturataRowChanged As Carriera_MaturataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_MaturataRowDeleting As Carriera_MaturataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Carriera_MaturataRowDeleted As Carriera_MaturataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddCarriera_MaturataRow(ByVal row As Carriera_MaturataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddCarriera_MaturataRow( _
                    ByVal NumeroRiga As Integer,  _
                    ByVal CodiceDipende As String,  _
                    ByVal CodiceAnno As Short,  _
                    ByVal DataCorrente As Date,  _
                    ByVal CodiceMotivazione As Integer,  _
                    ByVal AnnoScolastico As String,  _
                    ByVal CodiceMansioneStipendio As Integer,  _
                    ByVal CodiceMansioneFunzione As Integer,  _
                    ByVal GiorniTot_Giuridici As Short,  _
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
                    ByVal ImportoAdPersonam As Decimal) As Carriera_MaturataRow
            Dim rowCarriera_MaturataRow As Carriera_MaturataRow = CType(Me.NewRow,Carriera_MaturataRow)
            Dim columnValuesArray() As Object = New Object() {NumeroRiga, CodiceDipende, CodiceAnno, DataCorrente, CodiceMotivazione, AnnoScolastico, CodiceMansioneStipendio, CodiceMansioneFunzione, GiorniTot_Giuridici, GiorniTot_Economici, GiorniTot_Scatti, NomeClasseStip, AnnoClasseStip, ScattoStip, LivelloStipendio, LivelloFunzione, AnniTotali, MesiTotali, GiorniTotali, AnniEconomici, MesiEconomici, GiorniEconomici, AnniGiuridici, MesiGiuridici, GiorniGiuridici, MesiFunzione, OreFatte, OreMansione, OreAggiuntive, RapportoOre, C_Motivazione, C_MansioneFunzione, C_MansioneStipendio, ImportoAdPersonam}
            rowCarriera_MaturataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCarriera_MaturataRow)
            Return rowCarriera_MaturataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByNumeroRigaCodiceDipende(ByVal NumeroRiga As Integer, ByVal CodiceDipende As String) As Carriera_MaturataRow
            Return CType(Me.Rows.Find(New Object() {NumeroRiga, CodiceDipende}),Carriera_MaturataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Carriera_MaturataDataTable = CType(MyBase.Clone,Carriera_MaturataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Carriera_MaturataDataTable()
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
            Me.columnGiorniTot_Giuridici = New Global.System.Data.DataColumn("GiorniTot_Giuridici", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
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
        Public Function NewCarriera_MaturataRow() As Carriera_MaturataRow
            Return CType(Me.NewRow,Carriera_MaturataRow)
        End Function
        
    End Class
    
End Class
