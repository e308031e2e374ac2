''' <summary>
''' Works out, for one school year, whether the service counts and for how many months.
''' RigaDatoUtile must be assigned before RicalcolaAnnoUtile, which reads it directly. The results
''' are left in CkAnnoUtile, CodiceMotivazione and MesiUtili.
''' </summary>
Public Class ClsAnnoScolastico_DatoUtile
    '***********************************************************************************************************************
    'CODICE PROGETTO  NUMERO: 24
    '***********************************************************************************************************************
    '******************************************************************
    'COD PRO: 24.1
    'Verifica quale anno non deve considerare
    'Rappresento il fatto che alcuni anni vengono ignorati ai fini del calcolo ma devono essere considerati per il permesso di 150 ore
    '******************************************************************
    '******************************************************************
    'COD PRO: 24.2
    'Verifica se l'anno è valido in sostanza ai sensi della Bozza CCNL BiSicilia art. 25 valuta se il servizio è utile o meno e 70,40,0.
    'il valore booleano per capire se è utile o meno deve essere preso cosi commentato:
    'CkAnnoUtile = 	True		Anno Pieno Utile  (70)
    '				False		Anno Non UTile (0)
    '				NULL		Anno pieno non utile nè valido ai fini dei permessi
    '				NULL		Anno Non UTile (0)
    '******************************************************************
    'COD PRO: 24.5
    'Conseguentemente alla verifica sopra effettuata valorizza un codice del valore attuale
    'COD PRO: 24.5.1
    'Nel caso aver fallito il controllo per la durata tenta di vedere se sia possibile recuperare anni che non avrebbero
    'i requisiti almeno dare il valore 40 (CAuzionale)  24/05/2005
    '******************************************************************


    '********************************************************************************
    'Serve per definire le costanti di gestione all'interno dell'aula la Classe anno utile
    '********************************************************************************

    'CodiceAnno
    'Quando l'anno viene associato ad un Codice Anno (Tipicamente in carriera) si puo determinare
    'il codice classificazione dell'anno.  La Classe è passiva ed il codice viene valorizzato
    'Dall'esterno.  Avendo un codice anno deve definire anche il codice mnasione.
    'Il codice Anno DEVE essere quello scolastico

    'Codice Mansione
    'Il codice mansione passivo rispetto ai risultati della classe. Rappresenta il tipo servizio
    'reso all'interno dell'amministrazione.  Qualche caso di anno scolastico deve essere
    'valutato in base alla tipologia di servizio reso.


    'GIORNI VALIDI CARRIERA
    'Sono i giorni che distinguono l'anno utile alla costruzione della carriera.  In genere è 180
    'Nei casi di 2012 e 2013 , in funzione dell'organico puo essere 20
    'Non deve essere spostato qui più che altro viene utilizzato per stabilire quante volte ci si può 
    'aspettare che il Docente sia Valido.
    'non può essere spostaot perchè viene usato l'anno nell'istanza come sistema associativo
    '                            

    Friend Messaggio As String = ""                             'serve per informare dell'errore
    Friend DataErrata As Date = #1/1/1900#                      'Serve per la data errata
    Friend DataErrata_S As String = DataErrata.ToShortDateString 'Serve per data errata string
    Friend ValoreErrato As Integer = -1000                      'Servea per il valore errato del codice anno e della mansione
    Friend DatoErrore As String = ""                            'serve per tenere la descrizione del dato errato

    'DateTime del Possesso dei titoli per la classificazione degli allievi 
    'Messi Pubblici Fittizzi per giustificare il codice motivazione
    Friend DataPossessoTitoloMedia As Date = Date.MaxValue
    Friend DataPossessoTitoloElementare As Date = Date.MaxValue

    ''' <summary>
    ''' If this is left as Nothing, RicalcolaAnnoUtile fails on its first read. That read sits
    ''' outside its Try, so the exception reaches the caller.
    ''' </summary>
    Friend RigaDatoUtile As DataRowView
    Private _GiorniComplessiviP As String = ""
    Private _GiorniTotIncarichiP As String = ""
    Private _GiorniTotDetrattiP As String = ""

    Private _GiorniComplessivi As Integer = 0
    Private _GiorniTotIncarichi As Integer = 0
    Private _GiorniTotDetratti As Integer = 0
    Private _OrarioSvolto As Integer = 0

    Private _CkMezzoraOrarioSvolto As Boolean = False

    ''' <summary>
    ''' These start at -1, not at ValoreErrato (-1000), and Azzera puts back -1.
    ''' </summary>
    Private _CodiceAnno As Integer = -1
    Private _CodiceMansione As Integer = -1


    '**********************************************
    '******************************************************************
    'COD PRO: 24.3
    'Definisce quanti sono i giorni complessivi per l'anno in oggetto
    'Il dato è diverso a seconda dell'anno e della mansione.
    'i giorni complessivi sono riproporzionati ai giorni NETTI
    Friend GiorniComplessiviEffettivi As Integer = -1
    'Facendo gli--------------------->>>    NN Utile GIORNI
    Friend GiorniTotIncarichiEffettivi As Integer = -1

    '******************************************************************
    'COD PRO: 24.4
    'In relazione ai Giorni Complessivi determina per quanti mesi è utile l'anno in progressione
    'Se Nettoconteranno gli intieri mesi lavorati
    Friend MesiUtili As Integer = 0

    'DATI UTILI AL PROCESSO RITORNANTE
    Friend CkAnnoUtile As Boolean = False
    Friend CkAnnoUtile_Carriera As Boolean = False
    Friend CkAnnoUtile_ScattiBiennali As Boolean = False
    ''' <summary>
    ''' -1 until the first computation. RicalcolaAnnoUtile does not clear it, so it keeps the
    ''' previous code until AggiornaCodiceMotivazione assigns a new one.
    ''' </summary>
    Friend CodiceMotivazione As Integer = -1
    Friend Motivazione As String = ""
    '**********************************************
    'Se valore allora ricalcola la riga altrimenti torna senza aver fatto niente
    Friend Function RicalcolaAnnoUtile(Optional ByVal _CodiceAnno As Integer = -1, Optional ByVal _CodiceMansione As Integer = -1) As Boolean

        ' Outputs are cleared first, so a failed read below leaves -1 net days and 0 months rather
        ' than the figures of the previous row.
        Messaggio = ""
        GiorniComplessiviEffettivi = -1
        GiorniTotIncarichiEffettivi = -1
        MesiUtili = 0

        _GiorniComplessivi = 0
        _GiorniTotIncarichi = 0
        _GiorniTotDetratti = 0

        CkAnnoUtile = False 'Faccio solo per scrupolo

        ' These reads are outside the Try and rely on Option Strict Off to convert the column
        ' values. A null or non-numeric column raises to the caller instead of going through
        ' MostraErrore.
        _GiorniComplessivi = RigaDatoUtile.Item("Giornicomplessivi")
        _GiorniTotIncarichi = RigaDatoUtile.Item("GiorniTotIncarichi")
        _GiorniTotDetratti = RigaDatoUtile.Item("GiorniTotDetratti")
        _OrarioSvolto = RigaDatoUtile.Item("OrarioSvolto")


        ' Net days are total days minus deducted days, floored at 0. Example: 200 total and 30
        ' deducted give 170; 20 total and 30 deducted give 0, not -10.
        GiorniComplessiviEffettivi = _GiorniComplessivi - _GiorniTotDetratti
        If GiorniComplessiviEffettivi < 0 Then GiorniComplessiviEffettivi = 0

        ' The same rule applies to assignment days: 150 minus 30 deducted gives 120.
        GiorniTotIncarichiEffettivi = _GiorniTotIncarichi - _GiorniTotDetratti
        If GiorniTotIncarichiEffettivi < 0 Then GiorniTotIncarichiEffettivi = 0


        Try
            '==============================================================================================
            'Non Rifaccio il controllo Anno Utile perchè non dovrebbero esserci stati cambiamenti
            'ma se mai dovessimo ricercare un codice alternativo per tale mansione o reiterare
            'determinazione BTC
            'Bisogna controlla un aspetto che cambierebbe la determinazione dell'anno utile
            'Retrodatazione Dell'anno a prima del 2012: perchè alleno la motivazione codice 230
            '==============================================================================================
            CkAnnoUtile = AggiornaCodiceMotivazione()

            'Mezzo Mese in caso di anni pari per l'anno 2012 sono msati 15
            'Mezzo mese in caso di anni repari sono mancati 15
            Dim tempcodiceanno As Integer = RigaDatoUtile.Item("CodiceAnno")

            'Sottoscorta o Traslato nei ruoli sovrannumerari degli oeprativi
            If CkAnnoUtile And tempcodiceanno = 2012 Then
                'Chiedo ai codici il prossimo codice motivazione
                CodiceMotivazione = 230
                MesiUtili = 4
            ElseIf CkAnnoUtile And tempcodiceanno = 2013 Then
                'Chiedo ai codici il prossimo codice motivazione
                CodiceMotivazione = 230
                MesiUtili = 8
            ElseIf CkAnnoUtile Then
                MesiUtili = 12
            Else
                MesiUtili = 0
            End If

            ' True means the computation ran, not that the year counts; that answer is in
            ' CkAnnoUtile. An exception caught inside AggiornaCodiceMotivazione still ends here
            ' with True and 0 months.
            Return True
        Catch ex As Exception
            ' Reached when reading CodiceAnno or ValidoCarriera fails. MesiUtili stays 0.
            MostraErrore(ex, "Aggiorna Riga Motivazione", "")
            Return False
        End Try

    End Function
    '******************************************************************
    'COD PRO: 24.5
    'Conseguentemente alla verifica sopra effettuata valorizza un codice del valore attuale
    'Potrebbe anche modificare il valore del codice anno utile
    'COD PRO: 24.5.0
    'Nel caso in cui il controllo è positivo valore il codice motivazione 219
    '******************************************************************
    'COD PRO: 24.5.1
    'Nel caso aver fallito il controllo per la durata tenta di vedere se sia possibile recuperare anni che non avrebbero
    'i requisiti almeno dare il valore 40 (CAuzionale)  24/05/2005
    '******************************************************************


    'Aggiorna il Codice Motivazione e ne ritorna il valore booleano
    'Ritorno principale
    Private Function AggiornaCodiceMotivazione() As Boolean

        ' Codes set here: 219 when ValidoCarriera is set; 235, 236 or 237 when the title is
        ' missing or the school is not a state school; 220 for title, state school and at least
        ' 180 net days; 228 when ValidoCarriera_Ricavato holds; otherwise 227. Only 219, 220 and
        ' 228 return True. This read is outside the inner Try, so a null ValidoCarriera goes to
        ' RicalcolaAnnoUtile, which reports it and returns False.
        Dim _Ck180 As Boolean = RigaDatoUtile.Item("ValidoCarriera")

        If _Ck180 Then
            'Anno Utile per 180 giorni per carriera (sia di fatto che di annotazione)
            CodiceMotivazione = 219
            Return True
        Else
            'Controlla le possibili casistiche Che possano rendere Valido l'anno in oggetto
            'VALIDO PER LA CARRIERA ricavato 240 (Elementare) 241(Media) PER LA CARRIERA
            'VALIDO PER LA RIQUALIFICAZIONE RICAVATO 242 (Elementare), 243 (Media)
            'Possessoti Problemi non rientra nel valido carrieea per cui ripropora la motivazione

            Try
                Dim _possesso As Boolean = RigaDatoUtile.Item("PossessoTitolo")
                Dim _Statale As Boolean = RigaDatoUtile.Item("ScuolaStatale")
                Dim _ValidoRicavato As Boolean = RigaDatoUtile.Item("ValidoCarriera_Ricavato")

                ' 200 stays as the code when one of the reads below fails and the Catch leads to
                ' returning False.
                CodiceMotivazione = 200     'Valore di Default utile solo alla gestisone

                '15/01/1999
                ' Inserimento questo controllo perchè in assenza di titolo non so se nascondo 
                'il titolo
                If Not _possesso And Not _Statale Then    'COnsidero nel caso il servizio prestato fuori da scuola come non valido
                    CodiceMotivazione = 235
                    Return False        'Ritono un errore
                End If
                '

                If Not _possesso And _Statale Then
                    'Giusticato solo per Riqualificazione
                    'Controlla se può rientrare nella valididth a seguito di servizio ricavato
                    CodiceMotivazione = 236
                    Return False        'Ritorno Errore nello scorrimento normale
                End If


                If _possesso And Not _Statale Then
                    'Ha il titolo i servizio reso ma al difuori della scuola di stato: ANNO INVALIDO
                    CodiceMotivazione = 237
                    Return False        'Ritorno Errore nello scorrimento normale
                End If

                ' The three tests above each return, so only service with the title in a state
                ' school gets this far.
                If _possesso And _Statale Then
                    'ha il titocolo e il servizio renduto da tutti i punti di vista
                    'Controllo se l'orario di servizio, pur non essendo 180 giorni possa essere stato reso per 15 o più ore
                    'settimanali
                    'che può dare valido carriera
                    If GiorniComplessiviEffettivi >= 180 Then
                        'Avendo questi requisiti API va valuto TOT AV SE IL VALORE CALCOLATO BEN DIVERSO
                        'DA QUELLO DEL BO SE DIVERSO LO SEGNALO SE POSSIBILE
                        CodiceMotivazione = 220
                        Return True 'ANNO valido
                    Else
                        'Anno Non valido perchè non raggiunge 180
                        'Controllo se ha maturazione per presenza e comunica ok a prescindere
                        'ricavata da servizio prima dello stato giuridico solo per i transiti ATA
                        If _ValidoRicavato Then
                            'Questo controllo limita l'assunzione dei 15  a servizio se
                            'Questo servizio supportato da altro coerente opur raggiungendo i 180
                            'giorni rende ininfluente arrotondare a 15 perchè mi cambierebbe il numero
                            'di giorni e mi darebbe uno scatto in più.  Lo uso in congiunzione
                            'con il FLAG Valido Carriera e TotGiorni < 180
                            'Infatti il risultato venc=ga raggiunto solo se raggiunge i 180 (TEC A4) o 
                            'indirettamente con tale servizio // 
                            'Capisce pura se è una scuola dove ci sono docenti e personale ata o se è solo presidenzale ed Ufficio Formazione
                            CodiceMotivazione = 228
                            Return True
                        Else
                            'Qui siamo a 160-160 e Previdenza: nella versione 2012 elimino questo criterio di idoneità
                            '                                                                      30 + nuova previdenza
                            If GiorniComplessiviEffettivi < 180 Then
                                If Not IsDBNull(RigaDatoUtile.Item("CodiceMotivazione_Derivato")) AndAlso CInt(RigaDatoUtile.Item("CodiceMotivazione_Derivato")) = 221 Then
                                    CodiceMotivazione = 221
                                    RigaDatoUtile.Item("CodiceMOtivazione") = RigaDatoUtile.Item("CodiceMOtivazione_Derivato")
                                    Return _ValidoRicavato
                                Else
                                    ' Under 180 net days and without derived validity, the year
                                    ' does not count.
                                    CodiceMotivazione = 227
                                    Return False
                                End If
                            End If
                            '******************************************************************
                            'COD PRO: 24.5.2
                            'Definisce l Minimo dell'anno e lo segnala con codice 40 (cautelativo) utile per casi particolari
                            'Questa versione utilizza la versione precedente solo casca l'operativo del 2013.
                            'Nella versione 2012 utilizze il codice 36

                            '******************************************************************
                            'COD PRO: 24.5.3
                            'LE sostituzioni interne da 15 fatte dopo la pubblicazione della graduatoria ma prima della sua elaborazione
                            'cambiano la validità di un codice dalla 70/0 alla 70/40 ma non viceversa
                            'Il codice che parte < 180 ma che riesce a raggiungere tale limite va ricalcolato
                            'Conseguentemente va ricalcolato sotto il valore dei giorni perchè c'è almeno un movimento
                            'che supporta la validth non solo di fatto ma di diritto per 180.  Bisogna fare attenzione se
                            'il giorni portano ad avere uno scatto in più (cambia la magnitudo dello scorrimento)
                            '******************************************************************
                        End If
                    End If
                End If
            Catch ex As Exception
                MostraErrore(ex, "Aggiorna Codice Motivazione Anno Utile", "")
            End Try

            ' Reached after an exception in the block above, so the year is reported as not
            ' counting. The code is left at 200 or at the last one set.
            Return False
        End If
    End Function
    'Azzera il contenuto delle variabili-----------------------------------------------------------------
    Friend Sub Azzera()
        _GiorniComplessiviP = ""
        _GiorniTotIncarichiP = ""
        _GiorniTotDetrattiP = ""

        _GiorniComplessivi = 0
        _GiorniTotIncarichi = 0
        _GiorniTotDetratti = 0
        _OrarioSvolto = 0

        _CkMezzoraOrarioSvolto = False

        _CodiceAnno = -1
        _CodiceMansione = -1

    End Sub


    '*********************************************************************************************************************

End Class
