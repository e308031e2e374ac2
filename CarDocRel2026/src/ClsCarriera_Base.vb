' Builds an employee's career timeline as rows in a DataTable supplied by the caller, starting
' from an initial placement (inquadramento) and moving forward class by class.
' Calcola_RicostruzioneCarriera_Base checks the date and mansione, runs a new
' ClsInquadamentoInizialeReligione, writes the starting row with motivation code 105, walks any
' period before 1996 and then passes its running totals to CalcolaCarrieraDopo96.
' CarrieraBaseDopoInquadramento instead resumes from an existing code-105 row and an inquadramento
' already computed. Both entry points must set the C_Inquadramento and
' CodiceMansione_Ricostruzione fields first, because CalcolaCarrieraDopo96 reads them. Every row
' goes through SalvaCarriera, which counts days at 30 per month and 360 per year.
Imports System.Data.OleDb
Public Class ClsCarriera_Base
    Friend ValoreErrato As Integer = -2300
    ''' <summary>
    ''' Each failing check in the entry points fills this with _DatoErrore plus a reason; callers
    ''' read it after a False result.
    ''' </summary>
    Friend DatoErrore As String = ""
    ''' <summary>
    ''' Only the under-four-years check in Calcola_RicostruzioneCarriera_Base writes here, so that
    ''' outcome must be read from this field and not from DatoErrore.
    ''' </summary>
    Friend Messaggio As String = 0
    Dim _DatoErrore As String = "Carriera Incaricato: "
    Friend CodiceDipende As String = "NESSUNO"
    Friend DatiPreruolo As ClsDatiPreruolo
    ''' <summary>
    ''' Both entry points set this before CalcolaCarrieraDopo96 runs, because that method reads
    ''' DataRecuperoAnzianita and OrarioSvolto from this field rather than from a parameter.
    ''' </summary>
    Friend C_Inquadramento As ClsInquadamentoInizialeReligione
    ''' <summary>
    ''' Only the constructor touches this table in this class; every calculation method writes into
    ''' the DataTable passed to it.
    ''' </summary>
    Friend TabCarrieraBase As New DataTable("TabCarrieraBase")
    ''' <summary>
    ''' Mansione code stamped on every row that CalcolaCarrieraDopo96 writes; it comes from the
    ''' code-105 row or from the caller's argument, depending on the entry point.
    ''' </summary>
    Friend CodiceMansione_Ricostruzione As Integer


    Sub New()
        Try
            Dim Tab As New ClsTabelle
            ' ClsTabelle.CreaTabellaCarrieraBase builds the columns of TabCarrieraBase; a failure
            ' is only shown through MostraErrore and the constructor still completes.
            Tab.CreaTabellaCarrieraBase(TabCarrieraBase)
        Catch ex As Exception
            MostraErrore(ex, "Creazione Tabelle", "Apertura Carriera_Calcolo")
        End Try

    End Sub
    ''' <summary>
    ''' Resumes a career from an inquadramento computed elsewhere: the table needs a row with
    ''' motivation code 105 and InquadramentoInizialeEffettuato must be set, then it continues from
    ''' the inquadramento's calculation date and totals. Returns False for an empty table, a missing
    ''' 105 row or an inquadramento not done; otherwise returns the result of CalcolaCarrieraDopo96.
    ''' </summary>
    Friend Function CarrieraBaseDopoInquadramento(ByRef _TabellaCarriera As DataTable, ByVal C_Inquadramento As ClsInquadamentoInizialeReligione) As Boolean
        Dim DataCalcolo As Date
        Dim DataCalcolo_Old As Date
        Dim GiorniTotaliGiuridici As Integer
        Dim GiorniEconomici As Integer
        Dim DataProssimaClasse_Old As Date
        Dim GiorniTotaliGiuridici_Old As Integer
        Dim DataProssimaClasse As Date
        Dim DataProssimoCambio As Date
        Dim GiorniEcoClasse As Integer
        Dim AumentiPrima2000 As Integer 'da aggiungere ai giorni economici
        Dim EconomiciEcoClasse As Integer
        Dim GiorniEcoProssimaClasse As Integer
        Dim AumentiPrima2000ProssimaClasse As Integer
        Dim GiorniProssimaClasse As Integer
        Dim FlagPrimaProssimaClasse As Boolean
        If _TabellaCarriera.Rows.Count <= 0 Then Return False
        Dim Vistacarriera As New DataView(_TabellaCarriera)
        ' Find searches only the sort column, so this sort is what lets the next line locate the
        ' code-105 row; Find gives -1 when no such row exists.
        Vistacarriera.Sort = "CodiceMotivazione ASC"
        Dim NumRiga As Integer = Vistacarriera.Find(105)
        If NumRiga < 0 Then Return False
        ' The field is set only after the 105 row is found; the parameter has the same name, so
        ' Me. is needed to reach the field.
        Me.C_Inquadramento = C_Inquadramento
        ' The mansione of the starting row becomes the one used for every later row.
        CodiceMansione_Ricostruzione = Vistacarriera(NumRiga)("CodiceMansioneStipendio")
        ' calcolo l'anno con decorrenza della prossima classe
        If Not C_Inquadramento.InquadramentoInizialeEffettuato Then
            DatoErrore = _DatoErrore & "Ricostruzionecarriera Non effettuata"
            Return False
        End If
        ' The running date starts at the inquadramento's calculation date, and the days passed on
        ' are its juridical and economic totals at that date.
        DataCalcolo = C_Inquadramento.DataCalcoloRicostruzioneCarriera
        DataCalcolo_Old = DataCalcolo
        GiorniTotaliGiuridici_Old = 0
        DataProssimaClasse = DataCalcolo
        DataProssimoCambio = C_Inquadramento.DataProssimoCambioClasse
        DataProssimaClasse_Old = DataProssimaClasse
        GiorniEcoClasse = C_Inquadramento.GiorniTotEconomiciDataCalcolo
        GiorniProssimaClasse = C_Inquadramento.GiorniTotGiuridiciDataCalcolo
        EconomiciEcoClasse = GiorniEcoClasse
        AumentiPrima2000 = 0
        ' When the calculation date is before 1996, CalcolaCarrieraPrima96 is called and its
        ' result is not checked; CalcolaCarrieraDopo96 then refuses the date and False is returned.
        If DataCalcolo > #12/31/1995# Then
            ' The total passed on includes the economic days, and CalcolaCarrieraDopo96 subtracts
            ' Giornieconomici again when it splits out the juridical part of each row. Example:
            ' 3600 juridical days plus 180 economic days go in as 3780.
            GiorniTotaliGiuridici_Old = GiorniProssimaClasse + EconomiciEcoClasse
            DataCalcolo_Old = DataProssimaClasse
        Else
            CalcolaCarrieraPrima96(_TabellaCarriera, C_Inquadramento)
        End If
        ' DataProssimoCambio sets the first step: before its loop, CalcolaCarrieraDopo96 compares
        ' it with the inquadramento's DataRecuperoAnzianita.
        Return CalcolaCarrieraDopo96(_TabellaCarriera,
                              DataCalcolo_Old,
                              DataProssimoCambio,
                              GiorniTotaliGiuridici_Old,
                              EconomiciEcoClasse)
    End Function
    ''' <summary>
    ''' Full reconstruction: checks date and mansione, rounds the pre-service days, runs a new
    ''' ClsInquadamentoInizialeReligione, writes the code-105 starting row, steps through any period
    ''' before 1996 and then continues with CalcolaCarrieraDopo96. Returns False on rejected input,
    ''' a failed inquadramento or an exception; otherwise True, whatever CalcolaCarrieraDopo96
    ''' returns.
    ''' </summary>
    Friend Function Calcola_RicostruzioneCarriera_Base(ByRef _TabellaCarriera As DataTable, ByVal _DataCalcolo As Date, ByVal _CodiceMansione As Integer, ByVal _DatiPreruolo As ClsDatiPreruolo) As Boolean
        Dim DataCalcolo As Date = _DataCalcolo
        Dim OrarioDiLavoro As Integer = 0
        CodiceMansione_Ricostruzione = _CodiceMansione
        Try
            ' controlli data e mansione
            TrovaDatiMansione(_CodiceMansione, "", OrarioDiLavoro, 0)
            C_Inquadramento = New ClsInquadamentoInizialeReligione
            ' A Date left at Nothing holds the default value in year 1, so the year test alone
            ' also catches it; both failures set DatoErrore.
            If DataCalcolo = Nothing Or DataCalcolo.Year <= 1950 Then
                DatoErrore = _DatoErrore & "La data di calcolo ricostruzione di carriera sembra errata"
                Return False
            End If
            ' Only mansione codes 25 to 29 inclusive pass.
            If _CodiceMansione < 25 Or _CodiceMansione > 29 Then
                DatoErrore = _DatoErrore & "La mansione è errata, solo deocenti religione "
                Return False
            End If

            '----- leggo i dati di inquadramento precedenti
            Dim AnniMaturati As Integer = _DatiPreruolo.GiorniTotMaturati \ 30
            If _DatiPreruolo.GiorniTotMaturati Mod 30 > 15 Then AnniMaturati += 1

            With C_Inquadramento
                .ClassePrecedentePosseduta = 0
                .CodiceMansionePrecedentePosseduta = _CodiceMansione
                .GiorniTotMaturati = AnniMaturati * 30
                .GiorniTotMilitare = _DatiPreruolo.GiorniTotMilitare
                .ScattiPrecedentiPosseduti = _DatiPreruolo.NumeroScatti
                .FlagUsaGiorniComplessivi = _DatiPreruolo.FlagUsatoGiorniComplessivi
            End With
            ' The minimum after rounding is four 360-day years, 1440 days. 1430 days round up to
            ' 1440 and pass; 1425 days stay at 1410 and fail. This path sets Messaggio, not
            ' DatoErrore.
            If C_Inquadramento.GiorniTotMaturati < 4 * 360 Then
                Messaggio = _DatoErrore & " Anni Maturati inferiori a 4 - Carriera Non calcolata " & (C_Inquadramento.GiorniTotMaturati \ 360).ToString
                Return False
            End If
            C_Inquadramento.OrarioSvolto = OrarioDiLavoro
            ' The same date serves as both calculation date and request date of the reconstruction
            ' before CalcolaInquadramentoIniziale runs.
            C_Inquadramento.DataCalcoloRicostruzioneCarriera = DataCalcolo
            C_Inquadramento.DataRichiestaRicostruzioneCarriera = DataCalcolo
            C_Inquadramento.CodiceMansione(False) = _CodiceMansione
            C_Inquadramento.CalcolaInquadramentoIniziale()
            If Not C_Inquadramento.InquadramentoInizialeEffettuato Then
                DatoErrore = _DatoErrore & "Ricostruzionecarriera Non effettuata"
                Return False
            End If
            ' ho fatto l'inquadramento e lo salvo
            '------- salvo la carriera con i dati dell'inquadramento
            '--------------------------------------------
            DataCalcolo = C_Inquadramento.DataCalcoloRicostruzioneCarriera
            Dim GiorniGiuridici As Integer = C_Inquadramento.GiorniTotGiuridiciDataCalcolo
            Dim GiorniEconomici As Integer = C_Inquadramento.GiorniTotEconomiciDataCalcolo
            Dim ClasseCarriera As Integer = C_Inquadramento.ClasseAssegnataRicostruzione
            Dim NomeCarriera As String = C_Inquadramento.NomeClasseAssegnataRicostruzione
            Dim MesiMancantiTotali As Integer = C_Inquadramento.MesiMancTot
            Dim MesiMancantiEconomici As Integer = C_Inquadramento.MesiMancEcon
            Dim MesiMancantiInquadramento As Integer = C_Inquadramento.MesiMancanti
            Dim AnniMaturati_Tra_Classi As Integer = C_Inquadramento.AnniNellaClasse
            Dim AumentiGiorniEconomici As Integer = GiorniEconomici
            Dim DataComplessivoAumento As Date = C_Inquadramento.DataProssimoCambioClasse
            Dim ImportoAdpersonam As Decimal = C_Inquadramento.ImpAdpersonam
            Dim CodiceMotivazione As Integer
            Dim OrarioSvolto As Integer
            Dim AnniAumentoScatto As Integer
            Dim GiorniAumentoScatto As Integer
            Dim CodiceMotivazione_Prec As Integer
            Dim CodAumentoScatto As Integer
            Dim NumeroScatti As Integer
            Dim Conta As Integer
            Dim AnniRicostr As Integer
            Dim MeseRicostr As Integer
            Dim GiorniRicostr As Integer
            Dim AnniRicostrEcon As Integer
            Dim MeseRicostrEcon As Integer
            Dim GiorniRicostrEcon As Integer
            Dim GiorniAumentoScattoOld As Integer
            Dim NomeCarrieraOld As String
            Dim GiorniTotaliGiuridici_Old As Integer
            Dim DataCalcoloOld As Date
            Dim DataCalcoloMotivazione As Date
            Dim DataNextCalcoloMotivazione_old As Date
            Dim AnniTrascorsi As Integer
            Dim MesiTrascorsi As Integer
            Dim GiorniTrascorsi As Integer
            Dim GiorniResto As Integer
            Dim ClasseCalcolata As Integer
            OrarioSvolto = OrarioDiLavoro
            AnniRicostr = 0
            MeseRicostr = 0
            GiorniRicostr = 0
            AnniRicostrEcon = 0
            MeseRicostrEcon = 0
            GiorniRicostrEcon = 0
            NumeroScatti = 0
            DividiGiorni(GiorniGiuridici, AnniRicostr, MeseRicostr, GiorniRicostr, False)
            DividiGiorni(GiorniEconomici, AnniRicostrEcon, MeseRicostrEcon, GiorniRicostrEcon, False)

            CodiceMotivazione = 105
            ' The first row written is the code-105 row; CarrieraBaseDopoInquadramento looks for
            ' it later, and SalvaCarriera checks for it by date. CodiceAnno 1 is below 1900, so
            ' the school year is looked up from the date.
            SalvaCarriera(_TabellaCarriera, 1, DataCalcolo, _CodiceMansione, ClasseCarriera, NomeCarriera,
                               AnniRicostr, MeseRicostr, GiorniRicostr,
                               AnniRicostrEcon, MeseRicostrEcon, OrarioSvolto,
                               NumeroScatti, ImportoAdpersonam, CodiceMotivazione)

            Conta = 0
            GiorniAumentoScattoOld = 0
            NomeCarrieraOld = NomeCarriera
            DataCalcoloOld = DataCalcolo
            DataCalcoloMotivazione = DataCalcolo
            DataNextCalcoloMotivazione_old = DataCalcoloOld
            ' From 1996 on, no pre-1996 rows are written: the running totals and the
            ' inquadramento's DataProssimoCambioClasse go straight to CalcolaCarrieraDopo96.
            If DataCalcolo > #12/31/1995# Then
                GiorniTotaliGiuridici_Old = GiorniGiuridici + AumentiGiorniEconomici
                DataCalcoloMotivazione = DataCalcoloOld
            Else
                ' riscostruisco carriera
                GiorniTotaliGiuridici_Old = GiorniGiuridici + AumentiGiorniEconomici
                CodiceMotivazione = 4
                ' Day and month are both 01, so the parse gives the same date under either
                ' day/month order. An earlier start is moved up to 1981, and the skipped span is
                ' counted at 360 days per year and 30 per month; for example, 2 years, 3 months
                ' and 10 days add 820 days.
                If DataCalcoloMotivazione < DateValue("01/01/1981") Then
                    MsgBar("La data di calcolo iniziale è il 1981", 0)
                    DataCalcoloMotivazione = DateValue("01/01/1981")
                    DiffDate(DataCalcolo, DataCalcoloMotivazione, AnniTrascorsi, MesiTrascorsi, GiorniTrascorsi, 0)
                    GiorniTotaliGiuridici_Old = GiorniTotaliGiuridici_Old + GiorniTrascorsi + AnniTrascorsi * 12 * 30 + MesiTrascorsi * 30
                    CodiceMotivazione = 141
                End If
                GiorniTotaliGiuridici_Old += GiorniAumentoScattoOld
                ' Walks forward in steps of the months still missing for the next advance and
                ' writes one row per step, up to the end-of-1995 limit. Each step moves the date
                ' forward by at least one month unless it is capped at that limit, after which the
                ' next check exits; Conta stops the loop at 1000 passes.
                Do While DataCalcoloMotivazione < #12/31/1995#.AddDays(1)
                    Conta += 1
                    If Conta = 1000 Then
                        MsgBox("ERRORE: i calcoli sono errati (precedenti 95)", MsgBoxStyle.Critical, "Attenzione")
                        Exit Do
                    End If
                    ' The While condition still admits the limit date itself, so this check is
                    ' what stops a pass that starts on it.
                    If DataCalcoloMotivazione >= #12/31/1995# Then Exit Do
                    If MesiMancantiTotali <= 0 Then Exit Do
                    ' The economic months are used only when positive and shorter than the total
                    ' months; otherwise the total months set the step.
                    If MesiMancantiEconomici > 0 And MesiMancantiEconomici < MesiMancantiTotali Then
                        MesiMancantiInquadramento = MesiMancantiEconomici
                        CodiceMotivazione = 110
                    Else
                        MesiMancantiInquadramento = MesiMancantiTotali
                        CodiceMotivazione = 109
                    End If
                    DataComplessivoAumento = DateAdd("m", MesiMancantiInquadramento, DataCalcoloMotivazione)
                    ' This replaces the code chosen above, so rows from this loop carry 137 unless
                    ' the step is capped below, which sets 109.
                    CodiceMotivazione = 137
                    If DataComplessivoAumento > #12/31/1995# Then
                        DataComplessivoAumento = #12/31/1995#
                        CalcDiffDate(DataCalcoloMotivazione, DataComplessivoAumento, AnniTrascorsi, MesiTrascorsi, GiorniTrascorsi, 0)
                        DiffDate(DataCalcoloMotivazione, DataComplessivoAumento, AnniTrascorsi, MesiTrascorsi, GiorniTrascorsi, 0)
                        ' The capped step is measured again in whole months, and a remainder above
                        ' 15 days counts as one more month: 6 months 20 days become 7, while 6
                        ' months 15 days stay 6.
                        If GiorniTrascorsi > 15 Then
                            MesiMancantiInquadramento = AnniTrascorsi * 12 + MesiTrascorsi + 1
                        Else
                            MesiMancantiInquadramento = AnniTrascorsi * 12 + MesiTrascorsi
                        End If
                        CodiceMotivazione = 109
                    End If
                    ' Each step adds 30 days per month to the running juridical total; the
                    ' economic total stays as it was.
                    GiorniAumentoScatto = MesiMancantiInquadramento * 30
                    GiorniTotaliGiuridici_Old += GiorniAumentoScatto
                    DataCalcoloMotivazione = DataComplessivoAumento
                    Dim Esito As Integer = 0
                    ' CalcolaPosizStipGiorni receives the new date and totals, together with the
                    ' class, name, scatti and month variables that the next pass reads; an Esito
                    ' of -1 still writes the row, only with the class name replaced.
                    CalcolaPosizStipGiorni(DataCalcoloMotivazione, GiorniTotaliGiuridici_Old, AumentiGiorniEconomici, _CodiceMansione, ClasseCalcolata, NomeCarrieraOld, NumeroScatti, MesiMancantiTotali, MesiMancantiEconomici, DataComplessivoAumento, Esito)
                    If Esito = -1 Then NomeCarrieraOld = "calcolo non fatto"
                    ' The juridical figures saved leave out the economic days, which are split and
                    ' saved separately; the leftover economic days in GiorniResto are not stored.
                    DividiGiorni(GiorniTotaliGiuridici_Old - AumentiGiorniEconomici, AnniRicostr, MeseRicostr, GiorniRicostr, 0)
                    DividiGiorni(AumentiGiorniEconomici, AnniRicostrEcon, MeseRicostrEcon, GiorniResto, 0)
                    SalvaCarriera(_TabellaCarriera, 1, DataCalcoloMotivazione, _CodiceMansione, ClasseCalcolata, NomeCarrieraOld,
                                       AnniRicostr, MeseRicostr, GiorniRicostr,
                                       AnniRicostrEcon, MeseRicostrEcon, OrarioSvolto,
                                       NumeroScatti, ImportoAdpersonam, CodiceMotivazione, 0)
                Loop
            End If
            ' Continues from where the pre-1996 loop stopped, or from the inquadramento's own date
            ' and next change date. Its result is not checked, so this method returns True even
            ' when that call refuses a date before the limit.
            CalcolaCarrieraDopo96(_TabellaCarriera,
                                  DataCalcoloMotivazione,
                                  DataComplessivoAumento,
                                  GiorniTotaliGiuridici_Old,
                                  AumentiGiorniEconomici)
        Catch ex As Exception
            ' Any exception during the reconstruction, including one from the called helpers, is
            ' shown and turns into False.
            MostraErrore(ex, "Errore nella riscostruzione carriera", "")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Adds one career row unless an equivalent row already exists, and returns True only when a
    ''' row was added. Rows are keyed by the employee code held in C_Anagrafe, not by anything
    ''' passed in.
    ''' </summary>
    Public Function SalvaCarriera(ByRef TabellaDati As DataTable, _
                                  ByVal CodiceAnno As Integer, _
                            ByVal DataCalcolo As Date, _
                            ByVal CodiceMansione As Integer, _
                            ByVal AnnoClasse As Integer, _
                            ByVal NomeClasse As String, _
                            ByVal AnniGiuridici As Integer, _
                            ByVal MesiGiuridici As Integer, _
                            ByVal GiorniGiuridici As Integer, _
                            ByVal AnniEconomici As Integer, _
                            ByVal MesiEconomici As Integer, _
                            ByVal OrarioSvolto As Integer, _
                            ByVal Scatti As Integer, _
                                  ByVal Adpersonam As Decimal, _
                                  ByVal CodiceMotivazione As Integer, _
                                  Optional ByVal Stato As Integer = 0) As Boolean
        ' DataTable filter expressions read #...# dates in month/day/year order, hence the
        ' invariant M/dd/yyyy format. If a row with the same employee, date and motivation code is
        ' already present, nothing is added.
        Dim Appoggio As String = "CodiceDipende = '" & C_Anagrafe.CodiceDipende & "' " _
                                            & " and DataCorrente =#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and CodiceMOtivazione = '" & CodiceMotivazione & "'"
        Dim ListaVerifica() As DataRow
        ListaVerifica = TabellaDati.Select(Appoggio)
        If ListaVerifica.Length > 0 Then

            Return False
        End If
        'verifica data 105
        Appoggio = "CodiceDipende = '" & C_Anagrafe.CodiceDipende & "' " _
                                            & " and DataCorrente =#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        ListaVerifica = TabellaDati.Select(Appoggio)
        If ListaVerifica.Length > 0 Then
            If ListaVerifica(0)("CodiceMotivazione") = 105 Then
                Return False
            End If
        End If
        ' salvataggio carriera

        Dim MesiTotali As Integer = MesiGiuridici + MesiEconomici + (AnniEconomici + AnniGiuridici) * 12
        Dim AnniTotali As Integer = MesiTotali \ 12
        MesiTotali = MesiTotali Mod 12
        Dim OreMansione As Integer = 0
        Try
            Dim CodiceDipende As String = C_Anagrafe.CodiceDipende
            Dim NomeMotivazione As String = TrovaNomeMotivazione(CodiceMotivazione)
            Dim Livello As Integer = LivelloStipendio(CodiceMansione)
            Dim NomeMansione As String = TrovaNomeMansione(CodiceMansione, OreMansione)
            Dim Riga As DataRow = TabellaDati.NewRow
            Dim CodiceAnnoCorrente As Integer = -1
            Dim AnnoScolastico As String = ""
            Dim DataIniziale As Date
            Dim DataFinale As Date
            ' A CodiceAnno below 1900 means the school year is found from the date; otherwise the
            ' value is taken as the year code. Every call in this class passes 1 or -1, so the
            ' date is always used.
            If CodiceAnno < 1900 Then
                TrovaAnnoPerData(DataCalcolo, DataIniziale, DataFinale, CodiceAnnoCorrente, AnnoScolastico)
            Else
                CodiceAnnoCorrente = CodiceAnno
                TrovaAnnoPerCodice(CodiceAnno, DataIniziale, DataFinale, AnnoScolastico)
            End If
            Dim NumeroRiga As Integer = 0

            AggiungiNumeroRiga(CodiceDipende, TabellaDati, NumeroRiga, False)


            With Riga
                .Item("CodiceAnno") = CodiceAnnoCorrente
                .Item("NUmeroRiga") = NumeroRiga
                .Item("CodiceDipende") = CodiceDipende
                .Item("Datacorrente") = DataCalcolo
                .Item("CodiceMOtivazione") = CodiceMotivazione
                .Item("C_Motivazione") = NomeMotivazione
                .Item("CodiceMansioneStipendio") = CodiceMansione
                .Item("CodiceMansioneFunzione") = CodiceMansione
                .Item("C_MansioneStipendio") = NomeMansione
                .Item("C_MansioneFunzione") = NomeMansione
                .Item("AnnoClasseStip") = AnnoClasse
                .Item("NomeClasseStip") = NomeClasse
                .Item("ScattoStip") = Scatti
                .Item("AnniTotali") = AnniTotali
                .Item("MesiTotali") = MesiTotali
                .Item("GiorniTotali") = 0
                .Item("AnniGiuridici") = AnniGiuridici
                .Item("MesiGiuridici") = MesiGiuridici
                .Item("GiorniGiuridici") = GiorniGiuridici
                .Item("AnniEconomici") = AnniEconomici
                .Item("MesiEconomici") = MesiEconomici
                .Item("OreMansione") = OreMansione
                .Item("OreFatte") = OrarioSvolto
                .Item("AnnoSColastico") = AnnoScolastico
                .Item("ImportoAdpersonam") = Adpersonam
                .Item("LivelloStipendio") = Livello
                ' Stored day totals use 360-day years and 30-day months; the economic total has no
                ' day part.
                .Item("GiorniTot_Giuridici") = AnniGiuridici * 360 + MesiGiuridici * 30 + GiorniGiuridici
                .Item("GiorniTot_Economici") = AnniEconomici * 360 + MesiEconomici * 30
            End With
            TabellaDati.Rows.Add(Riga)
            Return True
        Catch ex As ConstraintException
            MostraErrore(ex, "Salvataggio carriera", "")
        Catch ex As Exception
            Dim Stringa As String = ex.ToString
            MostraErrore(ex, "Salvataggio carriera", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Writes the post-1995 career. It first aligns the start with the inquadramento's
    ''' DataRecuperoAnzianita, then loops: it computes the class for each date, saves a row and
    ''' moves on by the interval CalcolaClasseDopo95 returns in AnniMaturati. The date, next date
    ''' and day totals are ByRef, so the caller's variables end at the last values reached. Returns
    ''' False only when the start date is before the end of 1995.
    ''' </summary>
    Private Function CalcolaCarrieraDopo96(ByVal TabellaDati As DataTable, ByRef DataCalcolo As Date, ByRef DataProssima As Date, ByRef GiorniTotali As Integer, ByRef Giornieconomici As Integer) As Boolean
        Dim ContaAumenti As Integer = 0
        Dim AnnoClasse As Integer
        Dim Orario As Integer = 0
        Dim AnniMaturati As Integer
        Dim AnniMaturatiTot As Integer
        Dim AnniMaturatiEco As Integer
        Dim GiorniMaturatiTot As Integer
        Dim GiorniMAturati As Integer
        Dim MesiMaturati As Integer
        Dim MesiMaturatiTot As Integer
        Dim NomeClasse As String = ""
        Dim DifferenzaGiorni As Integer = 0
        Dim MesiEconomici As Integer
        Dim AnniEconomici As Integer
        Dim GiorniAumScatto As Integer
        Dim PrimoCalcoloDopo2001 As Boolean = True
        Dim CodAumento As Integer = 137
        Dim Adpersonam As Decimal = 0.0
        Dim CodiceMansione As Integer = CodiceMansione_Ricostruzione

        '-----------------------
        Dim DataAumentoClasse As Date = C_Inquadramento.DataRecuperoAnzianita
        Dim GiorniTot As Integer = 0
        Dim DataAbsAumAnni As Date = DataErrata
        Dim giorniAumMancantiCustom As Integer
        Dim FlagPrimoPassaggio As Boolean
        '-------------------
        If DataCalcolo < #12/31/1995# Then
            MsgBar("Errore nel calcolo della Carriera dopo 1996", 0)
            Return False
        End If
        FlagPrimoPassaggio = True
        ' A recovery date not after 1995 is replaced by DataErrata and FlagPrimoPassaggio stays
        ' True, so the one-off recovery step in the loop never runs.
        If DataAumentoClasse <= #12/31/1995# Then
            DataAumentoClasse = DataErrata
        Else
            ' occorre verificare se l'aumento maturato nel 96 già ha la data di prossima classe
            If DataProssima < DataAumentoClasse Then
                'Data prossima è prima della data di cambio classe
                CalcDiffDate(DataCalcolo, DataProssima, AnniMaturatiEco, MesiMaturati, GiorniMAturati, 0)
                ' When the next change comes before the recovery date, the start moves to the next
                ' change and the elapsed time is added at 360/30 days. The recovery date is kept
                ' for the loop's one-off step.
                GiorniTotali += AnniMaturatiEco * 360 + MesiMaturati * 30 + GiorniMAturati
                CodAumento = 137
                DataCalcolo = DataProssima
                DataProssima = DataErrata
            ElseIf DataProssima < DataAumentoClasse Then
                ' aggiorno i giorni
                CalcDiffDate(DataCalcolo, DataProssima, AnniMaturatiEco, MesiMaturati, GiorniMAturati, 0)
                GiorniTotali += AnniMaturatiEco * 360 + MesiMaturati * 30 + GiorniMAturati
                Giornieconomici = 0
                CodAumento = 107
                DataCalcolo = DataProssima
                DataAumentoClasse = DataErrata
                DataProssima = DataErrata
            Else
                ' Otherwise the start jumps to the recovery date itself with code 107, the
                ' economic days are reset and both dates are cleared to DataErrata.
                CalcDiffDate(DataCalcolo, DataAumentoClasse, AnniMaturatiEco, MesiMaturati, GiorniMAturati, 0)
                GiorniTotali += AnniMaturatiEco * 360 + MesiMaturati * 30 + GiorniMAturati
                Giornieconomici = 0
                DataCalcolo = DataAumentoClasse
                CodAumento = 107
                DataAumentoClasse = DataErrata
                DataProssima = DataErrata
            End If
            ' Clearing the flag is what enables the one-off recovery block inside the loop.
            FlagPrimoPassaggio = False
        End If
        ' MesiNext holds how many months remain of the 12-month shift applied once to the first
        ' next date in 2013 or later.
        Dim MesiNext As Integer = 12
        Orario = C_Inquadramento.OrarioSvolto
        Do
            ' Declared again as 0 on every pass and passed as Scatti, so each row this loop writes
            ' stores 0 in ScattoStip.
            Dim CodiceAumento As Integer = 0
            ContaAumenti += 1
            ' Stops a runaway loop: the 50th pass ends before writing, so at most 49 regular rows
            ' are added per call.
            If ContaAumenti = 50 Then
                MsgBox("ERRORE: i calcoli sono errati (dopo 95)", MsgBoxStyle.Critical, "Attenzione")
                Exit Do
            End If
            ' calcolo della classe
            AnnoClasse = CalcolaClasseDopo95(DataCalcolo, GiorniTotali, Giornieconomici, _
                                                CodiceMansione, AnniMaturati, _
                                                GiorniTot, DataAbsAumAnni, giorniAumMancantiCustom, NomeClasse)

            ' GiorniTotali includes the economic days, so they are subtracted to get the juridical
            ' part saved in the row.
            DividiGiorni(GiorniTotali - Giornieconomici, AnniMaturatiTot, MesiMaturatiTot, _
                         GiorniMaturatiTot, DifferenzaGiorni)
            DividiGiorni(Giornieconomici, AnniEconomici, MesiEconomici, _
                        GiorniMAturati, DifferenzaGiorni)
            ' CodiceAnno -1 makes SalvaCarriera look up the school year from DataCalcolo; a
            ' refused duplicate is ignored and the loop goes on.
            SalvaCarriera(TabellaDati, -1, DataCalcolo, CodiceMansione, AnnoClasse, NomeClasse, AnniMaturatiTot, MesiMaturatiTot, GiorniMaturatiTot, AnniEconomici, MesiEconomici, Orario, CodiceAumento, Adpersonam, CodAumento, 0)
            ' A class of 35 or higher ends the career.
            If Val(AnnoClasse) >= 35 Then Exit Do
            If DifferenzaGiorni < 0 Then Exit Do

            'calcolo la prossima data di aumento di classe
            ' con attenzione all'aumento biennale se gia data passata
            If DataCalcolo.AddMonths(AnniMaturati) > DataAumentoClasse And Not FlagPrimoPassaggio Then
                ' Runs at most once per call, because FlagPrimoPassaggio is cleared only before
                ' the loop and set back to True below. It fires when the next interval would pass
                ' the recovery date, and it inserts a code-107 row at that date. That row's total
                ' is GiorniRecuperoAnzianitaGiuridica plus the economic days.
                CodAumento = 107
                ' When a date not after the start of 2013 meets a recovery date on or after it,
                ' the recovery date is postponed by the months elapsed since that start, at most
                ' 12. Example: eight months after gives +8 months; 26 months after gives +12.
                If DataCalcolo <= DateSerial(2013, 1, 1) And DataAumentoClasse >= DateSerial(2013, 1, 1) Then
                    Dim Mesiweb As Integer = DateDiff(DateInterval.Month, DateSerial(2013, 1, 1), DataAumentoClasse)
                    If Mesiweb > 12 Then Mesiweb = 12
                    DataAumentoClasse = DataAumentoClasse.AddMonths(Mesiweb)
                End If
                DataCalcolo = DataAumentoClasse
                GiorniTotali = GiorniRecuperoAnzianitaGiuridica(CodiceMansione) + Giornieconomici
                Giornieconomici = 0
                AnnoClasse = CalcolaClasseDopo95(DataAumentoClasse, GiorniTotali, Giornieconomici, _
                                                    CodiceMansione, AnniMaturati, _
                                                    GiorniTot, DataAbsAumAnni, giorniAumMancantiCustom, NomeClasse)
                DividiGiorni(GiorniTotali - Giornieconomici, AnniMaturatiTot, MesiMaturatiTot, _
                                                             GiorniMaturatiTot, DifferenzaGiorni)
                DividiGiorni(Giornieconomici, AnniEconomici, MesiEconomici, _
                                            GiorniMAturati, DifferenzaGiorni)
                SalvaCarriera(TabellaDati, -1, DataAumentoClasse, CodiceMansione, AnnoClasse, NomeClasse, AnniMaturatiTot, MesiMaturatiTot, GiorniMaturatiTot, AnniEconomici, MesiEconomici, Orario, CodiceAumento, Adpersonam, CodAumento, 0)
                FlagPrimoPassaggio = True
                DataAumentoClasse = DataErrata
                CodAumento = 137
            End If
            ' AnniMaturati serves as a month count: the next date is that many months later, and
            ' that number times 30 days is added below. Example: 24 gives +24 months and +720
            ' days.
            DataProssima = DateAdd("m", AnniMaturati, DataCalcolo)
            CodAumento = 137
            ' The first next date from 2014 on is pushed MesiNext months later, and only once. A
            ' first next date in 2013 from February on is pushed by its own month number, and
            ' MesiNext shrinks by that amount, so the later 2014 shift adds the rest. Example: a
            ' May 2013 date moves 5 months and a later 2014 date moves 7, 12 in all. These shifts
            ' move the date only and add no days.
            If DataProssima >= DateSerial(2014, 1, 1) And PrimoCalcoloDopo2001 Then
                DataProssima = DataProssima.AddMonths(MesiNext)
                PrimoCalcoloDopo2001 = False
            ElseIf DataProssima >= DateSerial(2013, 2, 1) And PrimoCalcoloDopo2001 Then
                Dim MesialNext As Integer = DataProssima.Month
                DataProssima = DataProssima.AddMonths(MesialNext)
                MesiNext -= MesialNext
            End If
            DataCalcolo = DataProssima
            GiorniAumScatto = AnniMaturati * 30
            GiorniTotali += GiorniAumScatto
            DividiGiorni(GiorniTotali, AnniMaturatiEco, MesiMaturati, _
                                    GiorniMAturati, DifferenzaGiorni)
        Loop
        ' Reached after every loop exit, including the 50-pass stop.
        Return True
    End Function
    ''' <summary>
    ''' Shows a critical message and returns False without writing any rows.
    ''' </summary>
    Private Function CalcolaCarrieraPrima96(ByRef _TabellaCarriera As DataTable, ByVal C_Inquadramento As ClsInquadamentoInizialeReligione) As Boolean
        MsgBox("Routine da Verificare", MsgBoxStyle.Critical, "Attenzione")
        Return False
    End Function

    ''' <summary>
    ''' Marks "no date": CalcolaCarrieraDopo96 starts DataAbsAumAnni with it and puts it into
    ''' DataAumentoClasse and DataProssima once those have been used or do not apply.
    ''' </summary>
    Friend Const DataErrata As Date = #1/1/1900#
    Friend Const DataErrataTitolo As Date = #1/1/3000#
End Class
