''' <summary>
''' Computes, for one school year of one employee, which service periods and days count, keeping
''' inputs and results in DataTables held by the instance. The caller defines the tables' columns,
''' fills TabServiziFatti and TabServiziDetratti, and sets CodiceAnno, which derives the year's
''' start, end and label. Calcola runs either directly or through that setter. It clears earlier
''' results for the year, turns performed and deducted periods into gross and net ones, passes them
''' to helper classes for totals and summaries, and writes per-year useful data. AnnoValido combines
''' a computed flag with one set from outside, and Calcola does not call the Abak-prefixed members.
''' </summary>
Public Class ClsAnnoScolastico_Servizi
    Private _DatoErrore As String = "Preruolo"
    Friend Messaggio As String = ""
    ''' <summary>
    ''' Sentinel date for unset values. DataErrata_S, DataFineAnno and DataInizioAnno are
    ''' initialised from it, which works because field initialisers run in declaration order.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#
    ''' <summary>
    ''' Formatted once at construction with the current culture's short date pattern, so it does not
    ''' follow later changes to DataErrata.
    ''' </summary>
    Friend DataErrata_S As String = DataErrata.ToShortDateString
    ''' <summary>
    ''' Sentinel integer. _CodiceAnno starts at this value, so until CodiceAnno is set, the guard in
    ''' AggiornaDatiUtiliCalcolati (codes below 1900) makes that step do nothing.
    ''' </summary>
    Friend ValoreErrato As Integer = -1000
    Friend DatoErrore As String = ""
    Friend CodiceDipende As String = "NESSUNO"
    Friend TipoRuolo As String = "Docente a tempo indeterminato"
    '
    Friend CalcoloEffettuato As Boolean = False
    '
    Friend DataPossessotitoloElementare As Date = Date.MaxValue
    Friend DataPossessotitoloMedia As Date = Date.MaxValue
    '
    Private _CodiceAnno As Integer = ValoreErrato
    '
    Private _CodiceMansione As Integer = 0
    '
    Private _CodiceMansioneAnnoRicavata As Integer = 0
    Private _OrarioAnnoRicavato As Integer
    '
    Private _AnnoValido_Imposto As Boolean = False
    Private _AnnoValido_Calcolato As Boolean = False
    ''' <summary>
    ''' TabServiziFatti and TabServiziDetratti are inputs with CodiceAnno, DataInizio and DataFine
    ''' columns. The tables after them receive results, and Calcola deletes their rows for the
    ''' current year before recomputing.
    ''' </summary>
    Friend TabServiziFatti As New DataTable
    Friend TabServiziDetratti As New DataTable
    Friend TabDatePeriodiRicalcolati As New DataTable
    Friend TabServiziLordi_Ricalcolati As New DataTable
    Friend TabServiziNetti_Ricalcolati As New DataTable
    Friend TabServiziLordi_Complessivi As New DataTable
    Friend TabServiziNetti_Complessivi As New DataTable
    Friend TabAnno_Scolastico_Resoconto As New DataTable


    Private DatiAnno As TipoDatiTotaliAnno
    '
    Friend TabDatiUtili_Calcolati As New DataTable
    Friend TabAnno_Scolastico_Calcolo As New DataTable
    '
    Friend CkNumeroGiorniMaggiori180 As Boolean = False
    Friend CKServizioDaInizioFebbraio As Boolean = False
    Friend CKAnnoValido_Calcolato As Boolean = False
    Friend AnnoScolastico As String = ""
    Friend DataFineAnno As Date = DataErrata
    Friend DataInizioAnno As Date = DataErrata
    ''
    Friend Structure TipoDatiUtiliCalcolati
        Dim CodiceAnno As Integer
        Dim AnnoScolastico As String
        Dim CodiceMansione As Integer
        Dim Mansione As String
        Dim CodiceMotivazione As Integer
        Dim Motivazione As String
        Dim GiorniComplessivi As Integer
        Dim GiorniTotaliIncarichi As Integer
        Dim GiorniTotaliSupplenza As Integer
        Dim OrarioSvolto As Integer
        Dim PossessoTitolo As Boolean
        Dim ScuolaValida As Boolean
        Dim RagioniStrutturali As Boolean
        Dim AnnoValido_Carriera As Boolean
        Dim AnnoValido_Scatti As Boolean ' per 2008

        Friend Function GiorniValidiCarriera() As Integer
            If AnnoValido_Carriera Then Return GiorniComplessivi Else Return 0
        End Function

        Friend Function GiorniValidiIncarico() As Integer
            If AnnoValido_Scatti Then Return GiorniTotaliIncarichi Else Return 0
        End Function

    End Structure

    ''' <summary>
    ''' Totals for one year, filled ByRef by AbakCalcolaTotaliAnno.
    ''' </summary>
    Friend Structure TipoDatiTotaliAnno
        Dim CodiceDipende As String
        Dim CodiceAnno As Integer
        Dim AnnoScolastico As String
        Dim CodiceMansione As Integer
        Dim Mansione As String
        Dim GiorniTotaliIncarico As Integer  ' Giorni dati di incarico Supplenza ANP ABAK
        Dim GiorniTotaliCarriera As Integer  'Giorni che fanno carriera 
        Dim Scuola_Valida As Boolean
        Dim Possessotitolo As Boolean
        Dim OrarioSupplente As Integer
        Dim OrarioIncarico As Integer
        Dim Incarico As Boolean
        Dim RagioneStrutturale As Boolean
        Dim CodiceMotivazione As Integer
        Dim Motivazione As String
    End Structure
    '
    Public Sub New()

    End Sub

    Public ReadOnly Property CodiceMansione() As Integer
        Get
            CodiceMansione = _CodiceMansione

        End Get
    End Property

    ''' <summary>
    ''' The optional argument lets a caller write CodiceAnno(True) = 2020 to set the year, fill
    ''' 01/09/2020, 31/08/2021 and "2020/2021", and run Calcola at once. Without it only the dates
    ''' and label are refreshed, and CalcoloEffettuato keeps its old value.
    ''' </summary>
    Friend Property CodiceAnno(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            CodiceAnno = _CodiceAnno

        End Get
        ' 
        Set(ByVal Value As Integer)
            _CodiceAnno = Value

            TrovaDateAnnoScolastico(_CodiceAnno, DataInizioAnno, DataFineAnno, AnnoScolastico)
            '
            If EffettuaRicalcolo Then
                Me.CalcoloEffettuato = Calcola()
            End If


        End Set
    End Property

    ''' <summary>
    ''' Lets the caller force the year to count as valid whatever the computed result; read by
    ''' AnnoValido.
    ''' </summary>
    Friend Property AnnoValido_Imposto() As Boolean
        Get
            AnnoValido_Imposto = _AnnoValido_Imposto

        End Get

        Set(ByVal Value As Boolean)
            _AnnoValido_Imposto = Value

        End Set
    End Property

    ' Codice Mansione con cui si regolarizza un anno
    Public ReadOnly Property CodiceMansioneAnnoRicavata() As Integer
        Get
            CodiceMansioneAnnoRicavata = _CodiceMansioneAnnoRicavata
        End Get
    End Property

    ''' <summary>
    ''' Looks up the description for the derived code on every read; _Carriera is passed to the
    ''' lookup and not used afterwards.
    ''' </summary>
    Public ReadOnly Property MansioneAnnoRicavata() As String
        Get
            Dim _Descrizione As String
            Dim _Carriera As Integer
            '
            _Descrizione = VbLeggeDatiMansioneNominaMotivazione.TrovaNomeMansione(_CodiceMansioneAnnoRicavata, _Carriera)
            MansioneAnnoRicavata = _Descrizione

        End Get
    End Property

    Public ReadOnly Property OrarioAnnoRicavato() As Integer
        Get
            OrarioAnnoRicavato = Me._OrarioAnnoRicavato
        End Get
    End Property

    ''' <summary>
    ''' True when either the calculated check or the imposed flag is set.
    ''' </summary>
    Public ReadOnly Property AnnoValido() As Boolean
        Get
            If CKAnnoValido_Calcolato Or _AnnoValido_Imposto Then Return True Else Return False
        End Get
    End Property


    '
    Friend Function Calcola() As Boolean

        Try
            ' Elimina Eventuali record vecchi
            ' TabServiziNetti_Ricalcolati
            Dim ww As DataRow()
            Dim jj As Integer
            Dim Rowx As DataRow
            Dim RowZ As DataRow
            '
            ww = Me.TabServiziNetti_Ricalcolati.Select("CodiceAnno = " & _CodiceAnno)
            For jj = 0 To ww.Length - 1
                RowZ = ww(jj)
                RowZ.Delete()
            Next
            '
            ww = Me.TabServiziLordi_Ricalcolati.Select("CodiceAnno = " & _CodiceAnno)
            For jj = 0 To ww.Length - 1
                RowZ = ww(jj)
                RowZ.Delete()
            Next
            '
            ww = Me.TabAnno_Scolastico_Calcolo.Select("CodiceAnno = " & _CodiceAnno)
            For jj = 0 To ww.Length - 1
                RowZ = ww(jj)
                RowZ.Delete()
            Next
            '
            ww = Me.TabServiziLordi_Complessivi.Select("CodiceAnno = " & _CodiceAnno)
            For jj = 0 To ww.Length - 1
                RowZ = ww(jj)
                RowZ.Delete()
            Next
            ww = Me.TabServiziNetti_Complessivi.Select("CodiceAnno = " & _CodiceAnno)
            For jj = 0 To ww.Length - 1
                RowZ = ww(jj)
                RowZ.Delete()
            Next
            '
            ww = Me.TabAnno_Scolastico_Resoconto.Select("CodiceAnno = " & _CodiceAnno)
            For Each Rowx In ww
                Rowx.Delete()
            Next
            '
            ' Resetta Variabile
            AzzeraValori()
            ' AzzeraValori has just put the start and end dates back to DataErrata, so they must
            ' be derived again here before anything reads them.
            TrovaDateAnnoScolastico(_CodiceAnno, DataInizioAnno, DataFineAnno, AnnoScolastico)
            '
            If Me.TabServiziFatti.Rows.Count = 0 Then
                DatoErrore = "Aggiornamento Periodi non effettuato: Nessun servizio Preruolo"
                MsgBar("Aggiornamento Periodi non effettuato: Nessun servizio Preruolo", 0)
                Return False
            End If
            ' Servizi effettuati nell'anno scolastico
            Dim Tipiabs() As Integer = {25, 26, 27, 28}
            ' Servizi Fatti
            Dim Vista_ServiziFatti As New DataView(Me.TabServiziFatti)
            ' The year is compared as a quoted literal that the filter converts to the column
            ' type. Sorting by start date hands the helpers the periods in chronological order.
            Vista_ServiziFatti.RowFilter = "CodiceAnno = '" & _CodiceAnno & "'"
            Vista_ServiziFatti.Sort = "DataInizio Asc"
            '
            Dim Vista_ServiziDetratti As New DataView(Me.TabServiziDetratti)
            Vista_ServiziDetratti.RowFilter = "CodiceAnno = '" & _CodiceAnno & "'"
            Vista_ServiziDetratti.Sort = "DataInizio Asc"
            '
            Dim ClsRicalcoloDate As New ClsServiziDate_Ricalcola
            ' Performed and deducted periods are recalculated separately. The subtraction helper
            ' then removes the deducted stretches from the performed ones to give net periods,
            ' working on copies so each helper's table stays separate.
            ClsRicalcoloDate.Ricalcola(Vista_ServiziFatti.ToTable)
            Dim TabRicalcolata As DataTable = ClsRicalcoloDate.TabellaRicalcolata.Copy
            '
            Dim ClsRicalcoloDate_Detratta As New ClsServiziDate_Ricalcola
            ClsRicalcoloDate_Detratta.Ricalcola(Vista_ServiziDetratti.ToTable)
            Dim TabRicalcolataDetratta As DataTable = ClsRicalcoloDate_Detratta.TabellaRicalcolata.Copy
            Dim ClsSottrazioneDate As New ClsServiziDate_Sottrazione
            ClsSottrazioneDate.TabellaBase = TabRicalcolata.Copy
            ClsSottrazioneDate.TabellaDaDetrarre = TabRicalcolataDetratta.Copy
            '
            ClsSottrazioneDate.Ricalcola()
            Dim TabRicalcolataNetta As DataTable = ClsSottrazioneDate.TabellaRicalcolata
            '
            Dim ClsAggiornaServiziFatti As New ClsAggiornaServiziFatti
            ' The live TabServiziFatti is assigned, not a copy. The two Calcola calls place gross
            ' and net results for the year into the tables passed to them.
            ClsAggiornaServiziFatti.TabServizi_Fatti = Me.TabServiziFatti
            '
            ClsAggiornaServiziFatti.TabServizi_DateLorde = TabRicalcolata.Copy
            ClsAggiornaServiziFatti.TabServizi_DateNette = TabRicalcolataNetta.Copy
            '
            ClsAggiornaServiziFatti.Calcola(Me.TabServiziLordi_Ricalcolati, _CodiceAnno, "Lordi")
            ClsAggiornaServiziFatti.Calcola(Me.TabServiziNetti_Ricalcolati, _CodiceAnno, "Netti")
            '
            Dim ClsTotaliAnno As New ClsServizi_TotaleAnno
            ' Totals read a copy of the net rows but receive the live TabAnno_Scolastico_Calcolo.
            ' AggiornaDatiUtiliCalcolati reads that table afterwards, so this order must be kept.
            ClsTotaliAnno.TabServizi_NettiRicalcolati = Me.TabServiziNetti_Ricalcolati.Copy
            ClsTotaliAnno.TabAnno_Scolastico_Calcolo = Me.TabAnno_Scolastico_Calcolo
            ClsTotaliAnno.CalcolaTotaliAnno(_CodiceAnno)
            '
            Dim ClsResoconto As New ClsServizi_ResocontoAnni
            ' The summary gets gross rows plus every deducted row, not only this year's, and
            ' receives the live TabAnno_Scolastico_Resoconto.
            ClsResoconto.TabServizi_LordiRicalcolati = Me.TabServiziLordi_Ricalcolati.Copy
            ClsResoconto.TabServizi_Detratti = Me.TabServiziDetratti.Copy
            ClsResoconto.TabAnno_Scolastico_Resoconto = Me.TabAnno_Scolastico_Resoconto
            ClsResoconto.CalcolaTotaliAnno(_CodiceAnno)
            '
            ' Aggiorna Tabelle Dati Utili x Singolo Anno
            AggiornaDatiUtiliCalcolati(Me.TabAnno_Scolastico_Calcolo, _CodiceAnno)
            ' The gross and net complessivi runs differ only in source and target table. Both take
            ' the filtered performed services, the title dates and the fixed list Tipiabs.
            Dim ClsRicalcoloDateComplessivi As New ClsServiziDate_Complessivi
            ClsRicalcoloDateComplessivi.DataTitoloElementare = Me.DataPossessotitoloElementare
            ClsRicalcoloDateComplessivi.DataTitoloMedia = Me.DataPossessotitoloMedia
            ClsRicalcoloDateComplessivi.TabServiziRicalcolati = Me.TabServiziLordi_Complessivi
            ClsRicalcoloDateComplessivi.CompletaServiziRicalcolati(ClsRicalcoloDate.TabellaRicalcolata.Copy, Vista_ServiziFatti.ToTable, Tipiabs)
            '
            Dim ClsRicalcoloDateComplessiviNetti As New ClsServiziDate_Complessivi
            ClsRicalcoloDateComplessiviNetti.DataTitoloElementare = Me.DataPossessotitoloElementare
            ClsRicalcoloDateComplessiviNetti.DataTitoloMedia = Me.DataPossessotitoloMedia
            ClsRicalcoloDateComplessiviNetti.TabServiziRicalcolati = Me.TabServiziNetti_Complessivi
            ClsRicalcoloDateComplessiviNetti.CompletaServiziRicalcolati(ClsSottrazioneDate.TabellaRicalcolata.Copy, Vista_ServiziFatti.ToTable, Tipiabs)
            '
            Return True
        Catch ex As Exception
            ' A failure is reported and gives False; deletions already made stay in effect.
            MostraErrore(ex, "Calcola", "ClsAnnoScolastico_Servizi")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Touches neither _CodiceAnno nor AnnoScolastico, only the two dates and the three check
    ''' flags.
    ''' </summary>
    Friend Sub AzzeraValori()
        DataFineAnno = Me.DataErrata
        DataInizioAnno = Me.DataErrata
        Me.CkNumeroGiorniMaggiori180 = False
        Me.CKServizioDaInizioFebbraio = False
        Me.CKAnnoValido_Calcolato = False
    End Sub

    ''' <summary>
    ''' The _CodiceAnno parameter hides the field of the same name. A DBNull in any read column
    ''' makes a conversion throw, and since the Try is outside the loop, the remaining rows of the
    ''' year are skipped after the first failure.
    ''' </summary>
    Private Sub AggiornaDatiUtiliCalcolati(ByVal Tab_AnniTotali As DataTable, ByVal _CodiceAnno As Integer)
        If _CodiceAnno < 1900 Then Exit Sub
        Dim RigaDati As Integer
        '
        Dim Rows() As DataRow

        Try
            Rows = Tab_AnniTotali.Select("CodiceAnno ='" & _CodiceAnno & "'")
            For RigaDati = 0 To Rows.Length - 1
                Dim Row As DataRow = Rows(RigaDati)
                Dim RigaStruct As New TipoDatiUtiliCalcolati
                RigaStruct.CodiceAnno = _CodiceAnno
                RigaStruct.AnnoScolastico = CStr(Row("AnnoScolastico"))
                RigaStruct.CodiceMotivazione = CInt(Row("CodiceMotivazione"))
                RigaStruct.Motivazione = CStr(Row("Motivazione"))
                RigaStruct.CodiceMansione = CInt(Row("CodiceMansione"))
                RigaStruct.Mansione = CStr(Row("Mansione"))
                RigaStruct.GiorniComplessivi = CInt(Row("GiorniTotaliCarriera"))
                RigaStruct.GiorniTotaliIncarichi = CInt(Row("GiorniTotaliIncarico"))
                RigaStruct.ScuolaValida = CBool(Row("Scuola_Valida"))
                RigaStruct.PossessoTitolo = CBool(Row("PossessoTitolo"))
                RigaStruct.OrarioSvolto = CInt(Row("OrarioCarriera"))

                ' Career validity needs both a valid school and title possession; increment
                ' validity also needs incarico to be True. Example: ScuolaValida True,
                ' PossessoTitolo True and incarico False give career valid but increments not
                ' valid.
                If RigaStruct.ScuolaValida And RigaStruct.PossessoTitolo Then
                    RigaStruct.AnnoValido_Carriera = True
                    If Row("incarico") = True Then RigaStruct.AnnoValido_Scatti = True

                Else
                    RigaStruct.AnnoValido_Carriera = False
                    RigaStruct.AnnoValido_Scatti = False
                End If

                Me.AggiungeRigaDatiUtili(RigaStruct)
            Next
        Catch ex As Exception
            MostraErrore(ex, "AggiornaDatiUtiliCalcolati" & _CodiceAnno.ToString, "")
        End Try
    End Sub

    Private Sub AggiungeRigaDatiUtili(ByVal RigaDati As TipoDatiUtiliCalcolati)
        Try
            ' Every column set below must exist in TabDatiUtili_Calcolati. The row is attached
            ' only by the final Rows.Add, so a failure midway leaves the table unchanged.
            Dim mRow As DataRow = Me.TabDatiUtili_Calcolati.NewRow
            '
            mRow("CodiceDipende") = CodiceDipende
            mRow("CodiceAnno") = RigaDati.CodiceAnno
            mRow("C_AnnoScolastico") = RigaDati.AnnoScolastico
            mRow("CodiceMansione") = RigaDati.CodiceMansione
            mRow("OrarioSvolto") = RigaDati.OrarioSvolto
            mRow("C_mansione") = RigaDati.Mansione
            mRow("Possessotitolo") = RigaDati.PossessoTitolo
            mRow("GiorniComplessivi") = RigaDati.GiorniComplessivi
            mRow("GiorniTotIncarichi") = RigaDati.GiorniTotaliIncarichi
            ' Nuovi Campi Delta Giorni
            mRow("MesiUtili_Carriera") = RigaDati.GiorniValidiCarriera \ 30
            mRow("GiorniUtili_Carriera") = RigaDati.GiorniValidiCarriera Mod 30
            '
            mRow("MesiUtili_Scatti") = RigaDati.GiorniValidiIncarico \ 30
            mRow("GiorniUtili_Scatti") = RigaDati.GiorniValidiIncarico Mod 30
            '
            mRow("Scuola_Valida") = RigaDati.ScuolaValida
            mRow("CodiceMotivazione") = RigaDati.CodiceMotivazione
            mRow("C_Motivazione") = RigaDati.Motivazione
            '
            mRow("AnnoValido_Carriera") = RigaDati.AnnoValido_Carriera
            mRow("AnnoValido_Scatti") = RigaDati.AnnoValido_Scatti
            '
            If RigaDati.CodiceMotivazione = 221 Then
                mRow("ServizioDaInizioFebbraio") = True
            Else
                mRow("ServizioDaInizioFebbraio") = False
            End If
            If RigaDati.CodiceMotivazione = 220 Then
                mRow("NUmeroGiorniMaggiori180") = True
            Else
                mRow("NUmeroGiorniMaggiori180") = False
            End If
            '
            Dim _NumeroRiga As Integer = 1000
            ' The value left in _NumeroRiga after AggiungiNumeroRiga is stored as the row number,
            ' and 1000 is stored if the call leaves it unchanged.
            AggiungiNumeroRiga(CodiceDipende, Me.TabDatiUtili_Calcolati, _NumeroRiga, False)
            mRow("NUmeroRiga") = _NumeroRiga
            Me.TabDatiUtili_Calcolati.Rows.Add(mRow)
        Catch ex As Exception
            MostraErrore(ex, "Aggiunge riga dati utili", "Calcolo Anno " & RigaDati.CodiceAnno.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Up to 1974 the year runs 1 October to 30 September, from 1975 to 1984 it runs 10 September
    ''' to 9 September, and from 1985 it runs 1 September to 31 August. Example: 2020 gives
    ''' 01/09/2020 to 31/08/2021 and "2020/2021".
    ''' </summary>
    Private Sub TrovaDateAnnoScolastico(ByVal _CodiceAnnoCorrente As Integer, ByRef _Datainizio As Date, _
                                        ByRef _DataFine As Date, ByRef _AnnoCorrente As String)

        'drAnno: inizio e fine anno scolastico

        Select Case _CodiceAnnoCorrente
            ' The three cases cover every integer, so both dates are always assigned. The ByRef
            ' outputs let the CodiceAnno setter and Calcola fill the class fields directly.
            Case Is <= 1974
                _Datainizio = DateSerial(_CodiceAnnoCorrente, 10, 1)
                _DataFine = DateSerial(_CodiceAnnoCorrente + 1, 9, 30)
            Case 1975 To 1984
                _Datainizio = DateSerial(_CodiceAnnoCorrente, 9, 10)
                _DataFine = DateSerial(_CodiceAnnoCorrente + 1, 9, 9)
            Case Is > 1984
                _Datainizio = DateSerial(_CodiceAnnoCorrente, 9, 1)
                _DataFine = DateSerial(_CodiceAnnoCorrente + 1, 8, 31)
        End Select
        '
        _AnnoCorrente = _Datainizio.Year.ToString.Trim & "/" & _DataFine.Year.ToString.Trim
    End Sub


    Friend Function AbakCalcolaTotaliAnno(ByVal TabServizi As DataTable, ByRef RigaAnno As TipoDatiTotaliAnno, _
                                          ByVal _CodiceAnno As Integer)

        ' Serve a calcolare i giorni effettuati nell'anno scolastico che fanno carriera e quelli effettuati
        'in incarico

        Dim _KeyGiorniCarriera_Anno As String
        '
        Try
            '
            RigaAnno.CodiceAnno = _CodiceAnno
            ' The label comes from the last row, so an empty table throws and the catch turns that
            ' into a False result.
            RigaAnno.AnnoScolastico = CStr(TabServizi.Rows(TabServizi.Rows.Count - 1).Item("C_Annoscolastico"))
            ' Calcola Giorni totali Anno Incarico

            _KeyGiorniCarriera_Anno = "CodiceAnno ='" & _CodiceAnno & "' and " & "Valido_Scatti ='True'"
            ' Compute returns DBNull when no row matches, which becomes 0; otherwise it returns
            ' the sum of GiorniTotali over the year's rows flagged valid for increments. Career
            ' days follow the same pattern.
            If Not IsDBNull(TabServizi.Compute("SUM (GiorniTotali)", _KeyGiorniCarriera_Anno)) Then
                RigaAnno.GiorniTotaliIncarico = CInt(TabServizi.Compute("SUM (GiorniTotali)", _KeyGiorniCarriera_Anno))
            Else
                RigaAnno.GiorniTotaliIncarico = 0
            End If


            _KeyGiorniCarriera_Anno = "CodiceAnno ='" & _CodiceAnno & "' and " & "Valido_Carriera ='True' "
            If Not IsDBNull(TabServizi.Compute("SUM (GiorniTotali)", _KeyGiorniCarriera_Anno)) Then
                RigaAnno.GiorniTotaliCarriera = CInt(TabServizi.Compute("SUM (GiorniTotali)", _KeyGiorniCarriera_Anno))
            Else
                RigaAnno.GiorniTotaliCarriera = 0
            End If


            '
            '
            AbakCalcolaTotaliAnno = True

        Catch ex As Exception
            MostraErrore(ex, "Calcolatotali anno")
            Return False

        End Try

    End Function

    Private Sub AbakAggiungeRiga_ServiziPreruoloRicalcolati(ByVal _TabServiziCor As DataTable, ByVal _CodMans As Integer, ByVal Datain As Date, ByVal DataFin As Date)

        Dim RowCorrente As DataRow
        Try
            '
            Dim _NumeroRiga As Integer = 1000
            ' The row number is taken from the table that will receive the row, before the row is
            ' built.
            AggiungiNumeroRiga(CodiceDipende, _TabServiziCor, _NumeroRiga, False)

            Dim AnniCorrenti As Integer
            Dim MesiCorrenti As Integer
            Dim GiorniCorrenti As Integer
            Dim GiorniComplessiviTraleDueDate As Integer
            ' Adding one day makes the end date count, so 01/09/2020 to 31/08/2021 is measured up
            ' to 01/09/2021. When CalcDiffDate reports one year, the row stores 12 months and 0
            ' days whatever months and days it returned.
            CalcDiffDate(Datain, DataFin.AddDays(1), AnniCorrenti, MesiCorrenti, GiorniCorrenti, GiorniComplessiviTraleDueDate)

            If AnniCorrenti = 1 Then
                MesiCorrenti = 12
                GiorniCorrenti = 0
            End If
            '
            RowCorrente = _TabServiziCor.NewRow
            ' The employee code comes from VbAvvioCarriera.C_Anagrafe here, while the numbering
            ' above uses this object's CodiceDipende field.
            RowCorrente.Item("CodiceDipende") = VbAvvioCarriera.C_Anagrafe.CodiceDipende
            RowCorrente.Item("NumeroRiga") = _NumeroRiga
            RowCorrente.Item("CodiceAnno") = _CodiceAnno
            RowCorrente.Item("CodiceMansione") = _CodMans
            RowCorrente.Item("C_AnnoScolastico") = AnnoScolastico

            RowCorrente.Item("DataInizio") = Datain
            RowCorrente.Item("DataFine") = DataFin

            RowCorrente.Item("Mesi") = MesiCorrenti
            RowCorrente.Item("Giorni") = GiorniCorrenti
            RowCorrente.Item("GiorniComplessiviTraleDueDate") = GiorniComplessiviTraleDueDate

            _TabServiziCor.Rows.Add(RowCorrente)

        Catch ex As Exception
            MostraErrore(ex, "Aggiunge Riga ServizipreruoloCalcolati", "Calcolo Anno Scolastico")
        End Try
    End Sub


    Private Function AbakControllaValidita_Anno(ByRef C_Servizi As TipoDatiTotaliAnno) As Boolean
        Dim GiorniServizio As Long
        '
        CkNumeroGiorniMaggiori180 = False

        GiorniServizio = DateDiff(DateInterval.Day, DateSerial(2000, 2, 1), DateSerial(2000, 6, 1))

        If Me.CKServizioDaInizioFebbraio And Me.CkNumeroGiorniMaggiori180 Then AbakControllaValidita_Anno = True Else AbakControllaValidita_Anno = False

    End Function


    ''' <summary>
    ''' Checks 1 February of the year's second calendar year, e.g. 01/02/2021 for code 2020. A
    ''' deducted period spanning that day gives False first. Next, any performed service not of type
    ''' SuTe starting on or before it gives True. Otherwise a net period containing the day must end
    ''' after 6 June or continue without gaps.
    ''' </summary>
    Private Function AbakControllaDaInizioFebbraio() As Boolean

        Dim AnnoCompleto As Integer = _CodiceAnno + 1
        Dim _datafineServizioNetto As Date = DataErrata
        ' The date is written into filters as #MM/dd/yyyy# with the invariant culture, the form
        ' DataTable expressions expect whatever the current culture.
        Dim DataFebbraio As Date = DateSerial(AnnoCompleto, 2, 1)

        '1 Verifica Presenze di Servizi Detratti nel primo giorno di febbraio
        Dim RowsDetratte() As DataRow = Me.TabServiziDetratti.Select("datainizio <= #" & DataFebbraio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# And datafine >= #" _
        & DataFebbraio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")

        If RowsDetratte.Length > 0 Then Return False ' esistono servizi detratti nel giorno di febbraio

        '2 Verifiche Servizi Fatti Aventi un giorno Febbraio
        Dim RowFatta As DataRow
        Dim _C_tipoNomina As String
        Dim DatainiRowFatta As Date
        '
        For Each RowFatta In Me.TabServiziFatti.Rows
            ' CStr throws on DBNull and nothing here catches it, so every performed row needs a
            ' CodiceTipoNomina. Row order does not matter, since any qualifying row returns True.
            _C_tipoNomina = CStr(RowFatta.Item("CodiceTipoNomina"))

            ' Non considerare sutense
            If _C_tipoNomina <> "SuTe" Then
                DatainiRowFatta = CDate(RowFatta.Item("DataInizio"))
                ' Verifica che Inizi prima del primo febbraio
                If DatainiRowFatta <= DataFebbraio Then Return True ' ha effettuato servizio prima di febbraio
            End If
        Next

        '3 Verifica Dive
        Dim Rows() As DataRow = Me.TabServiziNetti_Ricalcolati.Select("datainizio <= #" & DataFebbraio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# And datafine >= #" _
        & DataFebbraio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")
        '
        If Rows.Length = 0 Then Return False
        '
        _datafineServizioNetto = CDate(Rows(0).Item("datafine"))


        ' Only the first matching net row is used; if it ends after 6 June the check passes at
        ' once.
        If _datafineServizioNetto > DateSerial(AnnoCompleto, 6, 6) Then Return True ' ha effettuato servizio prima di febbraio per più di 90 gg
        '
        ' Cerca altre righe del servizio dive sequenziali
        For Each Row2 As DataRow In Me.TabServiziNetti_Ricalcolati.Rows

            ' Rows are walked in table order from the first. Each must start exactly the day after
            ' the running end date, which then moves to that row's end, and the first row that
            ' does not fails the whole check.
            Dim DaiCor As Date = CDate(Row2.Item("DataInizio"))
            Dim DafiCor As Date = CDate(Row2.Item("DataFine"))

            ' esiste sequenzialita con finedive
            If DaiCor = _datafineServizioNetto.AddDays(1) Then
                _datafineServizioNetto = DafiCor
            Else
                Return False
            End If
        Next
        ' E' Verificata
        Return True

    End Function

    Private Sub AbakAggiorna_RigaAnno_Scolastico_Calcolo(ByVal C_Servizi As TipoDatiTotaliAnno)
        Try
            ' Only the year code, school-year label and employee code are filled; other columns
            ' keep their default values.
            Dim mRowAnno As DataRow = TabAnno_Scolastico_Calcolo.NewRow
            mRowAnno.Item("CodiceAnno") = _CodiceAnno
            mRowAnno.Item("AnnoScolastico") = AnnoScolastico
            mRowAnno.Item("CodiceDipende") = CodiceDipende
            '
            TabAnno_Scolastico_Calcolo.Rows.Add(mRowAnno)
            '
        Catch ex As Exception
            MostraErrore(ex, "Aggiunge riga")
        End Try
    End Sub


End Class
