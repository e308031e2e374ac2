''' <summary>
''' Builds a worker's career progression for a career reconstruction as rows in DataTables, each row
''' holding a date, a salary class, a step count, legal and economic years and months, and a
''' motivation code, all written through SalvaCarriera. Useful-year rows come from
''' DsArchivi.DatiUtili through the shared view _DvDatiUtili, whose RowFilter and Sort the methods
''' keep rewriting, so one method's filter does not survive the next call. The yearly rows before
''' the application year are written first. The placement at the calculation date is then asked of
''' C_Inquadramento and saved with code 105, and the career is stepped to 31/12/1995 and, through
''' CalcolaCarrieraDopo96, beyond it. Day counts use a 360-day year of 30-day months throughout, and
''' DataCalcolo_Ricostruzione, CodiceMansione_Ricostruzione and, for the placement routines,
''' DatiPreruolo must be set before calling.
''' </summary>
Public Class ClsCarriera_Calcolo
    ' routine di calcolo della carriera utilizzate per la ricostruzione della carriera
    'Le proposte sono fatte in anni prima della data di scadenza della domanda di ricostruzione
    'Poi si calcolano gli anni dopo
    Friend ValoreErrato As Integer = -2300
    ''' <summary>
    ''' Failure reasons are written here as the _DatoErrore prefix followed by the cause. Each
    ''' failure overwrites the previous text, so callers should read it right after a method returns
    ''' False.
    ''' </summary>
    Friend DatoErrore As String = ""
    ''' <summary>
    ''' Receives the text used when fewer than 1440 maturated days (four 360-day years) stop a
    ''' reconstruction; the placement routines set this instead of DatoErrore for that case.
    ''' </summary>
    Friend Messaggio As String = 0
    Private _DatoErrore As String = "Carriera Incaricato: "
    Friend CodiceDipende As String = "NESSUNO"
    ''' <summary>
    ''' One placement object shared by every routine. Each routine that uses it calls
    ''' AzzeraValoriForniti first and then sets its inputs, so values left by an earlier computation
    ''' do not leak into the next one.
    ''' </summary>
    Friend C_Inquadramento As New ClsInquadamentoInizialeReligione 'classe per la valutazione della posizione iniziale di carriera
    ''' <summary>
    ''' Supplies maturated and military days and, for Calcola_RicostruzioneCarriera_Base, the step
    ''' count. CalcolaCarriera overwrites it from C_Anagrafe, while Calcola_Carriera relies on the
    ''' caller having set it.
    ''' </summary>
    Friend DatiPreruolo As ClsDatiPreruolo
    Friend TabDatiUtili As DataTable
    Friend TabDateCarriera As System.Data.DataTable
    Friend AnniScolastici As System.Data.DataTable
    ''' <summary>
    ''' The three career tables get the same schema from ClsTabelle.CreaTabellaCarrieraBase in the
    ''' constructor; Calcola_Carriera clears them before refilling.
    ''' </summary>
    Friend TabCarrieraBase As New System.Data.DataTable("TabCarrieraBase")
    Friend TabCarrieraScatti As New System.Data.DataTable("TabCarrieraScatti")
    Friend TabCarrieraCompleta As New System.Data.DataTable("TabCarrieraCompleta")
    Friend TabRiepilogoStipendi As New System.Data.DataTable("TabRiepilogoStipendi")

    ''' <summary>
    ''' MinValue means not set: the reconstruction routines reject it as a bad date, and
    ''' CalcolaCarrieraPerScatti refuses it before doing any work.
    ''' </summary>
    Friend DataCalcolo_Ricostruzione As Date = System.DateTime.MinValue
    ''' <summary>
    ''' Only codes 25 to 29 pass the checks, so -1 keeps every calculation from starting until a
    ''' caller sets it. It is also the mansione CalcolaCarrieraDopo96 writes on every post-1995 row.
    ''' </summary>
    Friend CodiceMansione_Ricostruzione As Integer = -1
    ''' <summary>
    ''' Filled by the school-year lookup in CalcolaCarriera and CalcolaCarriera_Maturata. Years with
    ''' a smaller code count as preceding the application, and the others as following it.
    ''' </summary>
    Friend CodiceAnno_DomandaRicostruzione As Integer

    ''' <summary>
    ''' Shared view over DsArchivi.DatiUtili. CalcolaCarriera_PrecedenteDomanda changes only its
    ''' filter and keeps whatever Sort is already on it, so the order in which methods are called
    ''' decides the row order there.
    ''' </summary>
    Private _DvDatiUtili As System.Data.DataView = New DataView()
    Friend CKRichiestaCalcoloRicostruzioneCarriera As Boolean = False
    Friend CKCalcoloScattiBiennali As Boolean = True
    Friend CkRicostruzioneCarrieraPreruolo As Boolean
    Friend TipoRuolo As String = "Docente a tempo determinato"
    Friend DataInizioPossessoTitoloSuperiore As Date = DataErrataTitolo
    Friend DataInizioPossessoTitoloElementare As Date = DataErrataTitolo
    Friend NomeMansione As String = "XXXXXX"

    ''' <summary>
    ''' Flagcarriera picks the matured-career path in CalcolaCarriera; otherwise the two flags below
    ''' choose between yearly steps, reconstruction, or both.
    ''' </summary>
    Friend Flagcarriera As Boolean = False
    Friend FlagRicostruzioneCarriera As Boolean = True
    Friend FlagCalcoloScattiBiennali As Boolean = True

    Friend DataRichiestaRicostruzioneCarriera As Date = DataErrata
    Public Sub New()
        Try
            ' Binds the shared view before any filter is set. The tables below must exist before
            ' SalvaCarriera adds rows to them.
            _DvDatiUtili.Table = DsArchivi.DatiUtili
            Dim ClTab As New ClsTabelle()
            ClTab.CreaTabellaCarrieraBase(TabCarrieraBase)
            ClTab.CreaTabellaCarrieraBase(TabCarrieraCompleta)
            ClTab.CreaTabellaCarrieraBase(TabCarrieraScatti)

            ClTab.CreaTabelleRiepilogoStipendi(TabRiepilogoStipendi)
        Catch Ex As Exception
            ' A failure is only reported; the object is still built, with whatever tables were
            ' created before the exception.
            MostraErrore(Ex, "Creazione Tabelle", "Apertura Carriera_Calcolo")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the yearly-step table and the base reconstruction table from scratch for
    ''' DataCalcolo_Ricostruzione. Nothing is returned: the outcome is what ends up in
    ''' TabCarrieraScatti and TabCarrieraBase, plus DatoErrore on failure.
    ''' </summary>
    Friend Sub Calcola_Carriera()
        ' prima si fanno i calcoli degli scatti in carriera, poi il calcolo della ricostruzione a data di calcolo
        Dim RicostruzioneFormale As Boolean = False
        Dim RicostruzionePaga As Boolean = False

        ' Clearing first matters because SalvaCarriera skips a row whose date and code already
        ' exist, so stale rows would block fresh ones.
        TabCarrieraBase.Clear()
        TabCarrieraCompleta.Clear()
        TabCarrieraScatti.Clear()

        Dim DataCalcolo As Date = DataCalcolo_Ricostruzione
        CalcolaCarrieraPerScatti(TabCarrieraScatti, DataCalcolo)
        ' Takes the mansione and preruolo data from the fields, so both must be set before this
        ' call.
        Calcola_RicostruzioneCarriera_Base(TabCarrieraBase, DataCalcolo, CodiceMansione_Ricostruzione, DatiPreruolo)

    End Sub
    ''' <summary>
    ''' Chooses which career to compute from the flags. Flagcarriera runs CalcolaCarriera_Maturata.
    ''' Reconstruction plus biennial steps writes the yearly rows and then, if allowed, the
    ''' reconstruction. Steps alone writes only the yearly rows. Reconstruction alone fails when
    ''' ValutaPossibilitaRicostruzione refuses. With both off, it returns True having written
    ''' nothing.
    ''' </summary>
    Friend Function CalcolaCarriera(ByRef TabellaDati As DataTable, Optional ByVal Tipocalcolo As String = "") As Boolean
        ' calcola le varie ipotesi di carriera (maturata, Ricostruzione, Solo scatti in carriera)
        Dim RicostruzioneFormale As Boolean = False
        Dim RicostruzionePaga As Boolean = False
        Dim DataCorrente As Date
        ' Emptied first so that SalvaCarriera's duplicate checks only see rows from this run.
        TabellaDati.Clear()
        Dim DataCalcolo As Date = DataCalcolo_Ricostruzione
        'filtraggio dati utili
        Dim FiltroDati As String = "CodiceLavoratore = '" & C_Anagrafe.CodiceDipende & "'"
        _DvDatiUtili.RowFilter = FiltroDati
        ' ToTable copies the worker's rows now, because CalcolaCarriera_PrecedenteDomanda later
        ' narrows the same shared view to the years before the application; Tab_DatiUtili keeps
        ' the full set for ValutaPossibilitaRicostruzione.
        Dim Tab_DatiUtili As DataTable = _DvDatiUtili.ToTable()
        If Tab_DatiUtili.Rows.Count = 0 Then
            MsgBar("Mancano i dati utili ", 0)
            DatoErrore = _DatoErrore & "Non Sono Presenti dati utili in memoria"
            Return False
        Else
            DatiPreruolo = C_Anagrafe.DatiPreruolo
            ' A result below four years only shows a message and the calculation goes on; the
            ' reconstruction applies its own 1440-day check later. The call also fills
            ' DatiPreruolo.Anni and Mesi.
            If Not ControllaDatiPreruolo(Tab_DatiUtili, DataCalcolo_Ricostruzione) Then
                MsgBar("Anni Utili Inferiori al minimo", 0)
            End If
            DataCorrente = System.DateTime.MinValue
            ' Only a date after 1/1/1900 updates CodiceAnno_DomandaRicostruzione. Otherwise the
            ' field keeps its previous value, and that school year bounds the yearly rows.
            If DataCalcolo > DataErrata Then TrovaAnnoScolasticoPerData(DataCalcolo, DataCorrente, System.DateTime.MinValue, CodiceAnno_DomandaRicostruzione, "")

            Dim GiorniTotaliPrecedente As Integer
            Dim CodiceAnnoPrimo As Integer
            Dim CodiceAnnoInizio As Integer

            ' Passed as the step-count output of CalcolaCarriera_PrecedenteDomanda, which
            ' overwrites it.
            CodiceAnnoInizio = 0

            If Flagcarriera Then
                If Not CalcolaCarriera_Maturata(TabellaDati) Then Return False
            Else
                If FlagRicostruzioneCarriera And FlagCalcoloScattiBiennali Then
                    ' fase 0 inizio calcolo carriera
                    If Not CalcolaCarriera_PrecedenteDomanda(GiorniTotaliPrecedente, CodiceAnnoPrimo, TabellaDati, CodiceAnno_DomandaRicostruzione, CodiceAnnoInizio) Then Return False

                    ' non calcola la Ricostruzione di carriera se non e' possibile
                    ' non ci sono incarichi utili a data di calcolo come docente
                    If ValutaPossibilitaRicostruzione(DataCalcolo, Tab_DatiUtili) Then
                        ' The reconstruction's own result is kept only in RicostruzioneFormale;
                        ' the function still returns True once this branch has run.
                        RicostruzioneFormale = CalcolaRicostruzioneCarrieraIncaricato(TabellaDati)
                    End If
                Else
                    If FlagCalcoloScattiBiennali Then
                        If Not CalcolaCarriera_PrecedenteDomanda(GiorniTotaliPrecedente, CodiceAnnoPrimo, TabellaDati, CodiceAnno_DomandaRicostruzione, CodiceAnnoInizio) Then Return False
                    Else
                        If FlagRicostruzioneCarriera Then
                            If ValutaPossibilitaRicostruzione(DataCalcolo, Tab_DatiUtili) Then
                                RicostruzioneFormale = CalcolaRicostruzioneCarrieraIncaricato(TabellaDati)
                            Else
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' Places a fixed-term teacher at DataCalcolo_Ricostruzione. The step count comes from the
    ''' yearly rows up to that date, and C_Inquadramento computes class and days. A code 105 row is
    ''' saved, and when the date is before 1996 the career is advanced in class-change steps to the
    ''' end of 1995; CalcolaCarrieraDopo96 then continues. Any rejected input returns False with
    ''' DatoErrore or Messaggio set.
    ''' </summary>
    Friend Function CalcolaRicostruzioneCarrieraIncaricato(ByRef TabellaDati As DataTable) As Boolean
        ' ricostruisce la carriera anche per chi e un incaricato
        C_Inquadramento.AzzeraValoriForniti() ' azzera ogni volta per evitare problemi
        TipoRuolo = "Docente a tempo determinato"
        Dim DataCalcolo As Date = DataCalcolo_Ricostruzione
        Dim OrarioSvolto As Integer = 0 ' non tengo conto del part time
        Dim NomeMansione120 As String = ""
        Dim Orariodopo96 As Integer = 0
        ' Only the hours filled into OrarioSvolto are used afterwards: they become the placement's
        ' OrarioSvolto and the hours written on every row of this routine.
        TrovaDatiMansione(CodiceMansione_Ricostruzione, NomeMansione120, OrarioSvolto, Orariodopo96)
        Try ' esclude il calcolo della ricostruzione di carriera se i dati sono errati
            ' Year 1950 or earlier counts as a bad date, as does MinValue.
            If DataCalcolo = System.DateTime.MinValue Or DataCalcolo.Year <= 1950 Then
                DatoErrore = _DatoErrore & "La data di calcolo ricostruzione di carriera sembra errata"
                Return False
            End If
            If CodiceMansione_Ricostruzione < 25 Or CodiceMansione_Ricostruzione > 29 Then
                DatoErrore = _DatoErrore & "La mansione è errata, solo deocenti religione "
                Return False
            End If

            ' Clone copies only the schema of Carriera_Con_Ricostruzione, so the table is always
            ' empty here and the yearly-step rows are always recomputed into it.
            Dim TabDatiRicostruzione As DataTable = DsCalcoliRuolo.Carriera_Con_Ricostruzione.Clone
            If TabDatiRicostruzione.Rows.Count = 0 Then
                CalcolaCarrieraPerScatti(TabDatiRicostruzione, DataCalcolo) ' calcolo anche senza titolo
            End If
            ' determina la posizione giuridica ed economica iniziale a data di calcolo ricostruzione carriera
            If (TabDatiRicostruzione.Rows.Count > 0) Then
                TabDatiRicostruzione.DefaultView.Sort = ("DataCorrente ASC")
                ' DataTable filter expressions read #...# literals in month/day/year order, hence
                ' the invariant-culture format; for example, 15 September 2010 becomes
                ' #9/15/2010#.
                Dim Filtro As String = "DataCorrente <=#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                ' Select on the sorted copy returns rows in date order, so Last() is the latest
                ' yearly row not after the calculation date, and its ScattoStip is the step count
                ' carried in. If no row is that early, Last() throws and the Catch returns False.
                Dim DatiRic() As DataRow = (TabDatiRicostruzione.DefaultView.ToTable).Select(Filtro)
                C_Inquadramento.ClassePrecedentePosseduta = 0
                C_Inquadramento.CodiceMansionePrecedentePosseduta = CodiceMansione_Ricostruzione
                C_Inquadramento.ScattiPrecedentiPosseduti = DatiRic.Last()("ScattoStip")
            End If

            ' Both day totals come from DatiPreruolo, so it must be set first; CalcolaCarriera
            ' copies it from C_Anagrafe.
            C_Inquadramento.GiorniTotMaturati = DatiPreruolo.GiorniTotMaturati
            C_Inquadramento.GiorniTotMilitare = DatiPreruolo.GiorniTotMilitare
            If TabDatiRicostruzione.Rows.Count = 0 Then C_Inquadramento.ScattiPrecedentiPosseduti = 0
            ' For example, 1300 maturated days fail here, and the message ends with 3, the integer
            ' years 1300 \ 360.
            If C_Inquadramento.GiorniTotMaturati < 1440 Then ' minori a 4 anni
                Messaggio = _DatoErrore & " Anni Maturati inferiori a 4 - Carriera Non calcolata " & (C_Inquadramento.GiorniTotMaturati \ 360).ToString
                Return False
            End If
            C_Inquadramento.OrarioSvolto = OrarioSvolto
            C_Inquadramento.DataCalcoloRicostruzioneCarriera = DataCalcolo
            C_Inquadramento.DataRichiestaRicostruzioneCarriera = DataCalcolo
            C_Inquadramento.CodiceMansioneIngresso = CodiceMansione_Ricostruzione
            C_Inquadramento.CalcolaInquadramentoIniziale()
            If Not C_Inquadramento.InquadramentoInizialeEffettuato Then
                DatoErrore = _DatoErrore & "Ricostruzionecarriera Non effettuata"
                Return False ' non riesce a calcolare l'ingresso
            End If
            ' The placement may move the calculation date, so every later row uses the date
            ' C_Inquadramento returns rather than the one requested.
            DataCalcolo = C_Inquadramento.DataCalcoloRicostruzioneCarriera
            Dim GiornitotGiuridici As Integer = C_Inquadramento.GiorniTotGiuridiciDataCalcolo ' giorni giuridici utilizzati per calcolare la futura progressione di carriera
            Dim GiorniTotEconomici As Integer = C_Inquadramento.GiorniTotEconomiciDataCalcolo ' giorni economici utilizzati per calcolare la futura progressione di carriera
            Dim AnnoClasse As Integer = C_Inquadramento.ClasseAssegnataRicostruzione
            Dim NomeClasse As String = C_Inquadramento.NomeClasseAssegnataRicostruzione
            Dim MesiMancanentiTot As Integer = C_Inquadramento.MesiMancTot
            Dim MesiMancanentiEcon As Integer = C_Inquadramento.MesiMancEcon
            Dim MesiMancanenti As Integer = C_Inquadramento.MesiMancanti
            Dim AnniNellaClasse As Integer = C_Inquadramento.AnniNellaClasse
            ' The economic days fixed at placement are handed on to the stepping routines as the
            ' economic part of the running total.
            Dim GiorniEconomiciConfermaRuolo As Integer = GiorniTotEconomici
            Dim DataProssimoAumento As Date = C_Inquadramento.DataProssimoCambioClasse
            Dim Adpersonam As Decimal = C_Inquadramento.ImpAdpersonam
            Dim CodiceMansioneIngresso As Integer = C_Inquadramento.CodiceMansioneIngresso
            ' 105 marks the placement row. SalvaCarriera refuses any other row on a date whose
            ' first row carries this code, and CarrieraBaseDopoInquadramento finds the placement
            ' by it.
            Dim CodiceMotivazione As Integer = 105
            Dim Anni As Integer = 0
            Dim Mesi As Integer = 0
            Dim Giorni As Integer = 0
            Dim AnniEco As Integer = 0
            Dim MesiEco As Integer
            Dim GiorniEco As Integer
            Dim ScattiReali As Integer = 0
            ' Anni, Mesi and Giorni receive what DividiGiorni derives from the legal days, and the
            ' Eco variables receive what it derives from the economic days; SalvaCarriera stores
            ' them as years and months.
            DividiGiorni(GiornitotGiuridici, Anni, Mesi, Giorni, 0)
            DividiGiorni(GiorniTotEconomici, AnniEco, MesiEco, GiorniEco, 0)
            ' CodiceAnno -1 makes SalvaCarriera find the school year from the date.
            SalvaCarriera(TabellaDati, -1, DataCalcolo, CodiceMansioneIngresso, AnnoClasse, NomeClasse, Anni, Mesi, Giorni, AnniEco, MesiEco, OrarioSvolto, ScattiReali, Adpersonam, CodiceMotivazione)
            'Implementa la carriera con adpersonam
            Dim GiorniTotali_Carriera As Integer
            Dim Differenza As Integer = 0

            Dim GiorniAdd As Integer = 0

            Dim Fase As Integer = CodiceMotivazione
            Dim NomeClasse105 As String = NomeClasse
            Dim AnnoClasse105 As Integer
            Dim DataCalcoloCor As Date = DataCalcolo
            Dim DataProssimoAumentoDopo96 As Date = DataCalcolo
            Dim MovimentogiuridicoCalcolo As Date = DataCalcoloCor
            ' From 1996 on there is no stepping here: the post-1995 routine starts straight from
            ' the calculation date, with legal and economic days summed into one total.
            If DataCalcolo > #12/31/1995# Then
                GiorniTotali_Carriera = GiornitotGiuridici + GiorniTotEconomici
                DataProssimoAumentoDopo96 = DataCalcoloCor
            Else ' la data di calcolo e` antecedente al 1996
                ' Dates before 1981 are moved to 1 Jan 1981, and the days in between are added
                ' with 360/30 arithmetic.
                Fase = 4 ' fase 1 con possesso titolo maturato
                GiorniTotali_Carriera = GiornitotGiuridici + GiorniTotEconomici
                If DataProssimoAumentoDopo96 < DateValue("01/01/1981") Then
                    MsgBar("La data di calcolo iniziale è il 1981", 0)
                    DataProssimoAumentoDopo96 = DateValue("01/01/1981")
                    DiffDate(DataCalcolo, DataProssimoAumentoDopo96, Anni, Mesi, Giorni, 0)
                    ' For example, if DiffDate yields 2 years, 3 months and 5 days, then 2*360 +
                    ' 3*30 + 5 = 815 days are added to the total.
                    GiorniTotali_Carriera += Giorni + Anni * 12 * 30 + Mesi * 30
                    Fase = 141
                End If
                'ricerca la data del prossimo cambio classe economico (primo scatto)
                GiorniTotali_Carriera = GiorniTotali_Carriera + GiorniAdd

                ' Each pass moves to the next class change. Passes stop at a date of 31/12/1995 or
                ' later, when no months remain, or after 1000 passes with an alert.
                Do While DataProssimoAumentoDopo96 < #12/31/1995#.AddDays(1)
                    Differenza += 1
                    If Differenza = 1000 Then
                        MsgBox("ERRORE: i calcoli sono errati (precedenti 95)", MsgBoxStyle.Critical, "Attenzione")
                        Exit Do
                    End If
                    If DataProssimoAumentoDopo96 < #12/31/1995# Then
                        If MesiMancanentiTot > 0 Then
                            ' trova anni utili per progressione carriera
                            If MesiMancanentiEcon > 0 And MesiMancanentiEcon < MesiMancanentiTot Then
                                MesiMancanenti = MesiMancanentiEcon
                                Fase = 110
                            Else
                                MesiMancanenti = MesiMancanentiTot
                                Fase = 109
                            End If
                            DataProssimoAumento = DateAdd("m", MesiMancanenti, DataProssimoAumentoDopo96)
                            Fase = 137
                            ' A step that would cross the end of 1995 is cut at 31/12/1995, and
                            ' its months are recounted from the gap, with a day remainder over 15
                            ' counting as one more month: 1 year 4 months 20 days gives 17, while
                            ' with 10 days it gives 16.
                            If DataProssimoAumento > #12/31/1995# Then
                                DataProssimoAumento = #12/31/1995#
                                CalcDiffDate(DataProssimoAumentoDopo96, DataProssimoAumento, Anni, Mesi, Giorni, 0)
                                DiffDate(DataProssimoAumentoDopo96, DataProssimoAumento, Anni, Mesi, Giorni, 0)
                                If Giorni > 15 Then
                                    MesiMancanenti = (Anni * 12) + Mesi + 1
                                Else
                                    MesiMancanenti = (Anni * 12) + Mesi
                                End If
                                Fase = 109
                            End If
                            ' Months become days at 30 each, so 17 months add 510 days to the
                            ' running total.
                            GiorniAdd = MesiMancanenti * 30
                            GiorniTotali_Carriera = GiorniTotali_Carriera + GiorniAdd
                            DataProssimoAumentoDopo96 = DataProssimoAumento
                            'calcola la progressione per classi giuridico finanziarie
                            Dim EsitoPosizione As Integer = 0
                            ' The next pass reads MesiMancanentiTot, MesiMancanentiEcon and
                            ' DataProssimoAumento again, so whatever this call leaves in them
                            ' drives the next step. EsitoPosizione -1 only changes the class name
                            ' on the saved row.
                            CalcolaPosizStipGiorni(DataProssimoAumentoDopo96, GiorniTotali_Carriera, GiorniEconomiciConfermaRuolo, CodiceMansioneIngresso, AnnoClasse105, NomeClasse105, ScattiReali, MesiMancanentiTot, MesiMancanentiEcon, DataProssimoAumento, EsitoPosizione)
                            If EsitoPosizione = -1 Then NomeClasse105 = "calcolo non fatto"
                            'divido i giorni in anni mesi e giorni
                            DividiGiorni(GiorniTotali_Carriera - GiorniEconomiciConfermaRuolo, Anni, Mesi, Giorni, 0)
                            DividiGiorni(GiorniEconomiciConfermaRuolo, AnniEco, MesiEco, GiorniEco, 0)

                            ' Code 1 is below 1900, so the school year is again looked up from the
                            ' date.
                            SalvaCarriera(TabellaDati, 1, DataProssimoAumentoDopo96, CodiceMansioneIngresso, AnnoClasse105, NomeClasse105, Anni, Mesi, Giorni, AnniEco, MesiEco, OrarioSvolto, ScattiReali, Adpersonam, Fase)
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
            End If
            ' Starts from the date the pre-1996 loop reached, or from the calculation date. The
            ' variables are passed by reference, so after this call they hold the last step
            ' reached, not the placement values.
            CalcolaCarrieraDopo96(TabellaDati, DataProssimoAumentoDopo96, DataProssimoAumento, GiorniTotali_Carriera, GiorniEconomiciConfermaRuolo)
            Return True
        Catch Ex As Exception
            MostraErrore(Ex, "Errore nella riscostruzione carriera", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Advances the career after 1995 one economic step at a time, saving a row per step. It stops
    ''' at class 35, when FaseNumero (changed only by DividiGiorni) goes negative, or after 50
    ''' passes. A recovery-of-seniority date after 1995 is inserted as its own row with code 107
    ''' once the steps reach it. The date and day totals are ByRef and end at the last step reached.
    ''' </summary>
    Private Function CalcolaCarrieraDopo96(ByVal TabellaDati As DataTable, ByRef DataCalcolo As Date, ByRef DataProssima As Date, ByRef GiorniTotali As Integer, ByRef Giornieconomici As Integer) As Boolean
        Dim FaseNumero As Integer = 0
        Dim NomeClasse As String = ""
        Dim AnnoClasse As Integer
        Dim ScattoGiuridico As Integer
        Dim AnniGiuridici As Integer
        Dim MesiGiuridici As Integer
        Dim GiorniGiuridici As Integer
        Dim AnniEconomici As Integer
        Dim Mesieconomici As Integer
        Dim Anni As Integer
        Dim Mesi As Integer
        Dim Giorni As Integer
        Dim MesiMancanenti As Integer
        Dim Differenza As Integer = 0
        Dim PrimoCiclo As Boolean = True
        Dim Fase As Integer = 137
        ' Nothing makes the Decimal 0, so every row of this routine carries no ad personam amount.
        Dim Adpersonam As Decimal = Nothing
        Dim SiScattoFuturoEconomici As Integer = 0
        Dim Codicemansione As Integer = CodiceMansione_Ricostruzione ' codice mansione esclude 120 ore in confronto carriera religione
        Dim DataRecuperoAnzianita As Date = C_Inquadramento.DataRecuperoAnzianita
        Dim ScattoFuturo As Integer = 0
        Dim DataUltimoScatto As Date = DataErrata
        Dim RecuperoAnzianitaEseguito As Boolean
        Dim MesiBlocco As Integer
        Dim OreMansione As Integer
        ' Callers must hand over a date on or after 31/12/1995; an earlier one only shows a
        ' message and returns False.
        If DataCalcolo < #12/31/1995# Then
            MsgBar("Errore nel calcolo della Carriera dopo 1996", 0)
            Return False
        Else
            'inserisce il recupero anzianita economico
            RecuperoAnzianitaEseguito = True
            ' A recovery date on or before 31/12/1995 is dropped, and RecuperoAnzianitaEseguito
            ' stays True, so the loop never inserts it.
            If Not DataRecuperoAnzianita > #12/31/1995# Then
                DataRecuperoAnzianita = DataErrata
            Else
                ' recupero periodo non economico anteriore all'inquadramento iniziale (es insegnamento privato)
                If DataProssima < DataRecuperoAnzianita Then
                    ' When the pending class change comes before the recovery date, the days up to
                    ' it are added at 360/30 (1 year 2 months 10 days add 430) and the start moves
                    ' there. The recovery date is kept, so RecuperoAnzianitaEseguito turns False
                    ' and the loop inserts it later.
                    CalcDiffDate(DataCalcolo, DataProssima, Anni, Mesi, Giorni, 0)
                    GiorniTotali = GiorniTotali + (Anni * 360 + Mesi * 30 + Giorni)
                    Fase = 137
                    DataCalcolo = DataProssima
                    DataProssima = DataErrata
                ElseIf DataProssima < DataRecuperoAnzianita Then
                    CalcDiffDate(DataCalcolo, DataProssima, Anni, Mesi, Giorni, 0)
                    GiorniTotali = GiorniTotali + (Anni * 360 + Mesi * 30 + Giorni)
                    Giornieconomici = 0
                    Fase = 107
                    DataCalcolo = DataProssima
                    DataRecuperoAnzianita = DataErrata
                    DataProssima = DataErrata
                Else
                    ' Otherwise the start jumps to the recovery date itself. The days up to it are
                    ' added, the economic days are zeroed, the row code becomes 107, and the
                    ' recovery is marked as done.
                    CalcDiffDate(DataCalcolo, DataRecuperoAnzianita, Anni, Mesi, Giorni, 0)
                    GiorniTotali = GiorniTotali + (Anni * 360 + Mesi * 30 + Giorni)
                    Giornieconomici = 0
                    DataCalcolo = DataRecuperoAnzianita
                    Fase = 107
                    DataRecuperoAnzianita = DataErrata
                    DataProssima = DataErrata
                End If
                ' Done means that one of the branches above cleared the recovery date.
                RecuperoAnzianitaEseguito = (DataRecuperoAnzianita = DataErrata)
            End If
            ' The number of months by which the first step on or after 2013 can still be pushed
            ' forward; see the shift below.
            MesiBlocco = 12
            OreMansione = C_Inquadramento.OrarioSvolto

            Do ' dopo 95 le date sono certe (documenti, carriera e ricostruzione)
                Dim ScattoStipendio As Integer = 0
                Differenza += 1
                If Differenza = 50 Then
                    MsgBox("ERRORE: i calcoli sono errati (dopo 95)", MsgBoxStyle.Critical, "Attenzione")
                    Exit Do
                End If
                ' Besides the class, the call supplies SiScattoFuturoEconomici, the months to the
                ' next economic step. That value sets both the next row date and the days added at
                ' the end of the pass.
                AnnoClasse = CalcolaClasseDopo95(DataCalcolo, GiorniTotali, Giornieconomici, Codicemansione, SiScattoFuturoEconomici, ScattoFuturo, DataUltimoScatto, ScattoGiuridico, NomeClasse)
                'divido i giorni in anni mesi e giorni
                DividiGiorni(GiorniTotali - Giornieconomici, AnniGiuridici, MesiGiuridici, GiorniGiuridici, FaseNumero)
                DividiGiorni(Giornieconomici, AnniEconomici, Mesieconomici, Giorni, FaseNumero)

                'Salva la carriera a data di calcolo
                SalvaCarriera(TabellaDati, -1, DataCalcolo, Codicemansione, AnnoClasse, NomeClasse, AnniGiuridici, MesiGiuridici, GiorniGiuridici, AnniEconomici, Mesieconomici, OreMansione, ScattoStipendio, Adpersonam, Fase)

                ' The row for class 35 or above is the last one written.
                If Val(AnnoClasse) >= 35 Then '10 scatto
                    Exit Do
                Else
                    If FaseNumero < 0 Then
                        Exit Do
                    End If
                End If
                ' The recovery row is written only after the current row, and only once the next
                ' step would pass the recovery date, so the rows stay in date order.
                If DataCalcolo.AddMonths(SiScattoFuturoEconomici) > DataRecuperoAnzianita And Not RecuperoAnzianitaEseguito Then ' SALVA IL RECUPERO DELL'ANZIANITA GIURIDICA SOLO DOPO IL CALCOLO
                    Fase = 107
                    ' When the current date is on or before 1/1/2013 and the recovery date is on
                    ' or after it, the recovery moves forward by its months past 1/1/2013, at most
                    ' 12: 1/6/2013 lands on 1/11/2013, and 1/6/2015 lands on 1/6/2016.
                    If DataCalcolo <= DateSerial(2013, 1, 1) And DataRecuperoAnzianita >= DateSerial(2013, 1, 1) Then
                        Dim mesiMancanti As Integer = DateDiff(DateInterval.Month, DateSerial(2013, 1, 1), DataRecuperoAnzianita)
                        If mesiMancanti > 12 Then mesiMancanti = 12
                        DataRecuperoAnzianita = DataRecuperoAnzianita.AddMonths(mesiMancanti)
                    End If
                    DataCalcolo = DataRecuperoAnzianita
                    ' The total restarts from the recovery days for this mansione plus the
                    ' economic days, which are folded in and then zeroed.
                    GiorniTotali = VbInquadramenti.GiorniRecuperoAnzianitaGiuridica(Codicemansione) + Giornieconomici
                    Giornieconomici = 0
                    AnnoClasse = CalcolaClasseDopo95(DataRecuperoAnzianita, GiorniTotali, Giornieconomici, Codicemansione, SiScattoFuturoEconomici, ScattoFuturo, DataUltimoScatto, ScattoGiuridico, NomeClasse)
                    'divido i giorni in anni mesi e giorni
                    DividiGiorni(GiorniTotali - Giornieconomici, AnniGiuridici, MesiGiuridici, GiorniGiuridici, FaseNumero)
                    DividiGiorni(Giornieconomici, AnniEconomici, Mesieconomici, Giorni, FaseNumero)

                    SalvaCarriera(TabellaDati, -1, DataRecuperoAnzianita, Codicemansione, AnnoClasse, NomeClasse, AnniGiuridici, MesiGiuridici, GiorniGiuridici, AnniEconomici, Mesieconomici, OreMansione, ScattoStipendio, Adpersonam, Fase)

                    RecuperoAnzianitaEseguito = True
                    DataRecuperoAnzianita = DataErrata
                    Fase = 137
                End If
                ' The next row date is the current one plus the months to the next step.
                DataProssima = DateAdd("m", SiScattoFuturoEconomici, DataCalcolo)
                Fase = 137
                ' On the first pass only, a next date from 1/1/2014 is pushed on by the blocked
                ' months. A date from 1/2/2013 is pushed by its own month number, which is taken
                ' off MesiBlocco, and PrimoCiclo stays True, so a later date past 1/1/2014 still
                ' receives the rest. For example, 1/3/2013 becomes 1/6/2013, leaving 9 months.
                If DataProssima >= DateSerial(2014, 1, 1) And PrimoCiclo Then
                    DataProssima = DataProssima.AddMonths(MesiBlocco)
                    PrimoCiclo = False
                Else
                    If DataProssima >= DateSerial(2013, 2, 1) And PrimoCiclo Then
                        Dim MesiDaAggiungere As Integer = DataProssima.Month
                        DataProssima = DataProssima.AddMonths(MesiDaAggiungere)
                        MesiBlocco = MesiBlocco - MesiDaAggiungere
                    End If
                End If
                DataCalcolo = DataProssima
                'ricerca la data del prossimo cambio classe economico
                MesiMancanenti = SiScattoFuturoEconomici * 30
                GiorniTotali = GiorniTotali + MesiMancanenti
                DividiGiorni(GiorniTotali, Anni, Mesi, Giorni, FaseNumero)
            Loop
        End If
        Return True
    End Function

    Private Function CalcolaCarrieraPrima96(ByRef _TabellaCarriera As DataTable, ByVal C_Inquadramento As ClsInquadamentoInizialeReligione) As Boolean
        MsgBox("Routine da Verificare", MsgBoxStyle.Critical, "Attenzione")
        Return False
    End Function
    ''' <summary>
    ''' Validates mansione and date, then writes the yearly rows up to the school year containing
    ''' _DataDomandaRicostruzione. An exception is reported and returns False.
    ''' </summary>
    Friend Function CalcolaCarrieraPerScatti(ByRef _TabellaDati As DataTable, ByVal _DataDomandaRicostruzione As Date, Optional ByRef _NumeroScattiFatti As Integer = 0) As Boolean
        '  Cosi funziona anche per gli incaricati

        If CodiceMansione_Ricostruzione < 25 Or CodiceMansione_Ricostruzione > 29 Then
            MsgBar("La mansione inserita è errata", 0)
            DatoErrore = _DatoErrore & "Manca la mansione"
            Return False
        End If
        ' Only MinValue is refused; any other date goes on to the school-year lookup.
        If _DataDomandaRicostruzione = System.DateTime.MinValue Then
            MsgBar("La Data inserita è errata", 0)
            DatoErrore = _DatoErrore & "Manca la mansione"
            Return False
        End If
        Try
            Dim GiorniTotaliPrecedente As Integer = -1
            'Determina scatti utili per la carriera
            Dim CodiceAnno As Integer = -1
            Dim CodiceAnno_Domanda As Integer = -1
            'trova la data di calcolo in funzione dell'anno scolastico della domanda
            Dim DataRic As Date = _DataDomandaRicostruzione
            Dim DataCorrente As Date = System.DateTime.MinValue
            Dim DataProssima As Date = System.DateTime.MinValue
            Dim Msg As String = ""
            ' Finds the school-year code of the date; only yearly rows with a smaller code are
            ' then written.
            TrovaAnnoScolasticoPerData(DataRic, DataCorrente, DataProssima, CodiceAnno_Domanda, Msg)

            ' CodiceAnno is overwritten with the last year read, and _NumeroScattiFatti returns to
            ' the caller with the number of steps counted.
            If Not CalcolaCarriera_PrecedenteDomanda(GiorniTotaliPrecedente, CodiceAnno, _TabellaDati, CodiceAnno_Domanda, _NumeroScattiFatti) Then Return False
        Catch Ex As Exception
            MostraErrore(Ex, "Calcola Carriera Preruolo", "")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Writes one row per usable school year before _CodiceAnno_Domanda, each showing the months
    ''' and steps accumulated before that year. It also adds 30 days per useful month to
    ''' GiorniTotaliPrec without resetting it, so the caller's starting value is kept. Returns False
    ''' when the worker has no such year. Rows follow the view's current Sort, which this routine
    ''' does not set.
    ''' </summary>
    Friend Function CalcolaCarriera_PrecedenteDomanda(ByRef GiorniTotaliPrec As Integer, ByRef _CodiceAnno As Integer, ByRef _Tab_Carriera As DataTable, ByVal _CodiceAnno_Domanda As Integer, ByRef _NumeroScattiFatti As Integer, Optional ByVal DataRicostruzione As Date = DataErrata, Optional ByVal Tipocalcolo As String = "") As Boolean
        ' cosi funziona anche per gli incaricati
        Dim FiltroDati As String = "CodiceLavoratore = '" & C_Anagrafe.CodiceDipende & "' and CodiceAnno < '" & _CodiceAnno_Domanda & "'"
        _DvDatiUtili.RowFilter = Nothing
        _DvDatiUtili.RowFilter = FiltroDati
        ' Stays -1 only when the worker has no row before the application year; otherwise it ends
        ' as the last year read.
        _CodiceAnno = -1
        If _DvDatiUtili.Count = 0 Then
            DatoErrore = _DatoErrore & "Non Sono Presenti dati utili in memoria"
            Return False
        End If
        ' trova il primo scatto utile per la carriera
        Dim DataInizioAnnoScolastico As Date
        Dim DataFineAnnoScolastico As Date
        Dim Msg As String = ""
        Dim AnnoClasse As Integer = -1
        Dim NomeClasse As String = ""
        Dim CodiceMansione As Integer = -1
        'trova le regole di carriera al primo anno utile
        _CodiceAnno = CInt(_DvDatiUtili(0).Item("CodiceAnno"))
        TrovaAnnoPerCodice(_CodiceAnno, DataInizioAnnoScolastico, DataFineAnnoScolastico, Msg)
        If DataInizioAnnoScolastico < #12/31/1995# Then ' con il CCNL 1996 le norme si sono consolidate
            TrovaClassePrima95(DataInizioAnnoScolastico, CodiceMansione, 0, NomeClasse, AnnoClasse, -1, -1)
        Else
            TrovaClasseDopo95(DataInizioAnnoScolastico, 0, NomeClasse, AnnoClasse, -1)
        End If
        Dim MesiUtiliScatti As Integer = 0
        Dim GiorniScatti As Integer = 0
        Dim NumeroScatti As Integer = 0
        Dim MesiUtiliCarriera As Integer = 0
        Dim GiorniTotali_Carriera As Integer = 0
        Dim AnniEconomici As Integer = 0
        Dim MesiEconomici As Integer = 0
        Dim OrarioSvolto As Integer
        Dim AnniScatti As Integer
        Dim MesiScatti As Integer
        Dim GiorniScatto As Integer
        ' calcola i mesi utili in carriera
        Dim ii As Integer = -1
        Do While ii < _DvDatiUtili.Count - 1
            ii += 1
            If _DvDatiUtili(ii).Item("PossessoTitolo") = False Or _DvDatiUtili(ii).Item("ScuolaStatale") = False Then ' anno non utilizzabile (titolo o scuola statale)
                Continue Do
            End If

            DataInizioAnnoScolastico = System.DateTime.MinValue ' reinizializza la data
            DataFineAnnoScolastico = System.DateTime.MinValue
            CodiceMansione = -1
            _CodiceAnno = CInt(_DvDatiUtili(ii).Item("CodiceAnno"))

            CodiceMansione = CInt(_DvDatiUtili(ii).Item("CodiceMansione"))
            OrarioSvolto = CInt(_DvDatiUtili(ii).Item("OrarioSvolto"))
            'cerca la reale carriera dell'anno
            TrovaAnnoPerCodice(_CodiceAnno, DataInizioAnnoScolastico, DataFineAnnoScolastico, Msg)
            ' Code 0 is replaced by the worker's reconstruction mansione from C_Anagrafe.
            If CodiceMansione = 0 Then CodiceMansione = C_Anagrafe.CodiceMansioneRicostruzione
            If DataInizioAnnoScolastico < #12/31/1995# Then ' con il CCNL 1996 le norme si sono consolidate
                TrovaClassePrima95(DataInizioAnnoScolastico, CodiceMansione, 0, NomeClasse, AnnoClasse, -1, -1)
            Else
                TrovaClasseDopo95(DataInizioAnnoScolastico, 0, NomeClasse, AnnoClasse, -1)
            End If

            ' The months converted here are those accumulated before this year, because this
            ' year's months are added only after the row is saved; the first usable year therefore
            ' shows zero.
            DividiGiorni(MesiUtiliCarriera * 30, AnniScatti, MesiScatti, GiorniScatto, 0)
            Dim PosizEcon As Integer = -1
            ' When the reconstruction is for 27, years under mansione 25 are left out entirely,
            ' months included.
            If CodiceMansione = 25 AndAlso CodiceMansione_Ricostruzione = 27 Then
                Continue Do
            End If
            ' The test runs before this year's months are added and grants at most one step per
            ' year, carrying any excess on. With 12 months a year the count reaches 24 after the
            ' second year, so the step appears on the third year's row and leaves 0.
            If MesiUtiliScatti >= 24 Then ' ogni 24 mesi utili uno scatto
                NumeroScatti += 1
                MesiUtiliScatti = MesiUtiliScatti - 24
                PosizEcon = 231
            End If
            _NumeroScattiFatti = NumeroScatti

            Dim CodiceMotivazione As Integer = _DvDatiUtili(ii).Item("CodiceMotivazione")
            ' A row with no new step gets 233 for a useful year with no assignment days, 230 when
            ' the row already carries 230, 232 for other useful years, and the row's own code when
            ' the year is not useful.
            If PosizEcon <= 0 Then
                If _DvDatiUtili(ii).Item("AnnoUtile_Carriera") = True Then
                    ' solo se utile
                    If _DvDatiUtili(ii).Item("GiornitotIncarichi") <= 0 Then
                        PosizEcon = 233 ' indica un anno utile senza giorni di incarico
                    Else
                        If CodiceMotivazione = 230 Then
                            PosizEcon = 230
                        Else
                            PosizEcon = 232
                        End If
                    End If
                Else
                    PosizEcon = _DvDatiUtili(ii).Item("CodiceMotivazione")
                End If
            End If

            ' CodiceAnno -1 makes SalvaCarriera look the school year up from the start date;
            ' economic years and months stay 0 on these rows.
            SalvaCarriera(_Tab_Carriera, -1, DataInizioAnnoScolastico, CodiceMansione, AnnoClasse, NomeClasse, AnniScatti, MesiScatti, GiorniScatto, AnniEconomici, MesiEconomici, OrarioSvolto, NumeroScatti, 0, PosizEcon)
            Dim GiorniIncarichi As Integer = _DvDatiUtili(ii).Item("GiornitotIncarichi")
            Dim GiorniDetratti As Integer = _DvDatiUtili(ii).Item("GiornitotDetratti")
            Dim MesiUtili As Integer = _DvDatiUtili(ii).Item("MesiUtili_Carriera")
            Dim MesiUtiliAnnoScatti As Integer = _DvDatiUtili(ii).Item("MesiUtili_Scatti")
            ' Adds 30 days per useful month to the caller's value, so 10 months add 300.
            GiorniTotaliPrec += MesiUtili * 30
            MesiUtiliCarriera += MesiUtili
            GiorniTotali_Carriera += GiorniIncarichi - GiorniDetratti
            ' Detracted days never make the running count negative.
            If GiorniTotali_Carriera < 0 Then GiorniTotali_Carriera = 0
            MesiUtiliScatti += MesiUtiliAnnoScatti
            GiorniScatti += 0
        Loop
        Return True
    End Function
    ''' <summary>
    ''' Continues a career whose placement row (code 105) is already in the table, handing the
    ''' placement's date, next class change and day totals to CalcolaCarrieraDopo96. Returns False
    ''' when the table is empty, holds no 105 row, or the placement was not made.
    ''' </summary>
    Friend Function CarrieraBaseDopoInquadramento(ByRef _TabellaCarriera As DataTable, ByVal C_Inquadramento As ClsInquadamentoInizialeReligione) As Boolean
        ' trova la posizione di carriera per confronto successivo
        If _TabellaCarriera.Rows.Count <= 0 Then Return False
        Dim DvCarriera As New DataView(_TabellaCarriera)
        DvCarriera.Sort = "CodiceMotivazione ASC"
        ' Find searches on the view's sort key, which is why the view is sorted by code first.
        Dim Ind105 As Integer = DvCarriera.Find(105) ' trova la carriera a data di calcolo
        If Ind105 < 0 Then Return False
        If Not C_Inquadramento.InquadramentoInizialeEffettuato Then
            DatoErrore = _DatoErrore & "Ricostruzionecarriera Non effettuata"
            Return False
        End If
        Dim DataCarrieraFinale As Date = C_Inquadramento.DataCalcoloRicostruzioneCarriera
        Dim DataCalcolo As Date = DataCarrieraFinale
        Dim GiorniTotali As Integer = 0
        Dim DataCorrente As Date = DataCarrieraFinale
        Dim DataProssima As Date = C_Inquadramento.DataProssimoCambioClasse
        Dim GiorniTotaliCarriera As Integer = C_Inquadramento.GiorniTotEconomiciDataCalcolo
        Dim GiorniTotGiuridici As Integer = C_Inquadramento.GiorniTotGiuridiciDataCalcolo
        Dim GiorniEconomiciConfermaRuolo As Integer = GiorniTotaliCarriera

        ' From 1996 the total starts as legal plus economic days at the placement date. The first
        ' post-1995 row falls on that same date, and SalvaCarriera refuses it when the 105 row is
        ' the first on that date.
        If DataCarrieraFinale > #12/31/1995# Then
            GiorniTotali = GiorniTotGiuridici + GiorniEconomiciConfermaRuolo 'parte dalla carriera a calcolo ricostruzione carriera
            DataCalcolo = DataCorrente
        Else
            CalcolaCarrieraPrima96(_TabellaCarriera, C_Inquadramento)
        End If

        ' The post-1995 routine's result is not checked; True is returned once it has run.
        CalcolaCarrieraDopo96(_TabellaCarriera, DataCalcolo, DataProssima, GiorniTotali, GiorniEconomiciConfermaRuolo)
        Return True

    End Function
    ''' <summary>
    ''' Same placement as CalcolaRicostruzioneCarrieraIncaricato, but with the steps from
    ''' _DatiPreruolo and the ad personam amount. As in that routine, an exception here returns
    ''' False.
    ''' </summary>
    Friend Function Calcola_RicostruzioneCarriera_Base(ByRef _TabellaCarriera As DataTable, _DataCalcolo As Date, ByVal _CodiceMansione As Integer, ByVal _DatiPreruolo As ClsDatiPreruolo) As Boolean
        ' ricostruisce la carriera base a data di calcolo

        C_Inquadramento.AzzeraValoriForniti()

        Dim DataCalcolo As Date = _DataCalcolo
        Dim OrarioSvolto As Integer = 0
        Dim NomeMansione120 As String = ""
        Dim OrarioSvoltoGiuridico As Integer = 0 'non tiene conto del part time
        ' The OrarioSvolto filled here is what the placement and every row of this routine record.
        TrovaDatiMansione(_CodiceMansione, NomeMansione120, OrarioSvolto, OrarioSvoltoGiuridico)
        Try ' esclude il calcolo della ricostruzione di carriera se i dati sono errati
            If DataCalcolo = System.DateTime.MinValue Or DataCalcolo.Year <= 1950 Then
                DatoErrore = _DatoErrore & "La data di calcolo ricostruzione di carriera sembra errata"
                Return False
            End If
            If _CodiceMansione < 25 Or _CodiceMansione > 29 Then
                DatoErrore = _DatoErrore & "La mansione è errata, solo deocenti religione "
                Return False
            End If
            ' Unlike the fixed-term routine, the steps carried in come from
            ' _DatiPreruolo.NumeroScatti instead of from the yearly rows.
            C_Inquadramento.ClassePrecedentePosseduta = 0
            C_Inquadramento.CodiceMansionePrecedentePosseduta = _CodiceMansione
            C_Inquadramento.GiorniTotMaturati = _DatiPreruolo.GiorniTotMaturati
            C_Inquadramento.GiorniTotMilitare = _DatiPreruolo.GiorniTotMilitare
            C_Inquadramento.ScattiPrecedentiPosseduti = _DatiPreruolo.NumeroScatti
            If C_Inquadramento.GiorniTotMaturati < 1440 Then ' minori a 4 anni
                Messaggio = _DatoErrore & " Anni Maturati inferiori a 4 - Carriera Non calcolata " & (C_Inquadramento.GiorniTotMaturati \ 360).ToString
                Return False
            End If
            C_Inquadramento.OrarioSvolto = OrarioSvolto
            C_Inquadramento.DataCalcoloRicostruzioneCarriera = _DataCalcolo
            C_Inquadramento.DataRichiestaRicostruzioneCarriera = _DataCalcolo
            C_Inquadramento.CodiceMansioneIngresso = _CodiceMansione
            C_Inquadramento.CalcolaInquadramentoIniziale()
            If C_Inquadramento.InquadramentoInizialeEffettuato = False Then
                DatoErrore = _DatoErrore & "Ricostruzionecarriera Non effettuata"
                Return False ' non riesce a calcolare l'ingresso
            End If

            ' The ad personam amount comes from ClsAdPersonam, fed with the salary data set, the
            ' placement class and the legal months at placement. A failure is only reported, and
            ' the reconstruction goes on with whatever ImpAdpersonam then holds.
            Try
                Dim AnniScatti As Integer = 0
                Dim ClasseCor As Integer = C_Inquadramento.ClasseAssegnataRicostruzione
                Dim c2 As New CNPensSt_26.ClsAdPersonam

                c2.Ds_Stipendi = VbAvvioCarriera.DsStipendi
                c2.Calcola(_DataCalcolo, AnniScatti, ClasseCor, C_Inquadramento.MesiGiuridiciConfermaRuolo, _CodiceMansione)

                C_Inquadramento.ImpAdpersonam = c2.AdPersonam
            Catch ex As Exception
                MostraErrore(ex, "Calcolo Adpersonam", "")
            End Try
            ' Implementa la carriera con adpersonam
            DataCalcolo = C_Inquadramento.DataCalcoloRicostruzioneCarriera
            Dim GiornitotGiuridici As Integer = C_Inquadramento.GiorniTotGiuridiciDataCalcolo ' giorni giuridici utilizzati per calcolare la futura progressione di carriera
            Dim GiorniTotEconomici As Integer = C_Inquadramento.GiorniTotEconomiciDataCalcolo ' giorni economici utilizzati per calcolare la futura progressione di carriera
            Dim AnnoClasse As Integer = C_Inquadramento.ClasseAssegnataRicostruzione
            Dim NomeClasse As String = C_Inquadramento.NomeClasseAssegnataRicostruzione
            Dim MesiMancanentiTot As Integer = C_Inquadramento.MesiMancTot
            Dim MesiMancanentiEcon As Integer = C_Inquadramento.MesiMancEcon
            Dim MesiMancanenti As Integer = C_Inquadramento.MesiMancanti
            Dim AnniNellaClasse As Integer = C_Inquadramento.AnniNellaClasse
            Dim GiorniEconomiciConfermaRuolo As Integer = GiorniTotEconomici
            Dim DataProssimoAumento As Date = C_Inquadramento.DataProssimoCambioClasse
            Dim Adpersonam As Decimal = C_Inquadramento.ImpAdpersonam
            Dim CodiceMotivazione As Integer = 105
            Dim Anni As Integer = 0
            Dim Mesi As Integer = 0
            Dim Giorni As Integer = 0
            Dim AnniEco As Integer = 0
            Dim MesiEco As Integer
            Dim GiorniEco As Integer
            Dim ScattiReali As Integer = 0
            DividiGiorni(GiornitotGiuridici, Anni, Mesi, Giorni, 0)
            DividiGiorni(GiorniTotEconomici, AnniEco, MesiEco, GiorniEco, 0)
            ' Code 1 is below 1900, so the row's school year is found from the date, as with -1.
            SalvaCarriera(_TabellaCarriera, 1, DataCalcolo, _CodiceMansione, AnnoClasse, NomeClasse, Anni, Mesi, Giorni, AnniEco, MesiEco, OrarioSvolto, ScattiReali, Adpersonam, CodiceMotivazione)
            'Implementa la carriera con adpersonam
            Dim GiorniTotali_Carriera As Integer
            Dim Differenza As Integer = 0

            Dim GiorniAdd As Integer = 0

            Dim Fase As Integer = CodiceMotivazione
            Dim NomeClasse105 As String = NomeClasse
            Dim AnnoClasse105 As Integer
            Dim DataCalcoloCor As Date = DataCalcolo
            Dim DataProssimoAumentoDopo96 As Date = DataCalcolo
            Dim MovimentogiuridicoCalcolo As Date = DataCalcoloCor
            If DataCalcolo > #12/31/1995# Then
                GiorniTotali_Carriera = GiornitotGiuridici + GiorniTotEconomici
                DataProssimoAumentoDopo96 = DataCalcoloCor
            Else ' la data di calcolo e` antecedente al 1996
                Fase = 4 ' fase 1 con possesso titolo maturato
                If DataProssimoAumentoDopo96 < DateValue("01/01/1981") Then
                    MsgBar("La data di calcolo iniziale è il 1981", 0)
                    DataProssimoAumentoDopo96 = DateValue("01/01/1981")

                    DiffDate(DataCalcolo, DataProssimoAumentoDopo96, Anni, Mesi, Giorni, 0)
                    GiorniTotali_Carriera += Giorni + Anni * 12 * 30 + Mesi * 30
                    Fase = 141
                End If
                'ricerca la data del prossimo cambio classe economico (primo scatto)
                GiorniTotali_Carriera = GiorniTotali_Carriera + GiorniAdd

                Dim EsitoPosizione As Integer
                ' Same stepping to the end of 1995 as in CalcolaRicostruzioneCarrieraIncaricato,
                ' with the rows tagged with _CodiceMansione and the ad personam amount.
                Do While DataProssimoAumentoDopo96 < #12/31/1995#.AddDays(1)
                    Differenza += 1
                    If Differenza = 1000 Then
                        MsgBox("ERRORE: i calcoli sono errati (precedenti 95)", MsgBoxStyle.Critical, "Attenzione")
                        Exit Do
                    End If
                    If DataProssimoAumentoDopo96 < #12/31/1995# Then
                        If MesiMancanentiTot > 0 Then
                            ' trova anni utili per progressione carriera
                            If MesiMancanentiEcon > 0 And MesiMancanentiEcon < MesiMancanentiTot Then
                                MesiMancanenti = MesiMancanentiEcon
                                Fase = 110
                            Else
                                MesiMancanenti = MesiMancanentiTot
                                Fase = 109
                            End If
                            DataProssimoAumento = DateAdd("m", MesiMancanenti, DataProssimoAumentoDopo96)
                            Fase = 137
                            If DataProssimoAumento > #12/31/1995# Then
                                DataProssimoAumento = #12/31/1995#
                                CalcDiffDate(DataProssimoAumentoDopo96, DataProssimoAumento, Anni, Mesi, Giorni, 0)
                                DiffDate(DataProssimoAumentoDopo96, DataProssimoAumento, Anni, Mesi, Giorni, 0)
                                If Giorni > 15 Then
                                    MesiMancanenti = (Anni * 12) + Mesi + 1
                                Else
                                    MesiMancanenti = (Anni * 12) + Mesi
                                End If
                                Fase = 109
                            End If
                            GiorniAdd = MesiMancanenti * 30
                            GiorniTotali_Carriera = GiorniTotali_Carriera + GiorniAdd
                            DataProssimoAumentoDopo96 = DataProssimoAumento
                            'calcola la progressione per classi giuridico finanziarie
                            EsitoPosizione = 0
                            CalcolaPosizStipGiorni(DataProssimoAumentoDopo96, GiorniTotali_Carriera, GiorniEconomiciConfermaRuolo, _CodiceMansione, AnnoClasse105, NomeClasse105, ScattiReali, MesiMancanentiTot, MesiMancanentiEcon, DataProssimoAumento, EsitoPosizione)
                            If EsitoPosizione = -1 Then NomeClasse105 = "calcolo non fatto"
                            'divido i giorni in anni mesi e giorni
                            DividiGiorni(GiorniTotali_Carriera - GiorniEconomiciConfermaRuolo, Anni, Mesi, Giorni, 0)
                            DividiGiorni(GiorniEconomiciConfermaRuolo, AnniEco, MesiEco, GiorniEco, 0)

                            SalvaCarriera(_TabellaCarriera, 1, DataProssimoAumentoDopo96, _CodiceMansione, AnnoClasse105, NomeClasse105, Anni, Mesi, Giorni, AnniEco, MesiEco, OrarioSvolto, ScattiReali, Adpersonam, Fase)
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
            End If
            ' After 1995 the rows take CodiceMansione_Ricostruzione, not _CodiceMansione.
            ' Calcola_Carriera passes the same value; other callers need the two equal for the
            ' rows to match.
            CalcolaCarrieraDopo96(_TabellaCarriera, DataProssimoAumentoDopo96, DataProssimoAumento, GiorniTotali_Carriera, GiorniEconomiciConfermaRuolo)
            Return True
        Catch Ex As Exception
            MostraErrore(Ex, "Errore nella riscostruzione carriera", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Computes the matured career in three stages. It writes the yearly rows before the
    ''' application year, then a placement at DataCalcolo_Ricostruzione saved with code 105 and its
    ''' ad personam amount. It then adds the post-1995 progression through
    ''' CarrieraBaseDopoInquadramento, which needs that 105 row. Returns False when there are no
    ''' useful rows or yearly rows, when there is no placement, or when the continuation fails.
    ''' </summary>
    Friend Function CalcolaCarriera_Maturata(ByRef TabellaDati As DataTable, Optional ByVal Tipocalcolo As String = "") As Boolean
        Try
            FlagCalcolaCarriera = 0

            Dim FiltroDati As String = "CodiceLavoratore = '" & C_Anagrafe.CodiceDipende & "'"
            _DvDatiUtili.RowFilter = FiltroDati
            If _DvDatiUtili.Count = 0 Then
                DatoErrore = _DatoErrore & "Non Sono Presenti dati utili in memoria"
                Return False
            End If
            ' The year sort stays on the shared view, so CalcolaCarriera_PrecedenteDomanda, which
            ' sets no sort, reads the years in ascending order here.
            _DvDatiUtili.Sort = ("CodiceAnno ASC")
            Dim CodiceAnno As Integer
            Dim CodiceAnnoIniz As Integer
            Dim CodiceAnnoPrec As Integer
            CodiceAnno = _DvDatiUtili(0).Item("CodiceAnno")
            CodiceAnnoIniz = _DvDatiUtili(_DvDatiUtili.Count - 1).Item("CodiceAnno")
            Dim CodiceMansione As Integer = CodiceMansione_Ricostruzione
            Dim GiorniTotaliPrec As Integer = 0
            Dim DataCalcolo As Date = DataCalcolo_Ricostruzione
            Dim DataCorrente As Date = System.DateTime.MinValue
            Dim GiorniTotaliPrecedente As Integer = 0
            If DataCalcolo > DataErrata Then TrovaAnnoScolasticoPerData(DataCalcolo, DataCorrente, System.DateTime.MinValue, CodiceAnno_DomandaRicostruzione, "")

            ' GiorniTotaliPrecedente is passed as the step-count output, so after this call it
            ' holds the number of steps; the placement and ClsAdPersonam receive that count below.
            If Not CalcolaCarriera_PrecedenteDomanda(GiorniTotaliPrec, CodiceAnnoPrec, TabellaDati, CodiceAnno_DomandaRicostruzione, GiorniTotaliPrecedente) Then Return False
            '*************************** primo ciclo *************************

            Dim AnniPrecedenti As Integer
            Dim MesiPrecedenti As Integer
            Dim GiorniPrecedenti As Integer
            DividiGiorni(GiorniTotaliPrec, AnniPrecedenti, MesiPrecedenti, GiorniPrecedenti, 0)
            ' The placement is reset only here, after the yearly rows, because building those rows
            ' does not use it.
            C_Inquadramento.AzzeraValoriForniti() ' azzera ogni volta per evitare problemi
            C_Inquadramento.OrarioSvolto = Oremansione(CodiceMansione_Ricostruzione)
            C_Inquadramento.DataCalcoloRicostruzioneCarriera = DataCalcolo_Ricostruzione
            C_Inquadramento.CodiceAnno_DomandaRicostruzione = CodiceAnno_DomandaRicostruzione
            C_Inquadramento.CodiceMansioneIngresso = CodiceMansione
            C_Inquadramento.ClassePrecedentePosseduta = 0
            C_Inquadramento.CodiceMansionePrecedentePosseduta = CodiceMansione_Ricostruzione
            C_Inquadramento.ScattiPrecedentiPosseduti = GiorniTotaliPrecedente
            C_Inquadramento.GiorniTotMaturati = DatiPreruolo.GiorniTotMaturati
            C_Inquadramento.GiorniTotMilitare = DatiPreruolo.GiorniTotMilitare
            ' Only this routine passes the application year and FlagUsatoGiorniComplessivi to the
            ' placement.
            C_Inquadramento.FlagUsaGiorniComplessivi = DatiPreruolo.FlagUsatoGiorniComplessivi
            If Not C_Inquadramento.CalcolaInquadramentoIniziale() Then
                DatoErrore = _DatoErrore & "Manca l'inquadramento iniziale"
                Return False
            End If

            Try
                Dim ClasseInizio As Integer = C_Inquadramento.ClasseAssegnataRicostruzione
                Dim C2 As New CNPensSt_26.ClsAdPersonam
                C2.Ds_Stipendi = VbAvvioCarriera.DsStipendi
                C2.Calcola(DataCalcolo_Ricostruzione, 0, ClasseInizio, GiorniTotaliPrecedente, CodiceMansione)
                C_Inquadramento.ImpAdpersonam = C2.AdPersonam
            Catch ex As Exception
                MostraErrore(ex, "Calcolo Adpersonam", "")
            End Try
            ' determina la prima classe utile a data di calcolo (cambio classe)
            Dim fase As Integer = 105
            ' SalvaCarriera gets the application year code directly, and the row's years and
            ' months come from the placement's confirmation values.
            SalvaCarriera(TabellaDati, C_Inquadramento.CodiceAnno_DomandaRicostruzione, C_Inquadramento.DataCalcoloRicostruzioneCarriera, C_Inquadramento.CodiceMansioneIngresso, C_Inquadramento.ClasseAssegnataRicostruzione, C_Inquadramento.NomeClasseAssegnataRicostruzione, C_Inquadramento.AnniGiuridiciConfermaRuolo, C_Inquadramento.MesiGiuridiciConfermaRuolo, C_Inquadramento.GiorniGiuridiciConfermaRuolo, C_Inquadramento.AnniEconomiciConfermaRuolo, C_Inquadramento.MesiEconomiciConfermaRuolo, C_Inquadramento.OrarioSvolto, C_Inquadramento.NumeroScatti, C_Inquadramento.ImpAdpersonam, fase, 0)
            Dim GiorniTotaliMaturati As Integer = C_Inquadramento.GiorniTotaliMaturati
            Dim GiorniTotaliEconomicimaturati As Integer = C_Inquadramento.GiorniEconomiciConfermaRuolo

            ' Must follow the save above, since it fails when no 105 row is found.
            If Not CarrieraBaseDopoInquadramento(TabellaDati, C_Inquadramento) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcolo Carriera SEnza Ruolo", "Carriera")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Appends one career row for the worker of C_Anagrafe and returns True. It returns False when
    ''' a row already exists with the same date and code, when the first row on that date has code
    ''' 105, or when adding fails. The totals on the row are derived here from the years and months
    ''' passed in.
    ''' </summary>
    Public Function SalvaCarriera(ByRef TabellaDati As DataTable, ByVal CodiceAnno As Integer, ByVal DataCalcolo As Date, ByVal CodiceMansione As Integer, ByVal AnnoClasse As Integer, ByVal NomeClasse As String, ByVal AnniGiuridici As Integer, ByVal MesiGiuridici As Integer, ByVal GiorniGiuridici As Integer, ByVal AnniEconomici As Integer, ByVal MesiEconomici As Integer, ByVal OrarioSvolto As Integer, ByVal Scatti As Integer, ByVal Adpersonam As Decimal, ByVal CodiceMotivazione As Integer, Optional ByVal Stato As Integer = 0) As Boolean
        ' Uses the invariant month/day/year literal that DataTable expressions expect, and
        ' compares the code as a quoted string.
        Dim Rigadatitab() As DataRow = TabellaDati.Select("CodiceDipende = '" & C_Anagrafe.CodiceDipende & "'  and DataCorrente =#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and CodiceMOtivazione = '" & CodiceMotivazione & "'")
        If Rigadatitab.Length > 0 Then
            Return (False)
        Else
            Rigadatitab = TabellaDati.Select("CodiceDipende = '" & C_Anagrafe.CodiceDipende & "'  and DataCorrente =#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#")
            If Rigadatitab.Length > 0 Then
                If Rigadatitab(0).Item("CodiceMotivazione") = 105 Then
                    Return (False)
                End If
            End If
        End If
        Dim GiorniTotali_Carriera As Integer
        ' Holds months despite its name: legal plus economic. For example, 3 years 5 months plus 2
        ' years 9 months give 74 months, written as 6 total years and 2 total months; days are not
        ' included.
        GiorniTotali_Carriera = MesiGiuridici + MesiEconomici + (AnniEconomici + AnniGiuridici) * 12
        Dim AnniGiuridic As Integer = GiorniTotali_Carriera \ 12
        GiorniTotali_Carriera = GiorniTotali_Carriera Mod 12

        Dim CorrettoreOreMansione As Integer = 0
        Try
            Dim _CodiceDipende As String = C_Anagrafe.CodiceDipende
            Dim _NomeMotivazione As String = TrovaNomeMotivazione(CodiceMotivazione)
            Dim _LivelloStipendio As Integer = LivelloStipendio(CodiceMansione)
            Dim ClasseDescritta As String = NomeClasse
            Dim _Nomemansione As String = TrovaNomeMansione(CodiceMansione, CorrettoreOreMansione)
            Dim Rigadati As DataRow = TabellaDati.NewRow
            Dim _CodiceAnno As Integer = -1
            Dim _NumeroRiga As Integer
            Dim AnnoScolastico As String = ""
            Dim DataInizio As Date
            Dim DataFine As Date
            ' Codes below 1900, such as the -1 and 1 passed by callers, trigger a lookup of the
            ' school year containing the date; otherwise the given code is kept and only the
            ' year's name is looked up.
            If CodiceAnno < 1900 Then
                DataInizio = System.DateTime.MinValue
                DataFine = System.DateTime.MinValue
                TrovaAnnoPerData(DataCalcolo, DataInizio, DataFine, _CodiceAnno, AnnoScolastico)
            Else
                _CodiceAnno = CodiceAnno
                DataFine = System.DateTime.MinValue
                DataInizio = System.DateTime.MinValue
                TrovaAnnoPerCodice(CodiceAnno, DataFine, DataInizio, AnnoScolastico)
            End If
            _NumeroRiga = 0 ' serve solo per la routine che progressivizza il numero riga
            ' The row number written below is whatever AggiungiNumeroRiga leaves in _NumeroRiga
            ' for this worker and table.
            AggiungiNumeroRiga(_CodiceDipende, TabellaDati, _NumeroRiga, False)
            With Rigadati
                .Item("CodiceAnno") = _CodiceAnno
                .Item("NUmeroRiga") = _NumeroRiga
                .Item("CodiceDipende") = _CodiceDipende
                .Item("Datacorrente") = DataCalcolo
                .Item("CodiceMOtivazione") = CodiceMotivazione
                .Item("C_Motivazione") = _NomeMotivazione
                .Item("CodiceMansioneStipendio") = CodiceMansione
                .Item("CodiceMansioneFunzione") = CodiceMansione
                .Item("C_MansioneStipendio") = _Nomemansione
                .Item("C_MansioneFunzione") = _Nomemansione
                .Item("AnnoClasseStip") = AnnoClasse
                .Item("NomeClasseStip") = ClasseDescritta
                .Item("ScattoStip") = Scatti
                .Item("AnniTotali") = AnniGiuridic
                .Item("MesiTotali") = GiorniTotali_Carriera
                .Item("GiorniTotali") = 0
                .Item("AnniGiuridici") = AnniGiuridici
                .Item("MesiGiuridici") = MesiGiuridici
                .Item("GiorniGiuridici") = GiorniGiuridici
                .Item("AnniEconomici") = AnniEconomici
                .Item("MesiEconomici") = MesiEconomici
                ' OreMansione receives the value TrovaNomeMansione filled in, while OreFatte gets
                ' the hours passed in.
                .Item("OreMansione") = CorrettoreOreMansione
                .Item("OreFatte") = OrarioSvolto
                .Item("AnnoSColastico") = AnnoScolastico
                .Item("ImportoAdpersonam") = Adpersonam
                .Item("LivelloStipendio") = _LivelloStipendio
                ' Uses 360/30 arithmetic: 5 years 3 months 10 days store 1900 legal days. Economic
                ' days ignore any day part.
                .Item("GiorniTot_Giuridici") = AnniGiuridici * 360 + MesiGiuridici * 30 + GiorniGiuridici
                .Item("GiorniTot_Economici") = AnniEconomici * 360 + MesiEconomici * 30
            End With
            TabellaDati.Rows.Add(Rigadati)
            Return True
        Catch ex As System.Data.ConstraintException
            MostraErrore(ex, "Salvataggio carriera", "")
        Catch ex As Exception
            Dim DettaglioErrore As String = ex.ToString
            MostraErrore(ex, "Salvataggio carriera", "")
        End Try
        Return False

    End Function
    ''' <summary>
    ''' Decides whether a reconstruction can be computed at DataRic from the worker's useful years.
    ''' The school year of the date is checked, or the last documented year when the date lies
    ''' beyond them. That year must be useful for the career and have at least 18 hours (12 when
    ''' RagioniStrutturali is set), and it must not be among the first four years in the table.
    ''' </summary>
    Friend Function ValutaPossibilitaRicostruzione(ByVal DataRic As Date, ByVal TabellaDati As DataTable) As Boolean
        ' verifica l'anno della data di ricostruzione della carriera
        Dim CodiceAnno As Integer
        Dim DataInizioScol As Date
        Dim AnnoScolastico As String = ""
        Dim DvTabDati As DataView
        Dim Riga As Integer
        If DataRic = System.DateTime.MinValue Then Return False 'data errata
        If TabellaDati.Rows.Count = 0 Then Return False ' mancano i dati utili

        DataInizioScol = DataRic
        ' Only the year code and name are needed, so Nothing is passed for the two dates.
        TrovaAnnoScolasticoPerData(DataInizioScol, Nothing, Nothing, CodiceAnno, AnnoScolastico)
        DvTabDati = New DataView(TabellaDati)
        DvTabDati.Sort = ("CodiceAnno ASC")
        ' Find needs the view sorted on CodiceAnno; -1 means the year has no row.
        Riga = DvTabDati.Find(CodiceAnno)
        If Riga < 0 Then
            ' A missing year earlier than the last documented one is refused; a later year uses
            ' the last row, as service continuing past the documents.
            Dim ContaAccoda As Integer = DvTabDati(DvTabDati.Count - 1).Item("CodiceAnno")
            If CodiceAnno < ContaAccoda Then
                Return False
            Else
                Riga = DvTabDati.Count - 1 'posizione di servizio successiva alla documentazione disponibile
            End If
        End If

        If DvTabDati(Riga).Item("AnnoUtile_Carriera") = False Then
            DatoErrore = _DatoErrore & " Anno non valido per la carriera"
            Return False
        End If
        If (DvTabDati(Riga).Item("RagioniStrutturali") = False) And (DvTabDati(Riga).Item("OrarioSvolto") < 18) Then
            DatoErrore = _DatoErrore & " Orario di lavoro inferiore a 18"
            Return False
        End If
        If (DvTabDati(Riga).Item("RagioniStrutturali") = True) And (DvTabDati(Riga).Item("OrarioSvolto") < 12) Then
            Return False
        End If

        ' Rows are in year order, so an index of 3 or less means fewer than four documented years
        ' precede the year checked; a year at index 4 passes.
        If Riga < 4 Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Fills DatiPreruolo.Anni and Mesi with the preruolo service up to _DataCalcolo, taken either
    ''' from years and months of valid service or from total days. Returns True when the years reach
    ''' four; exceptions are reported and give False.
    ''' </summary>
    Friend Function ControllaDatiPreruolo(ByVal Tab_datiUtili As DataTable, ByVal _DataCalcolo As Date) As Boolean
        Try
            If Tab_datiUtili.Rows.Count <= 0 Then Return False

            DatiPreruolo.Anni = 0
            DatiPreruolo.Mesi = 0
            DatiPreruolo.Giorni = 0
            ' Without the total-days flag, years and months come straight from
            ' ValutaMesiValidiPreruolo.
            If Not DatiPreruolo.FlagUsatoGiorniComplessivi Then
                Dim AnniSuperatialG As Integer
                Dim MesiSostegno As Integer
                Dim DataSostegno As Date = DataErrata
                ValutaMesiValidiPreruolo(C_Anagrafe.CodiceDipende, AnniSuperatialG, MesiSostegno, DataSostegno, _DataCalcolo)
                DatiPreruolo.Anni = AnniSuperatialG
                DatiPreruolo.Mesi = MesiSostegno
            Else
                Dim Anni As Integer
                Dim Mesi As Integer
                Dim Giorni As Integer
                Dim GiorniComplessivi As Integer
                Dim DataSostegno As Date = DataErrata
                ValutaGiorniComplessivi_DatiUtili(C_Anagrafe.CodiceDipende, Anni, Mesi, Giorni, GiorniComplessivi, DataSostegno, _DataCalcolo)
                ' Only the day part is recounted. It is added to the reconstruction date from
                ' C_Anagrafe, the months between the two dates replace Mesi, and the day of the
                ' month reached decides rounding. For example, from 1 September, 50 days reach 21
                ' October, Mesi is 1, and 21 being over 15 makes it 2.
                DataSostegno = C_Anagrafe.DataCalcoloRicostruzioneCarriera
                Dim DataPross As Date = DataSostegno.AddDays(Giorni)
                Mesi = CInt(DateDiff("M", C_Anagrafe.DataCalcoloRicostruzioneCarriera, DataPross))
                Giorni = DataPross.Day
                DatiPreruolo.GiorniTotComplessivi = GiorniComplessivi
                If Giorni > 15 Then
                    Mesi += 1
                    ' A month count above 12 becomes 0 and adds one year.
                    If Mesi > 12 Then
                        Mesi = 0
                        Anni += 1
                    End If
                End If
                DatiPreruolo.Anni = Anni
                DatiPreruolo.Mesi = Mesi
            End If
            ' Four years is the minimum, the same as the 1440-day check used by the placement
            ' routines.
            If DatiPreruolo.Anni < 4 Then Return False
            Return True
        Catch ex As Exception
            MostraErrore(ex, "ControllaDatiPreruolo", "")
        End Try
        Return False

    End Function
    ''' <summary>
    ''' Writes one row per school year from _CodiceAnno_DomandaRicostruzione on, starting from the
    ''' legal and economic days given. Each row's legal and economic time and class come from
    ''' running totals, and steps are counted from part-time years.
    ''' </summary>
    Friend Function CalcolaCarriera_SuccessivaDomanda(ByVal _DataCor As Date, ByVal _CodiceMansioneCor As Integer, ByRef _Tab_Carriera As DataTable, ByVal _CodiceAnno_DomandaRicostruzione As Integer, ByVal _GiorniTotaliGiuri As Integer, ByVal _GiorniTotaliEcon As Integer, Optional ByVal Tipocalcolo As String = "") As Boolean
        ' inserisce gli anni utili successivi alla domanda di ricostruzione
        Dim FiltroDati As String = "CodiceLavoratore = '" & C_Anagrafe.CodiceDipende & "' and CodiceAnno >= '" & _CodiceAnno_DomandaRicostruzione & "'"
        _DvDatiUtili.RowFilter = Nothing
        _DvDatiUtili.RowFilter = FiltroDati
        _DvDatiUtili.Sort = ("CodiceAnno ASC")
        Dim AnniEconomiciTOt As Integer
        Dim MesiEconomiciTOt As Integer
        Dim GiorniEconomiciTot As Integer
        Dim AnniGiuridiciTOt As Integer
        Dim MesiGiuridiciTOt As Integer
        Dim GiorniGiuridiciTot As Integer
        Dim AnnoClasseStorico As Integer
        Dim NomeClasseStorico As String
        Dim mansione120 As Integer
        If _DvDatiUtili.Count = 0 Then
            DatoErrore = _DatoErrore & "Non Sono Presenti dati utili in memoria"
            Return False
        End If
        ' recupera la classe economica a data domanda ricostruzione
        AnnoClasseStorico = -1
        NomeClasseStorico = ""
        ' The class at the application date is first found with zero legal years; later class
        ' changes are compared against it.
        If _DataCor < #12/31/1995# Then ' con il CCNL 1996 le norme si sono consolidate
            TrovaClassePrima95(_DataCor, _CodiceMansioneCor, AnniGiuridiciTOt, NomeClasseStorico, AnnoClasseStorico, -1, -1)
        Else
            TrovaClasseDopo95(_DataCor, AnniGiuridiciTOt, NomeClasseStorico, AnnoClasseStorico, -1)
        End If
        Dim NomeClassePrecedente As String = NomeClasseStorico
        Dim MesiScatti As Integer = 0
        Dim NumeroScatti As Integer = 0
        Dim GiorniIncarichiTot As Integer = 0
        Dim AnniParziali As Integer = 0
        Dim GiorniTotIncarichi As Integer
        Dim GiorniDetratti As Integer
        Dim MesiUtili As Integer
        Dim pres_Old_Mansione As Boolean
        ' calcola i mesi utili in carriera
        Dim ii As Integer = 0
        ' The days and months are read from row ii before the index moves on, so each written row
        ' adds the months of the row before it. The loop runs Count-1 times, so the first row is
        ' read only for its months.
        While ii < _DvDatiUtili.Count - 1
            GiorniTotIncarichi = _DvDatiUtili(ii).Item("GiornitotIncarichi")
            GiorniDetratti = _DvDatiUtili(ii).Item("GiornitotDetratti")
            MesiUtili = _DvDatiUtili(ii).Item("MesiUtili_Carriera")
            ii += 1
            _CodiceMansioneCor = -1
            pres_Old_Mansione = False
            Dim OrarioSvolto As Integer = _DvDatiUtili(ii).Item("OrarioSvolto")
            ' attribuisce la mansione svolta se incarico oppure la mansione se di ruolo
            Dim MansioneDiPart As Integer = -1
            _CodiceMansioneCor = CInt(_DvDatiUtili(ii).Item("CodiceMansione"))
            ' -1 falls back to CodiceMansione_Ricostruzione.
            If _CodiceMansioneCor = -1 Then _CodiceMansioneCor = CodiceMansione_Ricostruzione
            If (_DvDatiUtili(ii).Item("PossessoTitolo") = False Or _DvDatiUtili(ii).Item("ScuolaStatale") = False) Then ' anno non utilizzabile (titolo o scuola statale)
                Continue While
            End If
            If _CodiceMansioneCor = 25 AndAlso CodiceMansione_Ricostruzione = 27 Then
                Continue While
            End If
            Dim OrePiena120 As Integer = LivelloStipendio(_CodiceMansioneCor)
            Dim NomeMansione86 As String = TrovaNomeMansione(_CodiceMansioneCor, MansioneDiPart)
            Dim DataInizioAnnoScolastico As Date = System.DateTime.MinValue
            Dim DataFineAnnoScolastico As Date = System.DateTime.MinValue
            Dim CodiceAnno As Integer = CInt(_DvDatiUtili(ii).Item("CodiceAnno"))
            TrovaAnnoPerCodice(CodiceAnno, DataInizioAnnoScolastico, DataFineAnnoScolastico, "")
            Dim NomeMansione120 As String = ""
            TrovaDatiMansione(_CodiceMansioneCor, NomeMansione120, MansioneDiPart, mansione120)
            ' A year below the mansione's hours splits its month-days two thirds legal and one
            ' third economic: 12 months give 360 days, 240 legal and 120 economic. Such years also
            ' add 12 months toward a step, while a full year counts wholly as legal and clears the
            ' step months.
            If OrarioSvolto < MansioneDiPart Then
                _GiorniTotaliGiuri += ((MesiUtili * 30 * 2) / 3)
                _GiorniTotaliEcon += ((MesiUtili * 30) / 3)
                AnniParziali += 1
                MesiScatti += 12
                GiorniIncarichiTot += GiorniTotIncarichi
                pres_Old_Mansione = False
            Else ' un altro anno utile per la carriera giuridica
                pres_Old_Mansione = True
                _GiorniTotaliGiuri += MesiUtili * 30
                GiorniIncarichiTot = 0
                MesiScatti = 0
            End If
            DividiGiorni(_GiorniTotaliGiuri, AnniGiuridiciTOt, MesiGiuridiciTOt, GiorniGiuridiciTot, 0)
            DividiGiorni(_GiorniTotaliEcon, AnniEconomiciTOt, MesiEconomiciTOt, GiorniEconomiciTot, 0)
            Dim PosizEcon As Integer = -1
            ' Two part-time years in a row reach 24 months and give one step with code 231; a full
            ' year between them clears the count.
            If MesiScatti >= 24 Then ' ogni 24 mesi uno scatto
                NumeroScatti += 1
                MesiScatti = MesiScatti - 24
                PosizEcon = 231
            End If
            Dim CodiceMotivazione As Integer = _DvDatiUtili(ii).Item("CodiceMotivazione")
            ' Same code choice as in CalcolaCarriera_PrecedenteDomanda.
            If PosizEcon <= 0 Then
                If _DvDatiUtili(ii).Item("AnnoUtile_Carriera") = True Then
                    If _DvDatiUtili(ii).Item("GiornitotIncarichi") <= 0 Then
                        PosizEcon = 233 ' anno utile senza giorni di incarico
                    Else
                        If CodiceMotivazione = 230 Then
                            PosizEcon = 230
                        Else
                            PosizEcon = 232
                        End If
                    End If
                Else
                    PosizEcon = _DvDatiUtili(ii).Item("CodiceMotivazione")
                End If
            End If
            ' The class is looked up again only after a full year, from the fixed _DataCor and the
            ' new legal years, so only a change in legal years can change it.
            If pres_Old_Mansione Then
                If _DataCor < #12/31/1995# Then
                    TrovaClassePrima95(_DataCor, _CodiceMansioneCor, AnniGiuridiciTOt, NomeClasseStorico, AnnoClasseStorico, -1, -1)
                Else
                    TrovaClasseDopo95(_DataCor, AnniGiuridiciTOt, NomeClasseStorico, AnnoClasseStorico, -1)
                End If
                If NomeClassePrecedente <> NomeClasseStorico Then ' cambio classe: gli scatti ripartono
                    NomeClassePrecedente = NomeClasseStorico
                    NumeroScatti = 0
                End If
            End If
            ' Each row is dated at the start of its school year and carries the year code, so
            ' SalvaCarriera keeps that code instead of looking it up.
            SalvaCarriera(_Tab_Carriera, CodiceAnno, DataInizioAnnoScolastico, _CodiceMansioneCor, AnnoClasseStorico, NomeClasseStorico, AnniGiuridiciTOt, MesiGiuridiciTOt, GiorniGiuridiciTot, AnniEconomiciTOt, MesiEconomiciTOt, OrarioSvolto, NumeroScatti, 0, PosizEcon)
            GiorniTotIncarichi = 0
            GiorniDetratti = 0
            MesiUtili = 0
        End While
        Return True
    End Function

    ''' <summary>
    ''' Dates at or before this value count as missing: CalcolaCarriera looks up a school year only
    ''' for later dates, and CalcolaCarrieraDopo96 writes it to mark a recovery date as used.
    ''' </summary>
    Friend Const DataErrata As Date = #1/1/1900#
    ''' <summary>
    ''' Initial value of both title-possession dates.
    ''' </summary>
    Friend Const DataErrataTitolo As Date = #1/1/3000#

End Class
