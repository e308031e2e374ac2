Option Strict Off
Option Explicit On

Partial Public Class DtsCalcoliCarriera_Ruolo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StipendioMeseDataTable
        Inherits Global.System.Data.TypedTableBase(Of StipendioMeseRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event StipendioMeseRowDeleted As StipendioMeseRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddStipendioMeseRow(ByVal row As StipendioMeseRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddStipendioMeseRow( _
                    ByVal CodiceDipende As String,  _
                    ByVal CodiceMansione As Short,  _
                    ByVal DataCalcolo As Date,  _
                    ByVal StipendioBase As Decimal,  _
                    ByVal ContingenzaBase As Decimal,  _
                    ByVal RetribuzioneProfessionale As Decimal,  _
                    ByVal VacanzaContratto As Decimal,  _
                    ByVal EtiImp03 As String,  _
                    ByVal Imp03 As Decimal,  _
                    ByVal OreAggiuntive As Decimal,  _
                    ByVal EtiImp05 As String,  _
                    ByVal Adpersonam As Decimal,  _
                    ByVal EtiImp06 As String,  _
                    ByVal Imp06 As Decimal,  _
                    ByVal AumentoContratto As Decimal,  _
                    ByVal ImpTredicesima As Decimal,  _
                    ByVal TotaleImpStipendio As Decimal,  _
                    ByVal EtiRiduz01 As String,  _
                    ByVal EtiDiRiduz01 As String,  _
                    ByVal EtiSuRiduz01 As String,  _
                    ByVal ImpRiduz01 As Decimal,  _
                    ByVal EtiRiduz02 As String,  _
                    ByVal EtiDiRiduz02 As String,  _
                    ByVal EtiSuRiduz02 As String,  _
                    ByVal ImpRiduz02 As Decimal,  _
                    ByVal EtiRiduz03 As String,  _
                    ByVal EtiSuRiduz03 As String,  _
                    ByVal EtiDiRiduz03 As String,  _
                    ByVal ImpRiduz03 As Decimal,  _
                    ByVal EtiRiduz04 As String,  _
                    ByVal EtiDiRiduz04 As String,  _
                    ByVal EtiSuRiduz04 As String,  _
                    ByVal ImpRiduz04 As Decimal,  _
                    ByVal TotaleRiduz As String,  _
                    ByVal TotaleStipendi As Decimal,  _
                    ByVal RitTesStipendi As Decimal,  _
                    ByVal RitOpPreStip As Decimal,  _
                    ByVal RitFondoCredito As Decimal,  _
                    ByVal RitAssSanitaria As Decimal,  _
                    ByVal RitTesIIS As Decimal,  _
                    ByVal RitOpPreIIS As Decimal,  _
                    ByVal RitEnam As Decimal,  _
                    ByVal TotaleRitenute As Decimal,  _
                    ByVal DetLavDip As Decimal,  _
                    ByVal DEtConiuge As Decimal,  _
                    ByVal DetFigli As Decimal,  _
                    ByVal DetAltriFamiliari As Decimal,  _
                    ByVal DeduzBase As Decimal,  _
                    ByVal DeduzFam As Decimal,  _
                    ByVal Irpef6 As Decimal,  _
                    ByVal IrpefRegionale As Decimal,  _
                    ByVal StipendioNetto As Decimal,  _
                    ByVal Mansione As Decimal,  _
                    ByVal ImponibileIrpef As Decimal,  _
                    ByVal IrpefLordo As Decimal,  _
                    ByVal Irpef As Decimal) As StipendioMeseRow
            Dim rowStipendioMeseRow As StipendioMeseRow = CType(Me.NewRow,StipendioMeseRow)
            Dim columnValuesArray() As Object = New Object() {CodiceDipende, CodiceMansione, DataCalcolo, StipendioBase, ContingenzaBase, RetribuzioneProfessionale, VacanzaContratto, EtiImp03, Imp03, OreAggiuntive, EtiImp05, Adpersonam, EtiImp06, Imp06, AumentoContratto, ImpTredicesima, TotaleImpStipendio, EtiRiduz01, EtiDiRiduz01, EtiSuRiduz01, ImpRiduz01, EtiRiduz02, EtiDiRiduz02, EtiSuRiduz02, ImpRiduz02, EtiRiduz03, EtiSuRiduz03, EtiDiRiduz03, ImpRiduz03, EtiRiduz04, EtiDiRiduz04, EtiSuRiduz04, ImpRiduz04, TotaleRiduz, TotaleStipendi, RitTesStipendi, RitOpPreStip, RitFondoCredito, RitAssSanitaria, RitTesIIS, RitOpPreIIS, RitEnam, TotaleRitenute, DetLavDip, DEtConiuge, DetFigli, DetAltriFamiliari, DeduzBase, DeduzFam, Irpef6, IrpefRegionale, StipendioNetto, Mansione, ImponibileIrpef, IrpefLordo, Irpef}
            rowStipendioMeseRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowStipendioMeseRow)
            Return rowStipendioMeseRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As StipendioMeseDataTable = CType(MyBase.Clone,StipendioMeseDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New StipendioMeseDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCodiceDipende = MyBase.Columns("CodiceDipende")
            Me.columnCodiceMansione = MyBase.Columns("CodiceMansione")
            Me.columnDataCalcolo = MyBase.Columns("DataCalcolo")
            Me.columnStipendioBase = MyBase.Columns("StipendioBase")
            Me.columnContingenzaBase = MyBase.Columns("ContingenzaBase")
            Me.columnRetribuzioneProfessionale = MyBase.Columns("RetribuzioneProfessionale")
            Me.columnVacanzaContratto = MyBase.Columns("VacanzaContratto")
            Me.columnEtiImp03 = MyBase.Columns("EtiImp03")
            Me.columnImp03 = MyBase.Columns("Imp03")
            Me.columnOreAggiuntive = MyBase.Columns("OreAggiuntive")
            Me.columnEtiImp05 = MyBase.Columns("EtiImp05")
            Me.columnAdpersonam = MyBase.Columns("Adpersonam")
            Me.columnEtiImp06 = MyBase.Columns("EtiImp06")
            Me.columnImp06 = MyBase.Columns("Imp06")
            Me.columnAumentoContratto = MyBase.Columns("AumentoContratto")
            Me.columnImpTredicesima = MyBase.Columns("ImpTredicesima")
            Me.columnTotaleImpStipendio = MyBase.Columns("TotaleImpStipendio")
            Me.columnEtiRiduz01 = MyBase.Columns("EtiRiduz01")
            Me.columnEtiDiRiduz01 = MyBase.Columns("EtiDiRiduz01")
            Me.columnEtiSuRiduz01 = MyBase.Columns("EtiSuRiduz01")
            Me.columnImpRiduz01 = MyBase.Columns("ImpRiduz01")
            Me.columnEtiRiduz02 = MyBase.Columns("EtiRiduz02")
            Me.columnEtiDiRiduz02 = MyBase.Columns("EtiDiRiduz02")
            Me.columnEtiSuRiduz02 = MyBase.Columns("EtiSuRiduz02")
            Me.columnImpRiduz02 = MyBase.Columns("ImpRiduz02")
            Me.columnEtiRiduz03 = MyBase.Columns("EtiRiduz03")
            Me.columnEtiSuRiduz03 = MyBase.Columns("EtiSuRiduz03")
            Me.columnEtiDiRiduz03 = MyBase.Columns("EtiDiRiduz03")
            Me.columnImpRiduz03 = MyBase.Columns("ImpRiduz03")
            Me.columnEtiRiduz04 = MyBase.Columns("EtiRiduz04")
            Me.columnEtiDiRiduz04 = MyBase.Columns("EtiDiRiduz04")
            Me.columnEtiSuRiduz04 = MyBase.Columns("EtiSuRiduz04")
            Me.columnImpRiduz04 = MyBase.Columns("ImpRiduz04")
            Me.columnTotaleRiduz = MyBase.Columns("TotaleRiduz")
            Me.columnTotaleStipendi = MyBase.Columns("TotaleStipendi")
            Me.columnRitTesStipendi = MyBase.Columns("RitTesStipendi")
            Me.columnRitOpPreStip = MyBase.Columns("RitOpPreStip")
            Me.columnRitFondoCredito = MyBase.Columns("RitFondoCredito")
            Me.columnRitAssSanitaria = MyBase.Columns("RitAssSanitaria")
            Me.columnRitTesIIS = MyBase.Columns("RitTesIIS")
            Me.columnRitOpPreIIS = MyBase.Columns("RitOpPreIIS")
            Me.columnRitEnam = MyBase.Columns("RitEnam")
            Me.columnTotaleRitenute = MyBase.Columns("TotaleRitenute")
            Me.columnDetLavDip = MyBase.Columns("DetLavDip")
            Me.columnDEtConiuge = MyBase.Columns("DEtConiuge")
            Me.columnDetFigli = MyBase.Columns("DetFigli")
            Me.columnDetAltriFamiliari = MyBase.Columns("DetAltriFamiliari")
            Me.columnDeduzBase = MyBase.Columns("DeduzBase")
            Me.columnDeduzFam = MyBase.Columns("DeduzFam")
            Me.columnIrpef6 = MyBase.Columns("Irpef6")
            Me.columnIrpefRegionale = MyBase.Columns("IrpefRegionale")
            Me.columnStipendioNetto = MyBase.Columns("StipendioNetto")
            Me.columnMansione = MyBase.Columns("Mansione")
            Me.columnImponibileIrpef = MyBase.Columns("ImponibileIrpef")
            Me.columnIrpefLordo = MyBase.Columns("IrpefLordo")
            Me.columnIrpef = MyBase.Columns("Irpef")
            Me.columnEtiImp07 = MyBase.Columns("EtiImp07")
            Me.columnImp07 = MyBase.Columns("Imp07")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCodiceDipende = New Global.System.Data.DataColumn("CodiceDipende", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceDipende)
            Me.columnCodiceMansione = New Global.System.Data.DataColumn("CodiceMansione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceMansione)
            Me.columnDataCalcolo = New Global.System.Data.DataColumn("DataCalcolo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataCalcolo)
            Me.columnStipendioBase = New Global.System.Data.DataColumn("StipendioBase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStipendioBase)
            Me.columnContingenzaBase = New Global.System.Data.DataColumn("ContingenzaBase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContingenzaBase)
            Me.columnRetribuzioneProfessionale = New Global.System.Data.DataColumn("RetribuzioneProfessionale", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetribuzioneProfessionale)
            Me.columnVacanzaContratto = New Global.System.Data.DataColumn("VacanzaContratto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVacanzaContratto)
            Me.columnEtiImp03 = New Global.System.Data.DataColumn("EtiImp03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiImp03)
            Me.columnImp03 = New Global.System.Data.DataColumn("Imp03", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImp03)
            Me.columnOreAggiuntive = New Global.System.Data.DataColumn("OreAggiuntive", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOreAggiuntive)
            Me.columnEtiImp05 = New Global.System.Data.DataColumn("EtiImp05", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiImp05)
            Me.columnAdpersonam = New Global.System.Data.DataColumn("Adpersonam", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdpersonam)
            Me.columnEtiImp06 = New Global.System.Data.DataColumn("EtiImp06", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiImp06)
            Me.columnImp06 = New Global.System.Data.DataColumn("Imp06", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImp06)
            Me.columnAumentoContratto = New Global.System.Data.DataColumn("AumentoContratto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAumentoContratto)
            Me.columnImpTredicesima = New Global.System.Data.DataColumn("ImpTredicesima", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpTredicesima)
            Me.columnTotaleImpStipendio = New Global.System.Data.DataColumn("TotaleImpStipendio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotaleImpStipendio)
            Me.columnEtiRiduz01 = New Global.System.Data.DataColumn("EtiRiduz01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiRiduz01)
            Me.columnEtiDiRiduz01 = New Global.System.Data.DataColumn("EtiDiRiduz01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiDiRiduz01)
            Me.columnEtiSuRiduz01 = New Global.System.Data.DataColumn("EtiSuRiduz01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiSuRiduz01)
            Me.columnImpRiduz01 = New Global.System.Data.DataColumn("ImpRiduz01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpRiduz01)
            Me.columnEtiRiduz02 = New Global.System.Data.DataColumn("EtiRiduz02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiRiduz02)
            Me.columnEtiDiRiduz02 = New Global.System.Data.DataColumn("EtiDiRiduz02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiDiRiduz02)
            Me.columnEtiSuRiduz02 = New Global.System.Data.DataColumn("EtiSuRiduz02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiSuRiduz02)
            Me.columnImpRiduz02 = New Global.System.Data.DataColumn("ImpRiduz02", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpRiduz02)
            Me.columnEtiRiduz03 = New Global.System.Data.DataColumn("EtiRiduz03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiRiduz03)
            Me.columnEtiSuRiduz03 = New Global.System.Data.DataColumn("EtiSuRiduz03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiSuRiduz03)
            Me.columnEtiDiRiduz03 = New Global.System.Data.DataColumn("EtiDiRiduz03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiDiRiduz03)
            Me.columnImpRiduz03 = New Global.System.Data.DataColumn("ImpRiduz03", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpRiduz03)
            Me.columnEtiRiduz04 = New Global.System.Data.DataColumn("EtiRiduz04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiRiduz04)
            Me.columnEtiDiRiduz04 = New Global.System.Data.DataColumn("EtiDiRiduz04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiDiRiduz04)
            Me.columnEtiSuRiduz04 = New Global.System.Data.DataColumn("EtiSuRiduz04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiSuRiduz04)
            Me.columnImpRiduz04 = New Global.System.Data.DataColumn("ImpRiduz04", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpRiduz04)
            Me.columnTotaleRiduz = New Global.System.Data.DataColumn("TotaleRiduz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotaleRiduz)
            Me.columnTotaleStipendi = New Global.System.Data.DataColumn("TotaleStipendi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotaleStipendi)
            Me.columnRitTesStipendi = New Global.System.Data.DataColumn("RitTesStipendi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitTesStipendi)
            Me.columnRitOpPreStip = New Global.System.Data.DataColumn("RitOpPreStip", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitOpPreStip)
            Me.columnRitFondoCredito = New Global.System.Data.DataColumn("RitFondoCredito", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitFondoCredito)
            Me.columnRitAssSanitaria = New Global.System.Data.DataColumn("RitAssSanitaria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitAssSanitaria)
            Me.columnRitTesIIS = New Global.System.Data.DataColumn("RitTesIIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitTesIIS)
            Me.columnRitOpPreIIS = New Global.System.Data.DataColumn("RitOpPreIIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitOpPreIIS)
            Me.columnRitEnam = New Global.System.Data.DataColumn("RitEnam", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRitEnam)
            Me.columnTotaleRitenute = New Global.System.Data.DataColumn("TotaleRitenute", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotaleRitenute)
            Me.columnDetLavDip = New Global.System.Data.DataColumn("DetLavDip", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetLavDip)
            Me.columnDEtConiuge = New Global.System.Data.DataColumn("DEtConiuge", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEtConiuge)
            Me.columnDetFigli = New Global.System.Data.DataColumn("DetFigli", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetFigli)
            Me.columnDetAltriFamiliari = New Global.System.Data.DataColumn("DetAltriFamiliari", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetAltriFamiliari)
            Me.columnDeduzBase = New Global.System.Data.DataColumn("DeduzBase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeduzBase)
            Me.columnDeduzFam = New Global.System.Data.DataColumn("DeduzFam", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeduzFam)
            Me.columnIrpef6 = New Global.System.Data.DataColumn("Irpef6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIrpef6)
            Me.columnIrpefRegionale = New Global.System.Data.DataColumn("IrpefRegionale", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIrpefRegionale)
            Me.columnStipendioNetto = New Global.System.Data.DataColumn("StipendioNetto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStipendioNetto)
            Me.columnMansione = New Global.System.Data.DataColumn("Mansione", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMansione)
            Me.columnImponibileIrpef = New Global.System.Data.DataColumn("ImponibileIrpef", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImponibileIrpef)
            Me.columnIrpefLordo = New Global.System.Data.DataColumn("IrpefLordo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIrpefLordo)
            Me.columnIrpef = New Global.System.Data.DataColumn("Irpef", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIrpef)
            Me.columnEtiImp07 = New Global.System.Data.DataColumn("EtiImp07", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtiImp07)
            Me.columnImp07 = New Global.System.Data.DataColumn("Imp07", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImp07)
            Me.columnCodiceDipende.MaxLength = 7
            Me.columnImpRiduz02.Caption = "ImpRidur01"
            Me.columnRitTesStipendi.Caption = "TotaleStipendi"
            Me.columnRitOpPreStip.Caption = "TotaleStipendi"
            Me.columnRitFondoCredito.Caption = "TotaleStipendi"
            Me.columnRitAssSanitaria.Caption = "TotaleStipendi"
            Me.columnRitTesIIS.Caption = "TotaleStipendi"
            Me.columnRitOpPreIIS.Caption = "TotaleStipendi"
            Me.columnRitEnam.Caption = "TotaleStipendi"
            Me.columnTotaleRitenute.Caption = "TotaleStipendi"
            Me.columnDetLavDip.Caption = "TotaleStipendi"
            Me.columnDEtConiuge.Caption = "TotaleStipendi"
            Me.columnDetFigli.Caption = "TotaleStipendi"
            Me.columnDetAltriFamiliari.Caption = "TotaleStipendi"
            Me.columnDeduzBase.Caption = "TotaleStipendi"
            Me.columnDeduzFam.Caption = "TotaleStipendi"
            Me.columnIrpef6.Caption = "TotaleStipendi"
            Me.columnIrpefRegionale.Caption = "TotaleStipendi"
            Me.columnStipendioNetto.Caption = "TotaleStipendi"
            Me.columnMansione.Caption = "TotaleStipendi"
            Me.columnImponibileIrpef.Caption = "TotaleStipendi"
            Me.columnIrpefLordo.Caption = "TotaleStipendi"
            Me.columnIrpef.Caption = "TotaleStipendi"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewStipendioMeseRow() As StipendioMeseRow
            Return CType(Me.NewRow,StipendioMeseRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New StipendioMeseRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(StipendioMeseRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.StipendioMeseRowChangedEvent) Is Nothing) Then
                RaiseEvent StipendioMeseRowChanged(Me, New StipendioMeseRowChangeEvent(CType(e.Row,StipendioMeseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.StipendioMeseRowChangingEvent) Is Nothing) Then
                RaiseEvent StipendioMeseRowChanging(Me, New StipendioMeseRowChangeEvent(CType(e.Row,StipendioMeseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.StipendioMeseRowDeletedEvent) Is Nothing) Then
                RaiseEvent StipendioMeseRowDeleted(Me, New StipendioMeseRowChangeEvent(CType(e.Row,StipendioMeseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.StipendioMeseRowDeletingEvent) Is Nothing) Then
                RaiseEvent StipendioMeseRowDeleting(Me, New StipendioMeseRowChangeEvent(CType(e.Row,StipendioMeseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveStipendioMeseRow(ByVal row As StipendioMeseRow)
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
            attribute2.FixedValue = "StipendioMeseDataTable"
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
