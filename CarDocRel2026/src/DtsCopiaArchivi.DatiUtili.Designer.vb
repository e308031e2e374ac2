Option Strict Off
Option Explicit On

Partial Public Class DtsCopiaArchivi
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DatiUtiliDataTable
        Inherits Global.System.Data.TypedTableBase(Of DatiUtiliRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GiorniTotIncarichiEffettiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiorniTotIncarichiEffettivi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_ScuolaValidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_ScuolaValida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CodiceTipoScuolaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceTipoScuola
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataColumn1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn1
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DatiUtiliRow
            Get
                Return CType(Me.Rows(index),DatiUtiliRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DatiUtiliRowChanging As DatiUtiliRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DatiUtiliRowChanged As DatiUtiliRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DatiUtiliRowDeleting As DatiUtiliRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DatiUtiliRowDeleted As DatiUtiliRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddDatiUtiliRow(ByVal row As DatiUtiliRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddDatiUtiliRow( _
                    ByVal NumeroRiga As Integer,  _
                    ByVal parentAnagrafeRowByFK_Anagrafe_DatiUtiliPreruolo As AnagrafeRow,  _
                    ByVal parentAnniScolasticiRowByAnniScolastici_DatiUtiliPreruolo As AnniScolasticiRow,  _
                    ByVal parentTabMansioneRowByTabMansione_DatiUtiliPreruolo As TabMansioneRow,  _
                    ByVal GiorniComplessivi As Short,  _
                    ByVal GiorniTotIncarichi As Short,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal ScuolaStatale As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal ValidoCarriera As Boolean,  _
                    ByVal CodiceMotivazione As Short,  _
                    ByVal CodiceMotivazione_Derivato As Short,  _
                    ByVal ValidoCarriera_Ricavato As Boolean,  _
                    ByVal C_ValidoCarriera As Boolean,  _
                    ByVal C_Mansione As String,  _
                    ByVal C_AnnoScolastico As String,  _
                    ByVal C_DataInizio As Date,  _
                    ByVal C_DataFine As Date,  _
                    ByVal C_Mesi As Short,  _
                    ByVal C_Giorni As String,  _
                    ByVal C_Motivazione As String,  _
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
                    ByVal DataColumn1 As String) As DatiUtiliRow
            Dim rowDatiUtiliRow As DatiUtiliRow = CType(Me.NewRow,DatiUtiliRow)
            Dim columnValuesArray() As Object = New Object() {NumeroRiga, Nothing, Nothing, Nothing, GiorniComplessivi, GiorniTotIncarichi, OrarioSvolto, ScuolaStatale, RagioniStrutturali, PossessoTitolo, ValidoCarriera, CodiceMotivazione, CodiceMotivazione_Derivato, ValidoCarriera_Ricavato, C_ValidoCarriera, C_Mansione, C_AnnoScolastico, C_DataInizio, C_DataFine, C_Mesi, C_Giorni, C_Motivazione, MesiUtili_Scatti, MesiUtili_Carriera, AnnoUtile_Scatti, AnnoUtile_Carriera, GiorniSupplenze, GiorniTotDetratti, GiorniComplessiviEffettivi, GiorniTotIncarichiEffettivi, C_ScuolaValida, CodiceTipoScuola, DataColumn1}
            If (Not (parentAnagrafeRowByFK_Anagrafe_DatiUtiliPreruolo) Is Nothing) Then
                columnValuesArray(1) = parentAnagrafeRowByFK_Anagrafe_DatiUtiliPreruolo(0)
            End If
            If (Not (parentAnniScolasticiRowByAnniScolastici_DatiUtiliPreruolo) Is Nothing) Then
                columnValuesArray(2) = parentAnniScolasticiRowByAnniScolastici_DatiUtiliPreruolo(0)
            End If
            If (Not (parentTabMansioneRowByTabMansione_DatiUtiliPreruolo) Is Nothing) Then
                columnValuesArray(3) = parentTabMansioneRowByTabMansione_DatiUtiliPreruolo(0)
            End If
            rowDatiUtiliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDatiUtiliRow)
            Return rowDatiUtiliRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddDatiUtiliRow( _
                    ByVal NumeroRiga As Integer,  _
                    ByVal parentAnagrafeRowByFK_Anagrafe_DatiUtiliPreruolo As AnagrafeRow,  _
                    ByVal parentAnniScolasticiRowByAnniScolastici_DatiUtiliPreruolo As AnniScolasticiRow,  _
                    ByVal parentTabMansioneRowByTabMansione_DatiUtiliPreruolo As TabMansioneRow,  _
                    ByVal GiorniComplessivi As Short,  _
                    ByVal GiorniTotIncarichi As Short,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal ScuolaStatale As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal ValidoCarriera As Boolean,  _
                    ByVal CodiceMotivazione As Short,  _
                    ByVal CodiceMotivazione_Derivato As Short,  _
                    ByVal ValidoCarriera_Ricavato As Boolean,  _
                    ByVal C_Mansione As String,  _
                    ByVal C_AnnoScolastico As String,  _
                    ByVal C_DataInizio As Date,  _
                    ByVal C_DataFine As Date,  _
                    ByVal C_Mesi As Short,  _
                    ByVal C_Giorni As String,  _
                    ByVal C_Motivazione As String,  _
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
                    ByVal DataColumn1 As String) As DatiUtiliRow
            Dim rowDatiUtiliRow As DatiUtiliRow = CType(Me.NewRow,DatiUtiliRow)
            Dim columnValuesArray() As Object = New Object() {NumeroRiga, Nothing, Nothing, Nothing, GiorniComplessivi, GiorniTotIncarichi, OrarioSvolto, ScuolaStatale, RagioniStrutturali, PossessoTitolo, ValidoCarriera, CodiceMotivazione, CodiceMotivazione_Derivato, ValidoCarriera_Ricavato, Nothing, C_Mansione, C_AnnoScolastico, C_DataInizio, C_DataFine, C_Mesi, C_Giorni, C_Motivazione, MesiUtili_Scatti, MesiUtili_Carriera, AnnoUtile_Scatti, AnnoUtile_Carriera, GiorniSupplenze, GiorniTotDetratti, GiorniComplessiviEffettivi, GiorniTotIncarichiEffettivi, C_ScuolaValida, CodiceTipoScuola, DataColumn1}
            If (Not (parentAnagrafeRowByFK_Anagrafe_DatiUtiliPreruolo) Is Nothing) Then
                columnValuesArray(1) = parentAnagrafeRowByFK_Anagrafe_DatiUtiliPreruolo(0)
            End If
            If (Not (parentAnniScolasticiRowByAnniScolastici_DatiUtiliPreruolo) Is Nothing) Then
                columnValuesArray(2) = parentAnniScolasticiRowByAnniScolastici_DatiUtiliPreruolo(0)
            End If
            If (Not (parentTabMansioneRowByTabMansione_DatiUtiliPreruolo) Is Nothing) Then
                columnValuesArray(3) = parentTabMansioneRowByTabMansione_DatiUtiliPreruolo(0)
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
            Me.columnNumeroRiga = MyBase.Columns("NumeroRiga")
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
            Me.columnDataColumn1 = MyBase.Columns("DataColumn1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNumeroRiga = New Global.System.Data.DataColumn("NumeroRiga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRiga)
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
            Me.columnDataColumn1 = New Global.System.Data.DataColumn("DataColumn1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn1)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCodiceLavoratore, Me.columnCodiceAnno, Me.columnCodiceMansione}, true))
            Me.columnNumeroRiga.AllowDBNull = false
            Me.columnNumeroRiga.DefaultValue = CType(-1,Integer)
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
        End Sub
        
    End Class
    
End Class
