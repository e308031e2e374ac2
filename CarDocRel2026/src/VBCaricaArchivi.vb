' Fills the lookup tables of the shared DsArchivi dataset in memory (months, school years, nomina
' types, school types, mansioni, school orders and the motivation codes), then offers lookups and
' updates over them and over per-worker tables such as ServiziPreruolo, ServiziDetratti, DatiUtili
' and DateCarriera. CaricaDatiTabelle has to run before the lookups, because
' TrovaAnnoScolasticoPerData, TrovaAnnoSColasticoPerCodice and TrovaMotivazione only search the
' rows it adds. The school-year table links the calculations: the preruolo and DatiUtili routines
' turn dates into a year code through it, then select, sum or flag rows by that code. No catch
' block rethrows: each one reports through MostraErrore, MsgBox or Console, or just returns, and
' the caller gets a failure value or the routine carries on. Several routines set RowFilter on a
' table's DefaultView, which every user of that table shares.
Imports NetEnti
Imports NetEnti.Comuni_FunzioniEstese

Module VBCaricaArchivi
    ''' <summary>
    ''' Loads the motivation codes first and then the other fixed tables. The Boolean that
    ''' CaricaDatiTabellaMotivazioni returns is not examined here, so the other tables still load
    ''' when a motivation block fails.
    ''' </summary>
    Friend Sub CaricaDatiTabelle()
        CaricaDatiTabellaMotivazioni()
        CaricaDati_TabelleVarie()
    End Sub
    ''' <summary>
    ''' Builds the fixed rows of DatiMesi, AnniScolastici, TipoNomina, TipoScuola, TabMansione and
    ''' TipoOrdineScuola. Each list is held as parallel arrays read by the same index, and each loop
    ''' bound comes from the code array, so the arrays of one table must stay in step. Rows are only
    ''' added and never checked against existing ones, so a second call adds every row again.
    ''' </summary>
    Private Sub CaricaDati_TabelleVarie()
        Dim Rigamesi As DataRow
        ' Rows 13 and 14 are not calendar months: they carry fixed names and TipoCalcolo T and Q,
        ' while rows 1 to 12 get M.
        For NumeroMese As Integer = 1 To 14
            ' 1 - Aggiornamento Mesi 
            Rigamesi = DsArchivi.Tables("DatiMesi").NewRow
            Rigamesi("NumeroMese") = NumeroMese
            If NumeroMese < 13 Then
                ' MonthName returns the name in the current culture, so the stored names follow
                ' the machine's language; ProperCase then capitalises the first letter, e.g.
                ' gennaio becomes Gennaio.
                Dim nome As String = MonthName(NumeroMese).ToString
                Rigamesi("NomeMese") = StrConv(nome, VbStrConv.ProperCase)
                Rigamesi("TipoCalcolo") = "M"
            ElseIf NumeroMese = 13 Then
                Rigamesi("NomeMese") = "Tredicesima"
                Rigamesi("TipoCalcolo") = "T"
            ElseIf NumeroMese = 14 Then
                Rigamesi("NomeMese") = "Quattordicesima"
                Rigamesi("TipoCalcolo") = "Q"
            End If
            DsArchivi.Tables("DatiMesi").Rows.Add(Rigamesi)
        Next
        '****************************** carica Anni Scolastici
        Dim ES As String
        Dim RigaServ As DataRow
        ' School years are keyed by their starting calendar year: the first row has CodiceAnno
        ' "1970" and Annoscolastico "1970/1971". From 1970 to 1974 rows start on 1 October, from
        ' 1975 to 1984 on 10 September (ending on 9 September), and from 1985 on they run from 1
        ' September to 31 August, e.g. 2009 covers 01/09/2009 to 31/08/2010.
        Dim inizio As Date = DateSerial(1970, 10, 1)
        Dim Fine As Date = DateSerial(1971, 10, 1)
        Dim TestDate As DateTime

        ' The first school year runs from 01/10/1970 to 30/09/1971, because the end is moved back
        ' one day. Later rows move both dates on by one year.
        Fine = Fine.AddDays(-1)
        ' Rows are generated until the start date reaches forty years past the current clock, so
        ' the last year in the table depends on when the program loads it.
        TestDate = DateTime.Now().AddYears(40)
        While inizio < TestDate
            ES = inizio.Year.ToString.Trim & "/" & Fine.Year.ToString.Trim
            RigaServ = DsArchivi.AnniScolastici.NewRow
            With RigaServ
                .Item("CodiceAnno") = inizio.Year.ToString.Trim
                .Item("Annoscolastico") = ES
                .Item("DataInizio") = inizio
                .Item("DataFine") = Fine
            End With
            DsArchivi.AnniScolastici.Rows.Add(RigaServ)
            ' Both jumps start the next year before the previous row ends. Dates from 10/09/1975
            ' to 30/09/1975 and from 01/09/1985 to 09/09/1985 therefore lie in two rows, and the
            ' date lookups below take whichever of the two Select returns first.
            If inizio.Year = 1974 Then
                inizio = DateSerial(1975, 9, 10)
                Fine = DateSerial(1976, 9, 9)
            ElseIf inizio.Year = 1984 Then
                inizio = DateSerial(1985, 9, 1)
                Fine = DateSerial(1986, 8, 31)
            Else
                ' AddYears keeps day and month, so 31 August stays 31 August in every later year,
                ' and moving both dates by one year keeps each row the same length.
                inizio = inizio.AddYears(1)
                Fine = Fine.AddYears(1)
            End If
        End While
        ' Codes and descriptions are paired by index; the loop runs over the code array's length.
        Dim Tiponomina() As String = {"Incarico Annuale", "Suppl. Temporanea", "Suppl. Fino Fine Anno"}
        Dim CodiceTiponomina() As String = {"IncAn", "SupTe", "SupFA"}
        Dim RigaTipoNomina As DataRow

        For I As Integer = 0 To CodiceTiponomina.Count - 1
            RigaTipoNomina = DsArchivi.Tables("TipoNomina").NewRow
            RigaTipoNomina.Item("CodiceTipoNomina") = CodiceTiponomina(I)
            RigaTipoNomina.Item("Nomina") = Tiponomina(I)
            DsArchivi.Tables("TipoNomina").Rows.Add(RigaTipoNomina)
        Next
        ' Denominazione holds ten names but CodiceScuola only seven codes, and the loop runs over
        ' CodiceScuola, so only the first seven names (Statale to Legalmente Ronosciuta) get a
        ' row. ValidoCarriera is True only for ScSta and ScPar.
        Dim Denominazione() As String = {"Statale", "Paritaria", "NON Paritaria", "Privata", "Sussidiata", "Parificata", "Legalmente Ronosciuta", "Comunale", "Regionale", "Popolare"}
        Dim CodiceScuola() As String = {"ScSta", "ScPar", "ScNPa", "ScPri", "ScSus", "ScPaf", "ScLRi"}
        Dim Validocarriera() As Boolean = {True, True, False, False, False, False, False}
        Dim RigaScuola As DataRow
        For I As Integer = 0 To CodiceScuola.Count - 1
            RigaScuola = DsArchivi.Tables("TipoScuola").NewRow
            RigaScuola.Item("CodiceTiposcuola") = CodiceScuola(I)
            RigaScuola.Item("Scuola") = Denominazione(I)
            RigaScuola.Item("ValidoCarriera") = Validocarriera(I)
            DsArchivi.Tables("TipoScuola").Rows.Add(RigaScuola)
        Next
        Dim CodiceMansione() As Integer = {0, 100, 101}
        Dim NomeMansione() As String = {"Varie", "ATA", "Docente"}
        ' oreMansione(2) and Livellostipendio(2) each declare three elements (upper bound 2) that
        ' stay at 0, so every mansione row gets 0 hours and level 0.
        Dim oreMansione(2) As Integer
        Dim Livellostipendio(2) As Integer
        Dim RigaMansione As DataRow

        ' Only this block is guarded. An error while adding a mansione row is shown and the
        ' routine moves on to the school orders, while an error in any other block leaves the
        ' routine.
        Try
            For I As Integer = 0 To CodiceMansione.Count - 1
                RigaMansione = DsArchivi.TabMansione.NewRow
                With RigaMansione
                    .Item("CodiceMansione") = CodiceMansione(I)
                    .Item("NomeMansione") = NomeMansione(I)
                    .Item("OreMansione") = oreMansione(I)
                    .Item("Livellostipendio") = Livellostipendio(I)
                End With
                DsArchivi.TabMansione.Rows.Add(RigaMansione)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Mansione", "")
        End Try
        ' The trailing spaces in three of the names are stored as written.
        Dim NomeScuola() As String = {"Scuola infanzia", "Scuola elementare ", "Scuola Media ", "Scuola Superiore "}
        Dim CodiceScuola1() As String = {"ScuIn", "ScuEl", "ScuMe", "ScuSu"}
        Dim RigaScu As DataRow
        For I As Integer = 0 To CodiceScuola1.Count - 1
            RigaScu = DsArchivi.TipoOrdineScuola.NewRow
            With RigaScu
                .Item("CodiceOrdineScuola") = CodiceScuola1(I)
                .Item("Scuola") = NomeScuola(I)
            End With
            DsArchivi.Tables("TipoOrdineScuola").Rows.Add(RigaScu)
        Next
    End Sub

    ''' <summary>
    ''' Adds the motivation codes in four blocks of parallel arrays: code, name, Tipo and, in the
    ''' last block, a longer description in Motivazione. The blocks hold 30–44 with 114–115,
    ''' 100–170, 200–303 and 350–363. Each block has its own Try, and a failure in any of them ends
    ''' the function with False, so the later blocks are not loaded. True is returned only when all
    ''' four blocks succeed.
    ''' </summary>
    Private Function CaricaDatiTabellaMotivazioni() As Boolean
        Try
            Dim CodiceMotivazione() As Integer = {30, 31, 32, 33, 34, 35, 36, 37, 38, 39,
                        40, 41, 42, 43, 44, 114, 115}
            Dim NomeMotivazione() As String = {"Cambio Classe Stipendio",
                        "Cambio tabella stipendio",
                        "Inizio Pagamento 240000",
                        "Aumenti contrattuali",
                        "Vacanze contrattuali",
                        "Fine Vacanzae/o degli aumenti",
                        "Cambio IIS",
                        "Cambio classe Completo",
                        "Cambio classe Giuridico",
                        "Cambio classe Funzione",
                        "Inizio compenso aggiuntivo",
                        "Inizio calcolo contributivo",
                        "Inizio Pagamento assegno ad personam",
                        "Fine pagamento assegno ad personam",
                        "Inizio pagamento  importi in euro",
                        "Fine Mansione Responsabile Amm.",
                        "Inizio mansione DSGA"}
            Dim tipo() As String = {"N", "N", "N", "N", "N", "N", "N", "N", "N", "N",
                        "N", "N", "N", "N", "N", "C", "C"}
            Dim Rigamotivazione As DataRow
            For I As Integer = 0 To CodiceMotivazione.Count - 1
                Rigamotivazione = DsArchivi.TabMotivazione.NewRow
                With Rigamotivazione
                    .Item("CodiceMotivazione") = CodiceMotivazione(I)
                    .Item("NomeMotivazione") = NomeMotivazione(I)
                    .Item("Tipo") = tipo(I)
                End With
                DsArchivi.TabMotivazione.Rows.Add(Rigamotivazione)
            Next

            ' Once the block's rows are in, every row of TabMotivazione is checked again, not only
            ' the new ones. The default view is narrowed to rows with the same code, and when it
            ' holds any, its first row takes this row's name and Tipo. When that first row is the
            ' row itself nothing changes; when a code appears more than once, the view's first row
            ' ends up with the values of the last duplicate visited.
            For Each RigaMotivazione In DsArchivi.TabMotivazione.Rows
                Dim CodiceMot As Integer = RigaMotivazione("Codicemotivazione")
                ' The code is compared with a quoted literal, which the expression engine converts
                ' to the column's type, so 30 matches '30'.
                Dim Filtro As String = "CodiceMOtivazione = '" & CodiceMot & "'"
                DsArchivi.TabMotivazione.DefaultView.RowFilter = Nothing
                DsArchivi.TabMotivazione.DefaultView.RowFilter = Filtro
                If DsArchivi.TabMotivazione.DefaultView.Count <= 0 Then

                    Dim Rigatabmot As DataRow = DsArchivi.TabMotivazione.NewRow
                    With Rigatabmot
                        .Item("CodiceMotivazione") = RigaMotivazione("CodiceMotivazione")
                        .Item("NomeMotivazione") = RigaMotivazione("NomeMotivazione")
                        .Item("Tipo") = RigaMotivazione("Tipo")
                    End With
                    DsArchivi.TabMotivazione.Rows.Add(Rigatabmot)
                Else
                    With DsArchivi.TabMotivazione.DefaultView(0)
                        .Item("NomeMotivazione") = RigaMotivazione("NomeMotivazione")
                        .Item("Tipo") = RigaMotivazione("Tipo")
                    End With
                End If

            Next
            ' The filter is cleared at the end because DefaultView is shared: if it stayed set,
            ' anything reading or bound to TabMotivazione.DefaultView would see only the last
            ' code.
            DsArchivi.TabMotivazione.DefaultView.RowFilter = Nothing
        Catch ex As Exception
            MostraErrore(ex, "Salvataggio ", "")
            ' Return Nothing in a Boolean function gives False, the same result the later blocks
            ' return.
            Return Nothing
        End Try
        Try
            Dim CodiceMotivazione() As Integer = {100, 101, 102, 103, 104, 105, 107, 109, 110, 137,
                        138, 139, 140, 150, 170, 127, 152, 111, 120, 121}
            Dim NomeMotivazione() As String = {"Nessuna",
                        "Immissione in ruolo",
                        "Immissione in ruolo Giuridica",
                        "Immissione in ruolo Economica",
                        "Conferma in ruolo",
                        "Data Calcolo Ricostruzione Carriera",
                        "Data recupero anzianità economica",
                        "Fine validità contratto 1995",
                        "Inizio validità  contratto 1996",
                        "Cambio Classe Stipendio",
                        "Cambio classe Economico",
                        "Rateo 96",
                        "Rateo 97",
                        "Preruolo (Stipendi)",
                        "Data Ricostruzione Carriera",
                        "Mese ultimo Stipendio",
                        "Data Inizio 92 per Figurativo Opzione Donna",
                        "Fine anno 2011",
                        "Inizio pagamento - prima - posizione economica",
                        "Inizio pagamento - seconda - posizione economica"}
            ' Every code in this block has Tipo C, the same group as 114 and 115 in the first
            ' block.
            Dim tipo() As String = {"C", "C", "C", "C", "C", "C", "C", "C", "C", "C",
                        "C", "C", "C", "C", "C", "C", "C", "C", "C", "C"}

            Dim Rigamotivazione As DataRow
            For I As Integer = 0 To CodiceMotivazione.Count - 1
                Rigamotivazione = DsArchivi.TabMotivazione.NewRow
                With Rigamotivazione
                    .Item("CodiceMotivazione") = CodiceMotivazione(I)
                    .Item("NomeMotivazione") = NomeMotivazione(I)
                    .Item("Tipo") = tipo(I)
                End With
                DsArchivi.TabMotivazione.Rows.Add(Rigamotivazione)
            Next

            For Each Rigamotivazione In DsArchivi.TabMotivazione.Rows
                Dim CodiceMot As Integer = Rigamotivazione("Codicemotivazione")
                Dim Filtro As String = "CodiceMOtivazione = '" & CodiceMot & "'"
                DsArchivi.TabMotivazione.DefaultView.RowFilter = Nothing
                DsArchivi.TabMotivazione.DefaultView.RowFilter = Filtro
                If DsArchivi.TabMotivazione.DefaultView.Count <= 0 Then

                    Dim Rigatabmot As DataRow = DsArchivi.TabMotivazione.NewRow
                    With Rigatabmot
                        .Item("CodiceMotivazione") = Rigamotivazione("CodiceMotivazione")
                        .Item("NomeMotivazione") = Rigamotivazione("NomeMotivazione")
                        .Item("Tipo") = Rigamotivazione("Tipo")
                    End With
                    DsArchivi.TabMotivazione.Rows.Add(Rigatabmot)
                Else
                    With DsArchivi.TabMotivazione.DefaultView(0)
                        .Item("NomeMotivazione") = Rigamotivazione("NomeMotivazione")
                        .Item("Tipo") = Rigamotivazione("Tipo")
                    End With
                End If
            Next
            DsArchivi.TabMotivazione.DefaultView.RowFilter = Nothing
        Catch ex As Exception
            MostraErrore(ex, "Salvataggio ", "")
            Return False

        End Try
        Try

            ' Codes 220 to 223 are the ones AggiornaMotivazioneRigaDatiUtili writes into
            ' DatiUtili, and 201 and 202 are searched in DateCarriera by
            ' EldazaTrovaDataInizioPossessoTitolo; TrovaMotivazione returns the names loaded here
            ' for them.
            Dim CodiceMotivazione() As Integer = {200, 201, 202, 203, 204,
                                                    219, 220, 221, 222, 223, 224, 225, 226, 227,
                        228, 229, 230, 231, 232, 233, 234, 235, 236, 237,
                        300, 301, 302, 303}

            ' Three names end with vbTab. The tab is kept as part of the stored text, so an exact
            ' comparison on NomeMotivazione has to include it.
            Dim NomeMotivazione() As String = {"Dati Carriera Inseriti",
                        "Data Possesso Titolo Studio Elementare",
                        "Data Possesso Titolo Studio Media",
                        "Data Calcolo Ricostruzione Carriera",
                        "Data Calcolo Temporizzazione",
                         "Anno Scolastico Riconosciuto: Dato Imposto dall'operatore",
                        "Anno Scolastico Riconosciuto: Giorni di lavoro maggiori di 180",
                         "Anno Scolastico Riconosciuto: Periodo di lavoro Inizio Febbraio Fine anno",
                         "Anno Scolastico Non Riconosciuto: servizio prestato inferiore alla durata minima prevista dall' ord. Vigente" & vbTab,
                         "Periodo Non Valido: mancanza possesso titolo, scuola non statale",
                        "Periodo Non Valido: mancanza possesso titolo",
                        "Periodo Non Valido:  scuola non statale",
                        "Periodo  Valido: in scuola  statale e con possesso titolo",
                         "Anno Scolastico Non Valido: servizio prestato inferiore alla durata minima prevista dall' ord. Vigente" & vbTab,
                         "Anno Scolastico Valido ",
                        "Anno Scolastico Non Valido ",
                        "Anno Scolastico Riconosciuto Solo Parzialmente: DPR  122 / 2013 - anno 2013 non riconosciuto per carriera" & vbTab,
                        "Cambio Numero Scatti Biennali",
                        "Anno Valido Carriera e scatti Biennali",
                        "Anno Valido Solo Carriera - Servizio Non da incaricato",
                        "Anno con orario inferiore quello cattedra",
                         "Anno Scolastico non riconosciuto: manca titolo di studio - Servizio fatto in scuola non valida ",
                        "Anno Scolastico non riconosciuto: manca titolo di studio",
                        "Anno Scolastico non riconosciuto: Servizio fatto in scuola non valida ",
                        "Altro Settore",
                        "Pubblico",
                        "Privato",
                        "Autonomo"}
            ' Tipo splits this block: DC0 for 200, DCP for 201 and 202, DCR for 203 and 204, and
            ' AS from 219 onwards, including 300 to 303.
            Dim tipo() As String = {"DC0", "DCP", "DCP", "DCR", "DCR", "AS", "AS", "AS", "AS", "AS",
                                    "AS", "AS", "AS", "AS", "AS", "AS", "AS", "AS", "AS", "AS",
                                    "AS", "AS", "AS", "AS", "AS", "AS", "AS", "AS"}

            Dim Rigamotivazione As DataRow
            For I As Integer = 0 To CodiceMotivazione.Count - 1
                Rigamotivazione = DsArchivi.TabMotivazione.NewRow
                With Rigamotivazione
                    .Item("CodiceMotivazione") = CodiceMotivazione(I)
                    .Item("NomeMotivazione") = NomeMotivazione(I)
                    .Item("Tipo") = tipo(I)
                End With
                DsArchivi.TabMotivazione.Rows.Add(Rigamotivazione)
            Next

            For Each Rigamotivazione In DsArchivi.TabMotivazione.Rows
                Dim CodiceMot As Integer = Rigamotivazione("Codicemotivazione")
                Dim Filtro As String = "CodiceMOtivazione = '" & CodiceMot & "'"
                DsArchivi.TabMotivazione.DefaultView.RowFilter = Nothing
                DsArchivi.TabMotivazione.DefaultView.RowFilter = Filtro
                If DsArchivi.TabMotivazione.DefaultView.Count <= 0 Then

                    Dim Rigatabmot As DataRow = DsArchivi.TabMotivazione.NewRow
                    With Rigatabmot
                        .Item("CodiceMotivazione") = Rigamotivazione("CodiceMotivazione")
                        .Item("NomeMotivazione") = Rigamotivazione("NomeMotivazione")
                        .Item("Tipo") = Rigamotivazione("Tipo")
                    End With
                    DsArchivi.TabMotivazione.Rows.Add(Rigatabmot)
                Else
                    With DsArchivi.TabMotivazione.DefaultView(0)
                        .Item("NomeMotivazione") = Rigamotivazione("NomeMotivazione")
                        .Item("Tipo") = Rigamotivazione("Tipo")
                    End With
                End If

            Next
            DsArchivi.TabMotivazione.DefaultView.RowFilter = Nothing
        Catch ex As Exception
            MostraErrore(ex, "Salvataggio ", "")
            Return False
        End Try


        ' This last block also fills the Motivazione column with the longer description, and
        ' unlike the other blocks it has no second pass over the table.
        Try
            Dim CodiceMotivazione() As Integer = {350, 351, 352, 353, 354, 355, 356, 357, 358, 359, 360, 361, 362, 363}
            Dim NomeMotivazione() As String = {"Assenza per malattia",
                        "Aspettativa famiglia ecc.",
                        "Aspettativa ricongiungimento coniuge",
                        "Aspettativa campagna elettorale",
                        "Aspettativa per convegni",
                        " Aspettativa contratto università",
                        "Aspettativa componenti Co.Re.Co",
                        "Aspettative missioni cattoliche",
                        "Anno sabbatico",
                        "Congedi per formazione",
                        "Congedo non retribuito  ",
                        "Congedo disagio personale",
                        "Comando gruppi parlamantari",
                        "Altri casi"}
            Dim descrizione() As String = {"Assenza per malattia oltre i 18 mesi",
                        "Aspettativa per motivi di famiglia, lavoro personali di studio",
                        "Aspettativa per ricongiungimento coniuge per servizio all'estero",
                        "Aspettativa per campagna elettorale",
                        "Aspettativa per partecipare convegni e congressi interessa solo gli ATA",
                        " Aspettativa con esonero contrattisti università",
                        "Aspettativa componenti commissioni regionali di controllo Co.Re.Co",
                        "Aspettative per missioni cattoliche (solo maestri elementare)",
                        "Anno sabbatico interessa docenti e dirigenti",
                        "Congedi per formazione",
                        "Congedo non retribuito per gravi motivi familiari, cura o assistenza familiari affetti da patologia acuta",
                        "Congedo non retribuito per situazione di grave disagio personale",
                        "Comando presso gruppi parlamantari",
                        "Altri casi"}
            Dim tipo() As String = {"PNR", "PNR", "PNR", "PNR", "PNR", "PNR", "PNR",
                        "PNR", "PNR", "PNR", "PNR", "PNR", "PNR", "PNR"}

            Dim Rigamotivazione As DataRow
            For I As Integer = 0 To CodiceMotivazione.Count - 1
                Rigamotivazione = DsArchivi.TabMotivazione.NewRow
                With Rigamotivazione
                    .Item("CodiceMotivazione") = CodiceMotivazione(I)
                    .Item("NomeMotivazione") = NomeMotivazione(I)
                    .Item("Motivazione") = descrizione(I)
                    .Item("Tipo") = tipo(I)
                End With
                DsArchivi.TabMotivazione.Rows.Add(Rigamotivazione)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Salvataggio ", "")
            Return False

        End Try
        Return True
    End Function
    ''' <summary>
    ''' Looks up a comune by its four-character code through the Comuni default view. Any other
    ''' length returns False at once. Zero matches or several matches also return False and leave
    ''' the ByRef outputs as the caller passed them; exactly one match fills CAP, Sigla and
    ''' NomeComune from that row. Exit Function in the Catch returns False.
    ''' </summary>
    Friend Function CercaComune(ByVal CodiceComune As String, ByRef NomeComune As String,
                                ByRef CAP As String, ByRef Sigla As String) As Boolean
        If CodiceComune = "" Or CodiceComune.Length <> 4 Then
            Return False
        End If
        Try
            ' LIKE with a pattern that has no wildcard acts as equality. The filter stays on the
            ' Comuni default view after the call, so other users of that view see only the matched
            ' rows until it is reset.
            Dim Filtro As String = " CodiceComune like '" & CodiceComune & "'"
            DsArchivi.Tables("Comuni").DefaultView.RowFilter = Filtro
            If DsArchivi.Tables("Comuni").DefaultView.Count <> 1 Then
                Return False
            Else
                CAP = DsArchivi.Tables("Comuni").DefaultView.Item(0).Item("CAP").ToString
                Sigla = DsArchivi.Tables("Comuni").DefaultView.Item(0).Item("Sigla").ToString
                NomeComune = DsArchivi.Tables("Comuni").DefaultView.Item(0).Item("Comune").ToString
                Return True
            End If

        Catch ex As Exception
            MostraErrore(ex, "Cerca Comune", "")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Finds the school year whose DataInizio–DataFine range holds DataCor, with both ends
    ''' included, and copies the first matching row into the ByRef outputs. Callers pass Nothing for
    ''' the outputs they do not need; VB then hands over a temporary, so nothing comes back in
    ''' those. Returns False with the outputs untouched when no row covers the date, e.g. before
    ''' 01/10/1970.
    ''' </summary>
    Friend Function TrovaAnnoScolasticoPerData(ByVal DataCor As Date, Optional ByRef Datainizio As Date = Nothing,
                                               Optional ByRef DataFine As Date = Nothing,
                                               Optional ByRef CodiceAnno As Integer = Nothing,
                                               Optional ByRef AnnoScolastico As String = "") As Boolean
        ' Date literals in a DataTable expression are read in month/day/year form, hence the fixed
        ' invariant format: 15/01/2010 becomes #1/15/2010#. The format has no time part, so any
        ' time of day in DataCor is ignored.
        Dim Filtro As String = " DataInizio <= #" & DataCor.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and DataFine >= #" & DataCor.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        Dim RigaAnno As DataRow() = DsArchivi.Tables("AnniScolastici").Select(Filtro)
        If RigaAnno.Length > 0 Then
            ' CodiceAnno is stored as the start year's text, e.g. "2009"; assigning it to the
            ' Integer output converts it.
            CodiceAnno = RigaAnno(0)("CodiceAnno")
            Datainizio = RigaAnno(0)("Datainizio")
            DataFine = RigaAnno(0)("DataFine")
            AnnoScolastico = RigaAnno(0)("Annoscolastico")
            Return True
        End If
        Return False

    End Function
    ''' <summary>
    ''' Works like the date lookup but by year code, e.g. 2009 gives 01/09/2009, 31/08/2010 and
    ''' "2009/2010". When the caller passes no outputs it only reports whether the year exists, as
    ''' in EldazaNumeroAnniPreruoloValidi.
    ''' </summary>
    Friend Function TrovaAnnoSColasticoPerCodice(ByVal Codice As Integer, Optional ByRef Datainizio As Date = Nothing, Optional ByRef DataFine As Date = Nothing,
                                           Optional ByRef Annoscolastico As String = "") As Boolean
        Dim Filtro As String = " Codiceanno = '" & Codice & "'"
        Dim RigaAnno As DataRow() = DsArchivi.Tables("AnniScolastici").Select(Filtro)
        If RigaAnno.Length > 0 Then
            Datainizio = RigaAnno(0)("Datainizio")
            DataFine = RigaAnno(0)("DataFine")
            Annoscolastico = RigaAnno(0)("Annoscolastico")
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the name of the first TabMotivazione row with this code, or the fixed text "Non
    ''' Trovata" when the code was not loaded. The ByRef argument is only read.
    ''' </summary>
    Friend Function TrovaMotivazione(ByRef _Codice As Integer) As String
        Dim Filtro As String = "CodiceMotivazione = '" & _Codice & "'"
        Dim RigaMot As DataRow() = DsArchivi.TabMotivazione.Select(Filtro)
        If RigaMot.Length > 0 Then
            Return RigaMot(0)("NomeMotivazione")
        End If
        Return "Non Trovata"
    End Function
    Friend Sub AggiornaAnniScolasticiFiltro(ByVal CodiceDipende As String)
        Try

            Try

            Catch ex2 As ConstraintException

            End Try

        Catch ex As Exception
            MostraErrore(ex, "AggiornaAnniScolasticiFiltro", "Aggiorna Filtro Anni")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the school year and the years/months/days length of each preruolo service and
    ''' each deducted service from the row's DataInizio and DataFine, and writes the results back
    ''' into the rows. A code of four characters or fewer leaves the filter empty, so Select
    ''' returns, and the routine updates, the rows of every worker. One Try covers both loops, so an
    ''' error on any row, such as a DBNull date, stops all remaining rows, including the deducted
    ''' services.
    ''' </summary>
    Friend Sub AggiornaAnniMesiPreruolo(ByVal CodiceDipende As String)
        Dim Filtro As String = ""
        If CodiceDipende.Length > 4 Then
            Filtro = "Codicelavoratore = '" & CodiceDipende & "'"
        End If
        Try
            Dim NumeroAnniServ As Integer
            Dim NumeroMesiServ As Integer
            Dim NumeroGiorniServ As Integer
            Dim annoScolas As String

            Dim CodiceAnnoMese As Integer
            Dim NumeroMeseMese As Integer
            Dim ServiziDaElaborare As DataRow() = DsArchivi.Tables("Servizipreruolo").Select(Filtro)
            For I As Integer = 0 To ServiziDaElaborare.Length - 1
                Dim RigaServ As DataRow = ServiziDaElaborare(I)
                CodiceAnnoMese = 0
                annoScolas = ""
                NumeroAnniServ = 0
                NumeroMesiServ = 0
                NumeroGiorniServ = 0
                Dim DatainizioCalcolo As Date = RigaServ("DataInizio")
                Dim Datafinecalcolo As Date = RigaServ("DataFine")
                Dim GiorniDaAggiornare As Integer = 0
                ' Carica primo anno scolastico da elaborare ( To d impossibile che sia in ruolo il 31 agosto

                VbGestioneArchivi.TrovaAnnoPerData(DatainizioCalcolo.AddDays(+1), Nothing, Nothing, CodiceAnnoMese, annoScolas)
                ' DataFine plus one day is passed, so a service from 01/09/2000 to 31/08/2001 is
                ' measured up to 01/09/2001, exactly one calendar year.
                CalcDiffDate(DatainizioCalcolo, Datafinecalcolo.AddDays(1), NumeroAnniServ, NumeroMesiServ, NumeroGiorniServ)
                Dim ClTemp As New ClsDati_PeriodiTra_DataIn_e_DataFin
                ClTemp.DataIn() = DatainizioCalcolo
                ClTemp.DataFin(True) = Datafinecalcolo
                ' The row is written only when the period object reports CalcoloEffettuato;
                ' otherwise it keeps the values it already had.
                If ClTemp.CalcoloEffettuato Then
                    RigaServ("CodiceAnno") = ClTemp.CodiceAnnoCorrente
                    RigaServ("Anni") = ClTemp.Anni
                    RigaServ("Mesi") = ClTemp.Mesi
                    RigaServ("Giorni") = ClTemp.Giorni
                    RigaServ("AnnoScolastico") = ClTemp.AnnoCorrente
                    RigaServ("GiorniComplessiviTraleDueDate") = ClTemp.GiorniComplessiviTraledate

                End If
            Next
            ServiziDaElaborare = DsArchivi.Tables("ServiziDetratti").Select(Filtro)
            For J As Integer = 0 To ServiziDaElaborare.Length - 1
                Dim RigaServ As DataRow = ServiziDaElaborare(J)
                CodiceAnnoMese = 0
                annoScolas = ""
                NumeroAnniServ = 0
                NumeroMesiServ = 0
                NumeroGiorniServ = 0
                Dim DatainizioCalcolo As Date = RigaServ("DataInizio")
                Dim Datafinecalcolo As Date = RigaServ("DataFine")
                Dim GiorniDaAggiornare As Integer = 0
                ' For deducted services, the year code and its label come from TrovaAnnoPerData on
                ' the day after DataInizio, and the lengths come from CalcDiffDate, not from the
                ' period object used above.
                VbGestioneArchivi.TrovaAnnoPerData(DatainizioCalcolo.AddDays(1), Nothing, Nothing, CodiceAnnoMese, annoScolas)
                CalcDiffDate(DatainizioCalcolo, Datafinecalcolo.AddDays(1), NumeroAnniServ, NumeroMesiServ, NumeroGiorniServ)
                ' A deducted period that comes out as one year is stored as 0 years with 12 more months,
                ' and its days are dropped. For example, 1 year 0 months 10 days is stored as
                ' 0/12/0. Periods of two years or more keep their split as computed.
                If NumeroAnniServ = 1 Then
                    NumeroMesiServ = NumeroMesiServ + 12
                    NumeroGiorniServ = 0
                    NumeroAnniServ = 0
                End If
                RigaServ("CodiceAnno") = CodiceAnnoMese
                RigaServ("AnnoScolastico") = annoScolas
                RigaServ("Anni") = NumeroAnniServ
                RigaServ("Mesi") = NumeroMesiServ
                RigaServ("Giorni") = NumeroGiorniServ
            Next

            ' calcolo servizidetratti

        Catch ex As Exception
            MostraErrore(ex, "Calcola Mesi Preruolo", "")
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Rewrites CodiceMotivazione and MesiUtili_Carriera on the DatiUtili rows of one worker, or of
    ''' every worker when Codice is empty. Each row is handled inside its own Try, so an exception
    ''' on one row is shown and the loop moves on to the next. The Boolean from the row routine is
    ''' not checked, so only that routine reports the rows it fails on.
    ''' </summary>
    Friend Function AggiornaMotivazioneDatiUtili(Optional ByRef Codice As String = "") As Boolean

        Dim Filtro As String = ""
        If Codice > "" Then
            Filtro = "CodiceLavoratore = '" & Codice & "'"
        End If

        Try

            Dim RigheDaElaborare As DataRow() = DsArchivi.Tables("Datiutili").Select(Filtro)
            For I As Integer = 0 To RigheDaElaborare.Length - 1
                Dim RigaServ As DataRow = RigheDaElaborare(I)
                Try
                    AggiornaMotivazioneRigaDatiUtili(RigaServ)

                Catch ex As Exception
                    MostraErrore(ex, "Aggiorna Filtro Anni", "")
                    Continue For
                End Try
            Next


        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sets the motivation code and the useful career months of one DatiUtili row from
    ''' C_validoCarriera, PossessoTitolo and CodiceAnno. A valid year counts 12 months with code
    ''' 220, except 2012 with 4 months and 2013 with 8 months, both with code 223. A year that is
    ''' not valid counts 0 months and gets 222 when PossessoTitolo is False and 221 otherwise. A
    ''' DBNull in a column it reads throws on conversion; the Catch shows it, and Exit Function
    ''' returns False.
    ''' </summary>
    Public Function AggiornaMotivazioneRigaDatiUtili(ByVal RigaCor As DataRow) As Boolean
        Try
            Dim CarrieraValida As Boolean = RigaCor("C_validoCarriera")
            Dim AnnoScolastico As Integer = RigaCor("CodiceAnno")
            ' For example, valid years 2010, 2011, 2012 and 2013 give 12 + 12 + 4 + 8 = 36 months
            ' of MesiUtili_Carriera.
            If RigaCor("C_validoCarriera") = True Then
                If AnnoScolastico = 2012 Then
                    RigaCor("CodiceMotivazione") = 223
                    RigaCor("MesiUtili_Carriera") = 4
                ElseIf AnnoScolastico = 2013 Then
                    RigaCor("CodiceMotivazione") = 223
                    RigaCor("MesiUtili_Carriera") = 8
                Else
                    RigaCor("CodiceMotivazione") = 220
                    RigaCor("MesiUtili_Carriera") = 12
                End If
            Else
                RigaCor("MesiUtili_Carriera") = 0
                If RigaCor("PossessoTitolo") = False Then
                    RigaCor("CodiceMotivazione") = 222
                Else
                    RigaCor("CodiceMotivazione") = 221
                End If
            End If
            Return True

        Catch ex As Exception
            MostraErrore(ex, "Aggiorna Motivazioni Riga dati Utili", "")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Sums MesiUtili_Carriera over a worker's DatiUtili rows flagged AnnoUtile_Carriera, taken in
    ''' CodiceAnno order, and splits the total into years and months. The school years that hold
    ''' DataInizio and DataFine are left out, together with every row beyond them, when those years
    ''' have rows. When a date's year is not in the table (as for 01/01/1900, before the first
    ''' generated year), that end of the list is kept in full. Returns False with 0 and 0 when the
    ''' worker has no flagged rows.
    ''' </summary>
    Friend Function ValutaMesiValidiPreruolo(ByVal Codice As String,
                                     ByRef AnniValidi As Integer,
                                     ByRef MesiValidi As Integer,
                                     Optional ByRef DataInizio As Date = #1/1/1900#,
                                     Optional ByRef DataFine As Date = #1/1/2100#) As Boolean
        ' A new DataView is used, so the filter and sort set here leave the shared DefaultView of
        ' DatiUtili unchanged.
        Dim Viewdatiutili As New DataView(DsArchivi.Tables("DatiUtili"))
        Dim Filtro As String = ""
        AnniValidi = 0
        MesiValidi = 0
        Filtro = "codicelavoratore = '" & Codice & "' and AnnoUtile_Carriera = True"
        Viewdatiutili.RowFilter = Filtro
        Viewdatiutili.Sort = "CodiceAnno ASC"
        If Viewdatiutili.Count <= 0 Then
            Return False
        End If
        Dim RigaDaVedere As Integer = 0
        Dim RigaFinale As Integer = Viewdatiutili.Count - 1
        Dim CodAnnoinizio As Integer
        Dim CodAnnoFine As Integer
        ' The first and last year codes are fallbacks: TrovaAnnoScolasticoPerData overwrites each
        ' one only when it finds the year of the date.
        CodAnnoinizio = Viewdatiutili(0)("CodiceAnno")
        CodAnnoFine = Viewdatiutili(Viewdatiutili.Count - 1)("CodiceAnno")
        ' verifica ultimo Stipendio
        Dim DatainpuntoRic As Date = DataFine.ToString
        Dim StringaAnno As String = ""
        If TrovaAnnoScolasticoPerData(DatainpuntoRic, Nothing, Nothing, CodAnnoFine, StringaAnno) Then
            ' Find searches on the Sort key, so it gives the position of the DataFine year in the
            ' sorted view; stopping one row before it leaves out that year and all later ones.
            ' When the year has no row, Indice is -1 and the range still reaches the last row.
            Dim Indice As Integer = Viewdatiutili.Find(CodAnnoFine)
            If Indice >= 0 Then
                RigaFinale = Indice - 1
            End If
        End If

        Dim datainpuntoIn As Date = DataInizio.ToString
        StringaAnno = ""
        If TrovaAnnoScolasticoPerData(datainpuntoIn, Nothing, Nothing, CodAnnoinizio, StringaAnno) Then
            Dim Indice As Integer = Viewdatiutili.Find(CodAnnoinizio)
            If Indice >= 0 Then
                ' Starting one row after the DataInizio year leaves out that year and every
                ' earlier row.
                RigaDaVedere = Indice + 1
            End If
        End If
        ' With valid rows 2005 to 2010 of 12 months each, DataInizio 15/10/2005 and DataFine
        ' 15/01/2010 (year 2009) select rows 2006, 2007 and 2008: 36 months, so 3 years and 0
        ' months. When both dates fall in the same year or in neighbouring years the loop is
        ' empty, and the function returns True with 0 years and 0 months.
        For I As Integer = RigaDaVedere To RigaFinale
            MesiValidi = MesiValidi + Viewdatiutili(I)("Mesiutili_Carriera")
        Next
        ' Integer division and Mod turn the month total into years and remaining months, e.g. 40
        ' months give 3 years and 4 months.
        AnniValidi = MesiValidi \ 12
        MesiValidi = MesiValidi Mod 12
        Return True
    End Function
    ''' <summary>
    ''' Works like ValutaMesiValidiPreruolo, with the same exclusion of the DataInizio and DataFine
    ''' years, but selects rows by C_ValidoCarriera and sums GiorniComplessivi. The day total is
    ''' split into 365-day years. MesiValidi is reset to 0 and is not computed.
    ''' </summary>
    Friend Function ValutaGiorniComplessivi_DatiUtili(ByVal Codice As String,
                                     ByRef AnniValidi As Integer,
                                     ByRef MesiValidi As Integer,
                                     ByRef GiorniValidi As Integer,
                                     ByRef GiorniComplessivi As Integer,
                                     Optional ByRef DataInizio As Date = #1/1/1900#,
                                     Optional ByRef DataFine As Date = #1/1/2100#) As Boolean
        Dim Viewdatiutili As New DataView(DsArchivi.Tables("DatiUtili"))
        Dim Filtro As String = ""
        AnniValidi = 0
        MesiValidi = 0
        GiorniValidi = 0
        GiorniComplessivi = 0
        Viewdatiutili.RowFilter = Nothing
        Filtro = "codicelavoratore = '" & Codice & "' and C_ValidoCarriera = True"
        Viewdatiutili.RowFilter = Filtro
        If Viewdatiutili.Count <= 0 Then
            Return False
        End If
        Viewdatiutili.Sort = "CodiceAnno ASC"
        Dim RigaDaVedere As Integer = 0
        Dim RigaFinale As Integer = Viewdatiutili.Count - 1
        Dim CodAnnoinizio As Integer
        Dim CodAnnoFine As Integer
        CodAnnoinizio = Viewdatiutili(0)("CodiceAnno")
        CodAnnoFine = Viewdatiutili(Viewdatiutili.Count - 1)("CodiceAnno")
        ' verifica ultimo Stipendio
        Dim datainpuntoRic As Date = DataFine.ToString
        Dim StringaAnno As String = ""
        If TrovaAnnoScolasticoPerData(datainpuntoRic, Nothing, Nothing, CodAnnoFine, StringaAnno) Then
            Dim Indice As Integer = Viewdatiutili.Find(CodAnnoFine)
            If Indice >= 0 Then
                RigaFinale = Indice - 1
            End If
        End If
        'controllo primo stipendio
        Dim datainpuntoIn As Date = DataInizio.ToString
        StringaAnno = ""
        If TrovaAnnoScolasticoPerData(datainpuntoIn, Nothing, Nothing, CodAnnoinizio, StringaAnno) Then
            Dim Indice As Integer = Viewdatiutili.Find(CodAnnoinizio)
            If Indice >= 0 Then
                RigaDaVedere = Indice + 1
            End If
        End If
        For I As Integer = RigaDaVedere To RigaFinale
            GiorniComplessivi = GiorniComplessivi + Viewdatiutili(I)("GiorniComplessivi")
        Next
        ' For example, 800 days give 2 years and 70 days; leap days get no separate handling.
        AnniValidi = GiorniComplessivi \ 365
        GiorniValidi = GiorniComplessivi Mod 365
        Return True

    End Function

    ''' <summary>
    ''' Returns C_DataInizio of the earliest school year, by CodiceAnno, in
    ''' DatiUtiliPreruoloReligione where the worker holds the title. With no such row, or on any
    ''' exception, it returns Nothing, which for a DateTime is DateTime.MinValue (01/01/0001), so
    ''' that value marks "not found".
    ''' </summary>
    Friend Function DataInizialePossessotitolo(ByVal Codice As String) As DateTime
        Try

            Dim ViewTab As New DataView(DsArchivi.Tables("DatiUtiliPreruoloReligione"))
            Dim Filtro As String = "codicelavoratore = '" & Codice & "' and PossessoTitolo = True"
            ViewTab.RowFilter = Filtro
            If ViewTab.Count > 0 Then
                ViewTab.Sort = "CodiceAnno ASC"
                Return ViewTab(0)("C_DataInizio")
            End If
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The #1/1/3000# default means no title date: every service starts earlier, so every row
    ''' becomes False. This is the same sentinel EldazaTrovaDataInizioPossessoTitolo returns when
    ''' nothing is found.
    ''' </summary>
    Friend Sub AggiornaPossessoTitolo(ByVal CodiceDipende As String,
                               Optional ByVal _DataTitoloElementare As DateTime = #1/1/3000#,
                               Optional ByVal _DataTitoloMedia As DateTime = #1/1/3000#)
        ' Sets Possessotitolo on the worker's preruolo services and DatiUtili rows by comparing
        ' each row's start date with the title date for its mansione. Mansioni 25 and 26 use
        ' _DataTitoloElementare, 27 and 28 use _DataTitoloMedia, and rows with other mansioni are
        ' not touched. A row starting on the title date or later gets True. Each of the four
        ' updates has its own Try, so a failure in one is shown and the others still run.
        Dim Filtro As String = "CodiceLavoratore like '" & CodiceDipende & "' "
        ' per servizi preruolo religione
        Try
            ' Filtro ends with a space, which keeps the appended "and" apart from the quoted
            ' worker code. The mansione codes are written as quoted literals and converted to the
            ' column's type.
            Dim filtrosp As String = Filtro & "and (CodiceMansione = '" & 26 & "' or CodiceMansione = '" & 25 & "')"
            Dim Righeserv As DataRow() = DsArchivi.ServiziPreruolo.Select(filtrosp)
            For t As Integer = 0 To Righeserv.Length - 1
                Dim rigaserv As DataRow = Righeserv(t)
                ' For example, with _DataTitoloElementare 01/07/1990, a service starting
                ' 01/09/1990 gets True and one starting 10/09/1989 gets False.
                If rigaserv("DataInizio") >= _DataTitoloElementare Then
                    rigaserv("Possessotitolo") = True
                Else
                    rigaserv("Possessotitolo") = False
                End If
            Next
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Titolo", "")
        End Try
        Try
            Dim filtrosp As String = Filtro & "and (CodiceMansione = '" & 27 & "' or CodiceMansione = '" & 28 & "')"
            Dim Righeserv As DataRow() = DsArchivi.ServiziPreruolo.Select(filtrosp)
            For t As Integer = 0 To Righeserv.Length - 1
                Dim rigaserv As DataRow = Righeserv(t)
                If rigaserv("DataInizio") >= _DataTitoloMedia Then
                    rigaserv("Possessotitolo") = True
                Else
                    rigaserv("Possessotitolo") = False
                End If
            Next
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Titolo", "")
        End Try

        ' Dati utili 
        Try
            Dim filtrosp As String = Filtro & "and (CodiceMansione = '" & 26 & "' or CodiceMansione = '" & 25 & "')"
            Dim Righeserv As DataRow() = DsArchivi.DatiUtili.Select(filtrosp)
            For t As Integer = 0 To Righeserv.Length - 1
                Dim rigaserv As DataRow = Righeserv(t)
                If rigaserv("C_DataInizio") >= _DataTitoloElementare Then
                    rigaserv("Possessotitolo") = True
                Else
                    rigaserv("Possessotitolo") = False
                End If
            Next
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Titolo", "")
        End Try
        Try
            Dim filtrosp As String = Filtro & "and (CodiceMansione = '" & 27 & "' or CodiceMansione = '" & 28 & "')"
            Dim Righeserv As DataRow() = DsArchivi.DatiUtili.Select(filtrosp)
            For t As Integer = 0 To Righeserv.Length - 1
                Dim rigaserv As DataRow = Righeserv(t)
                If rigaserv("C_DataInizio") >= _DataTitoloMedia Then
                    rigaserv("Possessotitolo") = True
                Else
                    rigaserv("Possessotitolo") = False
                End If
            Next
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Titolo", "")
        End Try

    End Sub

    ''' <summary>
    ''' Acts only when DsArchivi has added or modified rows and also has errors. It takes those
    ''' changes as a separate DataSet. In each table of that copy that has errors, it rejects the
    ''' rows whose current Item is above 100 and clears their errors. It then adds a column to the
    ''' copy's Items table and merges the copy back with MissingSchemaAction.Add, so the new column
    ''' joins the schema. Any exception is shown, and every path returns True.
    ''' </summary>
    Friend Function ControllaValoriCambiatiTabella() As Boolean
        Try
            If DsArchivi.HasChanges(DataRowState.Modified Or DataRowState.Added) And DsArchivi.HasErrors Then
                Dim Cambiamenti As DataSet = DsArchivi.GetChanges(DataRowState.Modified Or DataRowState.Added)
                For Each Current As DataTable In Cambiamenti.Tables
                    If (Current.HasErrors) Then
                        For Each tabCor As DataRow In Current.Rows
                            If CInt(tabCor("Item", DataRowVersion.Current)) > 100 Then
                                tabCor.RejectChanges()
                                tabCor.ClearErrors()
                            End If
                        Next
                    End If
                Next
                Cambiamenti.Tables("Items").Columns.Add(New DataColumn("newColumn"))
                DsArchivi.Merge(Cambiamenti, False, MissingSchemaAction.Add)
                Return True
            End If

        Catch ex As Exception
            MostraErrore(ex, "Controlla Valori Cambiati", "")
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Copies each row of DataTab into the DsArchivi table named NomeTabella through
    ''' RipristinaRigaTabella, and returns False at the first row it cannot add; rows added before
    ''' that stay in the table. An exception on a single row is written to the console and shown,
    ''' and the loop goes on.
    ''' </summary>
    Friend Function RipristinaTabella(ByVal DataTab As DataTable, ByVal NomeTabella As String) As Boolean
        Try
            For Each RigaTab As DataRow In DataTab.Rows
                Try

                    If Not RipristinaRigaTabella(RigaTab, NomeTabella) Then
                        Return False
                    End If
                Catch ex As Exception
                    Console.Write(ex)
                    MostraErrore(ex, "Attenzione", "")
                End Try

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore Generale ")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Builds a new row of the target table and copies values into it by column name from the
    ''' source row. A column missing from the target, or a value the target column cannot take, is
    ''' written to the console and skipped, so the new row keeps the target's default there. Returns
    ''' False when the target table does not exist or Rows.Add fails, for example on a key
    ''' constraint.
    ''' </summary>
    Friend Function RipristinaRigaTabella(ByVal RigaTab As DataRow, ByVal NomeTabella As String) As Boolean
        Try
            Dim max As Integer = RigaTab.Table.Columns.Count - 1
            Dim RigaRipristino As DataRow
            Try
                RigaRipristino = DsArchivi.Tables(NomeTabella).NewRow
                For I As Integer = 0 To max
                    Dim nome As String = RigaTab.Table.Columns(I).ColumnName.ToString
                    Try
                        RigaRipristino(nome) = RigaTab(I)
                    Catch ex As Exception
                        Console.Write(ex)
                    End Try

                Next
                DsArchivi.Tables(NomeTabella).Rows.Add(RigaRipristino)
            Catch ex As Exception
                Console.Write(ex)
                Return False

            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore Generale ")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Replaces the stored DatiUtili of the current worker, taken from VbAvvioCarriera.C_Anagrafe,
    ''' with the computed rows of C_Servizi_Prestati.TabDatiUtili_Calcolati. It needs a worker code
    ''' and at least one row in ServiziPreruolo. It saves the worker record first when that is not
    ''' yet stored, and asks for confirmation before deleting existing rows. The deletions and each
    ''' inserted row are written to the database through DaDatiUtili.Update on CnArcDip.
    ''' </summary>
    Friend Function InserisciInDatiUtili() As Boolean
        Try
            'parte iniziale
            If VbAvvioCarriera.C_Anagrafe.CodiceDipende = "" Then
                MsgBox("Impossibile memorizzare fornire il codice del dipendente", MsgBoxStyle.Critical, "Attenzione")
                Return False
            End If
            If VbAvvioCarriera.DsArchivi.ServiziPreruolo.Rows.Count = 0 Then
                MsgBox("Errore: Dati preruolo non presente", MsgBoxStyle.Critical, "Attenzione")
                Return False
            End If
            Dim Risposta As Integer
            Dim Codice As String = VbAvvioCarriera.C_Anagrafe.CodiceDipende
            If VbGestione_Archivi_Dipende.ControllaMemorizzazioneCodice(Codice) = False Then
                VbGestione_Archivi_Dipende.SalvaAnagrafe(VbAvvioCarriera.C_Anagrafe.CodiceDipende, "", True)
            End If
            'cancella dati preruolo

            DsArchivi.DatiUtili.DefaultView.RowFilter = Nothing
            ' This filter stays on the DatiUtili default view after the routine, so the delete
            ' loop, and anything else bound to that view, sees only this worker's rows.
            DsArchivi.DatiUtili.DefaultView.RowFilter = "CodiceLavoratore like '" & Codice & "'"
            Dim nr As Integer = DsArchivi.DatiUtili.DefaultView.Count
            If nr > 0 Then
                Dim Mess1 As String = "Dato presente in memoria," & Chr(13) & Chr(10) &
                    " la memorizzazione cancella tutti i dati memorizzati" & Chr(13) & Chr(10) & "Proseguo?"
                Risposta = MsgBox(Mess1, MsgBoxStyle.YesNo, "Attenzione")
                If Risposta <> vbYes Then
                    MsgBox("Inserimento annullato", MsgBoxStyle.Information, "Attenzione")
                    Return False
                End If
                ' Deleting the first row removes it from the view, whose default RowStateFilter
                ' shows only current rows. The count therefore drops on each pass until all of the
                ' worker's rows are marked deleted.
                While VbAvvioCarriera.DsArchivi.DatiUtili.DefaultView.Count > 0
                    VbAvvioCarriera.DsArchivi.DatiUtili.DefaultView(0).Delete()
                End While

                Try
                    Try
                        ' The connection is opened here because a DataAdapter closes it after
                        ' Update only when it found it closed. Opened here, it stays open for the
                        ' Update and is closed in Finally, even on Return False.
                        If VbAvvioCarriera.CnArcDip.State = ConnectionState.Closed Then
                            VbAvvioCarriera.CnArcDip.Open()
                        End If
                        VbAvvioCarriera.DaDatiUtili.Update(VbAvvioCarriera.DsArchivi, "DatiUtili")
                    Catch ex2 As DuplicateNameException
                        MostraErrore(ex2, "", "")
                        Return False
                    Catch ex As Exception
                        MostraErrore(ex, "", "")
                        Return False
                    End Try
                Finally
                    VbAvvioCarriera.CnArcDip.Close()
                End Try
                ' This runs only after a successful Update, so the deletions stop being pending and
                ' are not sent again.
                VbAvvioCarriera.DsArchivi.Tables("DatiUtili").AcceptChanges()
            End If
            Try
                Try
                    ' The connection stays open for the whole loop, so the Update after each row
                    ' does not reopen it every time.
                    If VbAvvioCarriera.CnArcDip.State = ConnectionState.Closed Then
                        VbAvvioCarriera.CnArcDip.Open()
                    End If

                    Dim Contanno As Integer = 0
                    ' Only computed years where the title is held and the school is valid are
                    ' copied. The boolean columns are compared with 'True', which the expression
                    ' engine converts.
                    Dim filtro As String = "Possessotitolo ='True' and Scuola_Valida ='True'"
                    Dim Righeper As DataRow() = VbAvvioCarriera.C_Servizi_Prestati.TabDatiUtili_Calcolati.Select(filtro)
                    For Each RigaPer As DataRow In Righeper
                        Dim RigaAggiungere As DataRow = Nothing
                        Try
                            ' Contanno grows before the row is built, so NumeroRiga counts from 1
                            ' in loop order, and a row that fails to save still uses up its
                            ' number.
                            Contanno = Contanno + 1
                            ' in giorni tot devo aggiungere da giorni incarico
                            RigaAggiungere = DsArchivi.Tables("DatiUtili").NewRow
                            RigaAggiungere("CodiceLavoratore") = RigaPer("CodiceDipende")
                            RigaAggiungere("NumeroRiga") = Contanno
                            RigaAggiungere("CodiceAnno") = RigaPer("CodiceAnno")
                            RigaAggiungere("CodiceMansione") = RigaPer("CodiceMansione")
                            ' Every stored row gets motivation 100 and a state-school type (ScSta,
                            ' with ScuolaStatale True); the computed motivation is kept in
                            ' CodiceMotivazione_Derivato.
                            RigaAggiungere("Codicemotivazione") = 100
                            RigaAggiungere("CodiceMotivazione_Derivato") = RigaPer("CodiceMotivazione")
                            RigaAggiungere("GiorniComplessivi") = RigaPer("GiorniTotali")
                            RigaAggiungere("GiorniTotIncarichi") = RigaPer("GiorniTotIncarichi")
                            RigaAggiungere("GiorniTotDetratti") = RigaPer("GiorniTotDetratti")
                            RigaAggiungere("OrarioSvolto") = RigaPer("OrarioSvolto")
                            RigaAggiungere("PossessoTitolo") = RigaPer("PossessoTitolo")
                            RigaAggiungere("CodiceTipoScuola") = "ScSta"
                            RigaAggiungere("ScuolaStatale") = True
                            RigaAggiungere("RagioniStrutturali") = RigaPer("RagioniStrutturali")
                            RigaAggiungere("Valido_Scatti") = RigaPer("Valido_Scatti")
                            RigaAggiungere("Valido_carriera") = RigaPer("Valido_carriera")
                            RigaAggiungere("ValidoCarriera_Ricavato") = RigaPer("AnnoValido_Calcolato")
                            VbAvvioCarriera.DsArchivi.Tables("DatiUtili").Rows.Add(RigaAggiungere)
                            ' Update runs after each single row, so a failure drops only that row,
                            ' and the rows already saved stay in the database.
                            VbAvvioCarriera.DaDatiUtili.Update(VbAvvioCarriera.DsArchivi, "DatiUtili")
                        Catch ex2 As DuplicateNameException

                            MostraErrore(ex2, "", "")
                            ' The RowState test skips a row that never reached Added, such as one
                            ' whose Rows.Add threw.
                            If RigaAggiungere IsNot Nothing AndAlso RigaAggiungere.RowState = DataRowState.Added Then RigaAggiungere.RejectChanges()
                            Exit Try
                        Catch ex As Exception
                            MostraErrore(ex, "", "")
                            If RigaAggiungere IsNot Nothing AndAlso RigaAggiungere.RowState = DataRowState.Added Then RigaAggiungere.RejectChanges()
                            Exit Try
                        End Try
                        ' AcceptChanges runs whether Update succeeded or not. A row that failed to
                        ' save has already been taken out by RejectChanges, so memory keeps only
                        ' the rows that were saved.
                        VbAvvioCarriera.DsArchivi.Tables("DatiUtili").AcceptChanges()
                    Next
                Catch ex As Exception
                    MostraErrore(ex, "Inserisce in dati utili", "")
                    Return False
                End Try
            Finally
                VbAvvioCarriera.CnArcDip.Close()
            End Try
        Catch ex As Exception
            MostraErrore(ex, "Inserisce in dati utili", "")
            Return False
        End Try
        Return True
    End Function

    Friend Function EldazaNumeroAnniPreruoloValidi(Optional ByRef DataInizio As Date = #1/1/1900#, Optional ByRef DataFine As Date = #1/1/2100#) As Integer
        Dim CodiceAnno As Integer = 1900
        ' If DataFine's year is not in the table (the default 2100 lies past the generated years),
        ' every row flagged AnnoUtile_Carriera is counted. Otherwise only valid years before the
        ' one holding DataFine are counted. For example, 15/01/2010 falls in year 2009, so rows up
        ' to 2008 count. Each row stands for one school year.
        If Not TrovaAnnoScolasticoPerData(DataFine.ToString, Nothing, Nothing, CodiceAnno) Then
            'anno Non trovato Prendo i numeri validi
            Dim filtro As String = "codicelavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and AnnoUtile_Carriera = True"
            Dim righedati As DataRow() = DsArchivi.Tables("DatiUtili").Select(filtro)
            If righedati.Length > 0 Then
                Return righedati.Length
            Else
                Return 0
            End If
        End If
        ' The year found above is looked up again by code, with no outputs, only to confirm it
        ' exists. The count then uses C_validocarriera, a different flag from the
        ' AnnoUtile_Carriera used when no year is found.
        If TrovaAnnoSColasticoPerCodice(CodiceAnno.ToString()) Then
            Dim filtro As String = "codicelavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and C_validocarriera = True and Codiceanno < '" & CodiceAnno & "'"
            Dim righedati As DataRow() = DsArchivi.Tables("Datiutili").Select(filtro)
            If righedati.Length > 0 Then
                Return righedati.Length
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Finds the date from which the worker holds the study title. It starts from the 01/01/3000
    ''' sentinel with Fornita "N", then takes the first DateCarriera date recorded under motivation
    ''' 201 (202 when CodiceMansione is 22) and sets Fornita to "F". Next it looks at the earliest
    ''' DatiUtili year with Possessotitolo True, for any mansione: 1 September of that year replaces
    ''' the date when it is earlier, and Fornita becomes "C" whenever such a row exists. Returns
    ''' True unless nothing was found or a query threw.
    ''' </summary>
    Friend Function EldazaTrovaDataInizioPossessoTitolo(ByVal CodiceDipende As String, ByVal CodiceMansione As Integer, ByRef DataTitolo As Date, ByRef Fornita As String) As Boolean
        Dim Motivazione As Integer
        Dim MotivazioneAlt As Integer
        Dim contA As Integer = 0
        Motivazione = 201
        DataTitolo = DateSerial(3000, 1, 1)
        If CodiceMansione = 22 Then
            Motivazione = 202
        End If
        Fornita = "N"
        Try
            Dim filtroCarrieradate As String = "CodiceLavoratore like '" & CodiceDipende & "' and CodiceMotivazione = '" & Motivazione & "'"
            ' Only the first matching row is used; when there are several, the choice follows the
            ' order in which Select returns them.
            Dim RigheCarrieradate As DataRow() = DsArchivi.DateCarriera.Select(filtroCarrieradate)
            If RigheCarrieradate.Length > 0 Then
                DataTitolo = RigheCarrieradate(0)("DataCorrente")
                Fornita = "F"
            End If
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Titolo", "")
            Return False
        End Try
        Try
            Dim filtrocalcoli As String = "CodiceLavoratore like '" & CodiceDipende & "' and Possessotitolo = 'TRUE'"
            Dim Righecalcoli As DataRow() = DsArchivi.DatiUtili.Select(filtrocalcoli, "CodiceAnno ASC")
            If Righecalcoli.Length > 0 Then
                ' CodiceAnno holds the start year of the school year, so DateSerial(Anno, 9, 1) is
                ' 1 September of that year.
                Dim Anno As Integer = Int(Righecalcoli(0)("CodiceAnno").ToString)
                Dim DataTemp As DateTime = DateSerial(Anno, 9, 1)
                ' For example, a DateCarriera date of 15/06/1990 and an earliest titled year of
                ' 1988 give 01/09/1988. With 1995 instead, the 1990 date stays, but Fornita still
                ' becomes "C".
                If DataTemp < DataTitolo Then
                    DataTitolo = DataTemp
                End If
                Fornita = "C"
            End If
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Titolo", "")
            Return False
        End Try

        If Fornita = "N" Then
            Return False
        Else
            Return True
        End If
    End Function

End Module
