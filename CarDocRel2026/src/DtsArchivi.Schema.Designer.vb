Partial Public Class DtsArchivi
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DtsArchivi"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DtsArchivi.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAnagrafe = New AnagrafeDataTable(false)
        MyBase.Tables.Add(Me.tableAnagrafe)
        Me.tableServiziPreruolo = New ServiziPreruoloDataTable(false)
        MyBase.Tables.Add(Me.tableServiziPreruolo)
        Me.tableTabMotivazione = New TabMotivazioneDataTable
        MyBase.Tables.Add(Me.tableTabMotivazione)
        Me.tableTabMansione = New TabMansioneDataTable(false)
        MyBase.Tables.Add(Me.tableTabMansione)
        Me.tableTipoScuola = New TipoScuolaDataTable
        MyBase.Tables.Add(Me.tableTipoScuola)
        Me.tableAnniScolastici = New AnniScolasticiDataTable
        MyBase.Tables.Add(Me.tableAnniScolastici)
        Me.tableTipoNomina = New TipoNominaDataTable
        MyBase.Tables.Add(Me.tableTipoNomina)
        Me.tableDatiUtili = New DatiUtiliDataTable(false)
        MyBase.Tables.Add(Me.tableDatiUtili)
        Me.tableServiziDetratti = New ServiziDetrattiDataTable(false)
        MyBase.Tables.Add(Me.tableServiziDetratti)
        Me.tableDateCarriera = New DateCarrieraDataTable(false)
        MyBase.Tables.Add(Me.tableDateCarriera)
        Me.tableTipoOrdineScuola = New TipoOrdineScuolaDataTable
        MyBase.Tables.Add(Me.tableTipoOrdineScuola)
        Me.tableDatiMesi = New DatiMesiDataTable
        MyBase.Tables.Add(Me.tableDatiMesi)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Anagrafe_ServiziPreruolo", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableServiziPreruolo.CodiceLavoratoreColumn})
        Me.tableServiziPreruolo.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.Cascade
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Anagrafe_DatiUtili", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableDatiUtili.CodiceLavoratoreColumn})
        Me.tableDatiUtili.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Anagrafe_ServiziDetratti", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableServiziDetratti.CodiceLavoratoreColumn})
        Me.tableServiziDetratti.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Anagrafe_DateCarriera", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableDateCarriera.CodiceLavoratoreColumn})
        Me.tableDateCarriera.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Anagrafe_ServiziPreruolo = New Global.System.Data.DataRelation("FK_Anagrafe_ServiziPreruolo", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableServiziPreruolo.CodiceLavoratoreColumn}, false)
        Me.Relations.Add(Me.relationFK_Anagrafe_ServiziPreruolo)
        Me.relationFK_Anagrafe_DatiUtili = New Global.System.Data.DataRelation("FK_Anagrafe_DatiUtili", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableDatiUtili.CodiceLavoratoreColumn}, false)
        Me.Relations.Add(Me.relationFK_Anagrafe_DatiUtili)
        Me.relationFK_Anagrafe_ServiziDetratti = New Global.System.Data.DataRelation("FK_Anagrafe_ServiziDetratti", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableServiziDetratti.CodiceLavoratoreColumn}, false)
        Me.Relations.Add(Me.relationFK_Anagrafe_ServiziDetratti)
        Me.relationFK_Anagrafe_DateCarriera = New Global.System.Data.DataRelation("FK_Anagrafe_DateCarriera", New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceLavoratoreColumn}, New Global.System.Data.DataColumn() {Me.tableDateCarriera.CodiceLavoratoreColumn}, false)
        Me.Relations.Add(Me.relationFK_Anagrafe_DateCarriera)
        Me.relationTabMansione_Anagrafe = New Global.System.Data.DataRelation("TabMansione_Anagrafe", New Global.System.Data.DataColumn() {Me.tableTabMansione.CodiceMansioneColumn}, New Global.System.Data.DataColumn() {Me.tableAnagrafe.CodiceMansioneImmissioneColumn}, false)
        Me.Relations.Add(Me.relationTabMansione_Anagrafe)
        Me.relationTabMansione_DatiUtili = New Global.System.Data.DataRelation("TabMansione_DatiUtili", New Global.System.Data.DataColumn() {Me.tableTabMansione.CodiceMansioneColumn}, New Global.System.Data.DataColumn() {Me.tableDatiUtili.CodiceMansioneColumn}, false)
        Me.Relations.Add(Me.relationTabMansione_DatiUtili)
        Me.relationAnniScolastici_DatiUtili = New Global.System.Data.DataRelation("AnniScolastici_DatiUtili", New Global.System.Data.DataColumn() {Me.tableAnniScolastici.CodiceAnnoColumn}, New Global.System.Data.DataColumn() {Me.tableDatiUtili.CodiceAnnoColumn}, false)
        Me.Relations.Add(Me.relationAnniScolastici_DatiUtili)
        Me.relationTabMotivazione_DatiUtili = New Global.System.Data.DataRelation("TabMotivazione_DatiUtili", New Global.System.Data.DataColumn() {Me.tableTabMotivazione.CodiceMotivazioneColumn}, New Global.System.Data.DataColumn() {Me.tableDatiUtili.CodiceMotivazioneColumn}, false)
        Me.Relations.Add(Me.relationTabMotivazione_DatiUtili)
        Me.relationAnniScolastici_ServiziDetratti = New Global.System.Data.DataRelation("AnniScolastici_ServiziDetratti", New Global.System.Data.DataColumn() {Me.tableAnniScolastici.CodiceAnnoColumn}, New Global.System.Data.DataColumn() {Me.tableServiziDetratti.CodiceAnnoColumn}, false)
        Me.Relations.Add(Me.relationAnniScolastici_ServiziDetratti)
        Me.relationTabMotivazione_ServiziDetratti = New Global.System.Data.DataRelation("TabMotivazione_ServiziDetratti", New Global.System.Data.DataColumn() {Me.tableTabMotivazione.CodiceMotivazioneColumn}, New Global.System.Data.DataColumn() {Me.tableServiziDetratti.CodiceMotivazioneColumn}, false)
        Me.Relations.Add(Me.relationTabMotivazione_ServiziDetratti)
        Me.relationTabMotivazione_DateCarriera = New Global.System.Data.DataRelation("TabMotivazione_DateCarriera", New Global.System.Data.DataColumn() {Me.tableTabMotivazione.CodiceMotivazioneColumn}, New Global.System.Data.DataColumn() {Me.tableDateCarriera.CodiceMotivazioneColumn}, false)
        Me.Relations.Add(Me.relationTabMotivazione_DateCarriera)
        Me.relationTabMansione_DateCarriera = New Global.System.Data.DataRelation("TabMansione_DateCarriera", New Global.System.Data.DataColumn() {Me.tableTabMansione.CodiceMansioneColumn}, New Global.System.Data.DataColumn() {Me.tableDateCarriera.CodiceMansioneColumn}, false)
        Me.Relations.Add(Me.relationTabMansione_DateCarriera)
        Me.relationTabMansione_ServiziPreruolo = New Global.System.Data.DataRelation("TabMansione_ServiziPreruolo", New Global.System.Data.DataColumn() {Me.tableTabMansione.CodiceMansioneColumn}, New Global.System.Data.DataColumn() {Me.tableServiziPreruolo.CodiceMansioneColumn}, false)
        Me.Relations.Add(Me.relationTabMansione_ServiziPreruolo)
        Me.relationTipoScuola_ServiziPreruolo = New Global.System.Data.DataRelation("TipoScuola_ServiziPreruolo", New Global.System.Data.DataColumn() {Me.tableTipoScuola.CodiceTipoScuolaColumn}, New Global.System.Data.DataColumn() {Me.tableServiziPreruolo.CodiceTipoScuolaColumn}, false)
        Me.Relations.Add(Me.relationTipoScuola_ServiziPreruolo)
        Me.relationAnniScolastici_ServiziPreruolo = New Global.System.Data.DataRelation("AnniScolastici_ServiziPreruolo", New Global.System.Data.DataColumn() {Me.tableAnniScolastici.CodiceAnnoColumn}, New Global.System.Data.DataColumn() {Me.tableServiziPreruolo.CodiceAnnoColumn}, false)
        Me.Relations.Add(Me.relationAnniScolastici_ServiziPreruolo)
        Me.relationTipoNomina_ServiziPreruolo = New Global.System.Data.DataRelation("TipoNomina_ServiziPreruolo", New Global.System.Data.DataColumn() {Me.tableTipoNomina.CodiceTipoNominaColumn}, New Global.System.Data.DataColumn() {Me.tableServiziPreruolo.CodiceTipoNominaColumn}, false)
        Me.Relations.Add(Me.relationTipoNomina_ServiziPreruolo)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAnagrafe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeServiziPreruolo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTabMotivazione() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTabMansione() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTipoScuola() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAnniScolastici() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTipoNomina() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDatiUtili() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeServiziDetratti() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDateCarriera() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTipoOrdineScuola() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDatiMesi() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DtsArchivi = New DtsArchivi()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitExpressions()
        Me.Anagrafe.C_CognomeNomeColumn.Expression = "Cognome + ' ' + Nome"
        Me.Anagrafe.C_MansioneColumn.Expression = "Parent(TabMansione_Anagrafe).NomeMansione"
        Me.Anagrafe.C_TipoMansioneColumn.Expression = "Parent(TabMansione_Anagrafe).TipoMansione"
        Me.ServiziPreruolo.GiorniTotaliColumn.Expression = "Anni*360+Mesi*30+Giorni"
        Me.ServiziPreruolo.C_ScuolaValidaColumn.Expression = "Parent(TipoScuola_ServiziPreruolo).ValidoCarriera"
        Me.ServiziPreruolo.C_NominaColumn.Expression = "Parent(TipoNomina_ServiziPreruolo).NOmina"
        Me.ServiziPreruolo.C_ScuolaColumn.Expression = "Parent(TipoScuola_ServiziPreruolo).scuola"
        Me.ServiziPreruolo.C_MansioneColumn.Expression = "Parent(TabMansione_ServiziPreruolo).NomeMansione"
        Me.ServiziPreruolo.EtiScuolaValidaColumn.Expression = "IIF(C_ScuolaValida = TRUE , 'SI','NO')"
        Me.TabMansione.C_NomeMansioneColumn.Expression = "Codice + '  ' + NomeMansione"
        Me.DatiUtili.C_ValidoCarrieraColumn.Expression = "IIF(PossessoTitolo = TRUE and ScuolaStatale = TRUE, TRUE,FALSE)"
        Me.DatiUtili.C_MansioneColumn.Expression = "Parent(TabMansione_DatiUtili).NomeMansione"
        Me.DatiUtili.C_AnnoScolasticoColumn.Expression = "Parent(AnniScolastici_DatiUtili).Annoscolastico"
        Me.DatiUtili.C_DataInizioColumn.Expression = "Parent(AnniScolastici_DatiUtili).DataInizio"
        Me.DatiUtili.C_DataFineColumn.Expression = "Parent(AnniScolastici_DatiUtili).DataFine"
        Me.DatiUtili.C_MotivazioneColumn.Expression = "Parent(TabMotivazione_DatiUtili).NomeMotivazione"
        Me.ServiziDetratti.GiorniTotaliColumn.Expression = "Anni*360+Mesi*30+Giorni"
        Me.ServiziDetratti.C_AnnoScolasticoColumn.Expression = "Parent(AnniScolastici_ServiziDetratti).AnnoScolastico"
        Me.ServiziDetratti.C_MotivazioneColumn.Expression = "Parent(TabMotivazione_ServiziDetratti).NomeMotivazione"
        Me.DateCarriera.C_MotivazioneColumn.Expression = "Parent(TabMotivazione_DateCarriera).NomeMotivazione"
        Me.DateCarriera.C_TipoColumn.Expression = "Parent(TabMotivazione_DateCarriera).Tipo"
        Me.DateCarriera.C_MansioneColumn.Expression = "Parent(TabMansione_DateCarriera).nomemansione"
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AnagrafeDataTable
        Inherits Global.System.Data.TypedTableBase(Of AnagrafeRow)
        
        Private columnCodiceLavoratore As Global.System.Data.DataColumn
        
        Private columnCognome As Global.System.Data.DataColumn
        
        Private columnNome As Global.System.Data.DataColumn
        
        Private columnDataNascita As Global.System.Data.DataColumn
        
        Private columnSesso As Global.System.Data.DataColumn
        
        Private columnCodiceComuneNasc As Global.System.Data.DataColumn
        
        Private columnSiglaProvinciaNasc As Global.System.Data.DataColumn
        
        Private columnCodiceMansioneImmissione As Global.System.Data.DataColumn
        
        Private columnRuolo As Global.System.Data.DataColumn
        
        Private columnDataImmissioneGiuridica As Global.System.Data.DataColumn
        
        Private columnDataImmissioneEconomica As Global.System.Data.DataColumn
        
        Private columnDataCalcoloStipendio As Global.System.Data.DataColumn
        
        Private columnDataCalcolo As Global.System.Data.DataColumn
        
        Private columnC_CognomeNome As Global.System.Data.DataColumn
        
        Private columnC_Mansione As Global.System.Data.DataColumn
        
        Private columnC_TipoMansione As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            Me.New(false)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "Anagrafe"
            Me.BeginInit
            Me.InitClass
            If (initExpressions = true) Then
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
        Public ReadOnly Property CognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCognome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataNascitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataNascita
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSesso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CodiceComuneNascColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceComuneNasc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SiglaProvinciaNascColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiglaProvinciaNasc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CodiceMansioneImmissioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceMansioneImmissione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RuoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuolo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataImmissioneGiuridicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataImmissioneGiuridica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataImmissioneEconomicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataImmissioneEconomica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataCalcoloStipendioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataCalcoloStipendio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataCalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataCalcolo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_CognomeNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_CognomeNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_MansioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_Mansione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_TipoMansioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_TipoMansione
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AnagrafeRow
            Get
                Return CType(Me.Rows(index),AnagrafeRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event AnagrafeRowChanging As AnagrafeRowChangeEventHandler
        
    End Class
    
End Class
