' Builds an employee's pay history and pay slip from career data held in the shared DsCalcoliRuolo
' and DsStipendi data sets, with the current employee taken from C_Anagrafe.
' AbakAggiornaDatiCarriera copies the employee's career rows into DatiCarriera.
' CalcolaRiepilogoStipendi gathers dated pay events into a summary table through
' AggiornaDateInTabellaStipendiSet, stamps the career attributes in force on each date, then fills
' amounts and the ad personam supplement. CalcolaStipendiMensili and CalcolaStipendio both read
' the summary from RiepilogoStipendi_Carriera and stop when it is empty, so it must be filled
' first. The first expands it into pay periods; the second derives one month's gross,
' withholdings, taxes and net pay.
Imports System.Data
Imports System.Data.OleDb
Imports CarDocRel_2026.VBGenerali
Imports CarDocRel_2026.VbCalcoliTasse
Imports CarDocRel_2026.VbLeggeDatiMansioneNominaMotivazione
Imports CarDocRel_2026.VbAvvioCarriera
Imports CarDocRel_2026.VBLeggeImporti
Imports CarDocRel_2026.VBCaricaArchivi

Module VbCarriera
    Private TabCarriera As DataTable
    Friend Sub AbakCalcolaCarriera(ByVal TipoCalcolo)
        Dim NuovoCalcolo As New ClsCarriera_Calcolo
    End Sub
    Function AbakAggiornaDatiCarriera(ByVal DatiCarriera As DataTable) As Boolean
        Dim CodiceDip, StringaSql, CodiceMansione As String
        Dim Motivazione As Integer
        Dim RowDatiCarriera As DataRow
        Dim DataCorrente_1 As Date

        ' Flagcarriera is set and CalcolaCarriera runs on Carriera_Incaricati before On Error GoTo
        ' L0 is installed, so a failure in these two calls is not routed to the L0 handler.
        C_Anagrafe.Carriera.Flagcarriera = True
        C_Anagrafe.Carriera.CalcolaCarriera(DsCalcoliRuolo.Carriera_Incaricati, "")
        ' From here any run-time error jumps to L0, which calls ShowError and resumes at the
        ' statement after the failing one, so a bad field copy skips only that assignment and the
        ' loop carries on.
        On Error GoTo L0
        MsgBar("Aggiorna Carriera ", 1)
        ' DatiCarriera is emptied and FlagCalcolaCarriera reset before rebuilding, so rows from a
        ' previous run do not accumulate.
        DsCalcoliRuolo.DatiCarriera.Clear()
        FlagCalcolaCarriera = 0

        ' PriErrore starts non-zero and ControllaCongruenzaValori sets it to 0 only when an
        ' employee code is present, so either test ends the update; Exit Function leaves the
        ' Boolean result at its default False.
        Dim PriErrore As Integer = 1
        If ControllaCongruenzaValori(PriErrore) = False Then Exit Function
        If PriErrore > 0 Then Exit Function

        CodiceDip = C_Anagrafe.CodiceDipende
        CodiceMansione = C_Anagrafe.Carriera.CodiceMansione_Ricostruzione
        DataCorrente_1 = #1/1/1996#
        ' The default view of DatiCarriera is sorted by date, so readers of that view see rows
        ' oldest first whatever the insertion order.
        DsCalcoliRuolo.Tables("DatiCarriera").DefaultView.Sort = "DataCorrente Asc"

        ' LIKE with no wildcard characters in the pattern matches the whole code exactly, and the
        ' Select returns the matches oldest first.
        StringaSql = "codicedipende like '" & CodiceDip & "'"
        Dim Sorting = " datacorrente  ASC"
        Dim RuoloMansionRow() As DataRow = DsCalcoliRuolo.Carriera_Incaricati.Select(StringaSql, Sorting)
        If RuoloMansionRow.Length > 0 Then
            For Each RuoloMansionSelect In RuoloMansionRow
                RowDatiCarriera = DsCalcoliRuolo.Tables("DatiCarriera").NewRow
                ' Rows without a motivation code are stored with code 100, and the description on
                ' the next lines is looked up from whichever code is stored.
                If Not RuoloMansionSelect.IsNull("CodiceMotivazione") Then
                    Motivazione = RuoloMansionSelect("CodiceMotivazione")
                Else
                    Motivazione = 100
                End If
                RowDatiCarriera("CodiceDipende") = RuoloMansionSelect("CodiceDipende")
                RowDatiCarriera("CodiceMotivazione") = Motivazione
                RowDatiCarriera("C_Motivazione") = VbLeggeDatiMansioneNominaMotivazione.TrovaNomeMotivazione(Motivazione)
                RowDatiCarriera("CodiceMansioneStipendio") = RuoloMansionSelect("CodiceMansioneStipendio")
                RowDatiCarriera("CodiceMansioneFunzione") = RuoloMansionSelect("CodiceMansioneFunzione")
                RowDatiCarriera("DataCorrente") = RuoloMansionSelect("DataCorrente")
                RowDatiCarriera("NomeClasseStip") = RuoloMansionSelect("NomeClasseStip")
                RowDatiCarriera("AnnoClasseStip") = RuoloMansionSelect("AnnoClasseStip")
                RowDatiCarriera("ScattoStip") = RuoloMansionSelect("ScattoStip")
                RowDatiCarriera("C_MansioneStipendio") = RuoloMansionSelect("C_MansioneStipendio")
                RowDatiCarriera("C_MansioneFunzione") = RuoloMansionSelect("C_MansioneFunzione")
                RowDatiCarriera("OreFatte") = RuoloMansionSelect("OreFatte")
                RowDatiCarriera("OreMansione") = RuoloMansionSelect("OreMansione")
                RowDatiCarriera("OreAggiuntive") = RuoloMansionSelect("OreAggiuntive")
                ' AcceptChanges after each Add marks the new row Unchanged, so the table reports
                ' no pending changes once the loop ends.
                DsCalcoliRuolo.Tables("DatiCarriera").Rows.Add(RowDatiCarriera)
                DsCalcoliRuolo.Tables("DatiCarriera").AcceptChanges()
            Next
        Else
            ' With no career rows for the employee a message is shown and False returned;
            ' DatiCarriera stays empty because it was cleared above.
            MsgBar("Aggiorna Carriera - E' necessario inserire i servizi utili allo Stipendio, ", 0)
            Return False
        End If

        Return True
        Exit Function
' L0 shows the error and Resume Next returns to the statement after the one that failed.
L0:
        ShowError()
        Resume Next
    End Function
    ''' <summary>
    ''' Returns DataInizio of the first AnniScolastici row whose CodiceAnno equals Anno; when none
    ''' matches, nothing is assigned and the function returns the default Date value, 1 January of
    ''' year 1.
    ''' </summary>
    Function TrovaDataInizioAnno(ByRef Anno As String) As Date
        Dim DateAnno() As DataRow
        DateAnno = DsArchivi.AnniScolastici.Select("CodiceAnno = '" & Anno & "'")
        If DateAnno.Length > 0 Then
            TrovaDataInizioAnno = DateAnno(0)("DataInizio")
        Else

        End If

    End Function
    ''' <summary>
    ''' Adds one dated event row (employee, date, motivation code and its description) to a summary
    ''' table keyed on CodiceDipende and DataCorrente. Code 9, and any date up to 31 Dec 1992, add
    ''' nothing and the function returns its default False. On a duplicate key the existing row is
    ''' kept, except that code 200 overwrites its motivation code, so the order of calls decides
    ''' which code a shared date ends up with.
    ''' </summary>
    Function AggiornaDateInTabellaStipendiSet(ByVal _TabellaDati As DataTable, ByVal CodiceDipende As String, ByVal Datacorrente As Date, ByVal Motivazione As Integer) As Boolean
        Dim newRow As DataRow
        Dim strMotivazione As String
        If Motivazione = 9 Then
        ElseIf Datacorrente <= #12/31/1992# Then

        Else
            strMotivazione = TrovaMotivazione(Motivazione)
            Try
                newRow = _TabellaDati.NewRow()
                newRow("CodiceDipende") = CodiceDipende
                newRow("DataCorrente") = Datacorrente
                newRow("codiceMotivazione") = Motivazione
                newRow("C_Motivazione") = strMotivazione
                _TabellaDati.Rows.Add(newRow)
            Catch ExDup As ConstraintException
                Dim Chiave(1) As Object
                Chiave(0) = CodiceDipende
                Chiave(1) = Datacorrente
                Dim RowCarr As DataRow = _TabellaDati.Rows.Find(Chiave)
                If Motivazione = 200 Then
                    RowCarr("codiceMotivazione") = Motivazione
                End If
            Catch ex As Exception
                Return False
            End Try
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True with PriErrore 0 when an employee code is set; otherwise shows two messages,
    ''' sets PriErrore to 2 and ends without a Return, which yields False.
    ''' </summary>
    Private Function ControllaCongruenzaValori(ByRef PriErrore As Integer) As Boolean
        If C_Anagrafe.CodiceDipende = "" Then
            MsgBar("ERRORE: Nessun dipendente selezionato -CAR", 0)
            PriErrore = 2
            MsgBar("Errore: Per il calcolo dei dirigenti è necessario inserire gli emolumenti", 0)
        Else
            PriErrore = 0
            Return True
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the employee's pay summary table from the career rows: it collects dates on which
    ''' pay can change, attaches the career attributes in force on each, then computes the amounts
    ''' and the ad personam supplement. The table is cleared first; the result is False when the
    ''' career is empty or any step throws.
    ''' </summary>
    Friend Function CalcolaRiepilogoStipendi(ByRef _TabellaRiepilogoStipendi As DataTable, ByVal TabCarriera As DataTable) As Boolean
        Dim Motivazione As Integer
        Dim DateCarriera() As DataRow
        Dim DataIniDipendente, CurrDataFine As Date
        Dim StringaSql As String
        Dim i As Integer
        Try
            _TabellaRiepilogoStipendi.Clear()
            If TabCarriera.Rows.Count = 0 Then
                MsgBar("Errore: Manca carriera, stipendi non calcolati", 0)
                Return False
            End If

            'RIEPILOGO STIPENDIO DATI CARRIERA
            Motivazione = 200

            DateCarriera = TabCarriera.Select("CodiceMOtivazione = '170' ")

            If DateCarriera.Length > 0 Then
            End If
            ' Sorting the default view oldest first gives the first and last career dates, which
            ' bound the date queries below; the count check above guarantees that index 0 exists.
            TabCarriera.DefaultView.Sort = "Datacorrente ASC"
            DataIniDipendente = TabCarriera.DefaultView(0)("DataCorrente")
            CurrDataFine = TabCarriera.DefaultView(TabCarriera.DefaultView.Count - 1)("DataCorrente")

            'DATE STIPENDIO 
            'per far coincidere con lista in dsStipendi 
            StringaSql = "DataInizio >= #" & DataIniDipendente.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# AND DataInizio <= #" & CurrDataFine.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            ' Pay table start dates within the career span are added with code 31; unlike the
            ' later loops, a date equal to the first career date is included here.
            For Each RowQstipendi In DsStipendi.Tables("QDateStipendi").Select(StringaSql)
                Motivazione = 31
                Dim Datainizio As Date = CDate(RowQstipendi("Datainizio"))
                AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, Datainizio, Motivazione)
            Next
            If DateSerial(1992, 9, 1) > DataIniDipendente Then
                Motivazione = 32
                AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, DateSerial(1992, 9, 1), Motivazione)
            End If

            ' When CalcolaImpScattiStip returns True, each row of ImportiScattiStip contributes
            ' its date with that row's own motivation code.
            If CalcolaImpScattiStip(TabCarriera) Then
                'AGGIUNTA DATE SCATTI BIENNALI
                For Each RowSBSup In DsCalcoliRuolo.ImportiScattiStip
                    Dim CodMotivazione = RowSBSup("CodiceMotivazione")
                    Dim Datacorrente = CDate(RowSBSup("Datacorrente"))
                    AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, Datacorrente, CodMotivazione)
                Next

            End If

            ' An employee whose first career date is before 1 Jan 2002 gets an event row on that
            ' date with code 44.
            If DateSerial(2002, 1, 1) > DataIniDipendente Then
                Motivazione = 44
                AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, DateSerial(2002, 1, 1), Motivazione)
            End If
            'AGGIUNTA DELLE DATE SET X ADP VACANZA 
            For Each Rowvacanzacontratto In DsStipendi.Tables("QDateVacaAumenti").Select(StringaSql)
                ' Contract increase dates strictly after the first career date are added, type
                ' "Au" as 33 and "Va" as 34; any other type maps to 35, which is then skipped.
                If Rowvacanzacontratto("Datainizio") > DataIniDipendente Then
                    If Rowvacanzacontratto("TipoAumento") = "Au" Then
                        Motivazione = 33
                    ElseIf Rowvacanzacontratto("TipoAumento") = "Va" Then
                        Motivazione = 34
                    Else
                        Motivazione = 35
                    End If
                    If Motivazione <> 35 Then
                        Dim Datainizio As Date = CDate(Rowvacanzacontratto("Datainizio"))
                        AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, Datainizio, Motivazione)
                    End If
                End If
            Next

            'AGGIUNTA DATE SET X TIPO RETRIBUZIONE
            For Each RowCompAgg In DsStipendi.Tables("QDateCompensoAggiuntivo").Select(StringaSql)
                ' Additional pay dates strictly after the first career date are added with code
                ' 40; contingency dates below follow the same rule with code 36.
                If RowCompAgg("Datainizio") > DataIniDipendente Then
                    Motivazione = 40
                    Dim Datainizio As Date = CDate(RowCompAgg("Datainizio"))
                    AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, Datainizio, Motivazione)
                End If
            Next
            'AGGIUNTA DELLE DATE SET X CONTINGENZA
            For Each RowCont In DsStipendi.Tables("QDateContingenza").Select(StringaSql)
                If RowCont("Datainizio") > DataIniDipendente Then
                    Motivazione = 36
                    Dim Datainizio As Date = CDate(RowCont("Datainizio"))
                    AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, Datainizio, Motivazione)
                Else

                End If
            Next
            'AGGIUNTA DELLE DATE CARRIERA XGLI ALTRI DATI
            For Each RowTabCarriera As DataRow In TabCarriera.Rows
                Dim CodiceMotivazione As Integer = RowTabCarriera("CodiceMotivazione")
                Dim DataCorrente As Date = RowTabCarriera("DataCorrente")
                Select Case CodiceMotivazione
                    Case 5, 9, 49, 50
                    Case 201 To 230
                        AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, DataCorrente, 200)
                    Case 232, 233
                        AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, DataCorrente, 200)
                    Case Else
                        AggiornaDateInTabellaStipendiSet(_TabellaRiepilogoStipendi, C_Anagrafe.CodiceDipende, DataCorrente, CodiceMotivazione)

                End Select

            Next

            ' Each career row in date order stamps its attributes on the summary rows dated from
            ' its own date up to the day before the next career date; the last career row matches
            ' only its exact date, so summary rows after it are not filled here. Example: with
            ' career dates 1 Sep 2000 and 1 Sep 2003, a summary row on 1 Jan 2002 takes the 2000
            ' row's class, step and hours.
            i = 0
            While i <= TabCarriera.Rows.Count - 1
                Dim RowCarriera As DataRowView = TabCarriera.DefaultView(i)
                Dim CurrDataCorr As Date = RowCarriera("DataCorrente")
                If i = TabCarriera.Rows.Count - 1 Then
                    StringaSql = "DataCorrente = #" & CurrDataCorr.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                Else
                    Dim RowCarrSucc As DataRowView = TabCarriera.DefaultView(i + 1)
                    Dim CurrDataCorrSucc As Date = RowCarrSucc("DataCorrente")
                    StringaSql = "DataCorrente >= #" & CurrDataCorr.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# AND DataCorrente < #" & CurrDataCorrSucc.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                End If
                For Each RowImpFind In _TabellaRiepilogoStipendi.Select(StringaSql)
                    RowImpFind("CodiceDipende") = RowCarriera("CodiceDipende")
                    RowImpFind("NomeClasseStip") = RowCarriera("NomeClasseStip")
                    RowImpFind("annoclassestipendio") = RowCarriera("annoclassestip")
                    RowImpFind("posizionestipendio") = RowCarriera("scattostip")
                    RowImpFind("classefunzione") = RowCarriera("annoclassestip")
                    RowImpFind("CodiceMansioneStipendio") = RowCarriera("CodiceMansioneStipendio")
                    RowImpFind("orefatte") = RowCarriera("orefatte")
                    RowImpFind("orecontratto") = RowCarriera("oremansione")
                    ' A null ad personam amount on the career row is written as 0 rather than left
                    ' null.
                    If Not (IsDBNull(RowCarriera("importoadpersonam"))) Then
                        RowImpFind("adpersonam") = RowCarriera("importoadpersonam")
                    Else
                        RowImpFind("adpersonam") = 0
                    End If

                Next
                i = i + 1
                If i > TabCarriera.Rows.Count - 1 Then
                    Exit While
                End If
            End While

            'INSERIMENTO IMPORTI IN TABELLA STIPENDI    
            InserisceImportiInRiepiloStipendi(_TabellaRiepilogoStipendi.DefaultView)
            'INSERISCE VOCE AD PERSONAM NUOVA CARRIERA
            DsCalcoliRuolo.ImportiAdPersonam_Carriera.Clear()
            ' ImportiAdPersonam_Carriera is cleared just before this call, so CalcolaAdPersonam
            ' starts from an empty table; it compares the Totale values written by
            ' InserisceImportiInRiepiloStipendi, so the two calls must stay in this order.
            CalcolaAdPersonam(_TabellaRiepilogoStipendi.DefaultView)
            ' InserisciAdPersonam receives the summary table after CalcolaAdPersonam has adjusted
            ' its Totale and AdPersonam columns.
            VBLeggeImporti.InserisciAdPersonam(_TabellaRiepilogoStipendi)
        Catch ex As Exception
            ' Any exception is reported with MostraErrore and turns the result to False; rows
            ' added before the failure remain in the table.
            MostraErrore(ex, "Riepilogo Stipendi", "")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Walks the view in its current order carrying values forward: rows with code 1, 4, 30 or 100
    ''' and above load class, step, task, hours, hours ratio, ad personam and pension extra into
    ''' locals, code 3 rows are left alone, and other rows receive the last loaded values. Rows
    ''' before the first loading row receive zeros and a ratio of 1.
    ''' </summary>
    Private Function CompletaDatiInRiepilogoImporti(ByVal DvTabellaImporti As DataView, ByVal CodiceDip As String) As Boolean
        Dim CodiceMotivazione As Integer
        Dim CodiceMansRiferim, ClasseStip, ScattoStip, CodiceMansioneStipendio, CodiceMansioneFunzione, OreFatte, OreContratto, OreAggiuntive As Integer


        Dim AdPersonam, ImportoAggiuntivoPensione As Decimal
        AdPersonam = 0
        ImportoAggiuntivoPensione = 0
        Dim RapportoOre As Single = 1

        ' On Error Resume Next makes a failed read or write skip only that statement, so a null
        ' field leaves the previously carried value in place.
        On Error Resume Next
        For Each RowImporti As DataRowView In DvTabellaImporti
            'QUI PER CASO CARRIERA E SERVIZI SI ASSEGNA IL CODICE MANSIONE.. PER ALTRO CASO NO
            CodiceMotivazione = RowImporti("CodiceMotivazione")
            Dim DescrMotivazione As String = TrovaNomeMotivazione(CodiceMotivazione)
            RowImporti("CodiceLavoratore") = CodiceDip
            RowImporti("TipoMotivazione") = DescrMotivazione
            RowImporti("C_Motivazione") = DescrMotivazione
            Select Case CodiceMotivazione
                Case 1, 4, 30, Is >= 100
                    ClasseStip = RowImporti("Annoclassestipendio")
                    ScattoStip = RowImporti("posizionestipendio")
                    CodiceMansRiferim = RowImporti("classefunzione")
                    CodiceMansioneStipendio = RowImporti("CodicemansioneStipendio")
                    OreFatte = RowImporti("orefatte")
                    OreContratto = RowImporti("orecontratto")
                    RapportoOre = RowImporti("rapportoore")
                    OreAggiuntive = RowImporti("oreaggiuntive")
                    AdPersonam = RowImporti("adpersonam")
                    ImportoAggiuntivoPensione = RowImporti("ImportoAggiuntivoPensione")
                Case 3

                Case Else
                    RowImporti("annoclassestipendio") = ClasseStip
                    RowImporti("posizionestipendio") = ScattoStip
                    RowImporti("classefunzione") = CodiceMansRiferim
                    RowImporti("CodiceMansioneStipendio") = CodiceMansioneStipendio
                    RowImporti("orefatte") = OreFatte
                    RowImporti("orecontratto") = OreContratto
                    RowImporti("rapportoore") = RapportoOre
                    RowImporti("OreAggiuntive") = OreAggiuntive
                    ' On a row dated 1 Jan 2002, an ad personam above 1000 is divided by 1936.27,
                    ' and a positive pension extra likewise; the divided value stays in the local,
                    ' so later rows inherit it until a loading row replaces it. Example: 2,000,000
                    ' becomes about 1032.91. The literal 01/01/2002 parses to the same date in
                    ' day-first and month-first cultures.
                    If DateValue(RowImporti("DataCorrente")) = DateValue("01/01/2002") And AdPersonam > 1000 Then
                        AdPersonam = AdPersonam / 1936.27
                    End If
                    RowImporti("adpersonam") = AdPersonam
                    If DateValue(RowImporti("DataCorrente")) = DateValue("01/01/2002") And ImportoAggiuntivoPensione > 0 Then
                        ImportoAggiuntivoPensione = ImportoAggiuntivoPensione / 1936.27
                    End If
                    RowImporti("ImportoAggiuntivoPensione") = ImportoAggiuntivoPensione
            End Select
        Next

        Return True
        Exit Function
L0:

        ShowError()
        Resume Next
    End Function

    ''' <summary>
    ''' For each summary row in date order, one reused ClsImporti_Stipendi object is passed to
    ''' AzzeraValori, loaded with the row's date, class, task, step and hours, recalculated with
    ''' Ricalcola_Importi, and its results are written back into the row. The function has no
    ''' declared return type, so its True comes back as Object.
    ''' </summary>
    Private Function InserisceImportiInRiepiloStipendi(ByVal DvTabellaImporti As DataView)
        Dim BsStipendi As CNPensSt_26.ClsImporti_Stipendi
        Dim DataCorrente As Date
        Dim CodMotivazione As Integer
        MsgBar("Inserisce importi in riepilogo", 0)
        BsStipendi = New CNPensSt_26.ClsImporti_Stipendi
        ' Ds_Stipendi is assigned through the ClsLegge_Importi type of the same object, so the
        ' calculator reads the shared DsStipendi tables.
        CType(BsStipendi, CNPensSt_26.ClsLegge_Importi).Ds_Stipendi = DsStipendi
        DvTabellaImporti.Sort = "DataCorrente ASC"
        For Each RowSel As DataRowView In DvTabellaImporti
            Try
                BsStipendi.AzzeraValori()
                DataCorrente = RowSel("DataCorrente")
                Dim CodMansione As Integer
                CodMotivazione = RowSel("codiceMotivazione")
                CodMansione = RowSel("CodiceMansioneStipendio")
                Dim ClasseStip As Integer = RowSel("annoClasseStipendio")
                Dim PosizioneStip As Integer = RowSel("PosizioneStipendio")
                Dim ClasseFunzione As Integer = RowSel("ClasseFunzione")
                Dim OreFatte As Integer = RowSel("orefatte")
                Dim OreAggiuntive As Integer = RowSel("OreAggiuntive")

                'valorizza l'oggetto
                BsStipendi.DataCorrente = DataCorrente
                BsStipendi.AnnoClasse = ClasseStip
                BsStipendi.CodiceMansione(True) = CodMansione
                BsStipendi.NumeroScattiStipendio = PosizioneStip
                BsStipendi.OreAggiuntive = OreAggiuntive
                BsStipendi.OreFatte = OreFatte

                'ricalcola importi
                BsStipendi.Ricalcola_Importi()
                'assegna i valori allo stipendio
                Dim ImportoStipendiale As Decimal = BsStipendi.StipendioBase
                Dim Contingenza As Decimal = BsStipendi.Contingenza
                Dim Funzione As Decimal = BsStipendi.Funzione
                Dim Vacanza As Decimal = BsStipendi.Vacanza
                Dim AumentoContratto As Decimal = BsStipendi.AumentoStipendio
                Dim ScattoBiennale As Decimal = BsStipendi.ImportoScattiBiennali
                'passa tutto al riepilogo stipendi
                RowSel("stipendio") = ImportoStipendiale
                RowSel("Contingenza") = Contingenza
                RowSel("Scatti_Stipendio") = ScattoBiennale
                ' The column holds the function allowance up to 2 Jan 1996 (the literal is
                ' month/day), the professional pay from 1 Jan 1999, and 0 for dates in between.
                If DataCorrente <= #1/2/1996# Then
                    RowSel("Funzione_CompAcc_Ret_Doc") = BsStipendi.Funzione
                ElseIf DataCorrente >= DateSerial(1999, 1, 1) Then
                    RowSel("Funzione_CompAcc_Ret_Doc") = BsStipendi.RetribuzioneProfessionale
                Else
                    RowSel("Funzione_CompAcc_Ret_Doc") = 0
                End If

                RowSel("ImportoFisso") = BsStipendi.ImportoFisso
                RowSel("Vacanza") = BsStipendi.Vacanza
                RowSel("Aumento") = BsStipendi.AumentoStipendio
                RowSel("Totale") = BsStipendi.Totale
            Catch ex As ConstraintException
                MostraErrore(ex, "Duplicazione dati", "")
            Catch ex As Exception

                MostraErrore(ex, "Inserisce Importi in tabella Riepilogo", "")
            End Try

        Next

        Return True
    End Function

    ''' <summary>
    ''' Finds the row with code 105 by sorting on CodiceMotivazione, then re-sorts by date to
    ''' compare its Totale with the row just before it. When the earlier total exceeds the new one
    ''' by more than 1, the new row's Totale is raised to the earlier value, the gap is stored as
    ''' AdPersonam, and a code 43 row holding the gap goes into ImportiAdPersonam_Carriera. Example:
    ''' earlier 25,000, new 24,400, gap 600, so the total becomes 25,000 with ad personam 600.
    ''' </summary>
    Private Function CalcolaAdPersonam(ByVal DvTabellaImporti As DataView) As Boolean
        Dim _DataCorrenteAdper As Date
        Dim Index, X As Integer
        Dim TotaleSoloAdPersonam, Diff, TotaleMetaAdOggi As Decimal
        Try
            DvTabellaImporti.Sort = "CodiceMotivazione"

            ' DataView.Find returns the index of a row matching the sort key, or -1; the code goes
            ' on only for an index above zero.
            X = DvTabellaImporti.Find(105)
            If X > 0 Then
                _DataCorrenteAdper = DvTabellaImporti(X)("DataCorrente")
                'imposta data ad personam

                DvTabellaImporti.Sort = "DataCorrente ASC"


                ' The view is the caller's table DefaultView, so the date sort set here stays in
                ' effect after return. Find on the date gives the row's position; at position 0
                ' the previous total is taken as 0.
                Index = DvTabellaImporti.Find(_DataCorrenteAdper)
                TotaleSoloAdPersonam = 0
                If Index > 0 Then
                    TotaleSoloAdPersonam = DvTabellaImporti(Index - 1)("Totale")
                End If
                TotaleMetaAdOggi = DvTabellaImporti(Index)("Totale")

                Diff = TotaleSoloAdPersonam - TotaleMetaAdOggi
                If Diff > 1 Then
                    DvTabellaImporti(Index).Row("Totale") = TotaleSoloAdPersonam
                    DvTabellaImporti(Index).Row("AdPersonam") = Diff

                    Dim RowAdPersonam As DataRow = DsCalcoliRuolo.ImportiAdPersonam_Carriera.NewRow
                    RowAdPersonam("CodiceDipende") = C_Anagrafe.CodiceDipende
                    RowAdPersonam("DataCorrente") = _DataCorrenteAdper
                    RowAdPersonam("AdPersonam") = Diff
                    RowAdPersonam("CodiceMotivazione") = 43
                    DsCalcoliRuolo.ImportiAdPersonam_Carriera.Rows.Add(RowAdPersonam)
                    ' Scanning in date order, the first row with code 137 adds a code 44 row with
                    ' zero ad personam at that row's date, and the scan stops there.
                    For Riga = 0 To DvTabellaImporti.Count - 1
                        TotaleMetaAdOggi = DvTabellaImporti(Index)("Totale")
                        Diff = TotaleSoloAdPersonam - TotaleMetaAdOggi

                        If Diff > 1 Then
                            DvTabellaImporti(Index).Row("Totale") = TotaleSoloAdPersonam
                            DvTabellaImporti(Index).Row("AdPersonam") = Diff
                        End If
                        Dim CodiceMotivazione As Integer
                        CodiceMotivazione = DvTabellaImporti(Riga)("CodiceMotivazione")
                        If CodiceMotivazione = 137 Then
                            Dim RowAdPer As DataRow = DsCalcoliRuolo.ImportiAdPersonam_Carriera.NewRow
                            RowAdPer("CodiceDipende") = C_Anagrafe.CodiceDipende
                            RowAdPer("DataCorrente") = DvTabellaImporti(Riga)("DataCorrente")
                            RowAdPer("AdPersonam") = 0
                            RowAdPer("CodiceMotivazione") = 44
                            DsCalcoliRuolo.ImportiAdPersonam_Carriera.Rows.Add(RowAdPer)
                            Exit For
                        End If
                    Next


                End If
            End If
        Catch ex As Exception
            ' Exceptions are reported and swallowed; the function returns True either way.
            MostraErrore(ex, "Calcola Ad Personam", "")
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Expands the pay summary into one row per pay period in ImportiStipendiMensili. Each summary
    ''' row in date order supplies the amounts from its own month up to the month before the next
    ''' summary date. The counter runs through months 1 to 13, the 13th period dated 1 Dec, before
    ''' moving to January of the next year. Returns False when the summary is empty.
    ''' </summary>
    Friend Function CalcolaStipendiMensili() As Boolean
        On Error GoTo L0

        'RIEPILOGO STIPENDIO DATI CARRIERA

        DsCalcoliRuolo.ImportiStipendiMensili.Clear()
        Dim NewGiorniMese As Single = 1
        Dim Index As Integer = 0
        If DsCalcoliRuolo.RiepilogoStipendi_Carriera.Rows.Count = 0 Then
            MsgBar("Calcolo Stipendi mensili non Fatto per mancanza dati tabela importi", 0)
            Return False
        End If
        Index = 0

        Dim DvImp As DataView
        DvImp = New DataView(DsCalcoliRuolo.RiepilogoStipendi_Carriera)
        DvImp.Sort = "DataCorrente ASC"
        ' The first and last summary dates bound the run; the outer loop stops once the next
        ' segment start reaches the last date.
        Dim PrimaDataUtile As Date = DvImp(Index)("DataCorrente")
        Dim UltimaDataUtile As Date = DvImp(DvImp.Count - 1)("DataCorrente")
        Dim MeseOld, AnnoOld As Integer

        Dim DataSuccessiva As Date
        MeseOld = PrimaDataUtile.Month
        AnnoOld = PrimaDataUtile.Year
        DataSuccessiva = PrimaDataUtile
        Do

            Dim NewDataCorrente As Date = DataSuccessiva
            Dim NewMese As Integer = MeseOld
            Dim NewAnno As Integer = AnnoOld
            Dim DataCorrente As Date = DataSuccessiva
            Dim GiorniMese As Integer = 1

            ' A summary row dated exactly 31 Dec 1995 is stepped over, so the amounts come from
            ' the row after it.
            If DvImp(Index)("DataCorrente") = #12/31/1995# Then
                Index = Index + 1
            End If
            'calcolo del salto al prossimo ciclo di stipendio.. cerca la data piu alta di corrente > la precedente
            If Index < DvImp.Count - 1 Then
                NewDataCorrente = DvImp(Index + 1)("Datacorrente")

                NewMese = Month(NewDataCorrente)
                NewAnno = Year(NewDataCorrente)

                DataSuccessiva = DateSerial(NewAnno, NewMese, 1)

            Else

                DataSuccessiva = DataCorrente

            End If

            'se c'è coincidenza ok.. fermo il giro aggiungo 1 al index e considero gli importi
            Dim CodiceDip As String = C_Anagrafe.CodiceDipende
            Do
                Dim TotStipendio As Decimal = 0
                Dim ComponenteSt As Decimal = 0
                Dim Funzione13 As Decimal = 0

                ' Before 31 Dec 2001 the divisor includes 1936; GiorniMese is reset to 1 only when
                ' the outer loop starts its next segment, so a segment that crosses into 2002
                ' keeps 1936 for its later months.
                If DataCorrente < #12/31/2001# Then
                    GiorniMese = 1936
                End If
                Dim RowPp As DataRow = DsCalcoliRuolo.ImportiStipendiMensili.NewRow

                Dim RowRiepilogoSt As DataRowView = DvImp(Index)

                RowPp("CodiceLavoratore") = CodiceDip
                RowPp("Anno") = AnnoOld
                RowPp("Mese") = MeseOld
                ' Amounts in the summary are annual: NewGiorniMese is 1/12 from 2002, and
                ' 1/(12×1936) earlier. Example: annual stipendio, fixed amount, ad personam and
                ' increase summing to 24,000 give stipendiobase 2,000 in each period, the 13th
                ' included.
                NewGiorniMese = 1 / (12 * GiorniMese)
                ComponenteSt = RowRiepilogoSt("stipendio")

                ComponenteSt = ComponenteSt + RowRiepilogoSt("ImportoFisso")
                If Not IsDBNull(RowRiepilogoSt("Vacanza")) Then
                    ComponenteSt = ComponenteSt + RowRiepilogoSt("Vacanza")
                End If
                ' Up to 30 Dec 1995 the function allowance is part of base pay; later it goes into
                ' the Aggiuntivi column together with the additional-hours pay.
                If DataCorrente < #12/31/1995# Then
                    ComponenteSt = ComponenteSt + RowRiepilogoSt("Funzione")
                Else
                    Funzione13 = Funzione13 + RowRiepilogoSt("Funzione")
                End If

                ComponenteSt = ComponenteSt + RowRiepilogoSt("Adpersonam")
                ComponenteSt = ComponenteSt + RowRiepilogoSt("Aumento")


                ' stipendio adds the extra-hours pay to the base components; contingency is kept
                ' apart, and its effective value is scaled by the row's hours ratio.
                TotStipendio = ComponenteSt + RowRiepilogoSt("CompensoOreinPiu")

                Dim rapportoore As Single = RowRiepilogoSt("RapportoOre")
                RowPp("Rapportoore") = rapportoore

                RowPp("stipendio") = TotStipendio * NewGiorniMese
                RowPp("stipendiobase") = ComponenteSt * NewGiorniMese
                RowPp("Contingenza") = RowRiepilogoSt("Contingenza") * NewGiorniMese
                'adegua l'inserimento in caso di part time
                If NewGiorniMese < 1 Then
                    RowPp("Contingenzaeffettiva") = RowRiepilogoSt("Contingenza") * NewGiorniMese * rapportoore
                Else
                    RowPp("ContingenzaEffettiva") = RowRiepilogoSt("Contingenza") * NewGiorniMese
                End If
                If Not IsDBNull(RowRiepilogoSt("CompensoOreAggiuntive")) Then
                    Funzione13 = Funzione13 + RowRiepilogoSt("CompensoOreAggiuntive")
                End If
                ' The 13th period after 1995 reports Aggiuntivi without the function allowance.
                If MeseOld = 13 And DataCorrente > #12/31/1995# Then
                    RowPp("Aggiuntivi") = (Funzione13 - RowRiepilogoSt("Funzione")) * NewGiorniMese
                Else
                    'inserimento normale senza considerare imbuttare l'oreaggiuntiva in più del mese senza paracadute

                    RowPp("Aggiuntivi") = Funzione13 * NewGiorniMese
                End If


                DsCalcoliRuolo.ImportiStipendiMensili.Rows.Add(RowPp)
                ' After writing the row the counter advances: 12 goes to 13, dated 1 Dec of the
                ' same year, and 13 wraps to January of the next year. The segment ends once the
                ' period date reaches DataSuccessiva. Example: summary dates 1 Mar 2003 and 15 Sep
                ' 2003 give periods 3 to 8 of 2003 for the first row.
                MeseOld += 1
                If MeseOld = 13 Then
                    DataCorrente = DateSerial(AnnoOld, 12, 1)
                ElseIf MeseOld > 13 Then
                    MeseOld = 1
                    AnnoOld += 1
                    DataCorrente = DateSerial(AnnoOld, MeseOld, 1)
                Else
                    DataCorrente = DateSerial(AnnoOld, MeseOld, 1)
                End If

            Loop While DataCorrente < DataSuccessiva
            ' The outer loop ends when the next segment start is at or past the last summary date,
            ' or when Index reaches the last row.
            If DataSuccessiva >= UltimaDataUtile Then Exit Do
            Index += 1

        Loop While Index < DvImp.Count - 1

        Return True

        Exit Function
L0:

        ' Error 1 resumes silently at the next statement, error 5 is shown and then resumed, and
        ' any other error is shown and ends the function with False.
        Select Case Err.Number
            Case 1
                Resume Next
            Case 5
                ShowError()
                Resume Next
            Case Else

                ShowError()
                Return False

        End Select
    End Function

    ''' <summary>
    ''' Builds the single StipendioMese row for C_Anagrafe.DataCalcoloStipendio. It uses the summary
    ''' row in force at that date (the latest dated on or before it) and works from annual amounts
    ''' divided by 12.
    ''' </summary>
    Friend Function CalcolaStipendio() As Boolean
        Dim DataCorrente As Date
        Dim AdPp As Decimal
        Dim StipendioAnnuo As Decimal
        Dim Funzione, RetribuzioneProf As Decimal
        Dim DeduzioniMensili As Single
        Dim FaseStipendio As Decimal
        Dim OreAggiuntive As Decimal
        Dim AumentoContratto, VacanzaContratto As Decimal
        Dim DetLavDip, DetConiuge, DetFigli, DetAltriFamiliari As Decimal
        Dim Sesso, DataNascita, CodiceFiscaleComune As Integer
        Dim AliquotaMedia, AliquotaMarginale As Single
        Dim DeltaIrpefAdPersonam, AumentoProventi As Decimal
        Dim TrattenutaFondo, Trattenuta13 As Decimal
        Dim Irpef13, TotaleRitenute, IrpefRegionale As Decimal
        Dim StipendioNetto As Decimal
        ' The month table is cleared so that the row added below is its only row, which is why it
        ' is read back as Rows(0).
        If DsCalcoliRuolo.StipendioMese.Count <> 0 Then
            DsCalcoliRuolo.StipendioMese.Clear()
        End If

        ' With no summary rows the function ends without a Return, giving False.
        If DsCalcoliRuolo.RiepilogoStipendi_Carriera.Count = 0 Then
            Exit Function
        End If
        If C_Anagrafe.DataCalcoloStipendio = C_Anagrafe.DataErrata Then
            MsgBar("Manca Data Stipendio", 0)
            Return False
        End If

        Dim DataUpNet1 As Date = DateSerial(1995, 8, 31)
        Dim DataUpNet2 As Date = DateSerial(1995, 11, 30)
        Dim DataFiscUp As Date = DateSerial(2004, 1, 1)
        Dim DataFiscUp2 As Date = DateSerial(2007, 1, 1)

        Dim DataCorrenteStipendio As Date = C_Anagrafe.DataCalcoloStipendio
        Dim OrarioSvolto As Integer = C_Anagrafe.OrarioSvolto
        Dim Mansione As Integer = C_Anagrafe.CodiceMansioneRicostruzione
        Dim CodiceDip As String = C_Anagrafe.CodiceDipende

        'TROVARE MOTIVAZIONE CON DATA INIZIO E ANNO CORRENTI PER TROVARE ORARIO TEORICO X RIFERIMENTO
        Dim MinderRif As Integer = 0
        ' MinderRif, starting at 0, is handed to TrovaNomeMansione with the task code and then
        ' used as the reference hours.
        TrovaNomeMansione(Mansione, MinderRif)

        ' Hours above the reference become extra hours and the pay ratio is capped at 1; zero or
        ' negative hours count as the full reference. Examples with reference 18: 20 hours give
        ' Minhours 2 and ratio 1, while 9 hours give ratio 0.5.
        Dim Minhours As Integer = 0
        Dim MaxHours As Integer = OrarioSvolto
        If OrarioSvolto > MinderRif Then
            Minhours = OrarioSvolto - MinderRif
            MaxHours = MinderRif
        ElseIf OrarioSvolto <= 0 Then
            MaxHours = MinderRif
        End If

        Dim RapportoSTip As Single = (MaxHours) / (MinderRif)
        Dim CurrDataCorrente As Date = DataCorrenteStipendio
        ' The summary row in force at the pay date: the latest one dated on or before it.
        Dim StringaSql As String = "DataCorrente <= #" & CurrDataCorrente.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        Dim RowRiepilogoSt() As DataRow = DsCalcoliRuolo.RiepilogoStipendi_Carriera.Select(StringaSql, "DataCorrente DESC")
        If RowRiepilogoSt.Length = 0 Then
            MsgBar("ERRORE: Impossibile calcolare lo stipendio mensile ", 0)
            Return False
        End If

        DataCorrente = RowRiepilogoSt(0)("Datacorrente")
        Dim Row As DataRow = DsCalcoliRuolo.StipendioMese.NewRow

        Row("CodiceMansione") = Mansione
        Row("CodiceDipende") = CodiceDip
        Row("DataCalcolo") = DataCorrenteStipendio
        DsCalcoliRuolo.StipendioMese.Rows.Add(Row)
        ''Inserisce importi in riepilogo stipendi
        Dim rowNew As DataRow = DsCalcoliRuolo.StipendioMese.Rows(0)

        AggiornaFormatoStampa(DataCorrente)
        Dim AnnoStipendio As Integer = DataCorrente.Year
        Dim MeseStipendio As Integer = DataCorrente.Month
        Dim ImpTredicesima As Decimal
        Dim Stipendiomset, ContingenzaMset, Importo4, Importo5 As Decimal
        ' Each monthly figure is the annual amount times the hours ratio over 12. Example:
        ' stipendio 24,000 with ratio 0.5 gives 1,000.
        Stipendiomset = (RowRiepilogoSt(0)("stipendio") * RapportoSTip) / 12
        ContingenzaMset = (RowRiepilogoSt(0)("Contingenza") * RapportoSTip) / 12
        rowNew("StipendioBase") = Stipendiomset
        rowNew("ContingenzaBase") = ContingenzaMset
        ' The extra-hours pay is read only when hours exceed the reference, and is divided by 12
        ' without the hours ratio.
        If Minhours > 0 Then
            OreAggiuntive = (RowRiepilogoSt(0)("CompensoOreAggiuntive")) / 12
            rowNew("OreAggiuntive") = OreAggiuntive
        End If

        ' Dates up to 31 Dec 1995 show the allowance as Funzione in slot 07 and dates from 1 Jul
        ' 1999 as professional pay; in between both stay 0. Funzione enters TotalImponibile, while
        ' professional pay is added later to ImponibileTot.
        Select Case DataCorrente
            Case Is <= #12/31/1995#
                Funzione = (RowRiepilogoSt(0)("Funzione_CompAcc_Ret_Doc") * RapportoSTip) / 12
                rowNew("etiimp07") = "Funzione"
                rowNew("imp07") = Funzione
            Case Is >= DateSerial(1999, 7, 1)
                RetribuzioneProf = (RowRiepilogoSt(0)("Funzione_CompAcc_Ret_Doc") * RapportoSTip) / 12
                rowNew("RetribuzioneProfessionale") = RetribuzioneProf
        End Select

        'importo fisso breve
        Dim FissoImp As Decimal = (RowRiepilogoSt(0)("ImportoFisso") * RapportoSTip) / 12
        ' The fixed amount's label depends on the period and the task code, but FissoImp enters
        ' the taxable total whether or not a label is written.
        If FissoImp > 0 Then
            If DataCorrente >= DateSerial(1994, 1, 1) And DataCorrente <= DateSerial(2000, 1, 1) Then
                rowNew("etiimp06") = "Assegno L. 438"
                rowNew("imp06") = FissoImp
            ElseIf DataCorrente >= DateSerial(2002, 12, 31) And Mansione = 12 Then
                rowNew("etiimp06") = "Recupero 30%"
                rowNew("imp06") = FissoImp
            End If
        End If


        ' Ad personam, increase and vacancy amounts are scaled the same way, and are written to
        ' the row only when positive.
        Dim AdPersonamTemp As Decimal = (RowRiepilogoSt(0)("AdPersonam") * RapportoSTip) / 12
        If AdPersonamTemp > 0 Then

            rowNew("Adpersonam") = AdPersonamTemp
        End If

        If (RowRiepilogoSt(0)("Aumento")) > 0 Then
            AumentoContratto = (RowRiepilogoSt(0)("Aumento") * RapportoSTip) / 12
            rowNew("AumentoContratto") = AumentoContratto
        End If

        If (RowRiepilogoSt(0)("Vacanza")) > 0 Then
            VacanzaContratto = (RowRiepilogoSt(0)("Vacanza") * RapportoSTip) / 12
            rowNew("VacanzaContratto") = VacanzaContratto

        End If
        ' Importo4 keeps the monthly taxable base and Importo5 the contingency; in December their
        ' sum is the thirteenth-month pay, which is also added to TotaleImpStipendio.
        Dim TotalImponibile As Decimal = Stipendiomset + Funzione + FissoImp + VacanzaContratto + AumentoContratto + AdPersonamTemp
        Importo4 = TotalImponibile

        Importo5 = ContingenzaMset
        ImpTredicesima = 0
        If MeseStipendio = 12 Then
            ImpTredicesima = Importo4 + Importo5
            rowNew("ImpTredicesima") = ImpTredicesima
        End If

        Dim ImponibileTot As Decimal = TotalImponibile + ContingenzaMset + RetribuzioneProf + OreAggiuntive
        rowNew("TotaleImpStipendio") = ImponibileTot + ImpTredicesima

        Dim tottrattenuta As Decimal = 0
        Dim stipcontrarif As Decimal = TotalImponibile
        Dim Contingenzacontrarif As Decimal = ContingenzaMset
        Dim CompOreAggCOntrarif As Decimal = OreAggiuntive
        Dim ListaTrattenute As Collection

        ListaTrattenute = New Collection

        ' CalcoloRiduzioni receives the monthly bases and the ListaTrattenute collection, and the
        ' totals are read back after it. RitenuteAnnue counts twelve monthly withholdings plus the
        ' thirteenth-month one, and the December total also carries that extra withholding.
        CalcoloRiduzioni(stipcontrarif, Contingenzacontrarif, RetribuzioneProf, CompOreAggCOntrarif, Mansione, DataCorrente, ListaTrattenute, tottrattenuta, TrattenutaFondo, Trattenuta13)

        Dim RitenuteAnnue As Decimal = tottrattenuta * 12 + Trattenuta13
        TotaleRitenute = tottrattenuta + TrattenutaFondo

        If (MeseStipendio) = 12 Then
            TotaleRitenute = TotaleRitenute + Trattenuta13
        End If

        Dim NewIndex As Integer = 0
        Dim i As Integer = 16
        Dim TrattenutaMeseAttuale As Decimal

        ' Collection indexes start at 1, so NewIndex is incremented before use. Each deduction
        ' lands in one of four label slots by TipoRiduzione: TES or OPR in 01, INP in 02, FCR in
        ' 03, anything else in 04; a later item for the same slot overwrites the earlier one. Item
        ' members are resolved at run time.
        While NewIndex <> ListaTrattenute.Count
            NewIndex = NewIndex + 1
            i = i + 1
            TrattenutaMeseAttuale = ListaTrattenute(NewIndex).TotaleRiduz
            If MeseStipendio = 12 Then
                TrattenutaMeseAttuale += ListaTrattenute(NewIndex).RiduzioneStip13
            End If
            Dim TipoRiduz As Object = ListaTrattenute(NewIndex).TipoRiduzione

            If TipoRiduz = "TES" OrElse TipoRiduz = "OPR" Then
                rowNew("EtiRiduz01") = ListaTrattenute(NewIndex).NomeRiduzione & " Stip"
                rowNew("EtiDiRiduz01") = ListaTrattenute(NewIndex).PercentDiStipendio
                rowNew("EtiSuRiduz01") = ListaTrattenute(NewIndex).PercentSuStipendio
                rowNew("ImpRiduz01") = TrattenutaMeseAttuale

            ElseIf TipoRiduz = "INP" Then

                rowNew("EtiRiduz02") = ListaTrattenute(NewIndex).NomeRiduzione
                rowNew("EtiDiRiduz02") = ListaTrattenute(NewIndex).PercentDiStipendio
                rowNew("EtiSuRiduz02") = ListaTrattenute(NewIndex).PercentSuStipendio
                rowNew("ImpRiduz02") = TrattenutaMeseAttuale

            ElseIf TipoRiduz = "FCR" Then

                rowNew("EtiRiduz03") = ListaTrattenute(NewIndex).NomeRiduzione
                rowNew("EtiDiRiduz03") = ListaTrattenute(NewIndex).PercentDiStipendio
                rowNew("EtiSuRiduz03") = ListaTrattenute(NewIndex).PercentSuStipendio
                rowNew("ImpRiduz03") = TrattenutaMeseAttuale
            Else
                rowNew("EtiRiduz04") = ListaTrattenute(NewIndex).NomeRiduzione & " Stip"
                rowNew("EtiDiRiduz04") = ListaTrattenute(NewIndex).PercentDiStipendio
                rowNew("EtiSuRiduz04") = ListaTrattenute(NewIndex).PercentSuStipendio
                rowNew("ImpRiduz04") = TrattenutaMeseAttuale
            End If
        End While

        rowNew("Totaleritenute") = TotaleRitenute

        ' From here ImponibileTot is annual pay net of withholdings, (monthly taxable minus
        ' monthly withholdings) × 12. StipendioAnnuo is twelve months of taxable pay, contingency
        ' and professional pay, plus one thirteenth month (Importo4 + Importo5).
        ImponibileTot = (ImponibileTot - TotaleRitenute) * 12
        StipendioAnnuo = (TotalImponibile + ContingenzaMset + RetribuzioneProf) * 12 + Importo4 + Importo5
        ' Detrazioni are computed up to 2003 from annual gross including the thirteenth month,
        ' from 2007 from annual pay net of withholdings, and not at all from 2004 to 2006, where
        ' they stay 0.
        Select Case DataCorrente
            Case Is <= DateSerial(2003, 12, 31)
                ImpDetrazioni(DataCorrente, (TotalImponibile + ContingenzaMset + RetribuzioneProf) * 12 + ImpTredicesima, DetConiuge, DetFigli, DetAltriFamiliari, DetLavDip)
            Case DateSerial(2004, 1, 1) To DateSerial(2004, 12, 31)
            Case DateSerial(2005, 1, 1) To DateSerial(2006, 12, 31)
            Case Is > DateSerial(2006, 12, 31)
                ImpDetrazioni2007(DataCorrente, StipendioAnnuo - RitenuteAnnue, DetConiuge, DetFigli, DetAltriFamiliari, DetLavDip, "")
        End Select

        ' Both deductions are always computed; they are shown divided by 13 for dates in 2001 to
        ' 2006, and the detrazioni are shown for all other dates.
        Dim DeduzioneBase As Decimal = CalcoloNoTaxArea(StipendioAnnuo - RitenuteAnnue, DataCorrente, Sesso, DataNascita, CodiceFiscaleComune)
        Dim DeduzioneFamiliare As Decimal = CalcoloNoFamiliArea(StipendioAnnuo - DeduzioneBase, RitenuteAnnue, DataCorrente, Sesso, DataNascita, CodiceFiscaleComune)
        Select Case DataCorrente
            Case DateSerial(2001, 1, 1) To DateSerial(2006, 12, 31)
                rowNew("DeduzBase") = DeduzioneBase / 13
                rowNew("DeduzFam") = DeduzioneFamiliare / 13
            Case Else
                rowNew("DetLavDip") = DetLavDip
                rowNew("Detconiuge") = DetConiuge
                rowNew("Detfigli") = DetFigli
                rowNew("DetAltriFamiliari") = DetAltriFamiliari
        End Select

        Dim IrpefLordo As Decimal = 0
        ' Select Case takes the first matching branch, so 31 Dec 2003 falls in the first case
        ' although the second range also covers it. The tax base is ImponibileTot less twelve
        ' times DeduzioniMensili up to 2003, minus the base deduction in 2004, minus the family
        ' deduction as well in 2005 and 2006, and annual pay minus withholdings from 2007. For
        ' 2004 to 2006 the average rate is derived as IrpefLordo × 100 / base.
        Select Case DataCorrente
            Case Is <= DateSerial(2003, 12, 31)
                FaseStipendio = ImponibileTot - DeduzioniMensili * 12
                IrpefLordo = CalcoloIrpef(FaseStipendio, AliquotaMedia, DataCorrente)

            Case DateSerial(2003, 12, 31) To DateSerial(2004, 12, 31)
                FaseStipendio = StipendioAnnuo - DeduzioneBase - RitenuteAnnue

                IrpefLordo = CalcoloIrpef(FaseStipendio, AliquotaMarginale, DataCorrente)
                AliquotaMedia = IrpefLordo * 100 / FaseStipendio

            Case DateSerial(2005, 1, 1) To DateSerial(2006, 12, 31)
                FaseStipendio = StipendioAnnuo - DeduzioneBase - DeduzioneFamiliare - RitenuteAnnue
                IrpefLordo = CalcoloIrpef(FaseStipendio, AliquotaMarginale, DataCorrente)
                AliquotaMedia = IrpefLordo * 100 / FaseStipendio
            Case Is >= DateSerial(2007, 1, 1)
                FaseStipendio = StipendioAnnuo - RitenuteAnnue
                IrpefLordo = CalcoloIrpef(FaseStipendio, AliquotaMedia, DataCorrente)

        End Select

        ' Regional tax is charged in months 2 to 11, each taking one eleventh of the annual
        ' amount; January and December carry none.
        Select Case MeseStipendio
            Case 2 To 11
                Dim RegioneLavoro As String = CodiceRegione
                IrpefRegionale = CalcoloIrpefRegionale(RegioneLavoro, FaseStipendio, DataCorrente)
                IrpefRegionale = IrpefRegionale / 11
            Case Else
                IrpefRegionale = 0
        End Select

        rowNew("IrpefRegionale") = IrpefRegionale
        rowNew("ImponibileIrpef") = ImponibileTot / 12
        rowNew("IrpefLordo") = IrpefLordo / 12

        ' In December the thirteenth month is taxed at the average rate, with AumentoProventi/12
        ' taken off both the amount and its tax base; in other months both are 0, so they drop out
        ' of the net pay.
        If (MeseStipendio) = 12 Then
            Irpef13 = (ImpTredicesima - AumentoProventi / 12) * AliquotaMedia / 100

            ImpTredicesima = ImpTredicesima - AumentoProventi / 12
        Else
            Irpef13 = 0
            ImpTredicesima = 0
        End If

        ' Detrazioni are subtracted as annual amounts, except in 2005 and 2006, which have none.
        If DataCorrente < DateSerial(2005, 1, 1) Or DataCorrente > DateSerial(2006, 12, 31) Then
            AdPp = IrpefLordo - (DetConiuge + DetFigli + DetLavDip + DetAltriFamiliari) * 12
        Else
            AdPp = IrpefLordo
        End If

        AdPp = AdPp + DeltaIrpefAdPersonam * 12

        ' Before 2004 the annual tax is spread over 12 payments; from 2004 over 13, and the
        ' taxable and gross-tax columns written above are rewritten with the 13 divisor. Example
        ' for 2008: gross tax 6,500 less detrazioni of 100 a month gives 5,300, about 407.69 per
        ' payment.
        If DataCorrente < DataFiscUp Then
            AdPp /= 12
            rowNew("irpef") = AdPp + Irpef13
        Else
            rowNew("ImponibileIrpef") = ImponibileTot / 13
            rowNew("IrpefLordo") = IrpefLordo / 13
            AdPp /= 13
            rowNew("irpef") = AdPp + Irpef13
        End If

        ' Net pay is the monthly net taxable amount minus income and regional tax, plus the
        ' December thirteenth month less its own tax.
        StipendioNetto = (ImponibileTot - DeduzioniMensili * 12) / 12 - (AdPp + IrpefRegionale) + ImpTredicesima - Irpef13
        rowNew("stipendionetto") = StipendioNetto

        ' FlagCalcolaStipendio is set to 1 only on this completed path.
        FlagCalcolaStipendio = 1
        Return True
    End Function

End Module
