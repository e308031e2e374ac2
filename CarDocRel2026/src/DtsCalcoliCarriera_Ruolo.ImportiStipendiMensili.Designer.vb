Option Strict Off
Option Explicit On

Partial Public Class DtsCalcoliCarriera_Ruolo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ImportiStipendiMensiliDataTable
        Inherits Global.System.Data.TypedTableBase(Of ImportiStipendiMensiliRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ImportiStipendiMensiliRowChanged As ImportiStipendiMensiliRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ImportiStipendiMensiliRowDeleting As ImportiStipendiMensiliRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ImportiStipendiMensiliRowDeleted As ImportiStipendiMensiliRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddImportiStipendiMensiliRow(ByVal row As ImportiStipendiMensiliRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddImportiStipendiMensiliRow( _
                    ByVal CodiceLavoratore As String,  _
                    ByVal Anno As Short,  _
                    ByVal Mese As String,  _
                    ByVal Stipendio As Decimal,  _
                    ByVal Contingenza As Decimal,  _
                    ByVal Aggiuntivi As Single,  _
                    ByVal Totale As Single,  _
                    ByVal _18Stipendio As Decimal,  _
                    ByVal Maggiore As Decimal,  _
                    ByVal RapportoOre As Single,  _
                    ByVal StipendioBase As Decimal,  _
                    ByVal StipendioEffettivo As Decimal,  _
                    ByVal ContingenzaEffettiva As Decimal,  _
                    ByVal CompensiAggiuntiviEffettivi As Decimal,  _
                    ByVal TotaleEffettivo As Decimal,  _
                    ByVal _18StipendioEffettivo As Decimal,  _
                    ByVal MaggioreEffettivo As Decimal,  _
                    ByVal DataCalcoloStipendio As Date) As ImportiStipendiMensiliRow
            Dim rowImportiStipendiMensiliRow As ImportiStipendiMensiliRow = CType(Me.NewRow,ImportiStipendiMensiliRow)
            Dim columnValuesArray() As Object = New Object() {CodiceLavoratore, Anno, Mese, Stipendio, Contingenza, Aggiuntivi, Totale, _18Stipendio, Maggiore, RapportoOre, StipendioBase, StipendioEffettivo, ContingenzaEffettiva, CompensiAggiuntiviEffettivi, TotaleEffettivo, _18StipendioEffettivo, MaggioreEffettivo, DataCalcoloStipendio}
            rowImportiStipendiMensiliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowImportiStipendiMensiliRow)
            Return rowImportiStipendiMensiliRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddImportiStipendiMensiliRow( _
                    ByVal CodiceLavoratore As String,  _
                    ByVal Anno As Short,  _
                    ByVal Mese As String,  _
                    ByVal Stipendio As Decimal,  _
                    ByVal Contingenza As Decimal,  _
                    ByVal Aggiuntivi As Single,  _
                    ByVal RapportoOre As Single,  _
                    ByVal StipendioBase As Decimal,  _
                    ByVal ContingenzaEffettiva As Decimal,  _
                    ByVal DataCalcoloStipendio As Date) As ImportiStipendiMensiliRow
            Dim rowImportiStipendiMensiliRow As ImportiStipendiMensiliRow = CType(Me.NewRow,ImportiStipendiMensiliRow)
            Dim columnValuesArray() As Object = New Object() {CodiceLavoratore, Anno, Mese, Stipendio, Contingenza, Aggiuntivi, Nothing, Nothing, Nothing, RapportoOre, StipendioBase, Nothing, ContingenzaEffettiva, Nothing, Nothing, Nothing, Nothing, DataCalcoloStipendio}
            rowImportiStipendiMensiliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowImportiStipendiMensiliRow)
            Return rowImportiStipendiMensiliRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByCodiceLavoratoreAnnoMese(ByVal CodiceLavoratore As String, ByVal Anno As Short, ByVal Mese As String) As ImportiStipendiMensiliRow
            Return CType(Me.Rows.Find(New Object() {CodiceLavoratore, Anno, Mese}),ImportiStipendiMensiliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ImportiStipendiMensiliDataTable = CType(MyBase.Clone,ImportiStipendiMensiliDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ImportiStipendiMensiliDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCodiceLavoratore = MyBase.Columns("CodiceLavoratore")
            Me.columnAnno = MyBase.Columns("Anno")
            Me.columnMese = MyBase.Columns("Mese")
            Me.columnStipendio = MyBase.Columns("Stipendio")
            Me.columnContingenza = MyBase.Columns("Contingenza")
            Me.columnAggiuntivi = MyBase.Columns("Aggiuntivi")
            Me.columnTotale = MyBase.Columns("Totale")
            Me.column18Stipendio = MyBase.Columns("18Stipendio")
            Me.columnMaggiore = MyBase.Columns("Maggiore")
            Me.columnRapportoOre = MyBase.Columns("RapportoOre")
            Me.columnStipendioBase = MyBase.Columns("StipendioBase")
            Me.columnStipendioEffettivo = MyBase.Columns("StipendioEffettivo")
            Me.columnContingenzaEffettiva = MyBase.Columns("ContingenzaEffettiva")
            Me.columnCompensiAggiuntiviEffettivi = MyBase.Columns("CompensiAggiuntiviEffettivi")
            Me.columnTotaleEffettivo = MyBase.Columns("TotaleEffettivo")
            Me.column18StipendioEffettivo = MyBase.Columns("18StipendioEffettivo")
            Me.columnMaggioreEffettivo = MyBase.Columns("MaggioreEffettivo")
            Me.columnDataCalcoloStipendio = MyBase.Columns("DataCalcoloStipendio")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCodiceLavoratore = New Global.System.Data.DataColumn("CodiceLavoratore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceLavoratore)
            Me.columnAnno = New Global.System.Data.DataColumn("Anno", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnno)
            Me.columnMese = New Global.System.Data.DataColumn("Mese", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMese)
            Me.columnStipendio = New Global.System.Data.DataColumn("Stipendio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStipendio)
            Me.columnContingenza = New Global.System.Data.DataColumn("Contingenza", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContingenza)
            Me.columnAggiuntivi = New Global.System.Data.DataColumn("Aggiuntivi", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAggiuntivi)
            Me.columnTotale = New Global.System.Data.DataColumn("Totale", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotale)
            Me.column18Stipendio = New Global.System.Data.DataColumn("18Stipendio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.column18Stipendio.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18Stipendio")
            Me.column18Stipendio.ExtendedProperties.Add("Generator_UserColumnName", "18Stipendio")
            MyBase.Columns.Add(Me.column18Stipendio)
            Me.columnMaggiore = New Global.System.Data.DataColumn("Maggiore", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaggiore)
            Me.columnRapportoOre = New Global.System.Data.DataColumn("RapportoOre", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRapportoOre)
            Me.columnStipendioBase = New Global.System.Data.DataColumn("StipendioBase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStipendioBase)
            Me.columnStipendioEffettivo = New Global.System.Data.DataColumn("StipendioEffettivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStipendioEffettivo)
            Me.columnContingenzaEffettiva = New Global.System.Data.DataColumn("ContingenzaEffettiva", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContingenzaEffettiva)
            Me.columnCompensiAggiuntiviEffettivi = New Global.System.Data.DataColumn("CompensiAggiuntiviEffettivi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompensiAggiuntiviEffettivi)
            Me.columnTotaleEffettivo = New Global.System.Data.DataColumn("TotaleEffettivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotaleEffettivo)
            Me.column18StipendioEffettivo = New Global.System.Data.DataColumn("18StipendioEffettivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.column18StipendioEffettivo.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18StipendioEffettivo")
            Me.column18StipendioEffettivo.ExtendedProperties.Add("Generator_UserColumnName", "18StipendioEffettivo")
            MyBase.Columns.Add(Me.column18StipendioEffettivo)
            Me.columnMaggioreEffettivo = New Global.System.Data.DataColumn("MaggioreEffettivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaggioreEffettivo)
            Me.columnDataCalcoloStipendio = New Global.System.Data.DataColumn("DataCalcoloStipendio", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataCalcoloStipendio)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ImportiStipendiMensiliKey1", New Global.System.Data.DataColumn() {Me.columnCodiceLavoratore, Me.columnAnno, Me.columnMese}, true))
            Me.columnCodiceLavoratore.AllowDBNull = false
            Me.columnAnno.AllowDBNull = false
            Me.columnAnno.Caption = "CodiceMotivazione"
            Me.columnMese.AllowDBNull = false
            Me.columnMese.Caption = "TipoMotivazione"
            Me.columnStipendio.AllowDBNull = false
            Me.columnContingenza.ReadOnly = true
            Me.columnContingenza.DefaultValue = CType(0,Decimal)
            Me.columnAggiuntivi.DefaultValue = CType(0,Single)
            Me.columnTotale.ReadOnly = true
            Me.column18Stipendio.ReadOnly = true
            Me.column18Stipendio.DefaultValue = CType(0,Decimal)
            Me.columnMaggiore.ReadOnly = true
            Me.columnMaggiore.DefaultValue = CType(0,Decimal)
            Me.columnRapportoOre.DefaultValue = CType(1,Single)
            Me.columnStipendioBase.AllowDBNull = false
            Me.columnStipendioBase.Caption = "Stipendio"
            Me.columnStipendioEffettivo.ReadOnly = true
            Me.columnContingenzaEffettiva.ReadOnly = true
            Me.columnContingenzaEffettiva.DefaultValue = CType(0,Decimal)
            Me.columnCompensiAggiuntiviEffettivi.ReadOnly = true
            Me.columnTotaleEffettivo.ReadOnly = true
            Me.column18StipendioEffettivo.ReadOnly = true
            Me.column18StipendioEffettivo.DefaultValue = CType(0,Decimal)
            Me.columnMaggioreEffettivo.ReadOnly = true
            Me.columnMaggioreEffettivo.DefaultValue = CType(0,Decimal)
            Me.columnDataCalcoloStipendio.Caption = "Data Calcolo Stipendio"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewImportiStipendiMensiliRow() As ImportiStipendiMensiliRow
            Return CType(Me.NewRow,ImportiStipendiMensiliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ImportiStipendiMensiliRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ImportiStipendiMensiliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.TotaleColumn.Expression = "Stipendio+isnull(Contingenza,0)"
            Me._18StipendioColumn.Expression = "(Stipendio*18/100)"
            Me.MaggioreColumn.Expression = "IIF( isNUll([18Stipendio],0)>  isNUll(Aggiuntivi,0),[18Stipendio], isNUll(Aggiuntivi,0))"
            Me.StipendioEffettivoColumn.Expression = "StipendioBase*RapportoOre"
            Me.CompensiAggiuntiviEffettiviColumn.Expression = "Aggiuntivi*RapportoOre"
            Me.TotaleEffettivoColumn.Expression = "Totale*Rapportoore"
            Me._18StipendioEffettivoColumn.Expression = "StipendioEffettivo*18/100"
            Me.MaggioreEffettivoColumn.Expression = "IIF( isNUll([18StipendioEffettivo],0)>  isNUll(CompensiAggiuntiviEffettivi,0),[18St"& _ 
                "ipendioEffettivo], isNUll(CompensiAggiuntiviEffettivi,0))"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ImportiStipendiMensiliRowChanged(Me, New ImportiStipendiMensiliRowChangeEvent(CType(e.Row,ImportiStipendiMensiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ImportiStipendiMensiliRowChanging(Me, New ImportiStipendiMensiliRowChangeEvent(CType(e.Row,ImportiStipendiMensiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ImportiStipendiMensiliRowDeleted(Me, New ImportiStipendiMensiliRowChangeEvent(CType(e.Row,ImportiStipendiMensiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ImportiStipendiMensiliRowDeleting(Me, New ImportiStipendiMensiliRowChangeEvent(CType(e.Row,ImportiStipendiMensiliRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveImportiStipendiMensiliRow(ByVal row As ImportiStipendiMensiliRow)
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
            attribute2.FixedValue = "ImportiStipendiMensiliDataTable"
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
    
End Class
