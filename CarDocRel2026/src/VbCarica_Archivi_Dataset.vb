''' <summary>
''' Loads the archive and salary tables into the shared DataSets DsArchivi and DsStipendi over the
''' CnArcDip, CnArcStip and CnArcIrpef OleDb connections. Each table gets a SELECT command and an
''' adapter, and most adapters use MissingSchemaAction.AddWithKey so the filled tables carry primary
''' keys. Adapters declared outside these routines (DaAnagrafe, DaStipendi and the like) keep their
''' configured commands after the routines return, while locally declared ones are dropped. Fills
''' are grouped in Try blocks whose errors are shown through MostraErrore and not rethrown, and a
''' Finally closes the connection. CaricaDsArchivi ends by calling AggiornaAnniMesiPreruolo and
''' AggiornaMotivazioneDatiUtili once both loading sequences have run.
''' </summary>
Module VbCarica_Archivi_Dataset

    ''' <summary>
    ''' Builds the commands and adapters first, then fills DsArchivi in two passes: person data from
    ''' CnArcDip, then TabMansione from CnArcStip.
    ''' </summary>
    Friend Function CaricaDsArchivi() As Boolean

        ' The result starts as False and is set to True only on the last line.
        CaricaDsArchivi = False
        Dim strSql As String = ""

        '***DATI PERSONE
        strSql = "SELECT * FROM anagrafe"
        Dim CmdAna As New OleDb.OleDbCommand(strSql, CnArcDip)
        DaAnagrafe.SelectCommand = CmdAna
        ' AddWithKey brings the key columns, so the "Anagrafe" table gets a PrimaryKey, and a
        ' later Fill refreshes rows with the same key instead of adding copies.
        DaAnagrafe.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' The adapter is handed to CreaComandi only after its SelectCommand is set, so that query
        ' is already in place when the helper sees the adapter.
        VBGenerali.CreaComandi(DaAnagrafe)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'SERVIZIO  PRE-RUOLO
        strSql = "select * from ServiziPreruolo "
        Dim cmdsp As New OleDb.OleDbCommand(strSql, CnArcDip)
        DaServiziPreRuolo.SelectCommand = cmdsp
        DaServiziPreRuolo.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VBGenerali.CreaComandi(DaServiziPreRuolo)

        strSql = "select * from DatiUtiliPreruolo "
        Dim cmdDu As New OleDb.OleDbCommand(strSql, CnArcDip)
        DaDatiUtili.SelectCommand = cmdDu
        DaDatiUtili.MissingSchemaAction = MissingSchemaAction.AddWithKey

        VBGenerali.CreaComandi(DaDatiUtili)

        strSql = "SELECT * FROM ServiziDetratti "
        Dim cmdDet As New OleDb.OleDbCommand(strSql, CnArcDip)
        DaServiziDetratti.SelectCommand = cmdDet
        DaServiziDetratti.MissingSchemaAction = MissingSchemaAction.AddWithKey

        VBGenerali.CreaComandi(DaServiziDetratti)

        strSql = "Select * FROM DatiPeriodiPensione"
        Dim cmdPen As New OleDb.OleDbCommand(strSql, CnArcDip)
        DaDatiPeriodiPensione.SelectCommand = cmdPen
        DaDatiPeriodiPensione.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VBGenerali.CreaComandi(DaDatiPeriodiPensione)

        '*** ARCHIVI
        Dim cmd As OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter
        strSql = "Select * from Comuni"
        cmd = New OleDb.OleDbCommand(strSql, CnArcDip)
        da = New OleDb.OleDbDataAdapter(cmd)
        ' Comuni uses a local adapter with key information; it is dropped when the function ends.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey

        '***Province
        strSql = "SELECT * FROM Province"
        Dim cmdPro As New OleDb.OleDbCommand(strSql, CnArcDip)
        ' Province and Regioni adapters leave MissingSchemaAction at its default, so their tables
        ' get columns but no primary key and a repeated Fill appends rows rather than refreshing
        ' them.
        Dim daPro As New OleDb.OleDbDataAdapter(cmdPro)

        '***Regioni
        strSql = "SELECT * FROM Regioni "
        Dim CMDREGIONI As New OleDb.OleDbCommand(strSql, CnArcDip)
        Dim DaRegioni As New OleDb.OleDbDataAdapter(CMDREGIONI)

        '***DATE CARRIERA
        strSql = "SELECT * From DateCarriera "
        Dim CmdDateCar As New OleDb.OleDbCommand(strSql, CnArcDip)
        DaDateCarriera.SelectCommand = CmdDateCar
        DaDateCarriera.MissingSchemaAction = MissingSchemaAction.AddWithKey

        VBGenerali.CreaComandi(DaDateCarriera)

        '*******************************************************

        Try
            ' Open is called only when the state is Closed because Open on an already open
            ' connection throws InvalidOperationException.
            If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()
            Try
                '*** COMUNI, PROVINCE, REGIONI
                daPro.Fill(DsArchivi, "Province")
                da.Fill(DsArchivi, "Comuni")
                DaRegioni.Fill(DsArchivi, "Regioni")

            Catch ex As Exception
                MostraErrore(ex, "Apre archivio Comuni, Province, Motivazioni", "")
            End Try

            Try

                ' Table names in the DataSet differ from some source names, for example
                ' DatiUtiliPreruolo lands in "DatiUtili", so code reading DsArchivi must use these
                ' names.
                DaAnagrafe.Fill(DsArchivi, "Anagrafe")
                DaServiziPreRuolo.Fill(DsArchivi, "ServiziPreruolo")
                DaDatiUtili.Fill(DsArchivi, "DatiUtili")
                DaDateCarriera.Fill(DsArchivi, "DateCarriera")

                DaServiziDetratti.Fill(DsArchivi, "ServiziDetratti")
                DaDatiPeriodiPensione.Fill(DsArchivi, "DatiPeriodiPensione")

            Catch ex As Exception
                MostraErrore(ex, "Apre archivio Anagrafe, ServiziPreruolo, DatiUtiliPreruolo", "TipoPreruolo")

                ' Controlla_Chiave_Archivi runs only after a failure in this block, once the error
                ' has been shown; any of the six fills failing also skips the fills after it.
                Controlla_Chiave_Archivi()

            End Try


        Catch ex As Exception
            MostraErrore(ex, "Apre archivio ARCDIP", "")

        Finally       'L'istruzione Finally viene sempre eseguita, anche quando si verificano eccezioni.
            ' The Finally closes CnArcDip on every path, including when Open itself failed.
            CnArcDip.Close()

        End Try

        ' TabMansione is read unfiltered from the salary connection into DsArchivi, while
        ' CaricaDsStipendi keeps only contract types 1 and 4 in DsStipendi.
        strSql = "SELECT * FROM TabMansione "
        Dim cmdTm As New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaTabmansioni As New OleDb.OleDbDataAdapter(cmdTm)

        Try
            If CnArcStip.State = ConnectionState.Closed Then CnArcStip.Open()

            DaTabmansioni.Fill(DsArchivi, "TabMansione")


        Catch ex As Exception
            MostraErrore(ex, "Apre archivio stipendi", "")

        Finally
            'L'istruzione Finally viene sempre eseguita, anche quando si verificano eccezioni.
            CnArcStip.Close()
        End Try
        ' SERVIZIO PRERUOLO CON CODIFICA 1

        AggiornaAnniMesiPreruolo("")

        ' These updates run after both loading sequences whatever their outcome, so they see only
        ' the tables that were actually filled.
        Dim CodiceMotivazione As String = ""

        AggiornaMotivazioneDatiUtili(CodiceMotivazione)

        ' Every error above is caught and reported, so the function returns True whenever it
        ' reaches this line, even if some tables did not load.
        CaricaDsArchivi = True

    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Friend Sub CaricaDsIrpef()

        Dim strSql As String
        Dim cmd As OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter

        strSql = "SELECT * FROM IndiciIstat"
        cmd = New OleDb.OleDbCommand(strSql, CnArcIrpef)
        da = New OleDb.OleDbDataAdapter(cmd)
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey


        strSql = "SELECT * FROM TipoNormativaRiscatto"
        cmd = New OleDb.OleDbCommand(strSql, CnArcIrpef)
        da = New OleDb.OleDbDataAdapter(cmd)
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' Open is attempted only when the connection is closed, an open failure is shown under the
        ' Istat caption, and the Finally closes the connection in every case.
        Try
            If CnArcIrpef.State = ConnectionState.Closed Then CnArcIrpef.Open()


        Catch ex As Exception
            MostraErrore(ex, "Carica Indici Istat", "")

        Finally       'l'istruzione Finally viene sempre eseguita, anche quando si verificano eccezioni.
            CnArcIrpef.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills DsStipendi from CnArcStip in two Try blocks: the salary, allowance, percentage and
    ''' date tables first, then ElementoPerequativo and Vacanza_Contratto.
    ''' </summary>
    Friend Sub CaricaDsStipendi()

        Dim strSql As String
        Dim cmd As OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter

        ' DISTINCT over all columns drops rows that are identical in every field before they reach
        ' the DataSet.
        strSql = "select distinct * from Stipendi "
        Dim CmdSti As New OleDb.OleDbCommand(strSql, CnArcStip)
        ' DaStipendi, DaVacaAumenti and DaFasceStipendio are declared outside this routine, so
        ' their select commands stay configured after it returns.
        DaStipendi.SelectCommand = CmdSti
        DaStipendi.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "select * from vacaaumenti "
        Dim CmdVaca As New OleDb.OleDbCommand(strSql, CnArcStip)
        DaVacaAumenti.SelectCommand = CmdVaca
        DaVacaAumenti.MissingSchemaAction = MissingSchemaAction.AddWithKey


        strSql = "select distinct * from funzione"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DAFunzioni As New OleDb.OleDbDataAdapter(cmd)
        DAFunzioni.MissingSchemaAction = MissingSchemaAction.AddWithKey


        strSql = "select distinct * from Contingenza"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaContingenza As New OleDb.OleDbDataAdapter(cmd)
        DaContingenza.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "select distinct * from CompensoAggiuntivo"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaCompenso As New OleDb.OleDbDataAdapter(cmd)
        DaCompenso.MissingSchemaAction = MissingSchemaAction.AddWithKey

        '*******************************************TAB MANSIONI
        strSql = "SELECT * FROM TabMansione Where TipoContratto =1 or TipoContratto = 4"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaTabmansioni As New OleDb.OleDbDataAdapter(cmd)
        DaTabmansioni.MissingSchemaAction = MissingSchemaAction.AddWithKey

        '******************************************* STIPENDI
        strSql = "SELECT * FROM FasceStipendio"
        Dim CmdStipendio As New OleDb.OleDbCommand(strSql, CnArcStip)
        DaFasceStipendio.SelectCommand = CmdStipendio
        DaFasceStipendio.MissingSchemaAction = MissingSchemaAction.AddWithKey

        '*********************************   QUERY STIPENDI DATE
        strSql = "select distinct * from QDateStipendi"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaQDateStipendio As New OleDb.OleDbDataAdapter(cmd)
        DaQDateStipendio.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' *******************************************RANGO FUNZIONE


        strSql = "select distinct * from qdatefunzione "
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaQDateFunzione As New OleDb.OleDbDataAdapter(cmd)
        DaQDateFunzione.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "select distinct * from qdatevacaaumenti "
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaQDateVacaAumenti As New OleDb.OleDbDataAdapter(cmd)
        DaQDateVacaAumenti.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "select distinct * from qdatecontingenza "
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaQDateContingenza As New OleDb.OleDbDataAdapter(cmd)
        DaQDateContingenza.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "select distinct * from qdatecompensoaggiuntivo "
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaQDateCompensoAggiuntivo As New OleDb.OleDbDataAdapter(cmd)
        DaQDateCompensoAggiuntivo.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "SELECT * FROM TipoNormativaRiscatto"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaTipoNormativaRiscatto As New OleDb.OleDbDataAdapter(cmd)
        DaTipoNormativaRiscatto.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "SELECT * FROM PercentualiPrima95"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaPercentualiPrord95 As New OleDb.OleDbDataAdapter(cmd)
        DaPercentualiPrord95.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "SELECT * FROM PercentualiDopo95"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaPercentualiDopo95 As New OleDb.OleDbDataAdapter(cmd)
        DaPercentualiDopo95.MissingSchemaAction = MissingSchemaAction.AddWithKey

        strSql = "select distinct * from QDatePercentualePensioneContributivo"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaQDatePercentualePensioneContributivo As New OleDb.OleDbDataAdapter(cmd)
        DaQDatePercentualePensioneContributivo.MissingSchemaAction = MissingSchemaAction.AddWithKey

        '******** MODIFICA 05/11/2024 inserito indice Pil
        strSql = "Select distinct * from IndicePIL  "
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        ' IndicePIL is the only adapter in this block without AddWithKey, so its table has no
        ' primary key.
        Dim DaIndicePIL As New OleDb.OleDbDataAdapter(cmd)

        Try
            ' Fills run in this order and the first exception skips all later ones; VacaAumenti is
            ' last, so any earlier failure leaves it empty.
            If CnArcStip.State = ConnectionState.Closed Then CnArcStip.Open()
            DaTabmansioni.Fill(DsStipendi, "TabMansione")
            DaStipendi.Fill(DsStipendi, "Stipendi")
            DAFunzioni.Fill(DsStipendi, "Funzione")
            DaCompenso.Fill(DsStipendi, "CompensoAggiuntivo")
            DaContingenza.Fill(DsStipendi, "Contingenza")
            DaFasceStipendio.Fill(DsStipendi, "FasceStipendio")

            DaTipoNormativaRiscatto.Fill(DsStipendi, "TipoNormativaRiscatto")

            DaPercentualiPrord95.Fill(DsStipendi, "PercentualiPrima95")
            DaPercentualiDopo95.Fill(DsStipendi, "PercentualiDopo95")

            DaQDateStipendio.Fill(DsStipendi, "QDateStipendi")
            DaQDateVacaAumenti.Fill(DsStipendi, "QDateVacaAumenti")

            DaQDateCompensoAggiuntivo.Fill(DsStipendi, "QDateCompensoAggiuntivo")
            DaQDateContingenza.Fill(DsStipendi, "QDateContingenza")

            DaQDatePercentualePensioneContributivo.Fill(DsStipendi, "QDatePercentualePensioneContributivo")
            DaIndicePIL.Fill(DsStipendi, "IndicePIL")

            DaVacaAumenti.Fill(DsStipendi, "VacaAumenti")

        Catch ex As Exception
            ' The Finally of this block is empty, so the connection opened here stays open into
            ' the next block and is closed by its Finally.
            MostraErrore(ex, "Apre archivio stipendi", "")

        Finally
        End Try
        '--------------------------------
        strSql = "Select distinct * from ElementoPerequativo  "
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        ' The da variable is reused for ElementoPerequativo; neither this adapter nor
        ' Vacanza_Contratto sets AddWithKey.
        da = New OleDb.OleDbDataAdapter(cmd)

        strSql = "select * from Vacanza_Contratto"
        cmd = New OleDb.OleDbCommand(strSql, CnArcStip)
        Dim DaVacanza_Contratto As New OleDb.OleDbDataAdapter(cmd)

        Try
            ' Fill opens a closed connection itself and closes it afterwards, so these fills work
            ' whether or not the previous block left CnArcStip open.
            da.Fill(DsStipendi, "ElementoPerequativo")
            DaVacanza_Contratto.Fill(DsStipendi, "Vacanza_Contratto")

        Catch ex As Exception
            MostraErrore(ex, "Apre archivio Elemento Perequativo", "")

        Finally
            ' This Finally is the only place in the routine that closes CnArcStip.
            CnArcStip.Close()
        End Try


    End Sub


End Module
