Option Strict Off
Option Explicit On

Partial Public Class DtsArchivi
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ServiziPreruoloDataTable
        Inherits Global.System.Data.TypedTableBase(Of ServiziPreruoloRow)
        
        Private columnCodiceLavoratore As Global.System.Data.DataColumn
        
        Private columnNumero_Riga As Global.System.Data.DataColumn
        
        Private columnNumeroRiga As Global.System.Data.DataColumn
        
        Private columnCodiceTipoNomina As Global.System.Data.DataColumn
        
        Private columnCodiceMansione As Global.System.Data.DataColumn
        
        Private columnDataInizio As Global.System.Data.DataColumn
        
        Private columnDataFine As Global.System.Data.DataColumn
        
        Private columnOrarioSvolto As Global.System.Data.DataColumn
        
        Private columnCodiceTipoScuola As Global.System.Data.DataColumn
        
        Private columnPossessoTitolo As Global.System.Data.DataColumn
        
        Private columnRagioniStrutturali As Global.System.Data.DataColumn
        
        Private columnOrarioMansione As Global.System.Data.DataColumn
        
        Private columnCodiceAnno As Global.System.Data.DataColumn
        
        Private columnAnni As Global.System.Data.DataColumn
        
        Private columnMesi As Global.System.Data.DataColumn
        
        Private columnGiorni As Global.System.Data.DataColumn
        
        Private columnGiorniTotali As Global.System.Data.DataColumn
        
        Private columnGiorniComplessiviTraleDueDate As Global.System.Data.DataColumn
        
        Private columnC_ScuolaValida As Global.System.Data.DataColumn
        
        Private columnC_Nomina As Global.System.Data.DataColumn
        
        Private columnC_Scuola As Global.System.Data.DataColumn
        
        Private columnC_Mansione As Global.System.Data.DataColumn
        
        Private columnAnnoScolastico As Global.System.Data.DataColumn
        
        Private columnEtiScuolaValida As Global.System.Data.DataColumn
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MesiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GiorniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiorni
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
        Public ReadOnly Property GiorniComplessiviTraleDueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiorniComplessiviTraleDueDate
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
        Public ReadOnly Property C_NominaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_Nomina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property C_ScuolaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC_Scuola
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
        Public ReadOnly Property AnnoScolasticoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnoScolastico
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EtiScuolaValidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEtiScuolaValida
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ServiziPreruoloRow
            Get
                Return CType(Me.Rows(index),ServiziPreruoloRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziPreruoloRowChanging As ServiziPreruoloRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziPreruoloRowChanged As ServiziPreruoloRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziPreruoloRowDeleting As ServiziPreruoloRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziPreruoloRowDeleted As ServiziPreruoloRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddServiziPreruoloRow(ByVal row As ServiziPreruoloRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddServiziPreruoloRow( _
                    ByVal parentAnagrafeRowByFK_Anagrafe_ServiziPreruolo As AnagrafeRow,  _
                    ByVal Numero_Riga As Integer,  _
                    ByVal NumeroRiga As Integer,  _
                    ByVal parentTipoNominaRowByTipoNomina_ServiziPreruolo As TipoNominaRow,  _
                    ByVal parentTabMansioneRowByTabMansione_ServiziPreruolo As TabMansioneRow,  _
                    ByVal DataInizio As Date,  _
                    ByVal DataFine As Date,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal parentTipoScuolaRowByTipoScuola_ServiziPreruolo As TipoScuolaRow,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal OrarioMansione As Short,  _
                    ByVal parentAnniScolasticiRowByAnniScolastici_ServiziPreruolo As AnniScolasticiRow,  _
                    ByVal Anni As Short,  _
                    ByVal Mesi As Short,  _
                    ByVal Giorni As Short,  _
                    ByVal GiorniTotali As Short,  _
                    ByVal GiorniComplessiviTraleDueDate As Integer,  _
                    ByVal C_ScuolaValida As Boolean,  _
                    ByVal C_Nomina As String,  _
                    ByVal C_Scuola As String,  _
                    ByVal C_Mansione As String,  _
                    ByVal AnnoScolastico As String,  _
                    ByVal EtiScuolaValida As String) As ServiziPreruoloRow
            Dim rowServiziPreruoloRow As ServiziPreruoloRow = CType(Me.NewRow,ServiziPreruoloRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Numero_Riga, NumeroRiga, Nothing, Nothing, DataInizio, DataFine, OrarioSvolto, Nothing, PossessoTitolo, RagioniStrutturali, OrarioMansione, Nothing, Anni, Mesi, Giorni, GiorniTotali, GiorniComplessiviTraleDueDate, C_ScuolaValida, C_Nomina, C_Scuola, C_Mansione, AnnoScolastico, EtiScuolaValida}
            If (Not (parentAnagrafeRowByFK_Anagrafe_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(0) = parentAnagrafeRowByFK_Anagrafe_ServiziPreruolo(0)
            End If
            If (Not (parentTipoNominaRowByTipoNomina_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(3) = parentTipoNominaRowByTipoNomina_ServiziPreruolo(0)
            End If
            If (Not (parentTabMansioneRowByTabMansione_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(4) = parentTabMansioneRowByTabMansione_ServiziPreruolo(0)
            End If
            If (Not (parentTipoScuolaRowByTipoScuola_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(8) = parentTipoScuolaRowByTipoScuola_ServiziPreruolo(0)
            End If
            If (Not (parentAnniScolasticiRowByAnniScolastici_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(12) = parentAnniScolasticiRowByAnniScolastici_ServiziPreruolo(0)
            End If
            rowServiziPreruoloRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServiziPreruoloRow)
            Return rowServiziPreruoloRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddServiziPreruoloRow( _
                    ByVal parentAnagrafeRowByFK_Anagrafe_ServiziPreruolo As AnagrafeRow,  _
                    ByVal Numero_Riga As Integer,  _
                    ByVal NumeroRiga As Integer,  _
                    ByVal parentTipoNominaRowByTipoNomina_ServiziPreruolo As TipoNominaRow,  _
                    ByVal parentTabMansioneRowByTabMansione_ServiziPreruolo As TabMansioneRow,  _
                    ByVal DataInizio As Date,  _
                    ByVal DataFine As Date,  _
                    ByVal OrarioSvolto As Short,  _
                    ByVal parentTipoScuolaRowByTipoScuola_ServiziPreruolo As TipoScuolaRow,  _
                    ByVal PossessoTitolo As Boolean,  _
                    ByVal RagioniStrutturali As Boolean,  _
                    ByVal OrarioMansione As Short,  _
                    ByVal parentAnniScolasticiRowByAnniScolastici_ServiziPreruolo As AnniScolasticiRow,  _
                    ByVal Anni As Short,  _
                    ByVal Mesi As Short,  _
                    ByVal Giorni As Short,  _
                    ByVal GiorniComplessiviTraleDueDate As Integer,  _
                    ByVal AnnoScolastico As String) As ServiziPreruoloRow
            Dim rowServiziPreruoloRow As ServiziPreruoloRow = CType(Me.NewRow,ServiziPreruoloRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Numero_Riga, NumeroRiga, Nothing, Nothing, DataInizio, DataFine, OrarioSvolto, Nothing, PossessoTitolo, RagioniStrutturali, OrarioMansione, Nothing, Anni, Mesi, Giorni, Nothing, GiorniComplessiviTraleDueDate, Nothing, Nothing, Nothing, Nothing, AnnoScolastico,  _
                        Nothing}
            If (Not (parentAnagrafeRowByFK_Anagrafe_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(0) = parentAnagrafeRowByFK_Anagrafe_ServiziPreruolo(0)
            End If
            If (Not (parentTipoNominaRowByTipoNomina_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(3) = parentTipoNominaRowByTipoNomina_ServiziPreruolo(0)
            End If
            If (Not (parentTabMansioneRowByTabMansione_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(4) = parentTabMansioneRowByTabMansione_ServiziPreruolo(0)
            End If
            If (Not (parentTipoScuolaRowByTipoScuola_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(8) = parentTipoScuolaRowByTipoScuola_ServiziPreruolo(0)
            End If
            If (Not (parentAnniScolasticiRowByAnniScolastici_ServiziPreruolo) Is Nothing) Then
                columnValuesArray(12) = parentAnniScolasticiRowByAnniScolastici_ServiziPreruolo(0)
            End If
            rowServiziPreruoloRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServiziPreruoloRow)
            Return rowServiziPreruoloRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByCodiceLavoratoreNumero_Riga(ByVal CodiceLavoratore As String, ByVal Numero_Riga As Integer) As ServiziPreruoloRow
            Return CType(Me.Rows.Find(New Object() {CodiceLavoratore, Numero_Riga}),ServiziPreruoloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ServiziPreruoloDataTable = CType(MyBase.Clone,ServiziPreruoloDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ServiziPreruoloDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCodiceLavoratore = MyBase.Columns("CodiceLavoratore")
            Me.columnNumero_Riga = MyBase.Columns("Numero_Riga")
            Me.columnNumeroRiga = MyBase.Columns("NumeroRiga")
            Me.columnCodiceTipoNomina = MyBase.Columns("CodiceTipoNomina")
            Me.columnCodiceMansione = MyBase.Columns("CodiceMansione")
            Me.columnDataInizio = MyBase.Columns("DataInizio")
            Me.columnDataFine = MyBase.Columns("DataFine")
            Me.columnOrarioSvolto = MyBase.Columns("OrarioSvolto")
            Me.columnCodiceTipoScuola = MyBase.Columns("CodiceTipoScuola")
            Me.columnPossessoTitolo = MyBase.Columns("PossessoTitolo")
            Me.columnRagioniStrutturali = MyBase.Columns("RagioniStrutturali")
            Me.columnOrarioMansione = MyBase.Columns("OrarioMansione")
            Me.columnCodiceAnno = MyBase.Columns("CodiceAnno")
            Me.columnAnni = MyBase.Columns("Anni")
            Me.columnMesi = MyBase.Columns("Mesi")
            Me.columnGiorni = MyBase.Columns("Giorni")
            Me.columnGiorniTotali = MyBase.Columns("GiorniTotali")
            Me.columnGiorniComplessiviTraleDueDate = MyBase.Columns("GiorniComplessiviTraleDueDate")
            Me.columnC_ScuolaValida = MyBase.Columns("C_ScuolaValida")
            Me.columnC_Nomina = MyBase.Columns("C_Nomina")
            Me.columnC_Scuola = MyBase.Columns("C_Scuola")
            Me.columnC_Mansione = MyBase.Columns("C_Mansione")
            Me.columnAnnoScolastico = MyBase.Columns("AnnoScolastico")
            Me.columnEtiScuolaValida = MyBase.Columns("EtiScuolaValida")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCodiceLavoratore = New Global.System.Data.DataColumn("CodiceLavoratore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceLavoratore)
            Me.columnNumero_Riga = New Global.System.Data.DataColumn("Numero_Riga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero_Riga)
            Me.columnNumeroRiga = New Global.System.Data.DataColumn("NumeroRiga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRiga)
            Me.columnCodiceTipoNomina = New Global.System.Data.DataColumn("CodiceTipoNomina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceTipoNomina)
            Me.columnCodiceMansione = New Global.System.Data.DataColumn("CodiceMansione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMansione)
            Me.columnDataInizio = New Global.System.Data.DataColumn("DataInizio", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataInizio)
            Me.columnDataFine = New Global.System.Data.DataColumn("DataFine", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataFine)
            Me.columnOrarioSvolto = New Global.System.Data.DataColumn("OrarioSvolto", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrarioSvolto)
            Me.columnCodiceTipoScuola = New Global.System.Data.DataColumn("CodiceTipoScuola", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceTipoScuola)
            Me.columnPossessoTitolo = New Global.System.Data.DataColumn("PossessoTitolo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPossessoTitolo)
            Me.columnRagioniStrutturali = New Global.System.Data.DataColumn("RagioniStrutturali", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRagioniStrutturali)
            Me.columnOrarioMansione = New Global.System.Data.DataColumn("OrarioMansione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrarioMansione)
            Me.columnCodiceAnno = New Global.System.Data.DataColumn("CodiceAnno", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceAnno)
            Me.columnAnni = New Global.System.Data.DataColumn("Anni", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnni)
            Me.columnMesi = New Global.System.Data.DataColumn("Mesi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesi)
            Me.columnGiorni = New Global.System.Data.DataColumn("Giorni", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorni)
            Me.columnGiorniTotali = New Global.System.Data.DataColumn("GiorniTotali", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotali)
            Me.columnGiorniComplessiviTraleDueDate = New Global.System.Data.DataColumn("GiorniComplessiviTraleDueDate", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniComplessiviTraleDueDate)
            Me.columnC_ScuolaValida = New Global.System.Data.DataColumn("C_ScuolaValida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_ScuolaValida)
            Me.columnC_Nomina = New Global.System.Data.DataColumn("C_Nomina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Nomina)
            Me.columnC_Scuola = New Global.System.Data.DataColumn("C_Scuola", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Scuola)
            Me.columnC_Mansione = New Global.System.Data.DataColumn("C_Mansione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC_Mansione)
            Me.columnAnnoScolastico = New Global.System.Data.DataColumn("AnnoScolastico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnoScolastico)
            Me.columnEtiScuolaValida = New Global.System.Data.DataColumn("EtiScuolaValida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiScuolaValida)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCodiceLavoratore, Me.columnNumero_Riga}, true))
            Me.columnCodiceLavoratore.AllowDBNull = false
            Me.columnCodiceLavoratore.MaxLength = 7
            Me.columnNumero_Riga.AllowDBNull = false
            Me.columnNumero_Riga.Caption = "NumeroRiga"
            Me.columnNumeroRiga.AllowDBNull = false
            Me.columnNumeroRiga.DefaultValue = CType(0,Integer)
            Me.columnCodiceTipoNomina.AllowDBNull = false
            Me.columnCodiceTipoNomina.MaxLength = 5
            Me.columnCodiceMansione.AllowDBNull = false
            Me.columnDataInizio.AllowDBNull = false
            Me.columnDataFine.AllowDBNull = false
            Me.columnOrarioSvolto.AllowDBNull = false
            Me.columnOrarioSvolto.DefaultValue = CType(0,Short)
            Me.columnCodiceTipoScuola.AllowDBNull = false
            Me.columnCodiceTipoScuola.MaxLength = 5
            Me.columnPossessoTitolo.AllowDBNull = false
            Me.columnPossessoTitolo.DefaultValue = CType(false,Boolean)
            Me.columnRagioniStrutturali.AllowDBNull = false
            Me.columnRagioniStrutturali.DefaultValue = CType(false,Boolean)
            Me.columnCodiceAnno.Caption = "Codice Anno"
            Me.columnAnni.DefaultValue = CType(0,Short)
            Me.columnMesi.Caption = "Anni"
            Me.columnMesi.DefaultValue = CType(0,Short)
            Me.columnGiorni.Caption = "Anni"
            Me.columnGiorni.DefaultValue = CType(0,Short)
            Me.columnGiorniTotali.ReadOnly = true
            Me.columnGiorniTotali.DefaultValue = CType(0,Short)
            Me.columnGiorniComplessiviTraleDueDate.Caption = "GiorniTotali"
            Me.columnGiorniComplessiviTraleDueDate.DefaultValue = CType(0,Integer)
            Me.columnC_ScuolaValida.ReadOnly = true
            Me.columnC_ScuolaValida.DefaultValue = CType(true,Boolean)
            Me.columnC_Nomina.ReadOnly = true
            Me.columnC_Scuola.ReadOnly = true
            Me.columnC_Mansione.ReadOnly = true
            Me.columnEtiScuolaValida.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewServiziPreruoloRow() As ServiziPreruoloRow
            Return CType(Me.NewRow,ServiziPreruoloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ServiziPreruoloRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ServiziPreruoloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.GiorniTotaliColumn.Expression = "Anni*360+Mesi*30+Giorni"
            Me.C_ScuolaValidaColumn.Expression = "Parent(TipoScuola_ServiziPreruolo).ValidoCarriera"
            Me.C_NominaColumn.Expression = "Parent(TipoNomina_ServiziPreruolo).NOmina"
            Me.C_ScuolaColumn.Expression = "Parent(TipoScuola_ServiziPreruolo).scuola"
            Me.C_MansioneColumn.Expression = "Parent(TabMansione_ServiziPreruolo).NomeMansione"
            Me.EtiScuolaValidaColumn.Expression = "IIF(C_ScuolaValida = TRUE , 'SI','NO')"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ServiziPreruoloRowChanged(Me, New ServiziPreruoloRowChangeEvent(CType(e.Row,ServiziPreruoloRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ServiziPreruoloRowChanging(Me, New ServiziPreruoloRowChangeEvent(CType(e.Row,ServiziPreruoloRow), e.Action))
        End Sub
        
    End Class
    
End Class
