'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DtsArchivi"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DtsArchivi
    Inherits Global.System.Data.DataSet
    
    Private tableAnagrafe As AnagrafeDataTable
    
    Private tableServiziPreruolo As ServiziPreruoloDataTable
    
    Private tableTabMotivazione As TabMotivazioneDataTable
    
    Private tableTabMansione As TabMansioneDataTable
    
    Private tableTipoScuola As TipoScuolaDataTable
    
    Private tableAnniScolastici As AnniScolasticiDataTable
    
    Private tableTipoNomina As TipoNominaDataTable
    
    Private tableDatiUtili As DatiUtiliDataTable
    
    Private tableServiziDetratti As ServiziDetrattiDataTable
    
    Private tableDateCarriera As DateCarrieraDataTable
    
    Private tableTipoOrdineScuola As TipoOrdineScuolaDataTable
    
    Private tableDatiMesi As DatiMesiDataTable
    
    Private relationFK_Anagrafe_ServiziPreruolo As Global.System.Data.DataRelation
    
    Private relationFK_Anagrafe_DatiUtili As Global.System.Data.DataRelation
    
    Private relationFK_Anagrafe_ServiziDetratti As Global.System.Data.DataRelation
    
    Private relationFK_Anagrafe_DateCarriera As Global.System.Data.DataRelation
    
    Private relationTabMansione_Anagrafe As Global.System.Data.DataRelation
    
    Private relationTabMansione_DatiUtili As Global.System.Data.DataRelation
    
    Private relationAnniScolastici_DatiUtili As Global.System.Data.DataRelation
    
    Private relationTabMotivazione_DatiUtili As Global.System.Data.DataRelation
    
    Private relationAnniScolastici_ServiziDetratti As Global.System.Data.DataRelation
    
    Private relationTabMotivazione_ServiziDetratti As Global.System.Data.DataRelation
    
    Private relationTabMotivazione_DateCarriera As Global.System.Data.DataRelation
    
    Private relationTabMansione_DateCarriera As Global.System.Data.DataRelation
    
    Private relationTabMansione_ServiziPreruolo As Global.System.Data.DataRelation
    
    Private relationTipoScuola_ServiziPreruolo As Global.System.Data.DataRelation
    
    Private relationAnniScolastici_ServiziPreruolo As Global.System.Data.DataRelation
    
    Private relationTipoNomina_ServiziPreruolo As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
        Me.InitExpressions
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.ExcludeSchema) Then
                Me.InitExpressions
            End If
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Anagrafe")) Is Nothing) Then
                MyBase.Tables.Add(New AnagrafeDataTable(ds.Tables("Anagrafe")))
            End If
            If (Not (ds.Tables("ServiziPreruolo")) Is Nothing) Then
                MyBase.Tables.Add(New ServiziPreruoloDataTable(ds.Tables("ServiziPreruolo")))
            End If
            If (Not (ds.Tables("TabMotivazione")) Is Nothing) Then
                MyBase.Tables.Add(New TabMotivazioneDataTable(ds.Tables("TabMotivazione")))
            End If
            If (Not (ds.Tables("TabMansione")) Is Nothing) Then
                MyBase.Tables.Add(New TabMansioneDataTable(ds.Tables("TabMansione")))
            End If
            If (Not (ds.Tables("TipoScuola")) Is Nothing) Then
                MyBase.Tables.Add(New TipoScuolaDataTable(ds.Tables("TipoScuola")))
            End If
            If (Not (ds.Tables("AnniScolastici")) Is Nothing) Then
                MyBase.Tables.Add(New AnniScolasticiDataTable(ds.Tables("AnniScolastici")))
            End If
            If (Not (ds.Tables("TipoNomina")) Is Nothing) Then
                MyBase.Tables.Add(New TipoNominaDataTable(ds.Tables("TipoNomina")))
            End If
            If (Not (ds.Tables("DatiUtili")) Is Nothing) Then
                MyBase.Tables.Add(New DatiUtiliDataTable(ds.Tables("DatiUtili")))
            End If
            If (Not (ds.Tables("ServiziDetratti")) Is Nothing) Then
                MyBase.Tables.Add(New ServiziDetrattiDataTable(ds.Tables("ServiziDetratti")))
            End If
            If (Not (ds.Tables("DateCarriera")) Is Nothing) Then
                MyBase.Tables.Add(New DateCarrieraDataTable(ds.Tables("DateCarriera")))
            End If
            If (Not (ds.Tables("TipoOrdineScuola")) Is Nothing) Then
                MyBase.Tables.Add(New TipoOrdineScuolaDataTable(ds.Tables("TipoOrdineScuola")))
            End If
            If (Not (ds.Tables("DatiMesi")) Is Nothing) Then
                MyBase.Tables.Add(New DatiMesiDataTable(ds.Tables("DatiMesi")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            Me.InitExpressions
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Anagrafe() As AnagrafeDataTable
        Get
            Return Me.tableAnagrafe
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiziPreruolo() As ServiziPreruoloDataTable
        Get
            Return Me.tableServiziPreruolo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TabMotivazione() As TabMotivazioneDataTable
        Get
            Return Me.tableTabMotivazione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TabMansione() As TabMansioneDataTable
        Get
            Return Me.tableTabMansione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TipoScuola() As TipoScuolaDataTable
        Get
            Return Me.tableTipoScuola
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AnniScolastici() As AnniScolasticiDataTable
        Get
            Return Me.tableAnniScolastici
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TipoNomina() As TipoNominaDataTable
        Get
            Return Me.tableTipoNomina
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DatiUtili() As DatiUtiliDataTable
        Get
            Return Me.tableDatiUtili
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiziDetratti() As ServiziDetrattiDataTable
        Get
            Return Me.tableServiziDetratti
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DateCarriera() As DateCarrieraDataTable
        Get
            Return Me.tableDateCarriera
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TipoOrdineScuola() As TipoOrdineScuolaDataTable
        Get
            Return Me.tableTipoOrdineScuola
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DatiMesi() As DatiMesiDataTable
        Get
            Return Me.tableDatiMesi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DtsArchivi = CType(MyBase.Clone,DtsArchivi)
        cln.InitVars
        cln.InitExpressions
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Anagrafe")) Is Nothing) Then
                MyBase.Tables.Add(New AnagrafeDataTable(ds.Tables("Anagrafe")))
            End If
            If (Not (ds.Tables("ServiziPreruolo")) Is Nothing) Then
                MyBase.Tables.Add(New ServiziPreruoloDataTable(ds.Tables("ServiziPreruolo")))
            End If
            If (Not (ds.Tables("TabMotivazione")) Is Nothing) Then
                MyBase.Tables.Add(New TabMotivazioneDataTable(ds.Tables("TabMotivazione")))
            End If
            If (Not (ds.Tables("TabMansione")) Is Nothing) Then
                MyBase.Tables.Add(New TabMansioneDataTable(ds.Tables("TabMansione")))
            End If
            If (Not (ds.Tables("TipoScuola")) Is Nothing) Then
                MyBase.Tables.Add(New TipoScuolaDataTable(ds.Tables("TipoScuola")))
            End If
            If (Not (ds.Tables("AnniScolastici")) Is Nothing) Then
                MyBase.Tables.Add(New AnniScolasticiDataTable(ds.Tables("AnniScolastici")))
            End If
            If (Not (ds.Tables("TipoNomina")) Is Nothing) Then
                MyBase.Tables.Add(New TipoNominaDataTable(ds.Tables("TipoNomina")))
            End If
            If (Not (ds.Tables("DatiUtili")) Is Nothing) Then
                MyBase.Tables.Add(New DatiUtiliDataTable(ds.Tables("DatiUtili")))
            End If
            If (Not (ds.Tables("ServiziDetratti")) Is Nothing) Then
                MyBase.Tables.Add(New ServiziDetrattiDataTable(ds.Tables("ServiziDetratti")))
            End If
            If (Not (ds.Tables("DateCarriera")) Is Nothing) Then
                MyBase.Tables.Add(New DateCarrieraDataTable(ds.Tables("DateCarriera")))
            End If
            If (Not (ds.Tables("TipoOrdineScuola")) Is Nothing) Then
                MyBase.Tables.Add(New TipoOrdineScuolaDataTable(ds.Tables("TipoOrdineScuola")))
            End If
            If (Not (ds.Tables("DatiMesi")) Is Nothing) Then
                MyBase.Tables.Add(New DatiMesiDataTable(ds.Tables("DatiMesi")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableAnagrafe = CType(MyBase.Tables("Anagrafe"),AnagrafeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAnagrafe) Is Nothing) Then
                Me.tableAnagrafe.InitVars
            End If
        End If
        Me.tableServiziPreruolo = CType(MyBase.Tables("ServiziPreruolo"),ServiziPreruoloDataTable)
        If (initTable = true) Then
            If (Not (Me.tableServiziPreruolo) Is Nothing) Then
                Me.tableServiziPreruolo.InitVars
            End If
        End If
        Me.tableTabMotivazione = CType(MyBase.Tables("TabMotivazione"),TabMotivazioneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTabMotivazione) Is Nothing) Then
                Me.tableTabMotivazione.InitVars
            End If
        End If
        Me.tableTabMansione = CType(MyBase.Tables("TabMansione"),TabMansioneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTabMansione) Is Nothing) Then
                Me.tableTabMansione.InitVars
            End If
        End If
        Me.tableTipoScuola = CType(MyBase.Tables("TipoScuola"),TipoScuolaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoScuola) Is Nothing) Then
                Me.tableTipoScuola.InitVars
            End If
        End If
        Me.tableAnniScolastici = CType(MyBase.Tables("AnniScolastici"),AnniScolasticiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAnniScolastici) Is Nothing) Then
                Me.tableAnniScolastici.InitVars
            End If
        End If
        Me.tableTipoNomina = CType(MyBase.Tables("TipoNomina"),TipoNominaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoNomina) Is Nothing) Then
                Me.tableTipoNomina.InitVars
            End If
        End If
        Me.tableDatiUtili = CType(MyBase.Tables("DatiUtili"),DatiUtiliDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDatiUtili) Is Nothing) Then
                Me.tableDatiUtili.InitVars
            End If
        End If
        Me.tableServiziDetratti = CType(MyBase.Tables("ServiziDetratti"),ServiziDetrattiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableServiziDetratti) Is Nothing) Then
                Me.tableServiziDetratti.InitVars
            End If
        End If
        Me.tableDateCarriera = CType(MyBase.Tables("DateCarriera"),DateCarrieraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDateCarriera) Is Nothing) Then
                Me.tableDateCarriera.InitVars
            End If
        End If
        Me.tableTipoOrdineScuola = CType(MyBase.Tables("TipoOrdineScuola"),TipoOrdineScuolaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoOrdineScuola) Is Nothing) Then
                Me.tableTipoOrdineScuola.InitVars
            End If
        End If
        Me.tableDatiMesi = CType(MyBase.Tables("DatiMesi"),DatiMesiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDatiMesi) Is Nothing) Then
                Me.tableDatiMesi.InitVars
            End If
        End If
        Me.relationFK_Anagrafe_ServiziPreruolo = Me.Relations("FK_Anagrafe_ServiziPreruolo")
        Me.relationFK_Anagrafe_DatiUtili = Me.Relations("FK_Anagrafe_DatiUtili")
        Me.relationFK_Anagrafe_ServiziDetratti = Me.Relations("FK_Anagrafe_ServiziDetratti")
        Me.relationFK_Anagrafe_DateCarriera = Me.Relations("FK_Anagrafe_DateCarriera")
        Me.relationTabMansione_Anagrafe = Me.Relations("TabMansione_Anagrafe")
        Me.relationTabMansione_DatiUtili = Me.Relations("TabMansione_DatiUtili")
        Me.relationAnniScolastici_DatiUtili = Me.Relations("AnniScolastici_DatiUtili")
        Me.relationTabMotivazione_DatiUtili = Me.Relations("TabMotivazione_DatiUtili")
        Me.relationAnniScolastici_ServiziDetratti = Me.Relations("AnniScolastici_ServiziDetratti")
        Me.relationTabMotivazione_ServiziDetratti = Me.Relations("TabMotivazione_ServiziDetratti")
        Me.relationTabMotivazione_DateCarriera = Me.Relations("TabMotivazione_DateCarriera")
        Me.relationTabMansione_DateCarriera = Me.Relations("TabMansione_DateCarriera")
        Me.relationTabMansione_ServiziPreruolo = Me.Relations("TabMansione_ServiziPreruolo")
        Me.relationTipoScuola_ServiziPreruolo = Me.Relations("TipoScuola_ServiziPreruolo")
        Me.relationAnniScolastici_ServiziPreruolo = Me.Relations("AnniScolastici_ServiziPreruolo")
        Me.relationTipoNomina_ServiziPreruolo = Me.Relations("TipoNomina_ServiziPreruolo")
    End Sub
    
End Class
