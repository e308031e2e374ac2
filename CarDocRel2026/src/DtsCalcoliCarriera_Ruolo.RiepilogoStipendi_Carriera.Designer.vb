Partial Public Class DtsCalcoliCarriera_Ruolo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RiepilogoStipendi_CarrieraDataTable
        Inherits Global.System.Data.TypedTableBase(Of RiepilogoStipendi_CarrieraRow)
        
        Private columnCodiceDipende As Global.System.Data.DataColumn
        
        Private columnDataCorrente As Global.System.Data.DataColumn
        
        Private columnCodiceMotivazione As Global.System.Data.DataColumn
        
        Private columnCodiceMotivazione_Precedente As Global.System.Data.DataColumn
        
        Private columnTipoMotivazione As Global.System.Data.DataColumn
        
        Private columnAnnoClasseStipendio As Global.System.Data.DataColumn
        
        Private columnClasseFunzione As Global.System.Data.DataColumn
        
        Private columnPosizioneStipendio As Global.System.Data.DataColumn
        
        Private columnNUmeroScatti_Stipendio As Global.System.Data.DataColumn
        
        Private columnCodiceMansioneStipendio As Global.System.Data.DataColumn
        
        Private columnOreFatte As Global.System.Data.DataColumn
        
        Private columnOreAggiuntive As Global.System.Data.DataColumn
        
        Private columnOreContratto As Global.System.Data.DataColumn
        
        Private columnStipendio As Global.System.Data.DataColumn
        
        Private columnFunzione_CompAcc_Ret_Doc As Global.System.Data.DataColumn
        
        Private columnContingenza As Global.System.Data.DataColumn
        
        Private columnImportoFisso As Global.System.Data.DataColumn
        
        Private columnPosizioneEconomica As Global.System.Data.DataColumn
        
        Private columnVacanza As Global.System.Data.DataColumn
        
        Private columnAdPersonam As Global.System.Data.DataColumn
        
        Private columnAumento As Global.System.Data.DataColumn
        
        Private columnScatti_Stipendio As Global.System.Data.DataColumn
        
        Private columnVaria As Global.System.Data.DataColumn
        
        Private columnTotale As Global.System.Data.DataColumn
        
        Private columnC_Motivazione As Global.System.Data.DataColumn
        
        Private columnNomeClasseStip As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RiepilogoStipendi_CarrieraRowChanging As RiepilogoStipendi_CarrieraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RiepilogoStipendi_CarrieraRowChanged As RiepilogoStipendi_CarrieraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RiepilogoStipendi_CarrieraRowDeleting As RiepilogoStipendi_CarrieraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RiepilogoStipendi_CarrieraRowDeleted As RiepilogoStipendi_CarrieraRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddRiepilogoStipendi_CarrieraRow(ByVal row As RiepilogoStipendi_CarrieraRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddRiepilogoStipendi_CarrieraRow( _
                    ByVal CodiceDipende As String,  _
                    ByVal DataCorrente As Date,  _
                    ByVal CodiceMotivazione As Short,  _
                    ByVal CodiceMotivazione_Precedente As Short,  _
                    ByVal TipoMotivazione As String,  _
                    ByVal AnnoClasseStipendio As Short,  _
                    ByVal ClasseFunzione As Short,  _
                    ByVal PosizioneStipendio As Short,  _
                    ByVal NUmeroScatti_Stipendio As Short,  _
                    ByVal CodiceMansioneStipendio As Short,  _
                    ByVal OreFatte As Short,  _
                    ByVal OreAggiuntive As Short,  _
                    ByVal OreContratto As Short,  _
                    ByVal Stipendio As Single,  _
                    ByVal Funzione_CompAcc_Ret_Doc As Single,  _
                    ByVal Contingenza As Single,  _
                    ByVal ImportoFisso As Single,  _
                    ByVal PosizioneEconomica As Decimal,  _
                    ByVal Vacanza As Single,  _
                    ByVal AdPersonam As Single,  _
                    ByVal Aumento As Single,  _
                    ByVal Scatti_Stipendio As Decimal,  _
                    ByVal Varia As Single,  _
                    ByVal Totale As Decimal,  _
                    ByVal C_Motivazione As String,  _
                    ByVal NomeClasseStip As String) As RiepilogoStipendi_CarrieraRow
            Dim rowRiepilogoStipendi_CarrieraRow As RiepilogoStipendi_CarrieraRow = CType(Me.NewRow,RiepilogoStipendi_CarrieraRow)
            Dim columnValuesArray() As Object = New Object() {CodiceDipende, DataCorrente, CodiceMotivazione, CodiceMotivazione_Precedente, TipoMotivazione, AnnoClasseStipendio, ClasseFunzione, PosizioneStipendio, NUmeroScatti_Stipendio, CodiceMansioneStipendio, OreFatte, OreAggiuntive, OreContratto, Stipendio, Funzione_CompAcc_Ret_Doc, Contingenza, ImportoFisso, PosizioneEconomica, Vacanza, AdPersonam, Aumento, Scatti_Stipendio, Varia, Totale, C_Motivazione, NomeClasseStip}
            rowRiepilogoStipendi_CarrieraRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRiepilogoStipendi_CarrieraRow)
            Return rowRiepilogoStipendi_CarrieraRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByCodiceDipendeDataCorrente(ByVal CodiceDipende As String, ByVal DataCorrente As Date) As RiepilogoStipendi_CarrieraRow
            Return CType(Me.Rows.Find(New Object() {CodiceDipende, DataCorrente}),RiepilogoStipendi_CarrieraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RiepilogoStipendi_CarrieraDataTable = CType(MyBase.Clone,RiepilogoStipendi_CarrieraDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RiepilogoStipendi_CarrieraDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCodiceDipende = MyBase.Columns("CodiceDipende")
            Me.columnDataCorrente = MyBase.Columns("DataCorrente")
            Me.columnCodiceMotivazione = MyBase.Columns("CodiceMotivazione")
            Me.columnCodiceMotivazione_Precedente = MyBase.Columns("CodiceMotivazione_Precedente")
            Me.columnTipoMotivazione = MyBase.Columns("TipoMotivazione")
            Me.columnAnnoClasseStipendio = MyBase.Columns("AnnoClasseStipendio")
            Me.columnClasseFunzione = MyBase.Columns("ClasseFunzione")
            Me.columnPosizioneStipendio = MyBase.Columns("PosizioneStipendio")
            Me.columnNUmeroScatti_Stipendio = MyBase.Columns("NumeroScatti_Stipendio")
            Me.columnCodiceMansioneStipendio = MyBase.Columns("CodiceMansioneStipendio")
            Me.columnOreFatte = MyBase.Columns("OreFatte")
            Me.columnOreAggiuntive = MyBase.Columns("OreAggiuntive")
            Me.columnOreContratto = MyBase.Columns("OreContratto")
            Me.columnStipendio = MyBase.Columns("Stipendio")
            Me.columnFunzione_CompAcc_Ret_Doc = MyBase.Columns("Funzione_CompAcc_Ret_Doc")
            Me.columnContingenza = MyBase.Columns("Contingenza")
            Me.columnImportoFisso = MyBase.Columns("ImportoFisso")
            Me.columnPosizioneEconomica = MyBase.Columns("PosizioneEconomica")
            Me.columnVacanza = MyBase.Columns("Vacanza")
            Me.columnAdPersonam = MyBase.Columns("AdPersonam")
            Me.columnAumento = MyBase.Columns("Aumento")
            Me.columnScatti_Stipendio = MyBase.Columns("Scatti_Stipendio")
            Me.columnVaria = MyBase.Columns("Varia")
            Me.columnTotale = MyBase.Columns("Totale")
            Me.columnC_Motivazione = MyBase.Columns("C_Motivazione")
            Me.columnNomeClasseStip = MyBase.Columns("NomeClasseStip")
            Me.columnC_MansioneStipendio = MyBase.Columns("C_MansioneStipendio")
            Me.columnFunzione = MyBase.Columns("Funzione")
            Me.columnRapportoOre = MyBase.Columns("RapportoOre")
            Me.columnCompensoOreinPiu = MyBase.Columns("CompensoOreinPiu")
            Me.columnCompensoOreAggiuntive = MyBase.Columns("CompensoOreAggiuntive")
            Me.columnImportoAggiuntivoPensione = MyBase.Columns("ImportoAggiuntivoPensione")
            Me.columnImportoAggiuntivoBuonuscita = MyBase.Columns("ImportoAggiuntivoBuonuscita")
            Me.columnBAKTotale = MyBase.Columns("BAKTotale")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCodiceDipende = New Global.System.Data.DataColumn("CodiceDipende", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceDipende)
            Me.columnDataCorrente = New Global.System.Data.DataColumn("DataCorrente", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataCorrente)
            Me.columnCodiceMotivazione = New Global.System.Data.DataColumn("CodiceMotivazione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMotivazione)
            Me.columnCodiceMotivazione_Precedente = New Global.System.Data.DataColumn("CodiceMotivazione_Precedente", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMotivazione_Precedente)
            Me.columnTipoMotivazione = New Global.System.Data.DataColumn("TipoMotivazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoMotivazione)
            Me.columnAnnoClasseStipendio = New Global.System.Data.DataColumn("AnnoClasseStipendio", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnoClasseStipendio)
            Me.columnClasseFunzione = New Global.System.Data.DataColumn("ClasseFunzione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClasseFunzione)
            Me.columnPosizioneStipendio = New Global.System.Data.DataColumn("PosizioneStipendio", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosizioneStipendio)
            Me.columnNUmeroScatti_Stipendio = New Global.System.Data.DataColumn("NumeroScatti_Stipendio", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.columnNUmeroScatti_Stipendio.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "NUmeroScatti_Stipendio")
            Me.columnNUmeroScatti_Stipendio.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "NUmeroScatti_StipendioColumn")
            Me.columnNUmeroScatti_Stipendio.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnNUmeroScatti_Stipendio")
            Me.columnNUmeroScatti_Stipendio.ExtendedProperties.Add("Generator_UserColumnName", "NumeroScatti_Stipendio")
            MyBase.Columns.Add(Me.columnNUmeroScatti_Stipendio)
            Me.columnCodiceMansioneStipendio = New Global.System.Data.DataColumn("CodiceMansioneStipendio", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMansioneStipendio)
            Me.columnOreFatte = New Global.System.Data.DataColumn("OreFatte", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreFatte)
            Me.columnOreAggiuntive = New Global.System.Data.DataColumn("OreAggiuntive", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreAggiuntive)
            Me.columnOreContratto = New Global.System.Data.DataColumn("OreContratto", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreContratto)
            Me.columnStipendio = New Global.System.Data.DataColumn("Stipendio", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStipendio)
            Me.columnFunzione_CompAcc_Ret_Doc = New Global.System.Data.DataColumn("Funzione_CompAcc_Ret_Doc", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunzione_CompAcc_Ret_Doc)
            Me.columnContingenza = New Global.System.Data.DataColumn("Contingenza", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContingenza)
            Me.columnImportoFisso = New Global.System.Data.DataColumn("ImportoFisso", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportoFisso)
            Me.columnPosizioneEconomica = New Global.System.Data.DataColumn("PosizioneEconomica", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosizioneEconomica)
            Me.columnVacanza = New Global.System.Data.DataColumn("Vacanza", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVacanza)
            Me.columnAdPersonam = New Global.System.Data.DataColumn("AdPersonam", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdPersonam)
            Me.columnAumento = New Global.System.Data.DataColumn("Aumento", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAumento)
            Me.columnScatti_Stipendio = New Global.System.Data.DataColumn("Scatti_Stipendio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScatti_Stipendio)
            Me.columnVaria = New Global.System.Data.DataColumn("Varia", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVaria)
            Me.columnTotale = New Global.System.Data.DataColumn("Totale", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotale)
            Me.columnC_Motivazione = New Global.System.Data.DataColumn("C_Motivazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Motivazione)
            Me.columnNomeClasseStip = New Global.System.Data.DataColumn("NomeClasseStip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeClasseStip)
            Me.columnC_MansioneStipendio = New Global.System.Data.DataColumn("C_MansioneStipendio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_MansioneStipendio)
            Me.columnFunzione = New Global.System.Data.DataColumn("Funzione", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunzione)
            Me.columnRapportoOre = New Global.System.Data.DataColumn("RapportoOre", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRapportoOre)
            Me.columnCompensoOreinPiu = New Global.System.Data.DataColumn("CompensoOreinPiu", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompensoOreinPiu)
            Me.columnCompensoOreAggiuntive = New Global.System.Data.DataColumn("CompensoOreAggiuntive", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompensoOreAggiuntive)
            Me.columnImportoAggiuntivoPensione = New Global.System.Data.DataColumn("ImportoAggiuntivoPensione", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportoAggiuntivoPensione)
            Me.columnImportoAggiuntivoBuonuscita = New Global.System.Data.DataColumn("ImportoAggiuntivoBuonuscita", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportoAggiuntivoBuonuscita)
            Me.columnBAKTotale = New Global.System.Data.DataColumn("BAKTotale", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBAKTotale)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCodiceDipende, Me.columnDataCorrente}, true))
            Me.columnCodiceDipende.AllowDBNull = false
            Me.columnCodiceDipende.MaxLength = 7
            Me.columnDataCorrente.AllowDBNull = false
            Me.columnCodiceMotivazione.AllowDBNull = false
            Me.columnCodiceMotivazione_Precedente.AllowDBNull = false
            Me.columnCodiceMotivazione_Precedente.Caption = "CodiceMotivazione"
            Me.columnCodiceMotivazione_Precedente.DefaultValue = CType(-1,Short)
            Me.columnNUmeroScatti_Stipendio.Caption = "ScattoStip"
            Me.columnNUmeroScatti_Stipendio.DefaultValue = CType(0,Short)
            Me.columnCodiceMansioneStipendio.Caption = "CodiceMansione"
            Me.columnOreFatte.DefaultValue = CType(0,Short)
            Me.columnOreAggiuntive.DefaultValue = CType(0,Short)
            Me.columnStipendio.DefaultValue = CType(0,Single)
            Me.columnFunzione_CompAcc_Ret_Doc.Caption = "Funzione"
            Me.columnFunzione_CompAcc_Ret_Doc.DefaultValue = CType(0,Single)
            Me.columnContingenza.DefaultValue = CType(0,Single)
            Me.columnImportoFisso.DefaultValue = CType(0,Single)
            Me.columnPosizioneEconomica.DefaultValue = CType(0,Decimal)
            Me.columnVacanza.DefaultValue = CType(0,Single)
            Me.columnAdPersonam.DefaultValue = CType(0,Single)
            Me.columnAumento.DefaultValue = CType(0,Single)
            Me.columnScatti_Stipendio.Caption = "ImportoScattoStip"
            Me.columnScatti_Stipendio.DefaultValue = CType(0,Decimal)
            Me.columnVaria.DefaultValue = CType(0,Single)
            Me.columnTotale.DefaultValue = CType(0,Decimal)
            Me.columnC_Motivazione.MaxLength = 110
            Me.columnFunzione.DefaultValue = CType(0,Single)
            Me.columnRapportoOre.DefaultValue = CType(1,Single)
            Me.columnCompensoOreinPiu.DefaultValue = CType(0,Single)
            Me.columnCompensoOreAggiuntive.DefaultValue = CType(0,Single)
            Me.columnImportoAggiuntivoPensione.DefaultValue = CType(0,Decimal)
            Me.columnImportoAggiuntivoBuonuscita.DefaultValue = CType(0,Decimal)
            Me.columnBAKTotale.DefaultValue = CType(0,Decimal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewRiepilogoStipendi_CarrieraRow() As RiepilogoStipendi_CarrieraRow
            Return CType(Me.NewRow,RiepilogoStipendi_CarrieraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RiepilogoStipendi_CarrieraRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RiepilogoStipendi_CarrieraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RiepilogoStipendi_CarrieraRowChanged(Me, New RiepilogoStipendi_CarrieraRowChangeEvent(CType(e.Row,RiepilogoStipendi_CarrieraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RiepilogoStipendi_CarrieraRowChanging(Me, New RiepilogoStipendi_CarrieraRowChangeEvent(CType(e.Row,RiepilogoStipendi_CarrieraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RiepilogoStipendi_CarrieraRowDeleted(Me, New RiepilogoStipendi_CarrieraRowChangeEvent(CType(e.Row,RiepilogoStipendi_CarrieraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RiepilogoStipendi_CarrieraRowDeleting(Me, New RiepilogoStipendi_CarrieraRowChangeEvent(CType(e.Row,RiepilogoStipendi_CarrieraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveRiepilogoStipendi_CarrieraRow(ByVal row As RiepilogoStipendi_CarrieraRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
