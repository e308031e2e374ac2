Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DtsCalcoliCarriera_Ruolo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DtsCalcoliCarriera_Ruolo
    Inherits Global.System.Data.DataSet
    
    Private tableDatiCarriera As DatiCarrieraDataTable
    
    Private tableImportiStipendiMensili As ImportiStipendiMensiliDataTable
    
    Private tableStipendioMese As StipendioMeseDataTable
    
    Private tableCarriera_Maturata As Carriera_MaturataDataTable
    
    Private tableCarriera_Con_Ricostruzione As Carriera_Con_RicostruzioneDataTable
    
    Private tableCarriera_Incaricati As Carriera_IncaricatiDataTable
    
    Private tableRiepilogoStipendi_Carriera As RiepilogoStipendi_CarrieraDataTable
    
    Private tableImportiAdPersonam_Carriera As ImportiAdPersonam_CarrieraDataTable
    
    Private tableImportiScattiStip As ImportiScattiStipDataTable
    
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
            If (Not (ds.Tables("DatiCarriera")) Is Nothing) Then
                MyBase.Tables.Add(New DatiCarrieraDataTable(ds.Tables("DatiCarriera")))
            End If
            If (Not (ds.Tables("ImportiStipendiMensili")) Is Nothing) Then
                MyBase.Tables.Add(New ImportiStipendiMensiliDataTable(ds.Tables("ImportiStipendiMensili")))
            End If
            If (Not (ds.Tables("StipendioMese")) Is Nothing) Then
                MyBase.Tables.Add(New StipendioMeseDataTable(ds.Tables("StipendioMese")))
            End If
            If (Not (ds.Tables("Carriera_Maturata")) Is Nothing) Then
                MyBase.Tables.Add(New Carriera_MaturataDataTable(ds.Tables("Carriera_Maturata")))
            End If
            If (Not (ds.Tables("Carriera_Con_Ricostruzione")) Is Nothing) Then
                MyBase.Tables.Add(New Carriera_Con_RicostruzioneDataTable(ds.Tables("Carriera_Con_Ricostruzione")))
            End If
            If (Not (ds.Tables("Carriera_Incaricati")) Is Nothing) Then
                MyBase.Tables.Add(New Carriera_IncaricatiDataTable(ds.Tables("Carriera_Incaricati")))
            End If
            If (Not (ds.Tables("RiepilogoStipendi_Carriera")) Is Nothing) Then
                MyBase.Tables.Add(New RiepilogoStipendi_CarrieraDataTable(ds.Tables("RiepilogoStipendi_Carriera")))
            End If
            If (Not (ds.Tables("ImportiAdPersonam_Carriera")) Is Nothing) Then
                MyBase.Tables.Add(New ImportiAdPersonam_CarrieraDataTable(ds.Tables("ImportiAdPersonam_Carriera")))
            End If
            If (Not (ds.Tables("ImportiScattiStip")) Is Nothing) Then
                MyBase.Tables.Add(New ImportiScattiStipDataTable(ds.Tables("ImportiScattiStip")))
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
    Public ReadOnly Property DatiCarriera() As DatiCarrieraDataTable
        Get
            Return Me.tableDatiCarriera
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ImportiStipendiMensili() As ImportiStipendiMensiliDataTable
        Get
            Return Me.tableImportiStipendiMensili
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StipendioMese() As StipendioMeseDataTable
        Get
            Return Me.tableStipendioMese
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Carriera_Maturata() As Carriera_MaturataDataTable
        Get
            Return Me.tableCarriera_Maturata
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Carriera_Con_Ricostruzione() As Carriera_Con_RicostruzioneDataTable
        Get
            Return Me.tableCarriera_Con_Ricostruzione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Carriera_Incaricati() As Carriera_IncaricatiDataTable
        Get
            Return Me.tableCarriera_Incaricati
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiepilogoStipendi_Carriera() As RiepilogoStipendi_CarrieraDataTable
        Get
            Return Me.tableRiepilogoStipendi_Carriera
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ImportiAdPersonam_Carriera() As ImportiAdPersonam_CarrieraDataTable
        Get
            Return Me.tableImportiAdPersonam_Carriera
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ImportiScattiStip() As ImportiScattiStipDataTable
        Get
            Return Me.tableImportiScattiStip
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
        Dim cln As DtsCalcoliCarriera_Ruolo = CType(MyBase.Clone,DtsCalcoliCarriera_Ruolo)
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
            If (Not (ds.Tables("DatiCarriera")) Is Nothing) Then
                MyBase.Tables.Add(New DatiCarrieraDataTable(ds.Tables("DatiCarriera")))
            End If
            If (Not (ds.Tables("ImportiStipendiMensili")) Is Nothing) Then
                MyBase.Tables.Add(New ImportiStipendiMensiliDataTable(ds.Tables("ImportiStipendiMensili")))
            End If
            If (Not (ds.Tables("StipendioMese")) Is Nothing) Then
                MyBase.Tables.Add(New StipendioMeseDataTable(ds.Tables("StipendioMese")))
            End If
            If (Not (ds.Tables("Carriera_Maturata")) Is Nothing) Then
                MyBase.Tables.Add(New Carriera_MaturataDataTable(ds.Tables("Carriera_Maturata")))
            End If
            If (Not (ds.Tables("Carriera_Con_Ricostruzione")) Is Nothing) Then
                MyBase.Tables.Add(New Carriera_Con_RicostruzioneDataTable(ds.Tables("Carriera_Con_Ricostruzione")))
            End If
            If (Not (ds.Tables("Carriera_Incaricati")) Is Nothing) Then
                MyBase.Tables.Add(New Carriera_IncaricatiDataTable(ds.Tables("Carriera_Incaricati")))
            End If
            If (Not (ds.Tables("RiepilogoStipendi_Carriera")) Is Nothing) Then
                MyBase.Tables.Add(New RiepilogoStipendi_CarrieraDataTable(ds.Tables("RiepilogoStipendi_Carriera")))
            End If
            If (Not (ds.Tables("ImportiAdPersonam_Carriera")) Is Nothing) Then
                MyBase.Tables.Add(New ImportiAdPersonam_CarrieraDataTable(ds.Tables("ImportiAdPersonam_Carriera")))
            End If
            If (Not (ds.Tables("ImportiScattiStip")) Is Nothing) Then
                MyBase.Tables.Add(New ImportiScattiStipDataTable(ds.Tables("ImportiScattiStip")))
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
        Me.tableDatiCarriera = CType(MyBase.Tables("DatiCarriera"),DatiCarrieraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDatiCarriera) Is Nothing) Then
                Me.tableDatiCarriera.InitVars
            End If
        End If
        Me.tableImportiStipendiMensili = CType(MyBase.Tables("ImportiStipendiMensili"),ImportiStipendiMensiliDataTable)
        If (initTable = true) Then
            If (Not (Me.tableImportiStipendiMensili) Is Nothing) Then
                Me.tableImportiStipendiMensili.InitVars
            End If
        End If
        Me.tableStipendioMese = CType(MyBase.Tables("StipendioMese"),StipendioMeseDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStipendioMese) Is Nothing) Then
                Me.tableStipendioMese.InitVars
            End If
        End If
        Me.tableCarriera_Maturata = CType(MyBase.Tables("Carriera_Maturata"),Carriera_MaturataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCarriera_Maturata) Is Nothing) Then
                Me.tableCarriera_Maturata.InitVars
            End If
        End If
        Me.tableCarriera_Con_Ricostruzione = CType(MyBase.Tables("Carriera_Con_Ricostruzione"),Carriera_Con_RicostruzioneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCarriera_Con_Ricostruzione) Is Nothing) Then
                Me.tableCarriera_Con_Ricostruzione.InitVars
            End If
        End If
        Me.tableCarriera_Incaricati = CType(MyBase.Tables("Carriera_Incaricati"),Carriera_IncaricatiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCarriera_Incaricati) Is Nothing) Then
                Me.tableCarriera_Incaricati.InitVars
            End If
        End If
        Me.tableRiepilogoStipendi_Carriera = CType(MyBase.Tables("RiepilogoStipendi_Carriera"),RiepilogoStipendi_CarrieraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiepilogoStipendi_Carriera) Is Nothing) Then
                Me.tableRiepilogoStipendi_Carriera.InitVars
            End If
        End If
        Me.tableImportiAdPersonam_Carriera = CType(MyBase.Tables("ImportiAdPersonam_Carriera"),ImportiAdPersonam_CarrieraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableImportiAdPersonam_Carriera) Is Nothing) Then
                Me.tableImportiAdPersonam_Carriera.InitVars
            End If
        End If
        Me.tableImportiScattiStip = CType(MyBase.Tables("ImportiScattiStip"),ImportiScattiStipDataTable)
        If (initTable = true) Then
            If (Not (Me.tableImportiScattiStip) Is Nothing) Then
                Me.tableImportiScattiStip.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DtsCalcoliCarriera_Ruolo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DtsCalcoliCarriera_Ruolo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDatiCarriera = New DatiCarrieraDataTable()
        MyBase.Tables.Add(Me.tableDatiCarriera)
        Me.tableImportiStipendiMensili = New ImportiStipendiMensiliDataTable(false)
        MyBase.Tables.Add(Me.tableImportiStipendiMensili)
        Me.tableStipendioMese = New StipendioMeseDataTable()
        MyBase.Tables.Add(Me.tableStipendioMese)
        Me.tableCarriera_Maturata = New Carriera_MaturataDataTable()
        MyBase.Tables.Add(Me.tableCarriera_Maturata)
        Me.tableCarriera_Con_Ricostruzione = New Carriera_Con_RicostruzioneDataTable()
        MyBase.Tables.Add(Me.tableCarriera_Con_Ricostruzione)
        Me.tableCarriera_Incaricati = New Carriera_IncaricatiDataTable()
        MyBase.Tables.Add(Me.tableCarriera_Incaricati)
        Me.tableRiepilogoStipendi_Carriera = New RiepilogoStipendi_CarrieraDataTable()
        MyBase.Tables.Add(Me.tableRiepilogoStipendi_Carriera)
        Me.tableImportiAdPersonam_Carriera = New ImportiAdPersonam_CarrieraDataTable()
        MyBase.Tables.Add(Me.tableImportiAdPersonam_Carriera)
        Me.tableImportiScattiStip = New ImportiScattiStipDataTable()
        MyBase.Tables.Add(Me.tableImportiScattiStip)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDatiCarriera() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeImportiStipendiMensili() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeStipendioMese() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCarriera_Maturata() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCarriera_Con_Ricostruzione() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCarriera_Incaricati() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeRiepilogoStipendi_Carriera() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeImportiAdPersonam_Carriera() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeImportiScattiStip() As Boolean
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
        Dim ds As DtsCalcoliCarriera_Ruolo = New DtsCalcoliCarriera_Ruolo()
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
        Me.ImportiStipendiMensili.TotaleColumn.Expression = "Stipendio+isnull(Contingenza,0)"
        Me.ImportiStipendiMensili._18StipendioColumn.Expression = "(Stipendio*18/100)"
        Me.ImportiStipendiMensili.MaggioreColumn.Expression = "IIF( isNUll([18Stipendio],0)>  isNUll(Aggiuntivi,0),[18Stipendio], isNUll(Aggiuntivi,0))"
        Me.ImportiStipendiMensili.StipendioEffettivoColumn.Expression = "StipendioBase*RapportoOre"
        Me.ImportiStipendiMensili.CompensiAggiuntiviEffettiviColumn.Expression = "Aggiuntivi*RapportoOre"
        Me.ImportiStipendiMensili.TotaleEffettivoColumn.Expression = "Totale*Rapportoore"
        Me.ImportiStipendiMensili._18StipendioEffettivoColumn.Expression = "StipendioEffettivo*18/100"
        Me.ImportiStipendiMensili.MaggioreEffettivoColumn.Expression = "IIF( isNUll([18StipendioEffettivo],0)>  isNUll(CompensiAggiuntiviEffettivi,0),[18St"& _ 
            "ipendioEffettivo], isNUll(CompensiAggiuntiviEffettivi,0))"
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DatiCarrieraRowChangeEventHandler(ByVal sender As Object, ByVal e As DatiCarrieraRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ImportiStipendiMensiliRowChangeEventHandler(ByVal sender As Object, ByVal e As ImportiStipendiMensiliRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub StipendioMeseRowChangeEventHandler(ByVal sender As Object, ByVal e As StipendioMeseRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub Carriera_MaturataRowChangeEventHandler(ByVal sender As Object, ByVal e As Carriera_MaturataRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub Carriera_Con_RicostruzioneRowChangeEventHandler(ByVal sender As Object, ByVal e As Carriera_Con_RicostruzioneRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub Carriera_IncaricatiRowChangeEventHandler(ByVal sender As Object, ByVal e As Carriera_IncaricatiRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub RiepilogoStipendi_CarrieraRowChangeEventHandler(ByVal sender As Object, ByVal e As RiepilogoStipendi_CarrieraRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ImportiAdPersonam_CarrieraRowChangeEventHandler(ByVal sender As Object, ByVal e As ImportiAdPersonam_CarrieraRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ImportiScattiStipRowChangeEventHandler(ByVal sender As Object, ByVal e As ImportiScattiStipRowChangeEvent)
    
End Class
