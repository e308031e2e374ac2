Option Strict Off
Option Explicit On

''' <summary>
''' Career state for one school year. Integer fields start at ValoreErrato and dates at DataErrata,
''' so -1000 or 1/1/1900 means the value has not been set yet, not a real zero.
''' </summary>
Public Class ClsAnnoScolastico_Carriera

    Private _DatoErrore As String = "Carriera"                          'serve per il messaggio di errore
    Friend Messaggio As String = ""                                     'serve per informare dell'errore

    ''' <summary>
    ''' Field initializers run in declaration order. DataErrata must stay above DataErrata_S,
    ''' DataInizioAnno and DataFineAnno, which copy it.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#                              'Serve per la data errata
    ''' <summary>
    ''' This is formatted once, with the current culture, when the object is built, so it does not
    ''' follow later culture changes.
    ''' </summary>
    Friend DataErrata_S As String = DataErrata.ToShortDateString        'Serve per data errata string
    ''' <summary>
    ''' -1000 marks an unset year code, duty code or day count. It must stay declared above
    ''' _CodiceAnno and the Giorni fields that copy it, or they would start at 0.
    ''' </summary>
    Friend ValoreErrato As Integer = -1000                              'Servea per il valore errato del codice anno e della mansione
    Friend DatoErrore As String = ""                                    'serve per tenere la descrizione del dato errato
    Friend CodiceDipende As String = "NESSUNO"
    Friend TipoRuolo As String = "Docente a tempo determinato"
    '*********************************************************
    'Questa Proprieta serve alla Classe Centrale Carriera che cicla su questa classe per controllare se c'è almeno un record
    'il fatto di lanciare le dichiarazioni dello scope genera un record uguale a null
    'perciò per capire se almeno un record valido non era stato calcolato il controllo fa il ciclo
    'su questa proprieta.  Se è false significa che nessun record è stato generato e può controllare anche null
    Friend CalcoloEffettuato As Boolean = False


    '*********************************************************
    'Queste Proprieta Servono per fisare lo scope della Classe
    Friend Riga_DatiUtili As DataRow

    'Parametri di effettuazione dell'elaborazione
    Friend _CodiceAnno As Integer = ValoreErrato
    ''' <summary>
    ''' This starts at 0, not at ValoreErrato, so a test for -1000 does not detect an unset duty
    ''' code here.
    ''' </summary>
    Friend CodiceMansione As Integer = 0

    '*********************************************************
    Friend OrarioSvolto As Integer
    '*********************************************************

    'Dato Anno Valido
    'Rappresenta i giorni Validi per l'anno selezionato (Anno Scolastico) che cambia tutti
    'gli anni.  Spesso la mansione può modificare i giorni validi.  Questo campo serve a verificare
    'che almeno una mansione valga almeno 180 o nel caso di un anno particolare (Febbraio) a dare un
    'valore utile per l'anno selezionato.
    'In ricostruzione carriera questo dato può essere calcolato anche in modo manuale quando non è scolastico
    '(per esempio dipendenti pubblici

    'GIORNI VALIDI CARRIERA
    'Sono i giorni che distinguono l'anno utile alla costruzione della carriera.  In genere è 180
    'Nei casi di 2012 e 2013 , in funzione dell'organico puo essere 20
    Friend GiornivalidiCarriera As Integer = ValoreErrato

    'GiorniValidiScattiBiennali
    'NELL'ANNO DI INQUADRAMENTO e NEL CASO DI COINVOLGIMENTO NELLE RIDETERMINAZIONI di anni di transizione e solo in questo
    'è possibile che il tipo di scatto sia biennale anzicchè annuale.
    'Questo valore è quello da utilizzare nel calcolo dello scatto biennale.  Serve quando questo
    'giorni sarà messo a 0 nell'anno precedente a quello di inquadramento.
    Friend GiorniValidiScattiBiennali As Integer = ValoreErrato

    'GIORNI TOTALI ALLA FINE DELL'ANNO
    'Al termine dell'anno i giorni della carriera si separano in 3 gruppi che interesseranno
    'anche in seguito alla ricostruzione.  Fondamentalmente un anno è composto IN GIORNI
    '    -GIORNI TOT SCATTI:                     Quelli che fanno maturare progressione (questo determina il numero dell'anno è
    '                                           equino al valore contrattuale (minimo vecchio e nuovo)
    '                                           defininendo gli eventi dell'anno
    '    -GIORNI GIURIDICI:  indicano il periodo lavorativo utile all'inquadramento TEC nel caso di transito (solo fornito)
    '                        e indica eventualmente gli anni validi ai fini della retrodatazione
    '    -GIORNI ECONOMICI:  Events Day per la progressione economica.
    'Questi giorni vengono letti da ClsCarriera_Dato e ClsCarriera Scatto: Nella classe dato per verificare la carriera
    'scopo primario.  Nella classe scatto per capire da dove cominciare a brevettare gli eventi che produrranno
    'l'importo economico effettivo
    Friend GiorniTotTotali As Integer = ValoreErrato
    ''' <summary>
    ''' Starting from ValoreErrato lets a year whose days were never computed show -1000 rather than
    ''' 0 days.
    ''' </summary>
    Friend GiorniTotGiuridici As Integer = ValoreErrato
    Friend GiorniTotEconomici As Integer = ValoreErrato
    Friend GiorniTotScatti As Integer = ValoreErrato
    '******************************************************************
    'COD PRO: 25.4
    'Caratteristiche carriera (Anno Validi, Da inizio Febbraio, Scatto Biennale
    'COD PRO: 25.4.1 :
    'Congiuntamente al codice della mansione il Sistema rileva se per tale servizio il Docente puo vantare
    'almeno 180 Giorni di Servizio (per docenti 150 per ATA)
    'COD PRO: 25.4.2
    'SE nell'anno è presente un Servizio iniziato in FEBBRAIO al Docente va attribuito un servizio di 180 (150) Giorni
    'E' bene che per l'anno 2003 non lo attbuisco premptorialmente ma annualmente ed ho un booleano che me lo segnala

    Friend CkNumeroGiorniMaggiori180 As Boolean = False
    Friend CKServizioDaInizioFebbraio As Boolean = False
    '******************************************************************
    Friend CKAnnoValido_Calcolato As Boolean = False
    '******************************************************************

    Friend AnnoScolastico As String = ""
    ''' <summary>
    ''' Both bounds start at 1/1/1900. Compare them with DataErrata to know whether the year bounds
    ''' were set.
    ''' </summary>
    Friend DataFineAnno As Date = DataErrata
    Friend DataInizioAnno As Date = DataErrata
    Friend Function RicalcolaAnno() As Boolean

    End Function

End Class
