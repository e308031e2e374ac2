Option Strict Off
Option Explicit On

' The callers write both "Imports CNPensSt_26" and "CNPensSt_26.ClsImporti_Stipendi". Imports
' names are not resolved against the root namespace (CarDocRel_2026), so the namespace is
' declared from Global.
Namespace Global.CNPensSt_26

    ''' <summary>
    ''' Holds the pay-table DataSet (DtsStipendi). Every caller assigns VbAvvioCarriera.DsStipendi,
    ''' the same DataSet the VBLeggeImporti lookups read.
    ''' </summary>
    Public Class ClsLegge_Importi
        Public Property Ds_Stipendi As DataSet
    End Class

    ''' <summary>
    ''' Yearly amounts of one pay position (date, class, role, biennial steps), read from the pay
    ''' tables through the VBLeggeImporti lookups. All amounts are full-time amounts for the role:
    ''' CalcolaStipendio scales every summary amount by the hours ratio later, so scaling here too
    ''' would apply it twice. OreFatte and OreAggiuntive are kept with the position only.
    ''' Usage: AzzeraValori, set the inputs, Ricalcola_Importi, read the amounts.
    ''' </summary>
    Public Class ClsImporti_Stipendi
        Inherits ClsLegge_Importi

        Public Property DataCorrente As Date
        Public Property AnnoClasse As Integer
        Public Property NumeroScattiStipendio As Integer
        Public Property OreAggiuntive As Integer
        Public Property OreFatte As Integer

        Private _CodiceMansione As Integer
        ''' <summary>
        ''' With EffettuaCalcolo True the amounts are recomputed at once from the inputs set so far.
        ''' </summary>
        Public Property CodiceMansione(Optional EffettuaCalcolo As Boolean = False) As Integer
            Get
                Return _CodiceMansione
            End Get
            Set(value As Integer)
                _CodiceMansione = value
                If EffettuaCalcolo Then Ricalcola_Importi()
            End Set
        End Property

        Public ReadOnly Property StipendioBase As Decimal
        Public ReadOnly Property Contingenza As Decimal
        Public ReadOnly Property Funzione As Decimal
        Public ReadOnly Property Vacanza As Decimal
        Public ReadOnly Property AumentoStipendio As Decimal
        Public ReadOnly Property ImportoScattiBiennali As Decimal
        Public ReadOnly Property RetribuzioneProfessionale As Decimal
        Public ReadOnly Property ImportoFisso As Decimal
        ''' <summary>
        ''' Sum of the amounts above: the columns printed before "Totale" in the summary, apart from
        ''' AdPersonam, which CalcolaAdPersonam adds to the summary row afterwards.
        ''' </summary>
        Public ReadOnly Property Totale As Decimal

        ''' <summary>
        ''' Clears inputs and amounts. Ds_Stipendi is kept.
        ''' </summary>
        Public Sub AzzeraValori()
            DataCorrente = Date.MinValue
            AnnoClasse = 0
            _CodiceMansione = 0
            NumeroScattiStipendio = 0
            OreAggiuntive = 0
            OreFatte = 0
            AzzeraImporti()
        End Sub

        Private Sub AzzeraImporti()
            _StipendioBase = 0
            _Contingenza = 0
            _Funzione = 0
            _Vacanza = 0
            _AumentoStipendio = 0
            _ImportoScattiBiennali = 0
            _RetribuzioneProfessionale = 0
            _ImportoFisso = 0
            _Totale = 0
        End Sub

        Public Sub Ricalcola_Importi()
            AzzeraImporti()

            _StipendioBase = ImpStipendi(AnnoClasse, _CodiceMansione, DataCorrente)
            _Contingenza = CarDocRel_2026.VBLeggeImporti.AbakImpContingenza(_CodiceMansione, DataCorrente)
            ' 0 outside 1/1/1989 - 31/12/1995.
            _Funzione = ImpFunzione(AnnoClasse, _CodiceMansione, DataCorrente)
            ' 0 before 1/7/1999.
            _RetribuzioneProfessionale = CarDocRel_2026.VBLeggeImporti.AbakImpCompAggiuntivo(DataCorrente, AnnoClasse, _CodiceMansione)
            _ImportoFisso = CarDocRel_2026.VBLeggeImporti.AbakImportiFissi(_CodiceMansione, DataCorrente)

            ' One VacaAumenti row is in force at a date: type "Va" is the vacancy allowance, "Au"
            ' and "AuNo" are contract increases.
            Dim TipoAumento As String = ""
            Dim ImpVacanzaAumento As Decimal = CarDocRel_2026.VBLeggeImporti.AbakVacanzAumento(DataCorrente, AnnoClasse, _CodiceMansione, TipoAumento)
            If TipoAumento = "Vacanza Contr." Then
                _Vacanza = ImpVacanzaAumento
            Else
                _AumentoStipendio = ImpVacanzaAumento
            End If

            ' Each biennial step is 2.5% of the year-0 salary, as in CalcolaImpScattiStip.
            If NumeroScattiStipendio > 0 Then
                Dim Importo As Decimal = ImpStipendi(0, _CodiceMansione, DataCorrente)
                _ImportoScattiBiennali = Math.Round(Importo * NumeroScattiStipendio * 2.5D / 100D, 2)
            End If

            _Totale = _StipendioBase + _Contingenza + _Funzione + _RetribuzioneProfessionale + _ImportoFisso +
                      _Vacanza + _AumentoStipendio + _ImportoScattiBiennali
        End Sub

        ''' <summary>
        ''' Yearly salary of class year Anno for the role, in force at DataCalcolo.
        ''' </summary>
        Public Function ImpStipendi(ByVal Anno As Integer, ByVal CodiceMansione As Integer, ByVal DataCalcolo As Date) As Decimal
            Return CarDocRel_2026.VBLeggeImporti.AbakImpStipendi(Anno, CodiceMansione, DataCalcolo)
        End Function

        ''' <summary>
        ''' Yearly function allowance of class year Anno for the role (1989-1995 only).
        ''' </summary>
        Public Function ImpFunzione(ByVal Anno As Integer, ByVal CodiceMansione As Integer, ByVal DataCalcolo As Date) As Decimal
            Return CarDocRel_2026.VBLeggeImporti.AbakImpFunzione(Anno, CodiceMansione, DataCalcolo)
        End Function
    End Class

    ''' <summary>
    ''' Ad personam allowance at a grading: the yearly pay held before (class year AnniScatti plus
    ''' ScattiOMesi biennial steps) minus the yearly pay of the class assigned (no steps), when the
    ''' new pay is lower. Differences of 1 or less are ignored, as in VbCarriera.CalcolaAdPersonam.
    ''' </summary>
    Public Class ClsAdPersonam
        Inherits ClsLegge_Importi

        Public ReadOnly Property AdPersonam As Decimal

        Public Sub Calcola(ByVal DataCalcolo As Date, ByVal AnniScatti As Integer, ByVal Classe As Integer,
                           ByVal ScattiOMesi As Integer, ByVal CodiceMansione As Integer)
            _AdPersonam = 0
            Dim Importi As New ClsImporti_Stipendi
            Importi.Ds_Stipendi = Ds_Stipendi

            Dim TotalePrima As Decimal = TotalePosizione(Importi, DataCalcolo, AnniScatti, ScattiOMesi, CodiceMansione)
            Dim TotaleDopo As Decimal = TotalePosizione(Importi, DataCalcolo, Classe, 0, CodiceMansione)

            Dim Differenza As Decimal = TotalePrima - TotaleDopo
            If Differenza > 1 Then _AdPersonam = Math.Round(Differenza, 2)
        End Sub

        Private Function TotalePosizione(ByVal Importi As ClsImporti_Stipendi, ByVal DataCalcolo As Date, ByVal Anno As Integer,
                                         ByVal Scatti As Integer, ByVal CodiceMansione As Integer) As Decimal
            Importi.AzzeraValori()
            Importi.DataCorrente = DataCalcolo
            Importi.AnnoClasse = Anno
            Importi.CodiceMansione = CodiceMansione
            Importi.NumeroScattiStipendio = Scatti
            Importi.Ricalcola_Importi()
            Return Importi.Totale
        End Function
    End Class

End Namespace
