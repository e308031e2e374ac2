' Defines a typed DataSet with two tables of per-employee service data, each built from DataTable
' with typed rows, typed change events and XML schema support. The first table holds one row per
' employee code, which is its primary key, unique, non-null and at most 7 characters, plus 28
' integer totals. Those totals are stored once as plain day counts and then as year, month and day
' triples for the same categories. Rows come from NewRow, which reaches NewRowFromBuilder so every
' row is typed. Base row events are re-raised as typed events. GetTypedTableSchema registers the
' dataset schema once per schema set, and the second table keeps one column field per attribute of
' a service period.
Option Strict Off
Option Explicit On

Partial Public Class DtsCalcoliServizi
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TotaliServiziRicalcolatiDataTable
        Inherits Global.System.Data.TypedTableBase(Of TotaliServiziRicalcolatiRow)
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the base class has finished the delete, so handlers see a
        ''' row already marked deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event TotaliServiziRicalcolatiRowDeleted As TotaliServiziRicalcolatiRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from NewTotaliServiziRicalcolatiRow on this same table. Adding checks
        ''' the non-null and primary key rules on CodiceDipende and fires the RowChanging and
        ''' RowChanged events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddTotaliServiziRicalcolatiRow(ByVal row As TotaliServiziRicalcolatiRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a complete row in one call: the 29 parameters match the 29 columns one
        ''' to one, in the order InitClass creates them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddTotaliServiziRicalcolatiRow( _
                    ByVal CodiceDipende As String,  _
                    ByVal GiorniTotali_SiTitolo_Scuola As Integer,  _
                    ByVal GiorniTotaliNoTitolo_NoScuola As Integer,  _
                    ByVal GiorniTotaliNoTitolo As Integer,  _
                    ByVal GiorniTotaliNoScuola As Integer,  _
                    ByVal GiorniTotSomma_Titolo_Scuola As Integer,  _
                    ByVal GiorniTotaliDetratti As Integer,  _
                    ByVal GiorniTotaliValidi As Integer,  _
                    ByVal Anni_SiTitolo_Scuola As Integer,  _
                    ByVal Mesi_SiTitolo_Scuola As Integer,  _
                    ByVal Giorni_SiTitolo_Scuola As Integer,  _
                    ByVal AnniNoTitolo_NoScuola As Integer,  _
                    ByVal MesiNoTitolo_NoScuola As Integer,  _
                    ByVal GiorniNoTitolo_NoScuola As Integer,  _
                    ByVal AnniNoTitolo As Integer,  _
                    ByVal MesiNoTitolo As Integer,  _
                    ByVal GiorniNoTitolo As Integer,  _
                    ByVal AnniNoScuola As Integer,  _
                    ByVal MesiNoScuola As Integer,  _
                    ByVal GiorniNoScuola As Integer,  _
                    ByVal AnniSomma_Titolo_Scuola As Integer,  _
                    ByVal MesiSomma_Titolo_Scuola As Integer,  _
                    ByVal GiorniSomma_Titolo_Scuola As Integer,  _
                    ByVal AnniDetratti As Integer,  _
                    ByVal MesiDetratti As Integer,  _
                    ByVal GiorniDetratti As Integer,  _
                    ByVal AnniValidi As Integer,  _
                    ByVal MesiValidi As Integer,  _
                    ByVal GiorniValidi As Integer) As TotaliServiziRicalcolatiRow
            ' NewRow is routed through NewRowFromBuilder, so the cast to the typed row cannot fail
            ' and the row starts detached with every integer column at its default of 0.
            Dim rowTotaliServiziRicalcolatiRow As TotaliServiziRicalcolatiRow = CType(Me.NewRow,TotaliServiziRicalcolatiRow)
            ' The array is mapped by position, not by name, so its order must match the column
            ' order in InitClass exactly. Index 0 lands in CodiceDipende, index 7 in
            ' GiorniTotaliValidi, and index 28 in GiorniValidi; reordering either list silently
            ' swaps values between integer columns.
            Dim columnValuesArray() As Object = New Object() {CodiceDipende, GiorniTotali_SiTitolo_Scuola, GiorniTotaliNoTitolo_NoScuola, GiorniTotaliNoTitolo, GiorniTotaliNoScuola, GiorniTotSomma_Titolo_Scuola, GiorniTotaliDetratti, GiorniTotaliValidi, Anni_SiTitolo_Scuola, Mesi_SiTitolo_Scuola, Giorni_SiTitolo_Scuola, AnniNoTitolo_NoScuola, MesiNoTitolo_NoScuola, GiorniNoTitolo_NoScuola, AnniNoTitolo, MesiNoTitolo, GiorniNoTitolo, AnniNoScuola, MesiNoScuola, GiorniNoScuola, AnniSomma_Titolo_Scuola, MesiSomma_Titolo_Scuola, GiorniSomma_Titolo_Scuola, AnniDetratti, MesiDetratti, GiorniDetratti, AnniValidi, MesiValidi, GiorniValidi}
            ' Assigning ItemArray converts and checks each value against its column, so a
            ' CodiceDipende longer than 7 characters is rejected here, before the row reaches the
            ' table.
            rowTotaliServiziRicalcolatiRow.ItemArray = columnValuesArray
            ' The unique primary key is enforced on add. A second row with an existing employee
            ' code throws, and that row is not added.
            Me.Rows.Add(rowTotaliServiziRicalcolatiRow)
            ' The returned row is already attached to the table, so later edits to it fire the
            ' change events and are tracked as changes.
            Return rowTotaliServiziRicalcolatiRow
        End Function
        
        ''' <summary>
        ''' Looks up one row by employee code through the primary key that InitClass sets up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByCodiceDipende(ByVal CodiceDipende As String) As TotaliServiziRicalcolatiRow
            ' The key has a single column, so the key array has one element. The result is Nothing
            ' when no row has that code.
            Return CType(Me.Rows.Find(New Object() {CodiceDipende}),TotaliServiziRicalcolatiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema but no rows, and it uses CreateInstance so the
            ' result has this typed class.
            Dim cln As TotaliServiziRicalcolatiDataTable = CType(MyBase.Clone,TotaliServiziRicalcolatiDataTable)
            ' InitVars points the typed column fields at the clone's own columns by name; without
            ' it typed accessors on the clone would not refer to the columns the clone actually
            ' holds.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base copy operations produce an instance of this typed table rather than a
            ' plain DataTable.
            Return New TotaliServiziRicalcolatiDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds every cached column field by looking its name up in the current column
        ''' collection, for use after the columns already exist, as in Clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            ' A name lookup that finds no column yields Nothing, so each string here must match
            ' the name given in InitClass exactly.
            Me.columnCodiceDipende = MyBase.Columns("CodiceDipende")
            Me.columnGiorniTotali_SiTitolo_Scuola = MyBase.Columns("GiorniTotali_SiTitolo_Scuola")
            Me.columnGiorniTotaliNoTitolo_NoScuola = MyBase.Columns("GiorniTotaliNoTitolo_NoScuola")
            Me.columnGiorniTotaliNoTitolo = MyBase.Columns("GiorniTotaliNoTitolo")
            Me.columnGiorniTotaliNoScuola = MyBase.Columns("GiorniTotaliNoScuola")
            Me.columnGiorniTotSomma_Titolo_Scuola = MyBase.Columns("GiorniTotSomma_Titolo_Scuola")
            Me.columnGiorniTotaliDetratti = MyBase.Columns("GiorniTotaliDetratti")
            Me.columnGiorniTotaliValidi = MyBase.Columns("GiorniTotaliValidi")
            Me.columnAnni_SiTitolo_Scuola = MyBase.Columns("Anni_SiTitolo_Scuola")
            Me.columnMesi_SiTitolo_Scuola = MyBase.Columns("Mesi_SiTitolo_Scuola")
            Me.columnGiorni_SiTitolo_Scuola = MyBase.Columns("Giorni_SiTitolo_Scuola")
            Me.columnAnniNoTitolo_NoScuola = MyBase.Columns("AnniNoTitolo_NoScuola")
            Me.columnMesiNoTitolo_NoScuola = MyBase.Columns("MesiNoTitolo_NoScuola")
            Me.columnGiorniNoTitolo_NoScuola = MyBase.Columns("GiorniNoTitolo_NoScuola")
            Me.columnAnniNoTitolo = MyBase.Columns("AnniNoTitolo")
            Me.columnMesiNoTitolo = MyBase.Columns("MesiNoTitolo")
            Me.columnGiorniNoTitolo = MyBase.Columns("GiorniNoTitolo")
            Me.columnAnniNoScuola = MyBase.Columns("AnniNoScuola")
            Me.columnMesiNoScuola = MyBase.Columns("MesiNoScuola")
            Me.columnGiorniNoScuola = MyBase.Columns("GiorniNoScuola")
            Me.columnAnniSomma_Titolo_Scuola = MyBase.Columns("AnniSomma_Titolo_Scuola")
            Me.columnMesiSomma_Titolo_Scuola = MyBase.Columns("MesiSomma_Titolo_Scuola")
            Me.columnGiorniSomma_Titolo_Scuola = MyBase.Columns("GiorniSomma_Titolo_Scuola")
            Me.columnAnniDetratti = MyBase.Columns("AnniDetratti")
            Me.columnMesiDetratti = MyBase.Columns("MesiDetratti")
            Me.columnGiorniDetratti = MyBase.Columns("GiorniDetratti")
            Me.columnAnniValidi = MyBase.Columns("AnniValidi")
            Me.columnMesiValidi = MyBase.Columns("MesiValidi")
            Me.columnGiorniValidi = MyBase.Columns("GiorniValidi")
        End Sub
        
        ''' <summary>
        ''' Creates the table's schema: 29 columns, a primary key, and per-column rules and
        ''' defaults.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            ' Column creation order fixes each column's position, which is what the ItemArray in
            ' AddTotaliServiziRicalcolatiRow relies on. Element mapping writes each column as a
            ' child element in XML.
            Me.columnCodiceDipende = New Global.System.Data.DataColumn("CodiceDipende", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceDipende)
            Me.columnGiorniTotali_SiTitolo_Scuola = New Global.System.Data.DataColumn("GiorniTotali_SiTitolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotali_SiTitolo_Scuola)
            Me.columnGiorniTotaliNoTitolo_NoScuola = New Global.System.Data.DataColumn("GiorniTotaliNoTitolo_NoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotaliNoTitolo_NoScuola)
            Me.columnGiorniTotaliNoTitolo = New Global.System.Data.DataColumn("GiorniTotaliNoTitolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotaliNoTitolo)
            Me.columnGiorniTotaliNoScuola = New Global.System.Data.DataColumn("GiorniTotaliNoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotaliNoScuola)
            Me.columnGiorniTotSomma_Titolo_Scuola = New Global.System.Data.DataColumn("GiorniTotSomma_Titolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotSomma_Titolo_Scuola)
            Me.columnGiorniTotaliDetratti = New Global.System.Data.DataColumn("GiorniTotaliDetratti", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotaliDetratti)
            Me.columnGiorniTotaliValidi = New Global.System.Data.DataColumn("GiorniTotaliValidi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniTotaliValidi)
            ' From here the columns come in threes, years then months then days, for the same
            ' seven categories that the earlier day-count columns cover.
            Me.columnAnni_SiTitolo_Scuola = New Global.System.Data.DataColumn("Anni_SiTitolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnni_SiTitolo_Scuola)
            Me.columnMesi_SiTitolo_Scuola = New Global.System.Data.DataColumn("Mesi_SiTitolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesi_SiTitolo_Scuola)
            Me.columnGiorni_SiTitolo_Scuola = New Global.System.Data.DataColumn("Giorni_SiTitolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorni_SiTitolo_Scuola)
            Me.columnAnniNoTitolo_NoScuola = New Global.System.Data.DataColumn("AnniNoTitolo_NoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniNoTitolo_NoScuola)
            Me.columnMesiNoTitolo_NoScuola = New Global.System.Data.DataColumn("MesiNoTitolo_NoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiNoTitolo_NoScuola)
            Me.columnGiorniNoTitolo_NoScuola = New Global.System.Data.DataColumn("GiorniNoTitolo_NoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniNoTitolo_NoScuola)
            Me.columnAnniNoTitolo = New Global.System.Data.DataColumn("AnniNoTitolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniNoTitolo)
            Me.columnMesiNoTitolo = New Global.System.Data.DataColumn("MesiNoTitolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiNoTitolo)
            Me.columnGiorniNoTitolo = New Global.System.Data.DataColumn("GiorniNoTitolo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniNoTitolo)
            Me.columnAnniNoScuola = New Global.System.Data.DataColumn("AnniNoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniNoScuola)
            Me.columnMesiNoScuola = New Global.System.Data.DataColumn("MesiNoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiNoScuola)
            Me.columnGiorniNoScuola = New Global.System.Data.DataColumn("GiorniNoScuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniNoScuola)
            Me.columnAnniSomma_Titolo_Scuola = New Global.System.Data.DataColumn("AnniSomma_Titolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniSomma_Titolo_Scuola)
            Me.columnMesiSomma_Titolo_Scuola = New Global.System.Data.DataColumn("MesiSomma_Titolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiSomma_Titolo_Scuola)
            Me.columnGiorniSomma_Titolo_Scuola = New Global.System.Data.DataColumn("GiorniSomma_Titolo_Scuola", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniSomma_Titolo_Scuola)
            Me.columnAnniDetratti = New Global.System.Data.DataColumn("AnniDetratti", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniDetratti)
            Me.columnMesiDetratti = New Global.System.Data.DataColumn("MesiDetratti", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiDetratti)
            Me.columnGiorniDetratti = New Global.System.Data.DataColumn("GiorniDetratti", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniDetratti)
            Me.columnAnniValidi = New Global.System.Data.DataColumn("AnniValidi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnniValidi)
            Me.columnMesiValidi = New Global.System.Data.DataColumn("MesiValidi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesiValidi)
            Me.columnGiorniValidi = New Global.System.Data.DataColumn("GiorniValidi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiorniValidi)
            ' Passing true makes this unique constraint the table's primary key, which is what
            ' Rows.Find in FindByCodiceDipende needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCodiceDipende}, true))
            ' With these three settings CodiceDipende is required, cannot repeat, and holds at
            ' most 7 characters. For example, a 7-character code is accepted, but an 8-character
            ' one is rejected when assigned.
            Me.columnCodiceDipende.AllowDBNull = false
            Me.columnCodiceDipende.Unique = true
            Me.columnCodiceDipende.MaxLength = 7
            ' Every integer column gets the same display caption and a default of 0. A new row
            ' therefore needs only CodiceDipende set before it can be added, and every total it
            ' leaves unset reads as 0.
            Me.columnGiorniTotali_SiTitolo_Scuola.Caption = "Mesi"
            Me.columnGiorniTotali_SiTitolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotaliNoTitolo_NoScuola.Caption = "Mesi"
            Me.columnGiorniTotaliNoTitolo_NoScuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotaliNoTitolo.Caption = "Mesi"
            Me.columnGiorniTotaliNoTitolo.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotaliNoScuola.Caption = "Mesi"
            Me.columnGiorniTotaliNoScuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotSomma_Titolo_Scuola.Caption = "Mesi"
            Me.columnGiorniTotSomma_Titolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotaliDetratti.Caption = "Mesi"
            Me.columnGiorniTotaliDetratti.DefaultValue = CType(0,Integer)
            Me.columnGiorniTotaliValidi.Caption = "Mesi"
            Me.columnGiorniTotaliValidi.DefaultValue = CType(0,Integer)
            Me.columnAnni_SiTitolo_Scuola.Caption = "Mesi"
            Me.columnAnni_SiTitolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnMesi_SiTitolo_Scuola.Caption = "Mesi"
            Me.columnMesi_SiTitolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnGiorni_SiTitolo_Scuola.Caption = "Mesi"
            Me.columnGiorni_SiTitolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnAnniNoTitolo_NoScuola.Caption = "Mesi"
            Me.columnAnniNoTitolo_NoScuola.DefaultValue = CType(0,Integer)
            Me.columnMesiNoTitolo_NoScuola.Caption = "Mesi"
            Me.columnMesiNoTitolo_NoScuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniNoTitolo_NoScuola.Caption = "Mesi"
            Me.columnGiorniNoTitolo_NoScuola.DefaultValue = CType(0,Integer)
            Me.columnAnniNoTitolo.Caption = "Mesi"
            Me.columnAnniNoTitolo.DefaultValue = CType(0,Integer)
            Me.columnMesiNoTitolo.Caption = "Mesi"
            Me.columnMesiNoTitolo.DefaultValue = CType(0,Integer)
            Me.columnGiorniNoTitolo.Caption = "Mesi"
            Me.columnGiorniNoTitolo.DefaultValue = CType(0,Integer)
            Me.columnAnniNoScuola.Caption = "Mesi"
            Me.columnAnniNoScuola.DefaultValue = CType(0,Integer)
            Me.columnMesiNoScuola.Caption = "Mesi"
            Me.columnMesiNoScuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniNoScuola.Caption = "Mesi"
            Me.columnGiorniNoScuola.DefaultValue = CType(0,Integer)
            Me.columnAnniSomma_Titolo_Scuola.Caption = "Mesi"
            Me.columnAnniSomma_Titolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnMesiSomma_Titolo_Scuola.Caption = "Mesi"
            Me.columnMesiSomma_Titolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnGiorniSomma_Titolo_Scuola.Caption = "Mesi"
            Me.columnGiorniSomma_Titolo_Scuola.DefaultValue = CType(0,Integer)
            Me.columnAnniDetratti.Caption = "Mesi"
            Me.columnAnniDetratti.DefaultValue = CType(0,Integer)
            Me.columnMesiDetratti.Caption = "Mesi"
            Me.columnMesiDetratti.DefaultValue = CType(0,Integer)
            Me.columnGiorniDetratti.Caption = "Mesi"
            Me.columnGiorniDetratti.DefaultValue = CType(0,Integer)
            Me.columnAnniValidi.Caption = "Mesi"
            Me.columnAnniValidi.DefaultValue = CType(0,Integer)
            Me.columnMesiValidi.Caption = "Mesi"
            Me.columnMesiValidi.DefaultValue = CType(0,Integer)
            Me.columnGiorniValidi.Caption = "Mesi"
            Me.columnGiorniValidi.DefaultValue = CType(0,Integer)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row filled with defaults. It joins the table only through
        ''' AddTotaliServiziRicalcolatiRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewTotaliServiziRicalcolatiRow() As TotaliServiziRicalcolatiRow
            Return CType(Me.NewRow,TotaliServiziRicalcolatiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' This override is what makes every NewRow call on this table build a
            ' TotaliServiziRicalcolatiRow.
            Return New TotaliServiziRicalcolatiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class which row type to use when it builds arrays of rows for this
            ' table.
            Return GetType(TotaliServiziRicalcolatiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handling runs first, then the same row and action are re-raised as a typed
            ' event so handlers need no cast.
            MyBase.OnRowChanged(e)
            RaiseEvent TotaliServiziRicalcolatiRowChanged(Me, New TotaliServiziRicalcolatiRowChangeEvent(CType(e.Row,TotaliServiziRicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the change is committed. An exception thrown by a handler propagates
            ' out of the add or edit that caused it.
            MyBase.OnRowChanging(e)
            RaiseEvent TotaliServiziRicalcolatiRowChanging(Me, New TotaliServiziRicalcolatiRowChangeEvent(CType(e.Row,TotaliServiziRicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row passed here has already been deleted, so only its key and original values
            ' are reliable to handlers.
            MyBase.OnRowDeleted(e)
            RaiseEvent TotaliServiziRicalcolatiRowDeleted(Me, New TotaliServiziRicalcolatiRowChangeEvent(CType(e.Row,TotaliServiziRicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the delete takes effect, while the row's current values can still be
            ' read.
            MyBase.OnRowDeleting(e)
            RaiseEvent TotaliServiziRicalcolatiRowDeleting(Me, New TotaliServiziRicalcolatiRowChangeEvent(CType(e.Row,TotaliServiziRicalcolatiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveTotaliServiziRicalcolatiRow(ByVal row As TotaliServiziRicalcolatiRow)
            ' Rows.Remove deletes the row and accepts that deletion at once, so no Deleted-state
            ' row is left behind to be processed later.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for XML serialization: returns a complex type describing the table and
        ''' makes sure the dataset's schema is in the given set, without adding it twice.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The type's content is a sequence that allows any schema elements followed by
            ' diffgram content.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset instance, created only to read its namespace and serializable
            ' schema.
            Dim ds As DtsCalcoliServizi = New DtsCalcoliServizi()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts any number of elements, zero or more, from the XML Schema
            ' namespace, with lax validation.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard requires at least one element from the diffgram namespace, which
            ' carries the table's rows and row states.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' These two fixed attributes record the dataset namespace and the typed table class
            ' name.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TotaliServiziRicalcolatiDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Duplicates are found by namespace first and then by exact serialized content.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already holds schemas in the same target namespace does the costly
            ' byte comparison below run.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written to s1 once; each candidate schema in turn is
                    ' written to s2 and compared with it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Clearing s2 before each write stops a shorter schema from keeping bytes
                        ' left over from an earlier, longer one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Unequal lengths skip the byte scan entirely. For example, a 1200-byte
                        ' and a 1201-byte schema are never read byte by byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop body is empty, because the reads in the condition do all
                            ' the work. The scan stops at the end of s1 or as soon as a pair of
                            ' bytes differs.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When the scan has consumed all of s1, the schema is treated as
                            ' already present, and the type is returned without adding anything.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block runs on the early return as well, so both memory streams
                    ' are always closed.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' The schema is added when no schema had the namespace or none of them matched, so
            ' later calls in the same set will find it.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ServiziNettiRicalcolatiDataTable
        Inherits Global.System.Data.TypedTableBase(Of ServiziNettiRicalcolatiRow)
        
        ''' <summary>
        ''' Each field caches one column of the table so typed accessors can reach it without a name
        ''' lookup. Each one must match its column in the table's Columns collection.
        ''' </summary>
        Private columnCodiceDipende As Global.System.Data.DataColumn
        
        Private columnCodiceAnno As Global.System.Data.DataColumn
        
        Private columnCodicemansione As Global.System.Data.DataColumn
        
        Private columnDataInizio As Global.System.Data.DataColumn
        
        Private columnDataFine As Global.System.Data.DataColumn
        
        Private columnMesi As Global.System.Data.DataColumn
        
        Private columnGiorni As Global.System.Data.DataColumn
        
        Private columnGiorniTotali As Global.System.Data.DataColumn
        
        Private columnGiorniComplessiviTraleDueDate As Global.System.Data.DataColumn
        
        Private columnOrarioSvolto As Global.System.Data.DataColumn
        
        Private columnScuola_Valida As Global.System.Data.DataColumn
        
        Private columnRagioniStrutturali As Global.System.Data.DataColumn
        
        Private columnPossessoTitolo As Global.System.Data.DataColumn
        
        Private columnValidoCarriera As Global.System.Data.DataColumn
        
        Private columnOrarioMansione As Global.System.Data.DataColumn
        
        Private columnC_Mansione As Global.System.Data.DataColumn
        
        Private columnC_AnnoScolastico As Global.System.Data.DataColumn
        
        Private columnNumeroRiga As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The parameterless constructor passes false, so expression columns are not set up unless
        ''' the other constructor is called with true.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            Me.New(false)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            ' Schema setup runs between BeginInit and EndInit, so the table defers finishing its
            ' columns and constraints until setup is complete.
            Me.TableName = "ServiziNettiRicalcolati"
            Me.BeginInit
            Me.InitClass
            ' Expression setup is optional and runs only after InitClass has created the columns
            ' the expressions can use.
            If (initExpressions = true) Then
                Me.InitExpressions
            End If
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Typed counterpart of RowChanging, with the row already cast to
        ''' ServiziNettiRicalcolatiRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziNettiRicalcolatiRowChanging As ServiziNettiRicalcolatiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziNettiRicalcolatiRowChanged As ServiziNettiRicalcolatiRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowDeleting, raised while the row's values can still be read.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziNettiRicalcolatiRowDeleting As ServiziNettiRicalcolatiRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowDeleted, raised once the row is already marked deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ServiziNettiRicalcolatiRowDeleted As ServiziNettiRicalcolatiRowChangeEventHandler
        
    End Class
    
End Class
