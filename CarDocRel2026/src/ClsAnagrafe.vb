Public Class ClsAnagrafe
    Friend ServiziPrestati As New ClsServizi_Prestati '>Elenco degli Servizi prestati dal Dipendente
    Friend Carriera As New ClsCarriera_Calcolo '>Elenco dei dati della carriera del Dipendente
    Friend DataErrata As Date = #1/1/1900#
    ''' <summary>
    ''' The sentinel for qualification dates lies after every real date, while DataErrata lies
    ''' before them. Comparisons therefore treat a missing title as not yet held.
    ''' </summary>
    Friend DataErrataTitolo As Date = #1/1/3000#
    Private _DatoErrore As String = "Anagrafe: " '>Dato che origina l'errore
    Friend CalcoloEffettuato As Boolean = False '>Il calcolo è gia stato effetuato??

    ''' <summary>
    ''' This marks ages that have not been computed yet. The same value is also kept elsewhere, so
    ''' both copies must change together.
    ''' </summary>
    Friend ValoreErrato As Integer = -2300 '>numero errato e questo valore è sdoppiato anche dentro la 
    '  classe Frequnzadi Vt


    Friend DatoErrore As String = "" '>Dato che origina l'errore

    Friend Cognome As String   '>Cognome Dipendente
    Friend Nome As String   '>Nome Dipendente

    Friend NumeroFamiliari As Integer = 0
    Friend NumeroFigliMag3 As Integer = 0

    Friend NumeroFigliMin3 As Integer = 0
    Friend NumeroAltriFam As Integer = 0

    Friend Domicilio As String  '>comune di domicilio
    Friend NomeComuneNasc As String  '>comune di nascita
    Friend SiglaComuneNasc As String  '>Sigla della provincia di nascita
    Friend CAPComuneNasc As String  '>CAP del comune di nascita
    Friend CodiceComuneRes As String '>Codice del comune di residenza
    Friend CodiceFiscale As String  '>  Codice Fiscale

    '>Ordfano di guerra

    Friend OrfanoGuerra As Boolean = False

    Friend DatiPreruolo As New ClsDatiPreruolo

    '>CkRicostruzioneCarrieraPreruolo e _CkRicostruzioneCarrieraRuolo sono due check utili per comprendere in quale situazione ci troviamo                       
    '--> La ricostruzione della carriera avviene tramite due fasi:
    '-- Fase 1)La prima fase è quella che si svolge all'interno della carriera del candidato dentro la istituzione scolastica superiore "CODICEMINISTEROSUPERIORE" nella quale la data di assunzione economica
    '--     coincide con una data nella tabella DateCarriera con CodiceMotivazione = 915 ciò segnala che è inizio ricostruzione preruolo e nella quale il codice Progressivo fa riferimento alla istituzione
    '--     scolastica superiore.La ricostruzione della carriera dentro la istituzione scolastica superiore può essere fatta parzialmente ma non il movimento di consegna, esiste una tabella (DatiPreruolo)
    '--     costruita a questo scopo.

    '-- Quando si passa ad ambito inferiore (CODICEMINISTERO) il ruolo di anzianità viene azzerato e ricostruito in funzione della retrodatazione
    '-- Ad esempio se retrodato da 1/09/2016 all'1/09/2015 (nell'ambito inferiore) l'anno 2015/2016 perde la sua validità in quanto alle prime 30 gg di servizio
    '-- vengono aggiunti 30 gg nell'ambito inferiore detraendo quelli nell'ambito superiore(A 30 nel superire a 30 nell'inferiore) si perde
    '-- quindi un giorno di anzianità(nel superiore da 29 nell'inferiore da 31 nell'inferiore 365+31=365+30) 
    '-- Logicamente questo calcolo costringe ad azzerarela _conta_carriera e ricostruirla in funzione della retrodatazione			
    '>Questo check check identifica la prima fase dell'elaborazione ovvero la ricostruzione della carriera nella istituzione scolastica superiore
    Friend CkRicostruzioneCarrieraPreruolo As Boolean = False
    '-- Fase 2)Quando si passa alla istituzione scolastica inferiore al personale vengono tolti i servizi nella quale si era preruolo e se il candidato in tale ambito è o è stato 
    '-- anzianissimo si ricostruisce la carriera 
    '>Questo check identifica la seconda fase dell'elaborazione ovvero la ricostruzione della carriera nella istituzione scolastica Docente di ruolo
    Private _CkRicostruzioneCarrieraRuolo As Boolean = False
    Private _CkRuolo As Boolean = False
    Private _DatoConiuge As Integer = 1
    Private _Sesso As String = "M"
    ''' <summary>
    ''' Field initializers run in textual order, so DataErrata must stay declared above this line.
    ''' Declared below, these dates would start at #1/1/0001# instead of the sentinel.
    ''' </summary>
    Private _DataNascita As Date = DataErrata
    Private _DataSucessiva As Date = DataErrata '>per ottenere la prossima data di Aggiornamento rispetto alla Data Giuridica 


    Private _CodiceDipende As String = "NESSUNO" '>Possibilità di leggere il codice di chi fa riferimento 


    Private _CodiceComuneNasc As String = "" '>Possibilità di leggere il codice Fiscale

    Private _MeseCalcoloStipendio As Integer = System.DateTime.Today.Month '>Mese nel quale effettuare il calcolo delle competenze
    Private _AnnoCalcoloStipendio As Integer = System.DateTime.Today.Year   '>Anno nel quale effettuare il calcolo delle competenze 
    ''' <summary>
    ''' This relies on the month and year fields above already being set, giving the first day of
    ''' the current month. DateSerial rolls over, so month 13 becomes January of the next year and
    ''' month 0 becomes December of the previous one.
    ''' </summary>
    Private _DataCalcoloStipendio As Date = DateSerial(_AnnoCalcoloStipendio, _MeseCalcoloStipendio, 1)
    Private _OrarioSvolto As Integer = 0     '>Numero delle ore svolte il default è 0
    Private _Orariomansione As Integer = 0     '>Numero delle ore svolte il default è 0

    Private _OreAggiuntive As Integer   '>ore con cui è stata effettuata la ricostuzione della carriera
    Private _RapportoOre As Single = 1
    Private _DataImmissioneEconomicaP As String '>Data di immissione Economica
    Private _DataImmissioneGiuridicaP As String   '>Data di immissione Giuridca
    Private _CodiceMansioneRicostruzione As Integer  '>Mansione 
    Private _DataImmissioneEconomica As Date = DataErrata  '>Data di immissione economica
    Private _DataImmissioneGiuridica As Date = DataErrata  'Data di immissio giuridca
    Private _DataRichiestaRicostruzioneCarriera As Date = DataErrata    '>Data richiesta ricostruzione carriera
    Private _DataCalcoloRicostruzioneCarriera As Date = System.DateTime.MinValue  '>Data di ricostruzione Carriera



    Private _DataNascitaP As String

    Friend EtaDomanda As Integer = ValoreErrato   '>età del dipendente al momento della domanda
    Friend EtaAnni As Integer = ValoreErrato   '>età del dipendente al primo gennaio dall' anno di Immissione
    Friend EtaMesi As Integer = ValoreErrato    '>età (in mesi) del dipendente compresi anni al primo gennaio dall'immissione 
    Friend EtaGiorni As Integer = ValoreErrato    '>età (in mesi e giorni) del dipedente al primo gennaio dall'immisisone giuridica
    Friend EtaAnniFineAnno As Integer = 0 '>Età del dipedente al 31 dicembre Anno di Giuridica
    Friend EtaMesiFineAnno As Integer = 0 '>Età del dipedente (in mesi) al 31 dicembre Anno di Giuridica
    Friend EtaGiorniFineAnno As Integer = 0 '>Età del dipedente (in giorni) al 31 dicembre Anno di Giuridica
    Private _DataConfermaInRuoloInseritaP As String '>Data di conferma in Ruolo come da Database
    Private _DataConfermaInRuoloInserita As Date  '>Data di conferma Inserita Nell' Anagrafe 
    Private _DataRichiestaRicostruzioneCarrieraP As String
    Private _DataCalcoloRicostruzioneCarrieraP As String
    Private _DataInizioPossessoTitoloElementareP As String
    Private _DataInizioPossessoTitoloElementare As Date
    Private _DataInizioPossessoTitoloSuperiore As Date
    Private _DataInizioPossessoTitoloSuperioreP As String

    Friend NomeMansione As String '>Nome della Mansione su cui si ricostruisce la Carriera
    Friend OrarioMansioneRicostruzione As Integer
    Friend TipoMansioneRicostruzione
    Friend TipoRuolo As String = "Docente a tempo determinato"
 
    ''' <summary>
    ''' Ora è il DB Ad Archivi che si occupa di verificare se questa informazione è 
    ''' Immessa nel DB(Il vecchio modo di gestire il calcolo non esiste più perchè si Basa sulla conferma in ruolo Calcolata  
    ''' </summary>
    Friend Property CodiceDipende() As String
        Get
            Return _CodiceDipende
        End Get
        Set(ByVal Value As String)
            _CodiceDipende = Value
        End Set
    End Property

    Friend Property MeseCalcoloStipendio() As Integer
        '>Confronto Il mese di calcolo con la data di conferma 
        Get
            Return _MeseCalcoloStipendio
        End Get
        Set(ByVal Value As Integer)
            _MeseCalcoloStipendio = Value
            ' Month and year are kept together here, so a change to either one rebuilds the
            ' calculation date.
            _DataCalcoloStipendio = DateSerial(_AnnoCalcoloStipendio, _MeseCalcoloStipendio, 1)
        End Set
    End Property

    Friend Property AnnoCalcoloStipendio() As Integer
        Get
            ' This round trip through text returns the same integer.
            Return CType(_AnnoCalcoloStipendio.ToString, Integer)
        End Get
        Set(ByVal Value As Integer)
            _AnnoCalcoloStipendio = Value
            _DataCalcoloStipendio = DateSerial(_AnnoCalcoloStipendio, _MeseCalcoloStipendio, 1)
        End Set
    End Property

    Friend Property OrarioSvolto() As Integer
        Get
            Return (_OrarioSvolto)
        End Get
        Set(ByVal Value As Integer)
            _OrarioSvolto = Value
        End Set
    End Property
    Friend Property Sesso() As String
        '>Ritorna il sesso 
        Get
            Return _Sesso
        End Get
        Set(ByVal Value As String)
            _Sesso = Value
        End Set
    End Property

    Friend Property CodiceComuneNasc() As String
        Get
            Return _CodiceComuneNasc
        End Get
        Set(ByVal Value As String)

            _CodiceComuneNasc = Value
            ' Each assignment reruns the birthplace lookup, with the name, province and CAP fields
            ' passed along.
            VbGestioneArchivi.TrovaDatiComune(_CodiceComuneNasc, _
            NomeComuneNasc, SiglaComuneNasc, CAPComuneNasc)

        End Set
    End Property

    Friend Property DataImmissioneEconomicaP() As String
        Get
            Return (_DataImmissioneEconomicaP)
        End Get
        Set(ByVal Value As String)
            _DataImmissioneEconomicaP = Value
            Try
                ' Or does not short-circuit, so TryParse always runs. On Nothing, .Length throws
                ' and the Catch sets the sentinel. Exactly 10 characters are required, so
                ' "1/9/2016" is rejected even though it parses.
                If _DataImmissioneEconomicaP.Length <> 10 Or Date.TryParse(_DataImmissioneEconomicaP, _DataImmissioneEconomica) = False Then
                    _DataImmissioneEconomica = DataErrata
                End If
                ' Dates before 1900 or later than today become DataErrata. DataErrata itself is
                ' 1/1/1900, so a real date of 1/1/1900 reads as an error.
                If _DataImmissioneEconomica < DataErrata Or _DataImmissioneEconomica > Date.Today Then
                    _DataImmissioneEconomica = DataErrata
                End If
            Catch ex As Exception
                _DataImmissioneEconomica = DataErrata
            End Try

        End Set
    End Property

    Friend Property DataImmissioneGiuridicaP() As String
        Get
            Return (_DataImmissioneGiuridicaP)
        End Get
        Set(ByVal Value As String)
            _DataImmissioneGiuridicaP = Value
            Try
                If _DataImmissioneGiuridicaP.Length <> 10 Or Date.TryParse(_DataImmissioneGiuridicaP, _DataImmissioneGiuridica) = False Then
                    _DataImmissioneGiuridica = DataErrata
                End If
                If _DataImmissioneGiuridica < DataErrata Or _DataImmissioneGiuridica > Date.Today Then
                    _DataImmissioneGiuridica = DataErrata
                End If
            Catch ex As Exception
                _DataImmissioneGiuridica = DataErrata
            End Try

        End Set
    End Property

    Friend Property DataConfermaInRuoloInseritaP(Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return (_DataConfermaInRuoloInseritaP)
        End Get
        Set(ByVal Value As String)
            _DataConfermaInRuoloInseritaP = Value
            Try
                ' Len is used here, so Nothing gives 0 and is rejected without an exception.
                If Len(Value) <> 10 Or Date.TryParse(_DataConfermaInRuoloInseritaP, _DataConfermaInRuoloInserita) = False Then _
                _DataConfermaInRuoloInserita = DataErrata
                If _DataConfermaInRuoloInserita < DataErrata Or _DataConfermaInRuoloInserita > Date.Today Then
                    _DataConfermaInRuoloInserita = DataErrata
                End If
            Catch ex As Exception
                _DataConfermaInRuoloInserita = DataErrata
            End Try

        End Set
    End Property

    Friend Property DataRichiestaRicostruzioneCarrieraP(Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _DataRichiestaRicostruzioneCarrieraP
        End Get
        Set(ByVal Value As String)
            _DataRichiestaRicostruzioneCarrieraP = Value
            Try
                ' Unlike the hire dates, there is no range check here, so a future date is kept.
                ' The value, sentinel included, is always passed on to Carriera.
                If (Len(Value) <> 10 Or Date.TryParse(_DataRichiestaRicostruzioneCarrieraP, _DataRichiestaRicostruzioneCarriera) = False) Then _
                 _DataRichiestaRicostruzioneCarriera = DataErrata

            Catch ex As Exception
                _DataRichiestaRicostruzioneCarriera = DataErrata
            End Try
            Carriera.DataRichiestaRicostruzioneCarriera = _DataRichiestaRicostruzioneCarriera

        End Set
    End Property

    Friend Property DataCalcoloRicostruzioneCarrieraP() As String
        Get
            Return _DataCalcoloRicostruzioneCarrieraP
        End Get
        Set(ByVal Value As String)
            _DataCalcoloRicostruzioneCarrieraP = Value
            Try
                ' Before the first assignment this date is Date.MinValue, but after bad input it
                ' becomes DataErrata. Code testing for "not set" must handle both values.
                If _DataCalcoloRicostruzioneCarrieraP.Length <> 10 Or Date.TryParse(_DataCalcoloRicostruzioneCarrieraP, _DataCalcoloRicostruzioneCarriera) = False _
                Then _DataCalcoloRicostruzioneCarriera = DataErrata
            Catch
                _DataCalcoloRicostruzioneCarriera = DataErrata
            End Try

            Carriera.DataCalcolo_Ricostruzione = _DataCalcoloRicostruzioneCarriera

        End Set
    End Property

    Friend Property CkRuoloP() As Boolean
        Get
            Return _CkRuolo
        End Get
        Set(ByVal Value As Boolean)
            ' This setter shares _CkRuolo with CKRuolo but does not update TipoRuolo, so the text
            ' can disagree with the flag.
            _CkRuolo = Value
        End Set
    End Property

    Friend Property DataInizioPossessoTitoloElementareP() As String
        Get
            Return _DataInizioPossessoTitoloElementareP
        End Get
        Set(ByVal value As String)
            _DataInizioPossessoTitoloElementareP = value
            Try
                ' Nothing gives Len 0 and is marked with DataErrataTitolo rather than throwing.
                If Len(value) <> 10 Or Date.TryParse(_DataInizioPossessoTitoloElementareP, _DataInizioPossessoTitoloElementare) = False Then _
                 _DataInizioPossessoTitoloElementare = DataErrataTitolo
            Catch
                _DataInizioPossessoTitoloElementare = DataErrataTitolo

            End Try
            ' This last parse keeps the same rule: only parsable text of exactly 10 characters is
            ' kept. Anything else ends at DataErrataTitolo, and no range check is applied.
            If Len(value) <> 10 OrElse Date.TryParse(value, _DataInizioPossessoTitoloElementare) = False Then _DataInizioPossessoTitoloElementare = DataErrataTitolo
            Carriera.DataInizioPossessoTitoloElementare = _DataInizioPossessoTitoloElementare
            ' The shared useful data is recalculated every time a title date is set.
            C_DatiUtili.CalcolaDatiUtili(1900)

        End Set
    End Property

    Friend Property DataInizioPossessoTitoloSuperioreP() As String
        Get
            Return _DataInizioPossessoTitoloSuperioreP
        End Get
        Set(ByVal Value As String)
            _DataInizioPossessoTitoloSuperioreP = Value
            Try

                ' The title dates get no range check; any parsable 10-character date is kept.
                If Len(Value) <> 10 Or Date.TryParse(_DataInizioPossessoTitoloSuperioreP, _DataInizioPossessoTitoloSuperiore) = False Then _
                _DataInizioPossessoTitoloSuperiore = DataErrataTitolo
            Catch
                _DataInizioPossessoTitoloSuperiore = DataErrataTitolo
            End Try
            Carriera.DataInizioPossessoTitoloSuperiore = _DataInizioPossessoTitoloSuperiore
            C_DatiUtili.CalcolaDatiUtili(1900)

        End Set
    End Property

    Friend Property DataNascitaP(Optional ByVal EffettuaRicalcolo As Boolean = True) As String
        Get
            Return _DataNascitaP
        End Get
        Set(ByVal Value As String)

            _DataNascitaP = Value
            _DataNascita = DataErrata
            ' When the parse fails, TryParse writes Date.MinValue over the preset sentinel. The
            ' range check below then turns it back into DataErrata. Nothing or empty text simply
            ' fails the parse without throwing.
            Date.TryParse(_DataNascitaP, _DataNascita)
            If _DataNascita < DataErrata Or _DataNascita > Date.Today Then
                _DataNascita = DataErrata
            End If


        End Set
    End Property

    ''' <summary>
    ''' Possibilità del Codice Mansione
    ''' </summary>
    Friend Property CodiceMansioneRicostruzione() As Integer
        Get
            Return _CodiceMansioneRicostruzione
        End Get
        Set(ByVal Value As Integer)
            _CodiceMansioneRicostruzione = Value
            ' Each assignment reruns the mansione lookup before the code is handed to Carriera.
            DatiMansione(_CodiceMansioneRicostruzione, NomeMansione, OrarioMansioneRicostruzione, TipoMansioneRicostruzione, 0)

            Carriera.CodiceMansione_Ricostruzione = _CodiceMansioneRicostruzione

        End Set
    End Property

    Friend Property CKRuolo() As Boolean
        Get
            Return _CkRuolo
        End Get
        Set(ByVal Value As Boolean)
            _CkRuolo = Value
            ' TipoRuolo follows the flag only when it is set through this property.
            If Value = False Then
                TipoRuolo = "Docente a tempo determinato"
            Else
                TipoRuolo = "Docente a tempo Indeterminato"
            End If
        End Set
    End Property

    Public ReadOnly Property DataCalcoloRicostruzioneCarriera() As Date
        Get
            Return (_DataCalcoloRicostruzioneCarriera)
        End Get
    End Property

    Public ReadOnly Property DataRichiestaRicostruzioneCarriera() As Date
        Get
            Return (_DataRichiestaRicostruzioneCarriera)
        End Get
    End Property

    Public ReadOnly Property DataImmissioneEconomica() As Date
        Get
            Return (_DataImmissioneEconomica)
        End Get
    End Property

    Public ReadOnly Property DataImmissioneGiuridica() As Date
        Get
            Return (_DataImmissioneGiuridica)
        End Get
    End Property

    Friend Property DatoConiuge() As String
        Get
            Return CStr(_DatoConiuge)
        End Get
        Set(ByVal Value As String)
            ' CInt throws on empty or non-numeric text, so this setter needs a number.
            _DatoConiuge = CInt(Value)
        End Set
    End Property
    Friend ReadOnly Property DataCalcoloStipendio() As Date
        Get
            Return (_DataCalcoloStipendio)
        End Get
    End Property
    Friend ReadOnly Property DataNascita() As Date
        Get
            Return (_DataNascita)
        End Get
    End Property
    Friend ReadOnly Property DataInizioPossessoTitolo() As Date
        '>Data inizio incarico Superiore
        Get
            ' Codes 25 and 26 select the elementary date and every other code the superiore one,
            ' as when searching the archive.
            If _CodiceMansioneRicostruzione = 25 Or _CodiceMansioneRicostruzione = 26 Then
                Return _DataInizioPossessoTitoloElementare
            Else
                Return _DataInizioPossessoTitoloSuperiore
            End If
        End Get
    End Property
    Friend ReadOnly Property DataInizioPossessoTitoloElementare() As Date
        '>Data inizio incarico Elementare
        Get
            Return _DataInizioPossessoTitoloElementare
        End Get
    End Property
    Friend ReadOnly Property DataInizioPossessoTitoloSuperiore() As Date
        '>Data inizio incarico Superiore
        Get
            Return _DataInizioPossessoTitoloSuperiore
        End Get
    End Property

    Friend WriteOnly Property TxDataCorrente() As String
        Set(ByVal Value As String)
            Try
                ' The implicit String-to-Date conversion follows the current culture. Empty or
                ' unparsable text throws and falls back to DataErrata.
                _DataSucessiva = Value
            Catch
                _DataSucessiva = DataErrata
            End Try
        End Set
    End Property

    Private Function ControllaEsattezzaDateImmissione() As Boolean
        ' The combined case is tested first so the message names both dates. Equal dates pass;
        ' only an economic date earlier than the legal one fails. On success _DatoErrore is
        ' cleared.
        If _DataImmissioneEconomica = DataErrata And _DataImmissioneGiuridica = DataErrata Then
            _DatoErrore = "Le date di immissione, guiridica ed sconomica, sono entrambe errate"
            Return (False)
        ElseIf _DataImmissioneGiuridica = DataErrata Then
            _DatoErrore = "La data di Immissione Giuridica sembra errata"
            Return (False)
        ElseIf _DataImmissioneEconomica = DataErrata Then
            _DatoErrore = "La data di Immissione economica sembra errata"
            Return (False)
        ElseIf _DataImmissioneEconomica < _DataImmissioneGiuridica Then
            _DatoErrore = "La data di Immissione economica è precedente alla data di immisione giuridica"
            Return (False)
        End If
        _DatoErrore = ""
        Return (True)
    End Function

    Private Function TrovaDataRichiestaRicostruzione(ByVal CodiceDipende As String, ByRef DataTrovata As Date, ByRef Fornita As String) _
     As Boolean
        Dim DatiDaTrovare() As DataRow
        Try
            '>E" la presentazione della domanda con richiesta retrodatazione in ruolo 
            DatiDaTrovare = DsArchivi.DateCarriera.Select("CodiceLavoratore like '" & Replace(CodiceDipende, "'", "''") & "' and CodiceMotivazione = '203'")
            ' When nothing is found, DataTrovata and Fornita are left unchanged and the function
            ' still returns True. False means only that an exception occurred.
            If DatiDaTrovare.Length > 0 Then
                ' With several matches, only the first returned row is used. A DBNull DataCorrente
                ' makes CDate throw, which is reported and returns False.
                DataTrovata = CDate(DatiDaTrovare(0).Item("DataCorrente"))
                Fornita = "F"
            End If
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Trova Data Titolo", "")
            Return (False)
        End Try
        Return (True)
    End Function

    Private Function TrovaDataInizioPossessoTitolo(ByRef DataTrovata As Date, ByVal CodiceDipende As String, ByVal _CodiceMansione As Integer) _
    As Boolean
        ' Any mansione other than 25 or 26 is searched under the superiore code.
        Dim CodiceMotivazione As Integer = 202
        Dim DatiDaTrovare() As DataRow
        Try
            '>Cerchiamo la data di Conseguimento del Titolo
            '>Il Titolo è diverso per Elementare e Superiore
            Select Case _CodiceMansione

                Case 25, 26
                    '>Superiore
                    CodiceMotivazione = 201
                Case Else
            End Select

            DatiDaTrovare = DsArchivi.DateCarriera.Select("CodiceLavoratore like '" & Replace(CodiceDipende, "'", "''") & "' and CodiceMotivazione = '" & CodiceMotivazione & "'")
            If DatiDaTrovare.Length > 0 Then
                ' If there is no matching row, DataTrovata keeps whatever the caller passed in.
                DataTrovata = CDate(DatiDaTrovare(0).Item("DataCorrente"))
            End If
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Trova Data Titolo", "")
            Return (False)
        End Try
        Return (True)
    End Function

End Class
