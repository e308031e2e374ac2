' Builds a worker's career history as rows of a DataTable. The input is the per-school-year
' records in the shared DatiUtili table, filtered by the worker code held in
' VbAvvioCarriera.C_Anagrafe. CalcolaCarriera picks the path from the Flag fields: a year-by-year
' pass over the years before the application year (CalcolaCarriera_PrecedenteDomanda), an initial
' placement computed by C_Inquadramento, and a stepwise continuation through class changes up to
' 31/12/1995 and then CalcolaCarrieraDopo96. Every row is appended through SalvaCarriera, which
' refuses a second row with the same date and motivation code. The view _DvDatiUtili and the
' C_Inquadramento object are shared by all methods: each method sets the view's RowFilter before
' reading, but its Sort carries over from earlier calls, and C_Inquadramento must be given its
' inputs before CalcolaInquadramentoIniziale is called.
Imports CNPensSt_26

Public Class ClsCarrieraCalcolo_2023
    Friend ValoreErrato As Integer = -2300
    ''' <summary>
    ''' Receives the failure text, prefixed with _DatoErrore, when several of the calculation
    ''' methods return False; callers read it after a False result.
    ''' </summary>
    Friend DatoErrore As String = ""

    Dim _DatoErrore As String = "Carriera Incaricato: "

    ''' <summary>
    ''' Used as the "no date" marker: CalcolaCarrieraDopo96 sets a pending recovery date to it and
    ''' compares against it, and the application year is looked up only for dates later than it.
    ''' </summary>
    Friend Const DataErrata As Date = #1/1/1900#

    ''' <summary>
    ''' Default for the title-possession dates below; any real date before it compares as earlier.
    ''' </summary>
    Friend Const DataErrataTitolo As Date = #1/1/3000#

    Friend Messaggio As String = 0

    Friend CodiceDipende As String = "NESSUNO"
    Friend C_AnniScolastici As New Collection

    ''' <summary>
    ''' A single placement calculator reused by the reconstruction methods; each one clears it with
    ''' AzzeraValoriForniti before loading its own inputs, so its values reflect only the last
    ''' calculation.
    ''' </summary>
    Friend C_Inquadramento As New ClsInquadamentoInizialeReligione

    ''' <summary>
    ''' Must be set before CalcolaCarriera, CalcolaRicostruzioneCarrieraIncaricato or
    ''' CalcolaCarriera_Maturata run; it supplies matured and military days, and
    ''' ControllaDatiPreruolo updates its years and months in place.
    ''' </summary>
    Friend DatiPreruolo As ClsDatiPreruolo

    ''' <summary>
    ''' Bound in the constructor to DsArchivi.DatiUtili; methods reach the current worker's rows by
    ''' filtering on CodiceLavoratore through _DvDatiUtili.
    ''' </summary>
    Friend TabDatiUtili As DataTable
    Friend TabDateCarriera As DataTable
    Friend AnniScolastici As DataTable

    ''' <summary>
    ''' Calcola_Carriera clears these tables and fills TabCarrieraScatti and TabCarrieraBase.
    ''' </summary>
    Friend TabCarrieraBase As New DataTable("TabCarrieraBase")
    Friend TabCarrieraScatti As New DataTable("TabCarrieraScatti")
    Friend TabCarrieraCompleta As New DataTable("TabCarrieraCompleta")
    Friend TabRiepilogoStipendi As New DataTable("TabRiepilogoStipendi")

    ''' <summary>
    ''' CDate(Nothing) gives the Date default, which the reconstruction checks reject both as
    ''' Nothing and as a year up to 1950.
    ''' </summary>
    Friend DataCalcolo_Ricostruzione As Date = CDate(Nothing)
    ''' <summary>
    ''' The reconstruction and step methods proceed only for a value from 25 to 29, so the default
    ''' -1 stops them.
    ''' </summary>
    Friend CodiceMansione_Ricostruzione As Integer = -1

    Friend CodiceAnno_DomandaRicostruzione As Integer ' questo dato serve per sapere fino a quale anno ricostruisco lo storico

    ''' <summary>
    ''' Shared view over TabDatiUtili whose RowFilter and Sort are changed by the calculation
    ''' methods, so a method reading it must set its own filter first.
    ''' </summary>
    Dim _DvDatiUtili As New DataView

    Friend CKRichiestaCalcoloRicostruzioneCarriera As Boolean = False

    Friend CKCalcoloScattiBiennali As Boolean = True

    Friend CkRicostruzioneCarrieraPreruolo As Boolean
    Friend TipoRuolo As String = "Docente a tempo determinato"

    Friend DataInizioPossessoTitoloSuperiore As Date = DataErrataTitolo

    Friend DataInizioPossessoTitoloElementare As Date = DataErrataTitolo

    Friend NomeMansione As String = "XXXXXX"

    ''' <summary>
    ''' Together with the two flags below, selects the path in CalcolaCarriera: when True it leads
    ''' to CalcolaCarriera_Maturata and the other two are not looked at.
    ''' </summary>
    Friend Flagcarriera As Boolean = False

    Friend FlagRicostruzioneCarriera As Boolean = True

    Friend FlagCalcoloScattiBiennali As Boolean = True

    Friend DataRichiestaRicostruzioneCarriera As Date = DataErrata

    ''' <summary>
    ''' Binds the table and the shared view to DsArchivi.DatiUtili; if that fails, the error is
    ''' shown and TabDatiUtili stays Nothing.
    ''' </summary>
    Sub New()
        Try
            TabDatiUtili = DsArchivi.DatiUtili
            _DvDatiUtili.Table = TabDatiUtili
        Catch Ect As Exception
            MostraErrore(Ect, "Creazione Tabelle", "Apertura Carriera_Calcolo")
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes each school-year record through a ClsAnnoScolastico_Carriera object, then fills
    ''' TabCarrieraScatti with the year-by-year steps and TabCarrieraBase with the reconstruction,
    ''' both at DataCalcolo_Ricostruzione. The Boolean results of both calls are discarded, and
    ''' TabCarrieraCompleta is only cleared.
    ''' </summary>
    Friend Sub Calcola_Carriera()
        Dim CarrieraCompleta As Boolean = False

        Dim CKScattibiennali As Boolean = False

        TabCarrieraBase.Clear()
        TabCarrieraCompleta.Clear()
        TabCarrieraScatti.Clear()
        Dim DataDomanda As Date

        ' qui mi ricostruisco le date utili
        For Each riga As DataRow In TabDatiUtili.Rows ' come prima cosa mi calcolo gli anni scolastici
            Dim Anno As New ClsAnnoScolastico_Carriera
            Anno.Riga_DatiUtili = riga
            Anno.RicalcolaAnno()
        Next
        DataDomanda = DataCalcolo_Ricostruzione

        Dim NumeroScattiFatti As Integer = 0
        Call CalcolaCarrieraPerScatti(TabCarrieraScatti, DataDomanda, NumeroScattiFatti)

        Call Calcola_RicostruzioneCarriera_Base(TabCarrieraBase, DataDomanda, CodiceMansione_Ricostruzione, DatiPreruolo)

    End Sub

    ''' <summary>
    ''' Clears TabellaDati and rebuilds it for the current worker. Flagcarriera leads to
    ''' CalcolaCarriera_Maturata. Otherwise, with both other flags set, the years before the
    ''' application are written and then, if ValutaPossibilitaRicostruzione allows it, the
    ''' reconstruction runs; its outcome does not change the True result. FlagCalcoloScattiBiennali
    ''' alone writes only the years. FlagRicostruzioneCarriera alone runs the reconstruction and
    ''' returns False when it is not allowed. With all three flags False, the table stays empty and
    ''' True is returned.
    ''' </summary>
    Friend Function CalcolaCarriera(ByRef TabellaDati As DataTable, Optional Tipocalcolo As String = "") As Boolean

        Dim CarrieraCompleta As Boolean = False

        Dim CKScattibiennali As Boolean = False
        ' il Flag carriera mi indica se effettuare il calcolo del solo scatto o anche della carriera

        TabellaDati.Clear()

        Dim DataDomanda As Date = DataCalcolo_Ricostruzione

        ' TabDati is a detached copy of the matching rows, made with ToTable, and is used only for
        ' the checks below.
        Dim Filtro = "CodiceLavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "'"
        _DvDatiUtili.RowFilter = Filtro

        Dim TabDati As DataTable = _DvDatiUtili.ToTable

        If TabDati.Rows.Count = 0 Then
            MsgBar("Mancano i dati utili ")
            DatoErrore = Me._DatoErrore & "Non Sono Presenti dati utili in memoria"
            Return False
        Else
            ' A failed minimum-years check only shows a message; the calculation continues.
            If Not ControllaDatiPreruolo(TabDati) Then
                MsgBar("Anni Utili Inferiori al minimo")
            End If
        End If

        Dim DataPrec As Date = CDate(Nothing)

        ' The application school-year code is looked up only for a real date; otherwise
        ' CodiceAnno_DomandaRicostruzione keeps its previous value.
        If DataDomanda > DataErrata Then
            Call TrovaAnnoScolasticoPerData(DataDomanda, DataPrec, , CodiceAnno_DomandaRicostruzione)
        End If

        Dim NumeroScattiFatti As Integer = 0

        If Flagcarriera Then

            If Not CalcolaCarriera_Maturata(TabellaDati) Then Return False

        Else
            If FlagRicostruzioneCarriera And FlagCalcoloScattiBiennali Then
                ' Nothing passed for the Integer parameters gives the day counter and year code a
                ' start value of 0; the values they receive back are not used.
                If Not CalcolaCarriera_PrecedenteDomanda(Nothing, Nothing, TabellaDati, CodiceAnno_DomandaRicostruzione, NumeroScattiFatti) Then Return False

                ' The reconstruction is attempted only if the application year qualifies; its
                ' result is stored in CarrieraCompleta, which is not returned.
                If ValutaPossibilitaRicostruzione(DataDomanda, TabDati) Then

                    CarrieraCompleta = CalcolaRicostruzioneCarrieraIncaricato(TabellaDati)

                End If

            ElseIf FlagCalcoloScattiBiennali Then

                If Not CalcolaCarriera_PrecedenteDomanda(Nothing, Nothing, TabellaDati, CodiceAnno_DomandaRicostruzione, NumeroScattiFatti) Then Return False

            ElseIf FlagRicostruzioneCarriera Then

                If ValutaPossibilitaRicostruzione(DataDomanda, TabDati) Then
                    CarrieraCompleta = CalcolaRicostruzioneCarrieraIncaricato(TabellaDati)

                Else
                    Return False

                End If
            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Computes the initial placement at DataCalcolo_Ricostruzione and appends the rows from there:
    ''' an initial row, then, for earlier dates, the class changes up to 31/12/1995, and then
    ''' CalcolaCarrieraDopo96. The steps held before the date come from a fresh year-by-year pass
    ''' through CalcolaCarrieraPerScatti. Any exception is shown and returns False.
    ''' </summary>
    Friend Function CalcolaRicostruzioneCarrieraIncaricato(ByRef TabellaDati As DataTable) As Boolean

        C_Inquadramento.AzzeraValoriForniti()

        Me.TipoRuolo = "Docente a tempo determinato"
        Dim DataCalcolo As Date = Me.DataCalcolo_Ricostruzione
        Dim OreMansione As Integer = 0
        ' OreMansione receives the hours of the reconstruction job; they become OrarioSvolto in
        ' the placement and in the rows written here.
        TrovaDatiMansione(Me.CodiceMansione_Ricostruzione, "", OreMansione, 0)
        Try

            ' Nothing compares equal to the Date default (01/01/0001), so an unset date is
            ' rejected here along with any year up to 1950.
            If DataCalcolo = Nothing Or DataCalcolo.Year <= 1950 Then
                DatoErrore = Me._DatoErrore & "La data di calcolo ricostruzione di carriera sembra errata"
                'mi aspetto questa operazione lanciata prima della domanda
                Return False
            End If
            If Me.CodiceMansione_Ricostruzione < 25 Or Me.CodiceMansione_Ricostruzione > 29 Then
                DatoErrore = Me._DatoErrore & "La mansione è errata, solo deocenti religione " ' la ricostruzione del docente incaricato senza ruolo solo per i docenti 
                'mi aspetto questa operazione lanciata prima della domanda
                Return False
            End If

            ' Clone copies only the schema, so the table starts empty and the year-by-year pass
            ' below always runs.
            Dim TabellaScatti As DataTable = VbAvvioCarriera.DsCalcoliRuolo.Carriera_Con_Ricostruzione.Clone

            Dim NumeroScattiFatti As Integer = 0

            If TabellaScatti.Rows.Count = 0 Then CalcolaCarrieraPerScatti(TabellaScatti, DataCalcolo, NumeroScattiFatti)
            ' a questo punto dovrebbe avere fatto il calcolo della carriera
            If TabellaScatti.Rows.Count > 0 Then

                ' The view is sorted by date and ToTable keeps that order, so Select returns rows
                ' oldest first and Last is the latest row on or before DataCalcolo. With no such
                ' row, Last throws and the Catch returns False.
                TabellaScatti.DefaultView.Sort = "DataCorrente ASC" ' il dato con la data minore
                ' DataTable expressions take #M/dd/yyyy# date literals, which is why the date is
                ' formatted with the invariant culture.
                Dim filtro = "DataCorrente <=#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

                Dim RigheScatto = TabellaScatti.DefaultView.ToTable.Select(filtro)
                C_Inquadramento.ClassePrecedentePosseduta = 0
                ' forzatura         
                C_Inquadramento.CodiceMansionePrecedentePosseduta = Me.CodiceMansione_Ricostruzione

                C_Inquadramento.ScattiPrecedentiPosseduti = RigheScatto.Last.Item("ScattoStip")

            End If
            ' The days come from DatiPreruolo, which must be set; they decide the four-year
            ' minimum checked below.
            C_Inquadramento.GiorniTotMaturati = Me.DatiPreruolo.GiorniTotMaturati()

            C_Inquadramento.GiorniTotMilitare = Me.DatiPreruolo.GiorniTotMilitare()

            If TabellaScatti.Rows.Count = 0 Then C_Inquadramento.ScattiPrecedentiPosseduti = 0

            ' 1440 is four 360-day years: for example, 1300 days fail, and the message shows 1300
            ' \ 360 = 3.
            If C_Inquadramento.GiorniTotMaturati < 1440 Then
                Messaggio = Me._DatoErrore & " Anni Maturati inferiori a 4 - Carriera Non calcolata " & (C_Inquadramento.GiorniTotMaturati \ 360).ToString
                Return False
            End If

            C_Inquadramento.OrarioSvolto = OreMansione

            C_Inquadramento.DataCalcoloRicostruzioneCarriera(False) = DataCalcolo

            C_Inquadramento.DataRichiestaRicostruzioneCarriera(False) = DataCalcolo

            C_Inquadramento.CodiceMansione(False) = Me.CodiceMansione_Ricostruzione

            C_Inquadramento.CalcolaInquadramentoIniziale()

            ' A placement not flagged as done stops here, before this method has written any row.
            If Not C_Inquadramento.InquadramentoInizialeEffettuato Then
                DatoErrore = Me._DatoErrore & "Ricostruzionecarriera Non effettuata"
                Return False
            End If

            ' From here on, the date as left by CalcolaInquadramentoIniziale drives every row.
            DataCalcolo = C_Inquadramento.DataCalcoloRicostruzioneCarriera(False)

            Dim GiorniTotGiuridici As Integer = C_Inquadramento.GiorniTotGiuridiciDataCalcolo
            Dim GiorniTotEconomici As Integer = C_Inquadramento.GiorniTotEconomiciDataCalcolo
            Dim CodiceClasse As Integer = C_Inquadramento.ClasseAssegnataRicostruzione
            Dim NomeClasse As String = C_Inquadramento.NomeClasseAssegnataRicostruzione
            Dim mesimancantitot As Integer = C_Inquadramento.MesiMancTot
            Dim mesimancantiecon As Integer = C_Inquadramento.MesiMancEcon
            Dim mesimancanti As Integer = C_Inquadramento.MesiMancanti
            Dim AnniNellaClasse As Integer = C_Inquadramento.AnniNellaClasse
            ' The economic days at placement are kept apart, so each later row shows legal days as
            ' the running total minus these.
            Dim GiorniInizioClasse As Integer = GiorniTotEconomici
            Dim DataCambioClasse As Date = C_Inquadramento.DataProssimoCambioClasse
            Dim AdPersonam As Decimal = C_Inquadramento.ImpAdpersonam
            Dim CodiceMansioneInquadramento As Integer = C_Inquadramento.CodiceMansione(False)
            Dim OrarioSvolto As Integer = OreMansione
            Dim CodiceMIur As Integer = 105 ' Inquadramento iniziale
            Dim AnniGiuridici As Integer = 0
            Dim MesiGiuridici As Integer = 0
            Dim GiorniGiuridici As Integer = 0
            Dim AnniEconomici As Integer = 0
            Dim MesiEconomici As Integer = 0
            Dim GiorniEconomici As Integer = 0
            Dim ScattiFatti As Integer = 0
            DividiGiorni(GiorniTotGiuridici, AnniGiuridici, MesiGiuridici, GiorniGiuridici, 0)
            DividiGiorni(GiorniTotEconomici, AnniEconomici, MesiEconomici, GiorniEconomici, 0)

            ' A CodiceAnno of -1 is below 1900, so SalvaCarriera derives the school year from the
            ' date.
            Call SalvaCarriera(TabellaDati, -1, DataCalcolo, CodiceMansioneInquadramento, CodiceClasse, NomeClasse,
                               AnniGiuridici, MesiGiuridici, GiorniGiuridici,
                               AnniEconomici, MesiEconomici, OrarioSvolto, ScattiFatti, AdPersonam,
                               CodiceMIur)

            ' qui inizio a fare il calcolo dello stipendio con riariono a giornia.
            ' Se la data di ricostruzione è maggiore del 96
            ' se sono prima del 96 chiamo il codice apposito
            Dim cont = 0
            Dim MeseMAS As Integer = 0 ' mesi mancanti
            Dim GG As Integer = 0 ' giorni trascorsi
            Dim ClasseTab As String = NomeClasse
            Dim DataCorrenteMeseMAS = DataCalcolo
            Dim DataCorrenteInterna = DataCalcolo
            Dim DataProssima = DataCorrenteMeseMAS
            Dim CodiceMotivazione As Integer
            Dim AnniG As Integer
            Dim MesiG As Integer
            Dim GG2006_1981 As Integer
            Dim GiorniEconomiciLavoratore As Integer

            ' After 1995, the running day count is legal plus economic days and the loop below is
            ' skipped; CalcolaCarrieraDopo96 then starts from the placement date and the next
            ' class change.
            If DataCalcolo > #12/31/1995# Then
                GG = GiorniTotGiuridici + GiorniInizioClasse
                DataCorrenteInterna = DataCorrenteMeseMAS
            Else
                ' devo vedere come gestire il 96 e gli anni prima in 
                ' questo caso passo una dopo l'altro
                'l'area del passato non prevede nessun giorno aggiuntivo

                CodiceMIur = 4
                GG = GiorniTotGiuridici + GiorniInizioClasse
                ' Dates before 1981 are moved to 01/01/1981 and the gap is added in 360/30-day
                ' units: if DiffDate reports 1 year 4 months 0 days, GG grows by 360 + 120 = 480.
                If DataCorrenteInterna < DateValue("01/01/1981") Then ' qui è pericoloso farlo
                    ' qui forzo alcuni dati giuridici 
                    MsgBar("La data di calcolo iniziale è il 1981")
                    DataCorrenteInterna = DateValue("01/01/1981")
                    DiffDate(DataCalcolo, DataCorrenteInterna, AnniG, MesiG, GG2006_1981, 0)
                    GG = GG + GG2006_1981 + (AnniG * 12 * 30 + MesiG * 30)
                    CodiceMIur = 141 ' iniziale pre 14
                End If

                GG = GG + cont

                ' Each pass jumps to the next class change. It uses the economic months when they
                ' are positive and fewer than the total months, otherwise the total months. The
                ' loop ends when mesimancantitot reaches 0 or the date reaches 31/12/1995; these
                ' values are passed to CalcolaPosizStipGiorni on every pass, and the cont guard
                ' stops the loop after 1000 passes.
                While DataCorrenteInterna < (#12/31/1995#).AddDays(1) ' prima del 96 

                    cont = cont + 1
                    If cont = 1000 Then
                        MsgBox("ERRORE: i calcoli sono errati (precedenti 95)", vbCritical, "Attenzione")

                        Exit While
                    End If

                    If DataCorrenteInterna >= #12/31/1995# Then
                        Exit While
                    End If

                    If mesimancantitot <= 0 Then 'questo è l'ultimo inserimento
                        Exit While
                    Else

                        If mesimancantiecon > 0 And mesimancantiecon < mesimancantitot Then
                            MeseMAS = mesimancantiecon
                            CodiceMIur = 110
                        Else
                            MeseMAS = mesimancantitot
                            CodiceMIur = 109
                        End If
                    End If

                    DataCambioClasse = DateAdd("m", MeseMAS, DataCorrenteInterna) ' mi salvo la prossima scadenza
                    CodiceMIur = 137
                    ' A change falling after 1995 is cut to 31/12/1995 and the months are
                    ' recounted, rounding up when more than 15 days remain: 1 year 9 months 20
                    ' days gives 22 months, while 1 year 9 months 10 days gives 21.
                    If DataCambioClasse > #12/31/1995# Then ' questa data è l'ultima da prendere in considerazione
                        DataCambioClasse = #12/31/1995#
                        ' calcolo la differenza fra la fine del 95 e data corrente
                        CalcDiffDate(DataCorrenteInterna, DataCambioClasse, AnniG, MesiG, GG2006_1981)
                        DiffDate(DataCorrenteInterna, DataCambioClasse, AnniG, MesiG, GG2006_1981, 0)

                        If GG2006_1981 > 15 Then
                            MeseMAS = (AnniG * 12) + MesiG + 1
                        Else
                            MeseMAS = (AnniG * 12) + MesiG
                        End If

                        CodiceMIur = 109
                    End If

                    ' Months are added to GG as 30-day units; the row then splits GG into legal
                    ' days (GG minus GiorniInizioClasse) and economic days.
                    Dim GiorniMeseMAS As Integer = MeseMAS * 30
                    GG = (GG + GiorniMeseMAS)

                    DataCorrenteInterna = DataCambioClasse
                    ' The class, steps, remaining months and next change date are all handed to
                    ' CalcolaPosizStipGiorni to set the position at the new date.
                    Call CalcolaPosizStipGiorni(DataCorrenteInterna, GG, GiorniInizioClasse, CodiceMansioneInquadramento, CodiceMotivazione, ClasseTab,
                                                ScattiFatti, mesimancantitot, mesimancantiecon, DataCambioClasse, 0)

                    DividiGiorni(GG - GiorniInizioClasse, AnniGiuridici, MesiGiuridici, GiorniGiuridici, 0)
                    DividiGiorni(GiorniInizioClasse, AnniEconomici, MesiEconomici, GiorniEconomiciLavoratore, 0)
                    ' A CodiceAnno of 1 is below 1900, so again the school year is taken from the
                    ' row's date.
                    Call SalvaCarriera(TabellaDati, 1, DataCorrenteInterna, CodiceMansioneInquadramento, CodiceMotivazione, ClasseTab,
                                       AnniGiuridici, MesiGiuridici, GiorniGiuridici,
                                       AnniEconomici, MesiEconomici, OrarioSvolto, ScattiFatti, AdPersonam, CodiceMIur)

                End While

            End If

            ' dopo il 96
            ' ricordo che dopo la prima fascia nessuna data di confluenza
            CalcolaCarrieraDopo96(TabellaDati, DataCorrenteInterna, DataCambioClasse, GG, GiorniInizioClasse)

            ' The Boolean result of CalcolaCarrieraDopo96 is not checked, so True is returned once
            ' the earlier rows are written.
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Errore nella riscostruzione carriera", "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Continues the career from DataCalcolo, which must not be before 31/12/1995. It writes one
    ''' row per class change until the class reaches 35, until DividiGiorni sets MaxDett negative,
    ''' or until 50 passes. The date, next date and day counters are ByRef and advanced in place, so
    ''' the caller sees the final position. A seniority-recovery date from
    ''' C_Inquadramento.DataRecuperoAnzianita adds one extra row with code 107 and restarts the
    ''' legal days.
    ''' </summary>
    Private Function CalcolaCarrieraDopo96(TabellaDati As DataTable, ByRef DataCalcolo As Date, ByRef DataProssima As Date, ByRef GiorniTotali As Integer, ByRef Giornieconomici As Integer) As Boolean
        ' qui faccio il calcolo della carriera post96 senza modifiche ma solo essere liquida 
        Dim MaxDett As Integer = 0
        Dim NomeMansione As String = ""

        Dim ClasseScritta As Integer
        Dim CodiceRecupero As Integer
        Dim GiorniMAS As Integer

        Dim AnniGiuridiciLavoratore As Integer
        Dim MesiGiuridiciLavoratore As Integer
        Dim GiorniGiuridiciLavoratore As Integer

        Dim AnniEconomiciLavoratore As Integer
        Dim MesiEconomiciLavoratore As Integer
        Dim GiorniEconomiciLavoratore As Integer

        Dim dett As Integer = 0
        Dim Ciclo96 As Boolean = True

        Dim CodiceMotivazione As Integer = 137

        Dim ScattiMaturati As Decimal = 0
        Dim MesiMAS As Integer = 0

        Dim CodiceMansione As Integer = Me.CodiceMansione_Ricostruzione
        ' A recovery date on or before 1995 is dropped by setting it to DataErrata.
        Dim DataConfluenza As Date = Me.C_Inquadramento.DataRecuperoAnzianita

        Dim OrariosvolteSuccessivo As Integer = 0
        Dim DataVuota As Date = DataErrata

        If DataCalcolo < #12/31/1995# Then
            MsgBar("Errore nel calcolo della Carriera dopo 1996")
            Return False
        End If

        Dim DataSuccessivaVuota = True

        If DataConfluenza <= #12/31/1995# Then
            DataConfluenza = DataErrata
        Else

            ' If the next class change comes first, the days run to it and the recovery stays
            ' pending (DataSuccessivaVuota False). Otherwise the days run to the recovery date,
            ' economic days are zeroed, code 107 applies and nothing stays pending. In both cases
            ' the gap is counted as 360/30 days: for example, 1 year 2 months 10 days adds 430.
            If DataProssima < DataConfluenza Then
                ' non è arrivata nessuna confluenza

                Call CalcDiffDate(DataCalcolo, DataProssima, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore)

                GiorniTotali = GiorniTotali + (AnniGiuridiciLavoratore * 360 + MesiGiuridiciLavoratore * 30 + GiorniGiuridiciLavoratore)

                CodiceMotivazione = 137

                DataCalcolo = DataProssima
                DataProssima = DataErrata
            Else
                Call CalcDiffDate(DataCalcolo, DataConfluenza, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore) ' questa è la differenza GG rispetto alla domanda di ricostruzione

                GiorniTotali = GiorniTotali + (AnniGiuridiciLavoratore * 360 + MesiGiuridiciLavoratore * 30 + GiorniGiuridiciLavoratore)
                Giornieconomici = 0

                DataCalcolo = DataConfluenza
                CodiceMotivazione = 107

                DataConfluenza = DataErrata
                DataProssima = DataErrata

            End If
            DataSuccessivaVuota = (DataConfluenza = DataErrata)
        End If

        Dim mesi1 As Integer = 12
        Dim OrarioSvolto As Integer = Me.C_Inquadramento.OrarioSvolto
        ' On each pass, CalcolaClasseDopo95 gives the class and the row is saved. The recovery row
        ' is inserted when moving on by MesiMAS would pass the pending recovery date. Then the
        ' date moves on by MesiMAS and MesiMAS * 30 days are added.
        While 1 = 1

            ' qui inizio a prendere le righe dei giorni da aggiungere
            ' il vecchio gruppo adesso non scatta e non confluisce
            ' rispetto all'economico posso calcolare la carriera
            ' calcolo base 12, giuridici aggiuntivo 30 ma economico zero

            Dim ModGiorni As Integer = 0

            dett = dett + 1
            If dett = 50 Then
                MsgBox("ERRORE: i calcoli sono errati (dopo 95)", vbCritical, "Attenzione")
                Exit While

            End If

            ClasseScritta = CalcolaClasseDopo95(DataCalcolo, GiorniTotali, Giornieconomici, CodiceMansione, MesiMAS, OrariosvolteSuccessivo, DataVuota, CodiceRecupero, NomeMansione)

            ' Legal days are the total minus the economic days, as in the rows up to 1995.
            DividiGiorni(GiorniTotali - Giornieconomici, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore, MaxDett)
            DividiGiorni(Giornieconomici, AnniEconomiciLavoratore, MesiEconomiciLavoratore, GiorniEconomiciLavoratore, MaxDett)

            SalvaCarriera(TabellaDati, -1, DataCalcolo, CodiceMansione, ClasseScritta, NomeMansione, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore,
                          AnniEconomiciLavoratore, MesiEconomiciLavoratore, OrarioSvolto, ModGiorni, ScattiMaturati, CodiceMotivazione)

            ' The loop stops after the row for class 35 or higher, or when DividiGiorni has set
            ' MaxDett negative.
            If Val(ClasseScritta) >= 35 Then Exit While
            If MaxDett < 0 Then Exit While
            ' qui verifico se esiste una data di recupero anzianità 
            If DataCalcolo.AddMonths(MesiMAS) > DataConfluenza And DataSuccessivaVuota = False Then ' qui vedo se il confluenza è l'unico scritto
                ' qui salvo la confluenza
                CodiceMotivazione = 107

                ' A recovery date in 2013 or later, reached from a date on or before 1 January
                ' 2013, is pushed on by its whole months past that day, at most 12: 1 June 2013
                ' becomes 1 November 2013, and 1 March 2015 becomes 1 March 2016.
                If DataCalcolo <= DateSerial(2013, 1, 1) And DataConfluenza >= DateSerial(2013, 1, 1) Then
                    ' correggo la data di confluenza
                    Dim Mesi As Integer = DateDiff(DateInterval.Month, DateSerial(2013, 1, 1), DataConfluenza)
                    If Mesi > 12 Then Mesi = 12
                    DataConfluenza = DataConfluenza.AddMonths(Mesi)
                End If
                DataCalcolo = DataConfluenza
                ' After the recovery, the legal days restart from GiorniRecuperoAnzianitaGiuridica
                ' plus the economic days, which are then zeroed; the recovery is then cleared so
                ' it is written once.
                GiorniTotali = GiorniRecuperoAnzianitaGiuridica(CodiceMansione) + Giornieconomici
                Giornieconomici = 0
                ClasseScritta = CalcolaClasseDopo95(DataConfluenza, GiorniTotali, Giornieconomici, CodiceMansione, MesiMAS, OrariosvolteSuccessivo, DataVuota, CodiceRecupero, NomeMansione)
                DividiGiorni(GiorniTotali - Giornieconomici, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore, MaxDett)
                DividiGiorni(Giornieconomici, AnniEconomiciLavoratore, MesiEconomiciLavoratore, GiorniEconomiciLavoratore, MaxDett)

                SalvaCarriera(TabellaDati, -1, DataConfluenza, CodiceMansione, ClasseScritta, NomeMansione, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore,
                              AnniEconomiciLavoratore, MesiEconomiciLavoratore, OrarioSvolto, ModGiorni, ScattiMaturati, CodiceMotivazione)

                DataSuccessivaVuota = True
                DataConfluenza = DataErrata
                CodiceMotivazione = 137

            End If
            DataProssima = DateAdd("m", MesiMAS, DataCalcolo)
            CodiceMotivazione = 137
            ' While Ciclo96 is True, a next date from February 2013 on is pushed by its month
            ' number and mesi1 is reduced by the same amount. A next date in 2014 or later is
            ' pushed by what is left of mesi1, and Ciclo96 turns False. For example, May 2013
            ' moves 5 months to October 2013 and leaves mesi1 at 7 for a later 2014 date.
            If DataProssima >= DateSerial(2014, 1, 1) And Ciclo96 = True Then
                DataProssima = DataProssima.AddMonths(mesi1)
                Ciclo96 = False
            ElseIf DataProssima >= DateSerial(2013, 2, 1) And Ciclo96 = True Then
                Dim MeseT As Integer = DataProssima.Month
                DataProssima = DataProssima.AddMonths(MeseT)
                mesi1 = mesi1 - MeseT
            End If

            ' cambio data calcolo 
            DataCalcolo = DataProssima
            GiorniMAS = MesiMAS * 30
            GiorniTotali = GiorniTotali + GiorniMAS
            DividiGiorni(GiorniTotali, AnniGiuridiciLavoratore, MesiGiuridiciLavoratore, GiorniGiuridiciLavoratore, MaxDett)

        End While

        Return True

    End Function

    ''' <summary>
    ''' Always shows a message box and returns False without touching the table;
    ''' CarrieraBaseDopoInquadramento calls it for placement dates up to 1995 and does not check the
    ''' result.
    ''' </summary>
    Private Function CalcolaCarrieraPrima96(ByRef _TabellaCarriera As DataTable, C_Inquadramento As ClsInquadamentoInizialeReligione) As Boolean

        MsgBox("Routine da Verificare", vbCritical, "Attenzione")
        Return False

    End Function

    ''' <summary>
    ''' Checks the job code and the date, rejecting the Date default value, then finds the
    ''' school-year code of the application date. It runs CalcolaCarriera_PrecedenteDomanda on the
    ''' years before that code, which writes one row per valid year into _TabellaDati and returns
    ''' the step count through _NumeroScattiFatti.
    ''' </summary>
    Friend Function CalcolaCarrieraPerScatti(ByRef _TabellaDati As DataTable, _DataDomandaRicostruzione As Date, Optional ByRef _NumeroScattiFatti As Integer = 0) As Boolean
        ' in questo caso conto solo gli anni scolastici
        Dim msg As String
        If Me.CodiceMansione_Ricostruzione < 25 Or Me.CodiceMansione_Ricostruzione > 29 Then
            msg = "La mansione inserita è errata"
            MsgBar(msg)
            DatoErrore = Me._DatoErrore & "Manca la mansione"
            Return False

        ElseIf _DataDomandaRicostruzione = Nothing Then
            msg = "La Data inserita è errata"
            MsgBar(msg)
            DatoErrore = Me._DatoErrore & "Manca la mansione"
            Return False
        End If
        Try
            Dim MeseDomanda As Integer = -1
            Dim AnnoDomanda As Integer = -1
            Dim CodiceAnnodaDomanda As Integer = -1
            Dim DataAnnoScolasticoPrec As Date
            Dim Note As String = ""
            Dim DataDomanda As Date = _DataDomandaRicostruzione
            Call TrovaAnnoScolasticoPerData(DataDomanda, DataAnnoScolasticoPrec, , CodiceAnnodaDomanda, Note)

            ' MeseDomanda and AnnoDomanda only receive the day total and the last year code; they
            ' are not used afterwards.
            If Not CalcolaCarriera_PrecedenteDomanda(MeseDomanda, AnnoDomanda, _TabellaDati, CodiceAnnodaDomanda, _NumeroScattiFatti) Then Return False

        Catch ex As Exception
            MostraErrore(ex, "Calcola Carriera Preruolo", "")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Walks the worker's school years before _CodiceAnno_Domanda in the current order of
    ''' _DvDatiUtili, whose Sort is not reset here. It writes one row per year that has the title
    ''' and a state school. Each row shows the totals reached before that year, because the year's
    ''' own months are added after SalvaCarriera. GiorniTotaliPrec grows by MesiUtili_Carriera * 30
    ''' per year, starting from the value the caller passes.
    ''' </summary>
    Friend Function CalcolaCarriera_PrecedenteDomanda(ByRef GiorniTotaliPrec As Integer, ByRef _CodiceAnno As Integer, ByRef _Tab_Carriera As DataTable, _CodiceAnno_Domanda As Integer, ByRef _NumeroScattiFatti As Integer, Optional ByVal DataRicostruzione As Date = DataErrata, Optional Tipocalcolo As String = "") As Boolean
        'questa routine non restituisce null e predispone tutto per il calcolo della domanda
        Dim Filtro As String
        Filtro = "CodiceLavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and CodiceAnno < '" & _CodiceAnno_Domanda & "'"
        _DvDatiUtili.RowFilter = Nothing
        _DvDatiUtili.RowFilter = Filtro
        ' _CodiceAnno stays -1 when no year matches; otherwise it ends as the last year read.
        _CodiceAnno = -1
        If _DvDatiUtili.Count = 0 Then
            DatoErrore = Me._DatoErrore & "Non Sono Presenti dati utili in memoria"
            Return False
        End If
        Dim DataAnnoScolasticoPrec As Date
        Dim DataAnnoScolasticoSucc As Date

        Dim Note As String = ""
        Dim CodiceClasse As Integer = -1
        Dim NomeClasse As String = ""
        Dim CodiceMansione As Integer = -1
        ' The first row's year only sets the opening class; the class is looked up again for each
        ' valid year in the loop.
        _CodiceAnno = _DvDatiUtili(0).Item("CodiceAnno")
        Call TrovaAnnoPerCodice(_CodiceAnno, DataAnnoScolasticoPrec, DataAnnoScolasticoSucc, Note)
        Dim DataConfluenza As Date

        ' devo selezionare il codice.
        If DataAnnoScolasticoPrec < #12/31/1995# Then
            DataConfluenza = Nothing
            ' Before 31/12/1995 the class lookup also takes the job code; later dates use
            ' TrovaClasseDopo95 without it.
            Call TrovaClassePrima95(DataAnnoScolasticoPrec, CodiceMansione, 0, NomeClasse, CodiceClasse)
        Else
            Call TrovaClasseDopo95(DataAnnoScolasticoPrec, 0, NomeClasse, CodiceClasse)
        End If

        Dim MesiScatti As Integer = 0
        Dim Scatti As Integer = 0
        Dim MesiCarriera As Integer = 0
        Dim GiorniIncarichi As Integer = 0
        Dim AnniEconomici As Integer = 0
        Dim MesiEconomici As Integer = 0

        Dim AnniGiuridici As Integer
        Dim MesiGiuridici As Integer
        Dim GiorniGiuridici As Integer

        Dim i As Integer = -1
        While i < _DvDatiUtili.Count - 1 ' devo selezionare solo gli anni identici dall'uno all'altro
            i = i + 1

            ' A year without title possession or outside a state school adds neither months nor
            ' steps and writes no row.
            If _DvDatiUtili(i)("PossessoTitolo") = False Or _DvDatiUtili(i)("ScuolaStatale") = False Then
                ' qui non è scatto valido
            Else
                DataAnnoScolasticoPrec = CDate(Nothing)
                DataAnnoScolasticoSucc = CDate(Nothing)
                CodiceMansione = -1

                _CodiceAnno = _DvDatiUtili(i).Item("CodiceAnno")
                CodiceMansione = _DvDatiUtili(i).Item("CodiceMansione")
                Dim OrarioSvolto As Integer = _DvDatiUtili(i).Item("OrarioSvolto")
                Call TrovaAnnoPerCodice(_CodiceAnno, DataAnnoScolasticoPrec, DataAnnoScolasticoSucc, Note)
                ' A job code of 0 in the record falls back to the reconstruction job on
                ' C_Anagrafe.
                If CodiceMansione = 0 Then CodiceMansione = VbAvvioCarriera.C_Anagrafe.CodiceMansioneRicostruzione

                If DataAnnoScolasticoPrec < #12/31/1995# Then
                    Call TrovaClassePrima95(DataAnnoScolasticoPrec, CodiceMansione, 0, NomeClasse, CodiceClasse)
                Else
                    Call TrovaClasseDopo95(DataAnnoScolasticoPrec, 0, NomeClasse, CodiceClasse)
                End If

                ' The legal years, months and days in the row come only from the months summed so
                ' far; the economic fields stay 0 in this pass.
                Call DividiGiorni(MesiCarriera * 30, AnniGiuridici, MesiGiuridici, GiorniGiuridici, 0)

                Dim CodiceMotivazione As Integer = -1

                ' A year with job 25 is skipped whole when the reconstruction job is 27, before
                ' any total is updated.
                If CodiceMansione = 25 AndAlso Me.CodiceMansione_Ricostruzione = 27 Then
                    Continue While
                End If

                ' One step is granted per row once 24 step-months have built up, and the excess is
                ' carried. For example, 12 months a year gives 12, then 24, so the third valid
                ' year writes step 1 with code 231 and carries 0. At most one step is added per
                ' row.
                If MesiScatti >= 24 Then
                    Scatti = Scatti + 1
                    MesiScatti = MesiScatti - 24
                    CodiceMotivazione = 231
                End If
                _NumeroScattiFatti = Scatti

                Dim MotivazioneAnno As Integer = _DvDatiUtili(i).Item("CodiceMotivazione")
                ' Without a step, the code comes from the record: 233 for a useful year with no
                ' assignment days, 230 when the record already has 230, 232 for other useful
                ' years, and the record's own code when the year is not useful.
                If CodiceMotivazione <= 0 Then
                    If _DvDatiUtili(i).Item("AnnoUtile_Carriera") = True Then
                        If _DvDatiUtili(i).Item("GiornitotIncarichi") <= 0 Then
                            CodiceMotivazione = 233
                        ElseIf MotivazioneAnno = 230 Then
                            CodiceMotivazione = 230
                        Else
                            CodiceMotivazione = 232
                        End If
                    Else
                        CodiceMotivazione = _DvDatiUtili(i).Item("CodiceMotivazione")
                    End If
                End If

                Call SalvaCarriera(_Tab_Carriera, -1, DataAnnoScolasticoPrec, CodiceMansione, CodiceClasse, NomeClasse,
                                   AnniGiuridici, MesiGiuridici, GiorniGiuridici,
                                   AnniEconomici, MesiEconomici, OrarioSvolto, Scatti, 0, CodiceMotivazione)

                Dim GiorniTotaliInc As Integer = _DvDatiUtili(i).Item("GiornitotIncarichi")
                Dim GiorniTotaliIncDetratti As Integer = _DvDatiUtili(i).Item("GiornitotDetratti")
                Dim MesiUtili As Integer = _DvDatiUtili(i).Item("MesiUtili_Carriera")
                Dim MesiUtiliScatti As Integer = _DvDatiUtili(i).Item("MesiUtili_Scatti")

                GiorniTotaliPrec = GiorniTotaliPrec + MesiUtili * 30
                MesiCarriera = MesiCarriera + MesiUtili
                GiorniIncarichi = GiorniIncarichi + (GiorniTotaliInc - GiorniTotaliIncDetratti)
                ' The running net assignment days never drop below 0.
                If GiorniIncarichi < 0 Then GiorniIncarichi = 0
                MesiScatti = MesiScatti + MesiUtiliScatti
            End If

        End While
        Return True
    End Function

    ''' <summary>
    ''' Continues a table that already holds the placement row (code 105) from the placement date
    ''' onwards. For dates after 1995, the day count starts at legal plus economic days before
    ''' CalcolaCarrieraDopo96. For earlier dates, CalcolaCarrieraPrima96 returns False, and for
    ''' dates before 31/12/1995 CalcolaCarrieraDopo96 returns False at its date check. Neither
    ''' result is checked, so True only means that the 105 row and the placement exist.
    ''' </summary>
    Friend Function CarrieraBaseDopoInquadramento(ByRef _TabellaCarriera As DataTable, C_Inquadramento As ClsInquadamentoInizialeReligione) As Boolean

        If Not _TabellaCarriera.Rows.Count > 0 Then
            Return False
        End If

        Dim dvtab As New DataView(_TabellaCarriera)
        dvtab.Sort = "CodiceMotivazione ASC"
        ' The view is sorted by CodiceMotivazione, so Find locates any row whose motivation code
        ' is 105.
        Dim Indice = dvtab.Find(105)
        If Indice < 0 Then
            ' non esiste una carriera prima dell'inquadramento
            Return False

        End If
        ' qui mi prendo data di calcolo e gli anni di mancanti dalla data di calcolo
        If Not C_Inquadramento.InquadramentoInizialeEffettuato Then
            DatoErrore = Me._DatoErrore & "Ricostruzionecarriera Non effettuata"
            Return False
        Else

            Dim DataCalcoloOriginale As Date = C_Inquadramento.DataCalcoloRicostruzioneCarriera(False)
            Dim DataCorrecntePerInquadramento As Date = DataCalcoloOriginale
            Dim GiorniTot As Integer = 0
            Dim DataCalcolo As Date = DataCalcoloOriginale

            Dim DataProssima As Date = C_Inquadramento.DataProssimoCambioClasse

            Dim GiorniTotAInsegnamentoEcon As Integer = C_Inquadramento.GiorniTotEconomiciDataCalcolo
            Dim GiorniTotAInsegnamento As Integer = C_Inquadramento.GiorniTotGiuridiciDataCalcolo

            Dim VeroUltimoGruppoCarrieraEcon As Integer = GiorniTotAInsegnamentoEcon 'se è a tempo indeterminato si calcola tutto senza problemi
            Dim GiorniTotImmissioneinRuolo As Integer = 0

            If DataCalcoloOriginale > #12/31/1995# Then
                GiorniTot = GiorniTotAInsegnamento + VeroUltimoGruppoCarrieraEcon
                DataCorrecntePerInquadramento = DataCalcolo
            Else
                CalcolaCarrieraPrima96(_TabellaCarriera, C_Inquadramento)
            End If
            CalcolaCarrieraDopo96(_TabellaCarriera, DataCorrecntePerInquadramento, DataProssima, GiorniTot, VeroUltimoGruppoCarrieraEcon)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Follows the same path as CalcolaRicostruzioneCarrieraIncaricato, but for the given date, job
    ''' and pre-role data instead of the fields. The steps held come from _DatiPreruolo.NumeroScatti
    ''' rather than from a year-by-year pass. Rows pass CodiceAnno 1, which is below 1900, so
    ''' SalvaCarriera resolves the year from the date.
    ''' </summary>
    Friend Function Calcola_RicostruzioneCarriera_Base(ByRef _TabellaCarriera As DataTable, _DataCalcolo As Date, _CodiceMansione As Integer, _DatiPreruolo As ClsDatiPreruolo) As Boolean
        ' la funzione restituisce tutta la carriera
        ' l'inquadramento lo faccio sempre e solo alla data della domanda
        ' DataCalcoloRicostruzione = Data di conseguimento
        ' DataRicostruzione = Data di inquadramento inizale
        C_Inquadramento.AzzeraValoriForniti()
        Dim DataCalcolo As Date = _DataCalcolo
        Dim OreMansione As Integer = 0
        TrovaDatiMansione(_CodiceMansione, "", OreMansione, 0)
        Try

            If DataCalcolo = Nothing Or DataCalcolo.Year <= 1950 Then
                DatoErrore = Me._DatoErrore & "La data di calcolo ricostruzione di carriera sembra errata"
                'mi aspetto questa operazione lanciata prima della domanda
                Return False
            End If

            If _CodiceMansione < 25 Or _CodiceMansione > 29 Then
                DatoErrore = Me._DatoErrore & "La mansione è errata, solo deocenti religione " ' la ricostruzione del docente incaricato senza ruolo solo per i docenti 
                'mi aspetto questa operazione lanciata prima della domanda
                Return False
            End If

            Me.C_Inquadramento.ClassePrecedentePosseduta = 0
            Me.C_Inquadramento.CodiceMansionePrecedentePosseduta = _CodiceMansione

            ' A Nothing _DatiPreruolo throws here, and the Catch returns False.
            Me.C_Inquadramento.GiorniTotMaturati = _DatiPreruolo.GiorniTotMaturati()
            Me.C_Inquadramento.GiorniTotMilitare = _DatiPreruolo.GiorniTotMilitare()

            Me.C_Inquadramento.ScattiPrecedentiPosseduti = _DatiPreruolo.NumeroScatti

            ' The same four-year minimum applies; its text goes to Messaggio, not DatoErrore.
            If Me.C_Inquadramento.GiorniTotMaturati < 1440 Then
                Messaggio = Me._DatoErrore & " Anni Maturati inferiori a 4 - Carriera Non calcolata " & (Me.C_Inquadramento.GiorniTotMaturati \ 360).ToString
                Return False
            End If

            Me.C_Inquadramento.OrarioSvolto = OreMansione

            Me.C_Inquadramento.DataCalcoloRicostruzioneCarriera(False) = DataCalcolo

            Me.C_Inquadramento.DataRichiestaRicostruzioneCarriera(False) = DataCalcolo

            Me.C_Inquadramento.CodiceMansione(False) = _CodiceMansione

            Me.C_Inquadramento.CalcolaInquadramentoIniziale()

            If Not Me.C_Inquadramento.InquadramentoInizialeEffettuato Then
                DatoErrore = Me._DatoErrore & "Ricostruzionecarriera Non effettuata"
                Return False
            End If

            DataCalcolo = Me.C_Inquadramento.DataCalcoloRicostruzioneCarriera(False)

            Dim GiorniTotGiuridici As Integer = Me.C_Inquadramento.GiorniTotGiuridiciDataCalcolo
            Dim GiorniTotEconomici As Integer = Me.C_Inquadramento.GiorniTotEconomiciDataCalcolo
            Dim CodiceClasse As Integer = Me.C_Inquadramento.ClasseAssegnataRicostruzione
            Dim NomeClasse As String = Me.C_Inquadramento.NomeClasseAssegnataRicostruzione
            Dim mesimancantitot As Integer = Me.C_Inquadramento.MesiMancTot
            Dim mesimancantiecon As Integer = Me.C_Inquadramento.MesiMancEcon
            Dim mesimancanti As Integer = Me.C_Inquadramento.MesiMancanti
            Dim AnniNellaClasse As Integer = Me.C_Inquadramento.AnniNellaClasse
            Dim GiorniInizioClasse As Integer = GiorniTotEconomici
            Dim DataCambioClasse As Date = Me.C_Inquadramento.DataProssimoCambioClasse
            Dim AdPersonam As Decimal = Me.C_Inquadramento.ImpAdpersonam
            Dim OrarioSvolto As Integer = OreMansione
            Dim CodiceMIur As Integer = 105 ' Inquadramento iniziale
            Dim AnniGiuridici As Integer = 0
            Dim MesiGiuridici As Integer = 0
            Dim GiorniGiuridici As Integer = 0
            Dim AnniEconomici As Integer = 0
            Dim MesiEconomici As Integer
            Dim GiorniEconomici As Integer
            Dim Scatti As Integer = 0

            DividiGiorni(GiorniTotGiuridici, AnniGiuridici, MesiGiuridici, GiorniGiuridici, 0)
            DividiGiorni(GiorniTotEconomici, AnniEconomici, MesiEconomici, GiorniEconomici, 0)

            Call SalvaCarriera(_TabellaCarriera, 1,
                               DataCalcolo, _CodiceMansione, CodiceClasse, NomeClasse, AnniGiuridici, MesiGiuridici, GiorniGiuridici,
                               AnniEconomici, MesiEconomici, OrarioSvolto, Scatti, AdPersonam, CodiceMIur
                               )

            ' qui inizio a fare il calcolo dello stipendio con riariono a giornia.
            ' Se la data di ricostruzione è maggiore del 96
            ' se sono prima del 96 chiamo il codice apposito
            Dim cont = 0
            Dim MeseMAS As Integer = 0 ' mesi mancanti
            Dim GG As Integer = 0 ' giorni trascorsi
            Dim ClasseTab As String = NomeClasse
            Dim DataCorrenteMeseMAS = DataCalcolo
            Dim DataCorrenteInterna = DataCalcolo
            Dim DataProssima = DataCorrenteMeseMAS
            Dim CodiceMotivazione As Integer
            Dim AnniG As Integer
            Dim MesiG As Integer
            Dim GG2006_1981 As Integer
            Dim GiorniEconomiciLavoratore As Integer

            If DataCalcolo > #12/31/1995# Then
                GG = GiorniTotGiuridici + GiorniInizioClasse
                DataCorrenteInterna = DataCorrenteMeseMAS
            Else
                ' devo vedere come gestire il 96 e gli anni prima in 
                ' questo caso passo una dopo l'altro
                'l'area del passato non prevede nessun giorno aggiuntivo

                CodiceMIur = 4
                ' As in the fixed-term method, dates before 1981 are moved to 01/01/1981 and the
                ' gap is added to GG in 360/30-day units.
                If DataCorrenteInterna < DateValue("01/01/1981") Then ' qui è pericoloso farlo
                    ' qui forzo alcuni dati giuridici 
                    MsgBar("La data di calcolo iniziale è il 1981")
                    DataCorrenteInterna = DateValue("01/01/1981")
                    DiffDate(DataCalcolo, DataCorrenteInterna, AnniG, MesiG, GG2006_1981, 0)
                    GG = GG + GG2006_1981 + (AnniG * 12 * 30 + MesiG * 30)
                    CodiceMIur = 141 ' iniziale pre 14
                End If

                GG = GG + cont

                ' The same class-change stepping up to 31/12/1995, stopped by cont after 1000
                ' passes.
                While DataCorrenteInterna < (#12/31/1995#).AddDays(1) ' prima del 96 

                    cont = cont + 1
                    If cont = 1000 Then
                        MsgBox("ERRORE: i calcoli sono errati (precedenti 95)", vbCritical, "Attenzione")

                        Exit While
                    End If

                    If DataCorrenteInterna >= #12/31/1995# Then
                        Exit While
                    End If

                    If mesimancantitot <= 0 Then 'questo è l'ultimo inserimento
                        Exit While
                    Else

                        If mesimancantiecon > 0 And mesimancantiecon < mesimancantitot Then
                            MeseMAS = mesimancantiecon
                            CodiceMIur = 110
                        Else
                            MeseMAS = mesimancantitot
                            CodiceMIur = 109
                        End If
                    End If

                    DataCambioClasse = DateAdd("m", MeseMAS, DataCorrenteInterna) ' mi salvo la prossima scadenza
                    CodiceMIur = 137
                    If DataCambioClasse > #12/31/1995# Then ' questa data è l'ultima da prendere in considerazione
                        DataCambioClasse = #12/31/1995#
                        ' calcolo la differenza fra la fine del 95 e data corrente
                        CalcDiffDate(DataCorrenteInterna, DataCambioClasse, AnniG, MesiG, GG2006_1981)
                        DiffDate(DataCorrenteInterna, DataCambioClasse, AnniG, MesiG, GG2006_1981, 0)

                        ' More than 15 leftover days count as one extra month, as above.
                        If GG2006_1981 > 15 Then
                            MeseMAS = (AnniG * 12) + MesiG + 1
                        Else
                            MeseMAS = (AnniG * 12) + MesiG
                        End If

                        CodiceMIur = 109
                    End If

                    Dim GiorniMeseMAS As Integer = MeseMAS * 30
                    GG = (GG + GiorniMeseMAS)

                    DataCorrenteInterna = DataCambioClasse
                    Call CalcolaPosizStipGiorni(DataCorrenteInterna, GG, GiorniInizioClasse, _CodiceMansione, CodiceMotivazione, ClasseTab,
                                                Scatti, mesimancantitot, mesimancantiecon, DataCambioClasse, 0)

                    DividiGiorni(GG - GiorniInizioClasse, AnniGiuridici, MesiGiuridici, GiorniGiuridici, 0)
                    DividiGiorni(GiorniInizioClasse, AnniEconomici, MesiEconomici, GiorniEconomiciLavoratore, 0)
                    Call SalvaCarriera(_TabellaCarriera, 1, DataCorrenteInterna, _CodiceMansione, CodiceMotivazione, ClasseTab,
                                       AnniGiuridici, MesiGiuridici, GiorniGiuridici,
                                       AnniEconomici, MesiEconomici, OrarioSvolto, Scatti, AdPersonam, CodiceMIur)

                End While

            End If

            ' dopo il 96
            ' ricordo che dopo la prima fascia nessuna data di confluenza
            CalcolaCarrieraDopo96(_TabellaCarriera, DataCorrenteInterna, DataCambioClasse, GG, GiorniInizioClasse)

            ' As above, the result of CalcolaCarrieraDopo96 is not checked.
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Errore nella riscostruzione carriera", "")
            ' As in CalcolaRicostruzioneCarrieraIncaricato, an error here returns False.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds the full matured career in three stages: rows for each valid year before the
    ''' application year, the placement row at the application date, then the later class changes
    ''' through CarrieraBaseDopoInquadramento. The step count from the year pass feeds both the
    ''' placement and the ad personam amount.
    ''' </summary>
    Friend Function CalcolaCarriera_Maturata(ByRef TabellaDati As DataTable, Optional TipoCalcolo As String = "") As Boolean
        'in questa routine si effettua la carriera maturata

        Dim Filtro As String
        Try
            VbAvvioCarriera.FlagCalcolaCarriera = 0 ' La variabile che mi serve per capire cosa sto calcolando
            Filtro = "CodiceLavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "'"
            _DvDatiUtili.RowFilter = Filtro

            If _DvDatiUtili.Count = 0 Then
                DatoErrore = Me._DatoErrore & "Non Sono Presenti dati utili in memoria"
                Return False
            End If

            ' The ascending sort stays on the shared view, so CalcolaCarriera_PrecedenteDomanda,
            ' which changes only the filter, walks the years in CodiceAnno order.
            _DvDatiUtili.Sort = "CodiceAnno ASC"
            Dim CodiceAnnoInizio As Integer
            Dim CodiceAnnoFine As Integer
            CodiceAnnoInizio = _DvDatiUtili(0).Item("CodiceAnno")
            CodiceAnnoFine = _DvDatiUtili(_DvDatiUtili.Count - 1).Item("CodiceAnno")

            Dim CodiceMansione As Integer
            CodiceMansione = Me.CodiceMansione_Ricostruzione

            Dim GiorniTotaliPrec As Integer = 0
            Dim DataCalcolo As Date = Me.DataCalcolo_Ricostruzione

            Dim DataPrec As Date = CDate(Nothing)
            Dim Scatti As Integer = 0 ' mi effettuo il calcolo solo per trovare gli scatti

            ' As in CalcolaCarriera, the application year is looked up only for a real date.
            If DataCalcolo > DataErrata Then
                Call TrovaAnnoScolasticoPerData(DataCalcolo, DataPrec, , CodiceAnno_DomandaRicostruzione)
            End If

            ' This receives the last year read by CalcolaCarriera_PrecedenteDomanda, while
            ' GiorniTotaliPrec and Scatti receive its day total and step count.
            Dim CodiceAnno As Integer

            ' devo farmi calcolare la carriera precedente alla domanda
            If Not CalcolaCarriera_PrecedenteDomanda(GiorniTotaliPrec, CodiceAnno, TabellaDati, CodiceAnno_DomandaRicostruzione, Scatti) Then Return False
            ' qui mi sarò calcolato solo la parte preruolo

            Dim AnniPrec As Integer
            Dim MesiPrec As Integer
            Dim GiorniPrec As Integer

            DividiGiorni(GiorniTotaliPrec, AnniPrec, MesiPrec, GiorniPrec, 0)

            'Qui ho già tutto pronto
            'Adesso lancio la funzione 
            C_Inquadramento.AzzeraValoriForniti()
            ' The inputs are loaded after AzzeraValoriForniti, and the step count from the year
            ' pass becomes ScattiPrecedentiPosseduti.
            C_Inquadramento.OrarioSvolto = Oremansione(CodiceMansione_Ricostruzione)
            C_Inquadramento.DataCalcoloRicostruzioneCarriera(False) = DataCalcolo_Ricostruzione
            C_Inquadramento.CodiceAnno_DomandaRicostruzione = CodiceAnno_DomandaRicostruzione

            C_Inquadramento.CodiceMansione(False) = CodiceMansione

            C_Inquadramento.ClassePrecedentePosseduta = 0
            C_Inquadramento.CodiceMansionePrecedentePosseduta = CodiceMansione_Ricostruzione
            C_Inquadramento.ScattiPrecedentiPosseduti = Scatti

            C_Inquadramento.GiorniTotMaturati = DatiPreruolo.GiorniTotMaturati()
            C_Inquadramento.GiorniTotMilitare = DatiPreruolo.GiorniTotMilitare()

            ' Here the Boolean returned by CalcolaInquadramentoIniziale is the success test.
            If C_Inquadramento.CalcolaInquadramentoIniziale = False Then
                DatoErrore = Me._DatoErrore & "Manca l'inquadramento iniziale"
                Return False
            End If
            ' A failure in the ad personam calculation is only shown; the row below is saved with
            ' whatever ImpAdpersonam then holds.
            Try
                Dim Codiceclasse = C_Inquadramento.ClasseAssegnataRicostruzione
                Dim AdP As New ClsAdPersonam
                AdP.Ds_Stipendi = VbAvvioCarriera.DsStipendi
                AdP.Calcola(DataCalcolo_Ricostruzione, 0, Codiceclasse, Scatti, CodiceMansione)

                C_Inquadramento.ImpAdpersonam = AdP.AdPersonam
            Catch ex As Exception
                MostraErrore(ex, "Calcolo Adpersonam", "")
            End Try

            ' The placement row carries the application school-year code, so SalvaCarriera
            ' resolves the year by code when the code is 1900 or more.
            Dim CodiceMotivazione As Integer = 105
            Call SalvaCarriera(TabellaDati, C_Inquadramento.CodiceAnno_DomandaRicostruzione, C_Inquadramento.DataCalcoloRicostruzioneCarriera(False), C_Inquadramento.CodiceMansione(False),
                               C_Inquadramento.ClasseAssegnataRicostruzione, C_Inquadramento.NomeClasseAssegnataRicostruzione,
                               C_Inquadramento.AnniGiuridiciConfermaRuolo, C_Inquadramento.MesiGiuridiciConfermaRuolo, C_Inquadramento.GiorniGiuridiciConfermaRuolo,
                               C_Inquadramento.AnniEconomiciConfermaRuolo, C_Inquadramento.MesiEconomiciConfermaRuolo, C_Inquadramento.OrarioSvolto,
                               C_Inquadramento.NumeroScatti, C_Inquadramento.ImpAdpersonam, CodiceMotivazione)

            Dim GiorniTotGiuridici = C_Inquadramento.GiorniTotaliMaturati
            Dim GiorniTotEconomici = C_Inquadramento.GiorniEconomiciConfermaRuolo

            ' CarrieraBaseDopoInquadramento needs the 105 row just saved in order to continue.
            If CarrieraBaseDopoInquadramento(TabellaDati, C_Inquadramento) = False Then
                Return False
            End If

        Catch ex As Exception
            MostraErrore(ex, "Calcolo Carriera SEnza Ruolo", "Carriera")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Appends one career row for the current worker and returns True. It returns False when the
    ''' row is refused, or when an exception occurs, in which case the exception is shown.
    ''' CodiceAnno below 1900 is resolved from DataCalcolo; otherwise it is used as the school-year
    ''' code.
    ''' </summary>
    Public Function SalvaCarriera(ByRef TabellaDati As DataTable, CodiceAnno As Integer, DataCalcolo As Date, CodiceMansione As Integer, AnnoClasse As Integer, NomeClasse As String, AnniGiuridici As Integer, MesiGiuridici As Integer,
                                 GiorniGiuridici As Integer, AnniEconomici As Integer, MesiEconomici As Integer, OrarioSvolto As Integer, Scatti As Integer,
                                 Adpersonam As Decimal, CodiceMotivazione As Integer, Optional Stato As Integer = 0) As Boolean
        ' l'unica verifica che posso effettuare è la data ambivalente: crea solo riga anziche due

        Dim SelRiga = "CodiceDipende = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "'  and DataCorrente =#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and CodiceMOtivazione = '" & CodiceMotivazione & "'"

        ' The lookup uses #M/dd/yyyy# invariant date literals; a row with the same worker, date
        ' and motivation code is refused silently.
        Dim righe() As DataRow = TabellaDati.Select(SelRiga)
        If righe.Length > 0 Then
            Return False ' qui sto chiedendo una stessa motivazione
        End If

        SelRiga = "CodiceDipende = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "'  and DataCorrente =#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

        ' Only the first row found on this date is checked: if it carries code 105, nothing else
        ' is written on that date.
        Dim RigaMot105() As DataRow = TabellaDati.Select(SelRiga)
        If RigaMot105.Length > 0 Then
            If RigaMot105(0).Item("CodiceMotivazione") = 105 Then Return False
        End If

        ' Total years and months add the legal and economic parts and carry over months above 11:
        ' 2 years 5 months legal plus 1 year 9 months economic gives 50 months, stored as 4 years
        ' 2 months.
        Dim Mesi_NEWGRUPPO As Integer = MesiGiuridici + MesiEconomici + ((AnniEconomici + AnniGiuridici) * 12)
        Dim AnniNewgruppo As Integer = Mesi_NEWGRUPPO \ 12
        Mesi_NEWGRUPPO = Mesi_NEWGRUPPO Mod 12
        Dim Note As String

        Dim MaxDett As Integer = 0
        Try
            Dim CodiceLavoratore As String = VbAvvioCarriera.C_Anagrafe.CodiceDipende
            Note = VbLeggeDatiMansioneNominaMotivazione.TrovaNomeMotivazione(CodiceMotivazione)
            Dim LivelloStipendio As Integer = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(CodiceMansione)
            ' MaxDett, passed to TrovaNomeMansione, is what is written to OreMansione, while
            ' OrarioSvolto goes to OreFatte.
            Dim NomeMansione As String = TrovaNomeMansione(CodiceMansione, MaxDett)
            Dim rr As DataRow
            rr = TabellaDati.NewRow
            Dim myCodiceAnno As Integer = -1
            Dim myNomeAnno As String = ""
            Dim DataAnnoScolasticoInizio As Date
            Dim DataAnnoScolasticoFine As Date
            If CodiceAnno < 1900 Then
                TrovaAnnoPerData(DataCalcolo, DataAnnoScolasticoInizio, DataAnnoScolasticoFine, myCodiceAnno, myNomeAnno)

            Else
                myCodiceAnno = CodiceAnno
                TrovaAnnoPerCodice(CodiceAnno, DataAnnoScolasticoFine, DataAnnoScolasticoInizio, myNomeAnno)

            End If

            Dim NumeroRiga As Integer = 0
            ' NumeroRiga comes from AggiungiNumeroRiga for this worker and table.
            AggiungiNumeroRiga(CodiceLavoratore, TabellaDati, NumeroRiga, False)
            With rr
                .Item("CodiceAnno") = myCodiceAnno
                .Item("NUmeroRiga") = NumeroRiga
                .Item("CodiceDipende") = CodiceLavoratore
                .Item("Datacorrente") = DataCalcolo
                .Item("CodiceMOtivazione") = CodiceMotivazione
                .Item("C_Motivazione") = Note
                .Item("CodiceMansioneStipendio") = CodiceMansione
                .Item("CodiceMansioneFunzione") = CodiceMansione
                .Item("C_MansioneStipendio") = NomeMansione
                .Item("C_MansioneFunzione") = NomeMansione
                .Item("AnnoClasseStip") = AnnoClasse
                .Item("NomeClasseStip") = NomeClasse
                .Item("ScattoStip") = Scatti
                .Item("AnniTotali") = AnniNewgruppo
                .Item("MesiTotali") = Mesi_NEWGRUPPO
                .Item("GiorniTotali") = 0
                .Item("AnniGiuridici") = AnniGiuridici
                .Item("MesiGiuridici") = MesiGiuridici
                .Item("GiorniGiuridici") = GiorniGiuridici
                .Item("AnniEconomici") = AnniEconomici
                .Item("MesiEconomici") = MesiEconomici
                .Item("OreMansione") = MaxDett
                .Item("OreFatte") = OrarioSvolto
                .Item("AnnoSColastico") = myNomeAnno
                .Item("ImportoAdpersonam") = Adpersonam
                .Item("LivelloStipendio") = LivelloStipendio
                ' Day totals use 360-day years and 30-day months; the economic total has no days
                ' part.
                .Item("GiorniTot_Giuridici") = AnniGiuridici * 360 + MesiGiuridici * 30 + GiorniGiuridici
                .Item("GiorniTot_Economici") = AnniEconomici * 360 + MesiEconomici * 30
            End With
            TabellaDati.Rows.Add(rr)
            Return True
        Catch ex As ConstraintException

            MostraErrore(ex, "Salvataggio carriera", "")
        Catch ex As Exception
            MostraErrore(ex, "Salvataggio carriera", "")
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Decides whether the application year allows a reconstruction, using the worker's rows sorted
    ''' by CodiceAnno. A year missing from the rows but later than the last one uses the last row; a
    ''' missing earlier year returns False. The chosen row must be a useful year with at least 18
    ''' hours, or at least 12 when RagioniStrutturali is True. It must also have at least four rows
    ''' before it: index 3 fails and index 4 passes.
    ''' </summary>
    Friend Function ValutaPossibilitaRicostruzione(DataRic As Date, TabellaDati As DataTable) As Boolean

        If DataRic = Nothing Then Return False
        If TabellaDati.Rows.Count = 0 Then
            Return False ' qui non effettuo nulla.
        End If

        Dim AnnoDomanda As Integer
        Dim DataPrec As Date
        Call TrovaAnnoScolasticoPerData(DataRic, DataPrec, , AnnoDomanda)

        Dim Dv As New DataView(TabellaDati)
        Dv.Sort = "CodiceAnno ASC"

        ' Find searches the sort key, CodiceAnno.
        Dim IndiceDomanda As Integer = Dv.Find(AnnoDomanda)
        If IndiceDomanda < 0 Then
            Dim AnnoUltimo As Integer = Dv(Dv.Count - 1).Item("CodiceAnno")
            If AnnoDomanda >= AnnoUltimo Then
                IndiceDomanda = Dv.Count - 1
            Else
                Return False
            End If
        End If

        If Dv(IndiceDomanda).Item("AnnoUtile_Carriera") = False Then
            DatoErrore = Me._DatoErrore & " Anno non valido per la carriera"
            Return False

        ElseIf Dv(IndiceDomanda).Item("RagioniStrutturali") = False And Dv(IndiceDomanda).Item("OrarioSvolto") < 18 Then
            'se non ho il minimo ed il lavoratore non è un con ragioni strutturali (un part-time è valido per la carriera)
            DatoErrore = Me._DatoErrore & " Orario di lavoro inferiore a 18"
            Return False

        ElseIf Dv(IndiceDomanda).Item("RagioniStrutturali") = True And Dv(IndiceDomanda).Item("OrarioSvolto") < 12 Then
            Return False

        ElseIf IndiceDomanda < 4 Then
            ' non sono passati ancora 4 anni 
            Return False
        End If

        ' se passo tutte le selezioni posso intrapendere la strada della ricostruzione della carriera

        Return True

    End Function

    ''' <summary>
    ''' Refreshes the totals through C_DatiUtili.CalcolaDatiUtili(1900) and fills DatiPreruolo in
    ''' place. The valid years and months come from those totals when not already positive, and the
    ''' working years and months come from the valid ones when not positive. Returns True only with
    ''' at least 4 years; an empty table or an exception gives False.
    ''' </summary>
    Friend Function ControllaDatiPreruolo(Tab_datiUtili As DataTable) As Boolean

        ' ho dei dati preruolo che mi identificano il numero di anni che mi fanno ottenere uno scatto se me li porta da fuori
        ' oppure mi faccio un calcolo di quelli reali
        Try
            If Not Tab_datiUtili.Rows.Count > 0 Then Return False
            VbAvvioCarriera.C_DatiUtili.CalcolaDatiUtili(1900)

            If DatiPreruolo.AnniValidi <= 0 Then
                DatiPreruolo.AnniValidi = VbAvvioCarriera.C_DatiUtili.Anniutili
                DatiPreruolo.MesiValidi = VbAvvioCarriera.C_DatiUtili.Mesiutili
            End If

            If DatiPreruolo.Anni <= 0 Then
                DatiPreruolo.Anni = DatiPreruolo.AnniValidi
                DatiPreruolo.Mesi = DatiPreruolo.MesiValidi
            End If

            If DatiPreruolo.Anni < 4 Then Return False

            Return True
        Catch ex As Exception
            MostraErrore(ex, "ControllaDatiPreruolo", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Walks the school years from the application year on, sorted by CodiceAnno. It writes one row
    ''' per valid year, with running legal and economic totals starting from _GiorniTotaliGiuri and
    ''' _GiorniTotaliEcon.
    ''' </summary>
    Friend Function CalcolaCarriera_SuccessivaDomanda(_DataCor As Date, _CodiceMansioneCor As Integer, ByRef _Tab_Carriera As DataTable, _CodiceAnno_DomandaRicostruzione As Integer, _GiorniTotaliGiuri As Integer, _GiorniTotaliEcon As Integer,
                                                      Optional Tipocalcolo As String = "") As Boolean

        'questa routine non restituisce null e predispone tutto per il calcolo della domanda
        Dim Filtro As String

        Filtro = "CodiceLavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and CodiceAnno >= '" & _CodiceAnno_DomandaRicostruzione & "'"
        _DvDatiUtili.RowFilter = Nothing
        _DvDatiUtili.RowFilter = Filtro
        _DvDatiUtili.Sort = "CodiceAnno ASC"

        Dim AnniCarrieraEcon As Integer
        Dim MesiCarrieraEcon As Integer
        Dim GiorniCarrieraEcon As Integer
        Dim AnniCarrieraTot As Integer
        Dim MesiCarrieraTot As Integer
        Dim GiorniCarrieraTot As Integer

        If _DvDatiUtili.Count = 0 Then
            DatoErrore = Me._DatoErrore & "Non Sono Presenti dati utili in memoria"
            Return False
        End If
        Dim CodiceClasse As Integer = -1
        Dim NomeClasseSucc As String = ""

        ' The opening class name comes from _DataCor and is compared later to detect a class
        ' change.
        If _DataCor < #12/31/1995# Then
            Call TrovaClassePrima95(_DataCor, _CodiceMansioneCor, AnniCarrieraTot, NomeClasseSucc, CodiceClasse)
        Else
            Call TrovaClasseDopo95(_DataCor, AnniCarrieraTot, NomeClasseSucc, CodiceClasse)
        End If

        Dim Nomeclasse = NomeClasseSucc

        Dim MesiScatti = 0
        Dim NumeroScatti = 0
        Dim TotaleGiorni = 0
        Dim NumeroMesi = 0
        Dim i = 0

        Dim GiorniTotaliInc As Integer
        Dim GiorniTotaliIncDetratti As Integer
        Dim MesiTotali As Integer
        Dim ValidoPerScatto As Boolean = False
        Dim OrarioSvolto As Integer
        Dim ClasseSucc As Integer
        Dim OreMansione = -1
        Dim NomeMansioneSucc As String
        Dim Data1 As Date
        Dim Data2 As Date
        Dim CodiceAnno As Integer
        Dim TipoScuola As String
        Dim OrarioMinimo As Integer

        While i < _DvDatiUtili.Count - 1 ' devo selezionare solo gli anni identici dall'uno all'altro

            ' The counts are read from the row at i before i is incremented, so each written year
            ' takes the preceding row's assignment days and useful months, while its hours, job,
            ' flags and code come from its own row.
            GiorniTotaliInc = _DvDatiUtili(i).Item("GiornitotIncarichi")
            GiorniTotaliIncDetratti = _DvDatiUtili(i).Item("GiornitotDetratti")
            MesiTotali = _DvDatiUtili(i).Item("MesiUtili_Carriera")
            i = i + 1
            _CodiceMansioneCor = -1
            ValidoPerScatto = False
            OrarioSvolto = _DvDatiUtili(i).Item("OrarioSvolto")
            OreMansione = -1
            _CodiceMansioneCor = _DvDatiUtili(i).Item("CodiceMansione")
            If _CodiceMansioneCor = -1 Then _CodiceMansioneCor = Me.CodiceMansione_Ricostruzione

            If _DvDatiUtili(i)("PossessoTitolo") = False Or _DvDatiUtili(i)("ScuolaStatale") = False Then
                ' qui non è scatto valido
            Else

                If _CodiceMansioneCor = 25 AndAlso Me.CodiceMansione_Ricostruzione = 27 Then
                    Continue While
                End If

                ClasseSucc = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(_CodiceMansioneCor)
                NomeMansioneSucc = TrovaNomeMansione(_CodiceMansioneCor, OreMansione)

                Data1 = CDate(Nothing)
                Data2 = CDate(Nothing)

                CodiceAnno = _DvDatiUtili(i).Item("CodiceAnno")
                Call TrovaAnnoPerCodice(CodiceAnno, Data1, Data2)

                TipoScuola = ""
                TrovaDatiMansione(_CodiceMansioneCor, TipoScuola, OreMansione, OrarioMinimo)

                ' Hours below the job's full hours split the year: two thirds of its month-days go
                ' to legal days, one third to economic days, and 12 step-months are added. For
                ' example, 12 months give 240 and 120 days. A full year adds all 360 days to legal
                ' days and clears the step-month count.
                If OrarioSvolto < OreMansione Then
                    ' ok è un semiscatto , ma se non ho ancora fatto lo scatto 
                    _GiorniTotaliGiuri = _GiorniTotaliGiuri + (MesiTotali * 30 * 2 / 3)
                    _GiorniTotaliEcon = _GiorniTotaliEcon + (MesiTotali * 30 / 3) ' i 30gg economici di scatto li conservo
                    NumeroMesi = NumeroMesi + 1
                    MesiScatti = MesiScatti + 12
                    TotaleGiorni = TotaleGiorni + GiorniTotaliInc
                    ValidoPerScatto = False

                Else
                    ValidoPerScatto = True
                    _GiorniTotaliGiuri = _GiorniTotaliGiuri + (MesiTotali * 30)
                    TotaleGiorni = 0
                    MesiScatti = 0
                    ' attenzione ad azzerare la somma del totale dei giorni incarichi e decurtazione di giorni incarichi

                End If
                Call DividiGiorni(_GiorniTotaliGiuri, AnniCarrieraTot, MesiCarrieraTot, GiorniCarrieraTot, 0)
                Call DividiGiorni(_GiorniTotaliEcon, AnniCarrieraEcon, MesiCarrieraEcon, GiorniCarrieraEcon, 0)

                Dim CodiceMotivazione As Integer = -1
                ' A step therefore needs two reduced-hour years with no full year between them;
                ' the row is then coded 231.
                If MesiScatti >= 24 Then
                    NumeroScatti = NumeroScatti + 1
                    MesiScatti = MesiScatti - 24
                    CodiceMotivazione = 231
                End If

                Dim MotivazioneAnno As Integer = _DvDatiUtili(i).Item("CodiceMotivazione")
                If CodiceMotivazione <= 0 Then
                    If _DvDatiUtili(i).Item("AnnoUtile_Carriera") = True Then
                        If _DvDatiUtili(i).Item("GiornitotIncarichi") <= 0 Then
                            CodiceMotivazione = 233
                        ElseIf MotivazioneAnno = 230 Then
                            CodiceMotivazione = 230
                        Else
                            CodiceMotivazione = 232
                        End If
                    Else
                        CodiceMotivazione = _DvDatiUtili(i).Item("CodiceMotivazione")
                    End If
                End If

                ' After a full year the class is looked up again, and a new class name restarts
                ' the step count at 0.
                If ValidoPerScatto Then
                    If _DataCor < #12/31/1995# Then
                        Call TrovaClassePrima95(_DataCor, _CodiceMansioneCor, AnniCarrieraTot, NomeClasseSucc, CodiceClasse)
                    Else
                        Call TrovaClasseDopo95(_DataCor, AnniCarrieraTot, NomeClasseSucc, CodiceClasse)
                    End If

                    If Nomeclasse <> NomeClasseSucc Then
                        Nomeclasse = NomeClasseSucc
                        NumeroScatti = 0
                    End If
                End If

                ' Rows carry the school-year code, so SalvaCarriera resolves the year by code when
                ' the code is 1900 or more, and from Data1 otherwise.
                Call SalvaCarriera(_Tab_Carriera, CodiceAnno, Data1, _CodiceMansioneCor, CodiceClasse, NomeClasseSucc,
                                   AnniCarrieraTot, MesiCarrieraTot, GiorniCarrieraTot,
                                   AnniCarrieraEcon, MesiCarrieraEcon, OrarioSvolto, NumeroScatti, 0, CodiceMotivazione)

                GiorniTotaliInc = 0
                GiorniTotaliIncDetratti = 0
                MesiTotali = 0
            End If

        End While
        Return True
    End Function

End Class
