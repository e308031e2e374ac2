' Finds salary-band positions for a number of service years and recomputes per-year "useful"
' service data for one worker. TrovaClasseStipendio resets its band fields and then picks a path
' by calculation date. After 1995 the bands are fixed year ranges in code. Up to 1995 the band
' comes from the salary tables, filtered by level and start date. ClsServizi_DatiUtili filters the
' useful-data binding source by CodiceDipende and runs each row through
' ClsAnnoScolastico_DatoUtile, summing months and writing results back into the row, while its
' private routines set title possession and motivation codes on data rows.
Imports ElmeTia
Imports CNPensSt_26
''' <summary>
''' Classe, AnnoRif and AnnoSuc are filled only by the post-1995 path; ClasseCorrente and the
''' AnnoFascia fields only by the pre-1995 path. The AnnoFascia fields are not reset per call, so
''' they keep an earlier call's values when the pre-1995 path returns early.
''' </summary>
Public Class CLsClasseStipendio
    '  V 2.0 classe di verifica posizione stipendio 
    Friend Classe As String = ""
    ''' <summary>
    ''' AnnoRif is the first year of the found band and AnnoSuc the first year of the next one; the
    ''' open-ended last band uses 100 as AnnoSuc.
    ''' </summary>
    Friend AnnoRif As Integer = -1
    Friend AnnoSuc As Integer = -1
    '   posizione stipendio
    Friend ClasseCorrente As String = ""
    Friend AnnoFasciaCorrente As Integer = -1
    Friend AnnoFasciaPrecedente As Integer = -1
    Friend AnnoFasciaSuccessiva As Integer = -1
    ''' <summary>
    ''' Returns True when a band is found. Example: DataCalcolo 1 May 2010 with 5 years gives Classe
    ''' "3-8", AnnoRif 3, AnnoSuc 9. Mansione only matters on the pre-1995 path.
    ''' </summary>
    Friend Function TrovaClasseStipendio(ByVal DataCalcolo As Date, ByVal AnniStipendio As Integer, Optional Mansione As Integer = -1) As Boolean
        Classe = ""
        AnnoRif = -1
        AnnoSuc = -1

        ' Years become days on a 360-day year, so 10 years give 3600 days; only the pre-1995 path
        ' uses this value.
        Dim GiorniCorrenti As Integer = AnniStipendio * 360

        ' VB date literals are always month/day/year, so this is 31 December 1995 whatever the
        ' machine culture.
        If DataCalcolo > #12/31/1995# Then
            ' Both helpers are declared without a return type and so return Object, hence the
            ' CBool conversion.
            Return CBool(TrovaClasseDopo95(DataCalcolo, AnniStipendio))
        Else
            Return CBool(TrovaClassePrima95(DataCalcolo, Mansione, GiorniCorrenti))
        End If

    End Function

    Private Function TrovaClasseDopo95(DataCalcolo As Date, AnniStipendio As Integer)
        ' Before 1 September 2011 the low years are split into 0-2 and 3-8; from then on they form
        ' a single 0-8 band. Example: 2 years in 2010 give "0-2" with AnnoSuc 3, while the same 2
        ' years in 2012 give "0-8" with AnnoSuc 9.
        If DataCalcolo < DateSerial(2011, 9, 1) Then
            Select Case AnniStipendio
                Case 0 To 2
                    Classe = "0-2"
                    AnnoRif = 0
                    AnnoSuc = 3
                Case 3 To 8
                    Classe = "3-8"
                    AnnoRif = 3
                    AnnoSuc = 9
                Case 9 To 14
                    Classe = "9-14"
                    AnnoRif = 9
                    AnnoSuc = 15
                Case 15 To 20
                    Classe = "15-20"
                    AnnoRif = 15
                    AnnoSuc = 21
                Case 21 To 27
                    Classe = "21-27"
                    AnnoRif = 21
                    AnnoSuc = 28
                Case 28 To 34
                    Classe = "28-34"
                    AnnoRif = 28
                    AnnoSuc = 35
                ' Is > 34 covers 35 and above, so Case Else is reached only for negative years,
                ' which return False with the fields left reset.
                Case Is > 34
                    Classe = "da 35"
                    AnnoRif = 35
                    AnnoSuc = 100
                Case Else
                    Return (False)
            End Select
        Else
            Select Case AnniStipendio
                Case 0 To 8
                    Classe = "0-8"
                    AnnoRif = 0
                    AnnoSuc = 9
                Case 9 To 14
                    Classe = "9-14"
                    AnnoRif = 9
                    AnnoSuc = 15
                Case 15 To 20
                    Classe = "15-20"
                    AnnoRif = 15
                    AnnoSuc = 21
                Case 21 To 27
                    Classe = "21-27"
                    AnnoRif = 21
                    AnnoSuc = 28
                Case 28 To 34
                    Classe = "28-34"
                    AnnoRif = 28
                    AnnoSuc = 35
                Case Is > 34
                    Classe = "da 35"
                    AnnoRif = 35
                    AnnoSuc = 100
                Case Else
                    Return (False)
            End Select
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Looks up the band in the salary tables by level and table start date, setting ClasseCorrente
    ''' and the current, previous and next band years.
    ''' </summary>
    Private Function TrovaClassePrima95(ByVal DataCalcolo As Date, ByVal Mansione As Integer, ByVal GiorniCorrenti As Integer)

        If IsDate(DataCalcolo) = False Then
            MsgBar("TrovaFasciaStip: Data errata ", 0)
            Return (False)
        Else
            ' Years before 1970 stop the lookup with a status message and False.
            If DataCalcolo.Year < 1970 Then
                MsgBar("TrovaFasciaStip: Anno non valido ", 0)
                Return (False)
            End If
        End If

        ' From here a runtime error jumps to Errore, which shows it and resumes at the statement
        ' after the failing one, so execution continues to the end.
        On Error GoTo Errore

        ' Ricerca la posizione di stipendio in funzione dei giorni e dell'ultimo stipendio pagato
        ' Viene determinato il valore AnnoFasciaCorrente, cioe l'anno della fascia di stipendio
        '
        Dim AnniStipendio As Integer
        Dim MeseStipendio As Integer
        Dim GiorniTrovati As Integer
        '
        ' prende il numero di anni/mesi e giorni
        DividiGiorni(GiorniCorrenti, AnniStipendio, MeseStipendio, GiorniTrovati, 0)
        '
        '*********************************************************************
        '  legge tabella stipendi per carriera ed inserisce nel recordset
        '    gli anni ed il livello secondo costo servizio e tipo mansione
        '*********************************************************************
        '
        '  Caso pre 1995
        '
        Dim LivelloStip As Integer = LivelloStipendio(Mansione)

        ' Siccome esisterebbe il 31 solo per le Nomine a tempo determinato,
        '        che comunque prendono lo stipendio Din_Provvisoria_Am
        '        e Com_Opz_inf e Com_Opz_sup esiste così solo il 30.
        '   questa situazione era già all'origine di questo programma
        If LivelloStip = 31 Then LivelloStip = 30

        Dim ds As DataView
        Dim xFiltro As String
        Dim RowFiltrate As DataRow()
        Dim DataStip As Date

        If DataCalcolo <= #12/31/1995# Then

            ' Ascending sort by start date makes Last() the most recent table starting on or
            ' before DataCalcolo. Example: tables from 1/1/1990 and 1/1/1994 with DataCalcolo
            ' 6/1/1995 select 1/1/1994.
            xFiltro = "DataInizio ASC"
            ' Occorre ricercare per il 1995 perche si potrebbe aver scelto una tabella in cui esiste solo Anno/Livello/Giorin/Classe
            Dim FiltroFasce = "DataInizio <= #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            ' DataTable filter expressions read #...# dates as month/day, hence the invariant
            ' M/dd/yyyy format.
            RowFiltrate = DsStipendi.Tables("QDateStipendi").Select(FiltroFasce, xFiltro)

            If RowFiltrate.Length <= 0 Then
                Return (False)
            Else
                DataStip = RowFiltrate.Last()("DataInizio")
            End If

        Else
            DataStip = DateValue("1/1/1996")
        End If

        ' The view holds the rows for one level and one table start date, ordered by Anno
        ' ascending, so index order is band order.
        ds = New DataView(DsStipendi.Tables("Stipendi"))

        ds.RowFilter = Nothing
        ds.RowFilter = "livello = " & LivelloStip & " and DataInizio = #" & DataStip.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        ds.Sort = "Anno"

        Dim Anno As Integer

        ' The scan starts at the highest Anno and stops at the first row whose Anno is not above
        ' AnniStipendio. Example: rows 0, 3, 9, 15 and 10 years stop at Anno 9, index 2.
        Dim z As Integer = ds.Count - 1

        Do Until z < 0
            Anno = ds(z).Item("anno")
            If Anno <= AnniStipendio Then
                AnnoFasciaCorrente = Anno
                ClasseCorrente = ds(z).Item("Classe")
                Exit Do
            End If
            z -= 1
        Loop
        ' Adesso trova anche le fasce precedenti e succssive, se ci sono

        If z > 0 Then
            ' The previous band is the row just below z. At index 0 there is none, so it falls
            ' back to the current year.
            AnnoFasciaPrecedente = ds(z - 1).Item("anno")
        Else
            AnnoFasciaPrecedente = Anno
        End If

        If z < ds.Count - 1 Then
            ' The next band is the row just above z. At the last row it falls back to the current
            ' year.
            AnnoFasciaSuccessiva = ds(z + 1).Item("anno")
        Else
            AnnoFasciaSuccessiva = Anno
        End If

        Return (True)

Errore:
        ShowError()
        Resume Next

    End Function

End Class
''' <summary>
''' Holds the useful-service data of one worker. The caller sets CodiceDipende and the tables, then
''' calls CalcolaDatiUtili and reads the totals through the read-only properties.
''' </summary>
Public Class ClsServizi_DatiUtili
    Private _DatoErrore As String = "Preruolo"
    Friend Messaggio As String = ""

    ''' <summary>
    ''' DataErrata_S is built from DataErrata once, at construction, in the current culture's short
    ''' date format.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#
    Friend DataErrata_S As String = DataErrata.ToShortDateString()
    Friend ValoreErrato As Integer = -1000
    Friend DatoErrore As String = ""
    Friend TipoRuolo As String = "Docente a tempo determinato"
    Friend CalcoloPreruoloEffettuato As Boolean = False
    Private _CodiceDipende As String = ""
    Private _CodiceAnno As Integer = 1900
    Private _AnnoScolastico As String = ""

    Friend TabDateCarriera As DataTable

    Friend TabDatiUtili As DataTable
    Friend TabDatiUtiliCalcolati As DataTable
    ''' <summary>
    ''' CalcolaDatiUtili sets the filter on this source and iterates it, so its Count reflects only
    ''' the current worker's rows.
    ''' </summary>
    Friend BdsDatiUtili As BindingSource = New BindingSource
    Friend TabAnniScolastici_Servizio As DataTable
    Friend TabServiziRicalcolati As DataTable


    Private _MesiTotaliUtili As Integer = 0
    Private _AnniUtili As Integer = 0
    Private _MesiUtili As Integer = 0

    Private _GiorniTotValidi As Integer = 0
    Private _MesiTotaliValidi As Integer = 0
    Private _AnniValidi As Integer = 0
    Private _MesiValidi As Integer = 0
    Private _GiorniValidi As Integer = 0

    Private _GiorniTotaliComplessivi As Integer = 0
    Private _AnniComplessivi As Integer = 0
    Private _MesiComplessivi As Integer = 0
    Private _GiorniComplessivi As Integer = 0

    Private _GiorniTotaliDetratti As Integer = 0
    Private _AnniDetratti As Integer = 0
    Private _MesiDetratti As Integer = 0
    Private _GiorniDetratti As Integer = 0

    Friend Property CodiceDipende As String
        Get
            Return _CodiceDipende
        End Get
        Set(value As String)
            _CodiceDipende = value
        End Set
    End Property
    Public ReadOnly Property MesiTotaliUtili As Integer
        Get
            Return _MesiTotaliUtili
        End Get
    End Property
    ''' <summary>
    ''' Years and months are derived from the total months. Example: 29 months give Anniutili 2 and
    ''' Mesiutili 5.
    ''' </summary>
    Public ReadOnly Property Anniutili As Integer
        Get
            Return (_MesiTotaliUtili \ 12)
        End Get
    End Property
    Public ReadOnly Property Mesiutili As Integer
        Get
            Return (_MesiTotaliUtili Mod 12)
        End Get
    End Property

    Public ReadOnly Property GiorniValidi As Integer
        Get
            Return _GiorniValidi
        End Get
    End Property


    Public ReadOnly Property GiorniTotaliComplessivi As Integer

        Get
            Return _GiorniTotaliComplessivi
        End Get
    End Property
    Public ReadOnly Property AnniComplessivi As Integer
        Get
            Return _AnniComplessivi
        End Get
    End Property
    Public ReadOnly Property MesiComplessivi As Integer
        Get
            Return _MesiComplessivi
        End Get
    End Property
    '
    Public ReadOnly Property GiorniComplessivi As Integer
        Get
            Return _GiorniComplessivi
        End Get
    End Property

    Friend Function CalcolaDatiUtili(Optional _AnnoCorrente As Integer = 1900) As Boolean
        Try
            CalcoloPreruoloEffettuato = False

            ' The filter is applied before the checks, so the BdsDatiUtili.Count test below counts
            ' only this worker's rows.
            BdsDatiUtili.Filter = "CodiceLavoratore = '" & _CodiceDipende & "'"

            ' Each of the three checks sets DatoErrore and returns False before _MesiTotaliUtili
            ' is reset, so the previous total stays readable.
            If TabDatiUtili.Rows.Count = 0 Then
                DatoErrore = "ERRORE: Calcolo dati utili non effettuato"
                Return False
            End If

            If TabDatiUtili.Select("CodiceLavoratore = '" & _CodiceDipende & "'").Count <= 0 Then
                DatoErrore = "ERRORE: Dati utili non memorizzati"
                Return False
            End If

            If BdsDatiUtili.Count <= 0 Then
                DatoErrore = "ERRORE: Dati utili non memorizzati"
                Return False
            End If
            BdsDatiUtili.MoveFirst()
            ' The total is reset here so it reflects only this run.
            _MesiTotaliUtili = 0

            Dim Conta_Rif As Integer = BdsDatiUtili.Count

            ' Each row gets a fresh ClsAnnoScolastico_DatoUtile, is recalculated, adds its months
            ' to the total and has the results written back. Example: rows yielding 12, 12 and 5
            ' months total 29.
            For Each x As DataRowView In BdsDatiUtili
                Dim C_Anno As New ClsAnnoScolastico_DatoUtile
                C_Anno.RigaDatoUtile = x
                C_Anno.RicalcolaAnnoUtile(-1, -1)
                _MesiTotaliUtili += C_Anno.MesiUtili
                AggiornaRigaBdsDatiUtili(x, C_Anno)
            Next
            ' The current row of the binding source keeps its new values as a pending edit until
            ' the edit is ended; views and filters read the committed values.
            BdsDatiUtili.EndEdit()
            CalcoloPreruoloEffettuato = True

        Catch ex As Exception
            MostraErrore(ex, "Calcola Dati Utili", "")
            ' On an exception the result is False, and _MesiTotaliUtili may hold a partial sum of
            ' the rows already processed.
            CalcoloPreruoloEffettuato = False
        End Try
        Return CalcoloPreruoloEffettuato
    End Function

    ''' <summary>
    ''' The same MesiUtili and CkAnnoUtile values go to both the carriera and the scatti columns.
    ''' DataTable column lookup falls back to a case-insensitive match, so "CodiceMOtivazione" finds
    ''' its column.
    ''' </summary>
    Friend Function AggiornaRigaBdsDatiUtili(_Riga As DataRowView, C_Anno As ClsAnnoScolastico_DatoUtile) As Boolean
        Try
            _Riga("CodiceMOtivazione") = C_Anno.CodiceMotivazione
            _Riga("GiorniComplessiviEffettivi") = C_Anno.GiorniComplessiviEffettivi
            _Riga("GiorniTotIncarichiEffettivi") = C_Anno.GiorniTotIncarichiEffettivi
            _Riga("MesiUtili_Carriera") = C_Anno.MesiUtili
            _Riga("AnnoUtile_Carriera") = C_Anno.CkAnnoUtile
            _Riga("MesiUtili_Scatti") = C_Anno.MesiUtili
            _Riga("AnnoUtile_Scatti") = C_Anno.CkAnnoUtile

        Catch ex As Exception
            MostraErrore(ex, "Aggiorna Riga Dati Utili", "")
            Return False
        End Try
        Return True
    End Function

#Region "ricerco i possessi di titolo"

    Private Sub EldazaAggiornaPossessoTitolo_DatiUtili(_Codice As String)
        ' The date defaults to Date.MaxValue, so a worker without a 201 or 202 career row never
        ' gets the matching title flag.
        Dim _DataTitolo201 As Date = Date.MaxValue, _DataTitolo202 As Date = Date.MaxValue
        Dim DateTitoli As Date
        Try
            ' The title dates are read for C_Anagrafe.CodiceDipende, while the rows updated below
            ' are selected by _Codice. Only the first matching career row's date is used.
            Dim R_Datec() As DataRow = DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '201'")
            If R_Datec.Length > 0 Then
                _DataTitolo201 = R_Datec(0)("Datacorrente")
            End If
            R_Datec = DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '202'")
            If R_Datec.Length > 0 Then
                _DataTitolo202 = R_Datec(0)("Datacorrente")
            End If
        Catch ex As Exception
            MostraErrore(ex, "Errore in  Possesso Titolo Ricerca Date", "")
        End Try

        Try
            Dim RigheDO() As DataRow = DsArchivi.DatiUtili.Select("codicelavoratore = '" & _Codice & "'")
            For Each riga As DataRow In RigheDO

                ' A per-row Try lets one bad row report its error without stopping the remaining
                ' rows.
                Try
                    DateTitoli = riga("C_dataInizio")
                    riga("Possessotitolo") = False
                    ' Mansions 25 and 26 compare against the 201 date and 27 and 28 against the
                    ' 202 date; every other mansion keeps Possessotitolo False.
                    Select Case riga("CodiceMansione")
                        Case 26, 25
                            If DateTitoli >= _DataTitolo201 Then
                                riga("Possessotitolo") = True
                            End If
                        Case 27, 28
                            If DateTitoli >= _DataTitolo202 Then
                                riga("Possessotitolo") = True
                            End If
                    End Select
                Catch ex As Exception
                    MostraErrore(ex, "Aggiorna Filtro Anni", "")
                End Try
            Next
        Catch ex As Exception
            MsgBar(ex.ToString(), 0)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. A ValidoCarriera row gets 219 and True. With no derived code,
    ''' title plus state school gives 220 for 180 days or more, else 228 if valid, else 227 with
    ''' False. A derived code is copied and the result is Valido. Example: title, state school, 150
    ''' days, not valid gives 227.
    ''' </summary>
    Private Function EldazaAggiornaRigaDatiutili(RigaCor As DataRow) As Boolean
        Try
            Dim Anno As Integer = RigaCor("CodiceAnno")
            Dim GObb As Integer = RigaCor("GiorniComplessivi")
            Dim TitoloValido As Boolean = RigaCor("PossessoTitolo")
            Dim Scuola As Boolean = RigaCor("ScuolaStatale")
            Dim Valido As Boolean = RigaCor("ValidoCarriera_Ricavato")
            Dim AnnoUtile As Boolean = RigaCor("ValidoCarriera")
            If AnnoUtile Then
                RigaCor("CodiceMotivazione") = 219
                Return True
            End If
            If IsDBNull(RigaCor("CodiceMotivazione_Derivato")) Then
                If (TitoloValido And Scuola) Then
                    If GObb >= 180 Then
                        RigaCor("CodiceMotivazione") = 220
                        Return True
                    Else
                        If Valido Then
                            RigaCor("CodiceMotivazione") = 228
                            Return True
                        Else
                            If GObb < 180 Then
                                RigaCor("CodiceMotivazione") = 227
                                Return False
                            End If
                        End If
                    End If
                End If
            Else
                RigaCor("CodiceMOtivazione") = RigaCor("CodiceMOtivazione_Derivato")
                Return Valido
            End If

        Catch ex As Exception
            MostraErrore(ex, "Aggiorna Riga Dati Utili", "")
        End Try
        ' Reached when title and state school are not both true, or after an exception; the row
        ' gets 200 and the result is False.
        RigaCor("CodiceMOtivazione") = 200
        Return False
    End Function
    ''' <summary>
    ''' A useful year normally counts 12 months, but 2012 counts 4 and 2013 counts 8, both with
    ''' motivation 230; a year that is not useful counts 0. The result is True even after an
    ''' exception.
    ''' </summary>
    Private Function EldazaAggiornaMotivazioneRigaDatiUtili(RigaCor As DataRow) As Boolean
        Try
            Dim Anno As Integer = RigaCor("CodiceAnno")
            If RigaCor("AnnoUtileCarriera") = True Then
                If Anno = 2012 Then
                    RigaCor("CodiceMotivazione") = 230
                    RigaCor("MesiUtili_Carriera") = 4
                ElseIf Anno = 2013 Then
                    RigaCor("CodiceMotivazione") = 230
                    RigaCor("MesiUtili_Carriera") = 8

                Else
                    RigaCor("MesiUtili_Carriera") = 12
                End If
            Else
                RigaCor("MesiUtili_Carriera") = 0
            End If
        Catch ex As Exception
            MostraErrore(ex, "Aggiorna Riga Motivazione", "")
        End Try
        Return True
    End Function

#End Region

End Class
