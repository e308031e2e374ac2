Option Strict Off
Option Explicit On

''' <summary>
''' Initial grading of a religion teacher (role codes 25 to 29) at the reconstruction date.
''' Usage: AzzeraValoriForniti, set the inputs, CalcolaInquadramentoIniziale, check
''' InquadramentoInizialeEffettuato, read the outputs. All counts use 360-day years and 30-day
''' months.
''' Rules:
''' * at least 1440 days (4 years) of pre-role service, otherwise no grading;
''' * pre-role days count in full up to 1440 and at 2/3 beyond for legal and economic purposes
'''   (ValutaPeriodoPreruolo); the remaining 1/3 counts for economic purposes only;
''' * military days count in full for legal purposes;
''' * when the legal days already reach the recovery threshold of the role (ControllaAnzianita)
'''   the economic-only days become legal at once; otherwise DataRecuperoAnzianita is the date
'''   the threshold is reached;
''' * class: after 1995 from the legal years (CalcolaClasseDopo95), up to 1995 from the pay table
'''   position (CalcolaPosizStipGiorni).
''' </summary>
Public Class ClsInquadamentoInizialeReligione

    Private Const DataNonImpostata As Date = #1/1/1900#
    Private Const GiorniMinimiPreruolo As Integer = 1440

#Region "Inputs"
    Friend ClassePrecedentePosseduta As Integer
    Friend CodiceMansionePrecedentePosseduta As Integer
    Friend ScattiPrecedentiPosseduti As Integer
    ''' <summary>Pre-role days (ClsDatiPreruolo.GiorniTotMaturati).</summary>
    Friend GiorniTotMaturati As Integer
    Friend GiorniTotMilitare As Integer
    Friend FlagUsaGiorniComplessivi As Boolean
    Friend OrarioSvolto As Integer
    Friend CodiceMansioneIngresso As Integer
    Friend CodiceAnno_DomandaRicostruzione As Integer
    ''' <summary>Set by the caller from ClsAdPersonam after the grading.</summary>
    Friend ImpAdpersonam As Decimal

    Private _DataCalcoloRicostruzioneCarriera As Date = DataNonImpostata
    ''' <summary>
    ''' Date of the grading. With EffettuaCalcolo True the grading is recomputed at once.
    ''' </summary>
    Friend Property DataCalcoloRicostruzioneCarriera(Optional EffettuaCalcolo As Boolean = False) As Date
        Get
            Return _DataCalcoloRicostruzioneCarriera
        End Get
        Set(value As Date)
            _DataCalcoloRicostruzioneCarriera = value
            If EffettuaCalcolo Then CalcolaInquadramentoIniziale()
        End Set
    End Property

    Private _DataRichiestaRicostruzioneCarriera As Date = DataNonImpostata
    Friend Property DataRichiestaRicostruzioneCarriera(Optional EffettuaCalcolo As Boolean = False) As Date
        Get
            Return _DataRichiestaRicostruzioneCarriera
        End Get
        Set(value As Date)
            _DataRichiestaRicostruzioneCarriera = value
            If EffettuaCalcolo Then CalcolaInquadramentoIniziale()
        End Set
    End Property

    Private _CodiceMansione As Integer
    ''' <summary>
    ''' Role of the grading. When not set, CodiceMansioneIngresso and then
    ''' CodiceMansionePrecedentePosseduta are used, and the role used is written back here.
    ''' </summary>
    Friend Property CodiceMansione(Optional EffettuaCalcolo As Boolean = False) As Integer
        Get
            Return _CodiceMansione
        End Get
        Set(value As Integer)
            _CodiceMansione = value
            If EffettuaCalcolo Then CalcolaInquadramentoIniziale()
        End Set
    End Property
#End Region

#Region "Outputs"
    Friend ReadOnly Property InquadramentoInizialeEffettuato As Boolean

    ''' <summary>Legal days at the date (legal pre-role + military, all of it once recovered).</summary>
    Friend ReadOnly Property GiorniTotGiuridiciDataCalcolo As Integer
    ''' <summary>Economic-only days at the date (the 1/3 not yet recovered).</summary>
    Friend ReadOnly Property GiorniTotEconomiciDataCalcolo As Integer
    ''' <summary>Legal + economic days.</summary>
    Friend ReadOnly Property GiorniTotaliMaturati As Integer

    Friend ReadOnly Property ClasseAssegnataRicostruzione As Integer
    Friend ReadOnly Property NomeClasseAssegnataRicostruzione As String = ""
    ''' <summary>Months to the next class counting the economic-only days as well.</summary>
    Friend ReadOnly Property MesiMancTot As Integer
    ''' <summary>Months to the next class on the legal days alone.</summary>
    Friend ReadOnly Property MesiMancEcon As Integer
    ''' <summary>Months to DataProssimoCambioClasse.</summary>
    Friend ReadOnly Property MesiMancanti As Integer
    Friend ReadOnly Property AnniNellaClasse As Integer
    Friend ReadOnly Property DataProssimoCambioClasse As Date = DataNonImpostata
    ''' <summary>1/1/1900 when nothing is left to recover.</summary>
    Friend ReadOnly Property DataRecuperoAnzianita As Date = DataNonImpostata
    ''' <summary>Pay-table steps of the economic days (up to 1995 only).</summary>
    Friend ReadOnly Property NumeroScatti As Integer

    ' Legal days split into Y/M/D (the 105 career row).
    Friend ReadOnly Property AnniGiuridiciConfermaRuolo As Integer
    Friend ReadOnly Property MesiGiuridiciConfermaRuolo As Integer
    Friend ReadOnly Property GiorniGiuridiciConfermaRuolo As Integer
    ' Economic-only days: Y/M and, as the callers read it, the day total.
    Friend ReadOnly Property AnniEconomiciConfermaRuolo As Integer
    Friend ReadOnly Property MesiEconomiciConfermaRuolo As Integer
    Friend ReadOnly Property GiorniEconomiciConfermaRuolo As Integer

    ' Printed table: pre-role legal part, economic-only part, legal total (+ military).
    Friend ReadOnly Property AnniMaturatiGiur As Integer
    Friend ReadOnly Property MesiMaturatiGiur As Integer
    Friend ReadOnly Property GiorniMaturatiGiur As Integer
    Friend ReadOnly Property AnniMaturatiEcon As Integer
    Friend ReadOnly Property MesiMaturatiEcon As Integer
    Friend ReadOnly Property GiorniMaturatiEcon As Integer
    Friend ReadOnly Property AnniTotaleConfermaRuolo As Integer
    Friend ReadOnly Property MesiTotaleConfermaRuolo As Integer
    Friend ReadOnly Property GiorniTotaleConfermaRuolo As Integer
#End Region

    ''' <summary>
    ''' Clears every input and output.
    ''' </summary>
    Friend Sub AzzeraValoriForniti()
        ClassePrecedentePosseduta = 0
        CodiceMansionePrecedentePosseduta = 0
        ScattiPrecedentiPosseduti = 0
        GiorniTotMaturati = 0
        GiorniTotMilitare = 0
        FlagUsaGiorniComplessivi = False
        OrarioSvolto = 0
        CodiceMansioneIngresso = 0
        CodiceAnno_DomandaRicostruzione = 0
        ImpAdpersonam = 0
        _DataCalcoloRicostruzioneCarriera = DataNonImpostata
        _DataRichiestaRicostruzioneCarriera = DataNonImpostata
        _CodiceMansione = 0
        AzzeraRisultati()
    End Sub

    Private Sub AzzeraRisultati()
        _InquadramentoInizialeEffettuato = False
        _GiorniTotGiuridiciDataCalcolo = 0
        _GiorniTotEconomiciDataCalcolo = 0
        _GiorniTotaliMaturati = 0
        _ClasseAssegnataRicostruzione = 0
        _NomeClasseAssegnataRicostruzione = ""
        _MesiMancTot = 0
        _MesiMancEcon = 0
        _MesiMancanti = 0
        _AnniNellaClasse = 0
        _DataProssimoCambioClasse = DataNonImpostata
        _DataRecuperoAnzianita = DataNonImpostata
        _NumeroScatti = 0
        _AnniGiuridiciConfermaRuolo = 0 : _MesiGiuridiciConfermaRuolo = 0 : _GiorniGiuridiciConfermaRuolo = 0
        _AnniEconomiciConfermaRuolo = 0 : _MesiEconomiciConfermaRuolo = 0 : _GiorniEconomiciConfermaRuolo = 0
        _AnniMaturatiGiur = 0 : _MesiMaturatiGiur = 0 : _GiorniMaturatiGiur = 0
        _AnniMaturatiEcon = 0 : _MesiMaturatiEcon = 0 : _GiorniMaturatiEcon = 0
        _AnniTotaleConfermaRuolo = 0 : _MesiTotaleConfermaRuolo = 0 : _GiorniTotaleConfermaRuolo = 0
    End Sub

    ''' <summary>
    ''' Grades the teacher at DataCalcoloRicostruzioneCarriera. Returns False, with
    ''' InquadramentoInizialeEffettuato False, when the date is not set, the role is not 25-29,
    ''' the pre-role service is under 1440 days or the class cannot be found.
    ''' </summary>
    Friend Function CalcolaInquadramentoIniziale() As Boolean
        AzzeraRisultati()

        Dim DataCalcolo As Date = _DataCalcoloRicostruzioneCarriera
        Dim Mansione As Integer = _CodiceMansione
        If Mansione <= 0 Then Mansione = CodiceMansioneIngresso
        If Mansione <= 0 Then Mansione = CodiceMansionePrecedentePosseduta

        If DataCalcolo.Year <= 1950 Then Return False
        If Mansione < 25 OrElse Mansione > 29 Then Return False
        If GiorniTotMaturati < GiorniMinimiPreruolo Then Return False

        Try
            ' Pre-role service: 1440 days in full, the rest at 2/3 for legal purposes; the other
            ' 1/3 is economic only.
            Dim PreruoloGiuridico As Integer = 0
            ValutaPeriodoPreruolo(GiorniTotMaturati, PreruoloGiuridico)
            Dim Economici As Integer = GiorniTotMaturati - PreruoloGiuridico
            Dim Giuridici As Integer = PreruoloGiuridico + Math.Max(GiorniTotMilitare, 0)

            ' Legal seniority already past the recovery threshold: everything is legal.
            If Economici > 0 AndAlso ControllaAnzianita(Mansione, Giuridici, DataCalcolo) Then
                PreruoloGiuridico += Economici
                Giuridici += Economici
                Economici = 0
            End If
            Dim Totali As Integer = Giuridici + Economici

            If DataCalcolo > #12/31/1995# Then
                Dim MesiManc As Integer, AnniClasse As Integer, ClasseSucc As Integer
                Dim DataProssima As Date
                Dim NomeClasse As String = ""
                Dim Classe As Integer = CalcolaClasseDopo95(DataCalcolo, Totali, Economici, Mansione, MesiManc, AnniClasse, DataProssima, ClasseSucc, NomeClasse)
                If NomeClasse = "" Then Return False

                Dim MesiMancTotali As Integer = MesiManc
                If Economici > 0 Then
                    Dim AnniTmp As Integer, SuccTmp As Integer
                    Dim DataTmp As Date
                    CalcolaClasseDopo95(DataCalcolo, Totali, 0, Mansione, MesiMancTotali, AnniTmp, DataTmp, SuccTmp)
                End If

                _ClasseAssegnataRicostruzione = Classe
                _NomeClasseAssegnataRicostruzione = NomeClasse
                _MesiMancEcon = MesiManc
                _MesiMancTot = MesiMancTotali
                _MesiMancanti = MesiManc
                _AnniNellaClasse = AnniClasse
                _DataProssimoCambioClasse = DataProssima
                _NumeroScatti = 0
            Else
                Dim Econ As Integer = Economici
                Dim Classe As Integer, Scatti As Integer, MesiTot As Integer, MesiGiur As Integer
                Dim NomeClasse As String = ""
                Dim DataProssima As Date
                CalcolaPosizStipGiorni(DataCalcolo, Totali, Econ, Mansione, Classe, NomeClasse, Scatti, MesiTot, MesiGiur, DataProssima, 0)
                If NomeClasse = "" Then Return False

                _ClasseAssegnataRicostruzione = Classe
                _NomeClasseAssegnataRicostruzione = NomeClasse
                _MesiMancTot = MesiTot
                _MesiMancEcon = MesiGiur
                ' DataProssima is the earlier of the two changes.
                If MesiTot > 0 AndAlso MesiGiur > 0 Then
                    _MesiMancanti = Math.Min(MesiTot, MesiGiur)
                Else
                    _MesiMancanti = Math.Max(MesiTot, MesiGiur)
                End If
                _AnniNellaClasse = Math.Max(Giuridici \ 360 - Classe, 0)
                _DataProssimoCambioClasse = DataProssima
                _NumeroScatti = Scatti
            End If

            ' Date the legal days reach the recovery threshold, when economic days are pending.
            If Economici > 0 Then
                Dim Soglia As Integer = GiorniRecuperoAnzianitaGiuridica(Mansione)
                If Soglia > Giuridici Then
                    Dim Anni As Integer, Mesi As Integer, Giorni As Integer
                    DividiPositivi(Soglia - Giuridici, Anni, Mesi, Giorni)
                    Dim DataRecupero As Date
                    CalcDataDaDiffGiorni(DataCalcolo, Anni, Mesi, Giorni, DataRecupero)
                    _DataRecuperoAnzianita = DataRecupero
                End If
            End If

            _GiorniTotGiuridiciDataCalcolo = Giuridici
            _GiorniTotEconomiciDataCalcolo = Economici
            _GiorniTotaliMaturati = Totali
            _GiorniEconomiciConfermaRuolo = Economici

            DividiPositivi(Giuridici, _AnniGiuridiciConfermaRuolo, _MesiGiuridiciConfermaRuolo, _GiorniGiuridiciConfermaRuolo)
            DividiPositivi(Economici, _AnniMaturatiEcon, _MesiMaturatiEcon, _GiorniMaturatiEcon)
            DividiPositivi(PreruoloGiuridico, _AnniMaturatiGiur, _MesiMaturatiGiur, _GiorniMaturatiGiur)
            _AnniEconomiciConfermaRuolo = _AnniMaturatiEcon : _MesiEconomiciConfermaRuolo = _MesiMaturatiEcon
            _AnniTotaleConfermaRuolo = _AnniGiuridiciConfermaRuolo : _MesiTotaleConfermaRuolo = _MesiGiuridiciConfermaRuolo : _GiorniTotaleConfermaRuolo = _GiorniGiuridiciConfermaRuolo

            If _CodiceMansione <= 0 Then _CodiceMansione = Mansione
            If CodiceMansioneIngresso <= 0 Then CodiceMansioneIngresso = Mansione

            _InquadramentoInizialeEffettuato = True
        Catch ex As Exception
            MostraErrore(ex, "Inquadramento iniziale", "CalcolaInquadramentoIniziale")
            AzzeraRisultati()
        End Try
        Return _InquadramentoInizialeEffettuato
    End Function

    ''' <summary>
    ''' DividiGiorni for positive totals; zero or less gives 0/0/0 without DividiGiorni's message.
    ''' </summary>
    Private Shared Sub DividiPositivi(ByVal GiorniTotali As Integer, ByRef Anni As Integer, ByRef Mesi As Integer, ByRef Giorni As Integer)
        If GiorniTotali <= 0 Then
            Anni = 0 : Mesi = 0 : Giorni = 0
        Else
            DividiGiorni(GiorniTotali, Anni, Mesi, Giorni, 0)
        End If
    End Sub
End Class
