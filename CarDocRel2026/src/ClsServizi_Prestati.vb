' Computes a dipende's pre-role service totals from the archive tables in DsArchivi. Calcola
' filters the worker's performed and deducted periods and checks them. It then builds the gross,
' deducted and net date tables and hands each school year to a ClsAnnoScolastico_Servizi object.
' Last, it sums the yearly resoconto into one totals row and counts the net days inside 2013.
' CodiceDipende must be set before Calcola; the title possession dates are handed to each year
' object when that year is computed, and the year objects share this class's own result tables.
' The day totals hold ValoreErrato until a run reaches CalcolaDatiUtili_Ricalcolati.
Option Explicit On
Imports System.Data
Imports System.Math
Imports CarDocRel_2026.VBGenerali
Public Class ClsServizi_Prestati
    Dim _DatoErrore As String = "Preruolo"
    Friend Messaggio As String = ""
    ' Variabili interne


    '_____________________________________________________________________________
    ' Variabile interna per servizio aggiuntivo
    ' legato al codice dipende
    ' nella prima parte del calcolo non è presone
    '_____________________________________________________________________________
    Friend DataErrata As Date = #1/1/1900#
    ''' <summary>
    ''' Built once from DataErrata when the object is created, using the current culture's short
    ''' date format, so it does not follow later changes to DataErrata.
    ''' </summary>
    Friend DataErrata_S As String = DataErrata.ToShortDateString

    ''' <summary>
    ''' Sentinel used as the starting value of the day totals below, so -1000 in a total means the
    ''' totals step has not run yet.
    ''' </summary>
    Friend ValoreErrato As Integer = -1000
    Friend DatoErrore As String = ""
    Friend TipoRuolo As String = "Docente a tempo determinato"

    Friend CalcoloPreruoloEffettuato As Boolean = False
    Private _CodiceDipende As String = ""
    ''' <summary>
    ''' 1900 matches the default of Calcola's optional year, which means "all years".
    ''' </summary>
    Private _CodiceAnno As Integer = 1900
    Private _AnnoScolastico As String = ""

#Region "Public dichiarazioni per componente"

    '_____________________________________________________________________________
    Friend Property CodiceDipende() As String
        Get
            Return _CodiceDipende
        End Get
        Set(value As String)
            _CodiceDipende = value
        End Set
    End Property
    '_____________________________________________________________________________

    '_____________________________________________________________________________
    Friend Property CodiceAnno() As String
        Get
            ' The year is stored as an Integer and exposed as a String.
            Return CStr(_CodiceAnno)
        End Get
        Set(value As String)
            ' CInt throws on a non-numeric string, and then _AnnoScolastico is left as it was.
            _CodiceAnno = CInt(value)
            ' Derives the school-year label from the start year, e.g. "2015" gives "2015/2016".
            _AnnoScolastico = _CodiceAnno.ToString.Trim & "/" & (_CodiceAnno + 1).ToString.Trim
        End Set
    End Property
    '_____________________________________________________________________________


#End Region
#Region "Tabelle"

#Disable Warning IDE0044 ' Aggiungere il modificatore readonly
    Friend Ds_Servizi As DataSet
#Enable Warning IDE0044 ' Aggiungere il modificatore readonly
    ''' <summary>
    ''' Holds one computed ClsAnnoScolastico_Servizi per school year, keyed by the year as a string,
    ''' e.g. "2015".
    ''' </summary>
    Friend AnniScolastici As New Collection

    ''' <summary>
    ''' TabServiziFatti through TabAnniScolastici are set in the constructor to DsArchivi tables,
    ''' not copies, so filters and changes act on the archive itself.
    ''' </summary>
    Friend TabServiziFatti As DataTable
    Friend TabServiziDetratti As DataTable
    Friend TabDateCarriera As DataTable
    Friend TabDatiUtiliForniti As DataTable
    Friend TabAnniScolastici As DataTable
    ''' <summary>
    ''' The three TabDate tables are replaced on every Calcola with the results of the date
    ''' recalculation and subtraction classes.
    ''' </summary>
    Friend TabDateServiziLordi As DataTable
    Friend TabDateServiziNetti As DataTable
    Friend TabDatedetratte As DataTable

    ''' <summary>
    ''' Date.MaxValue means the title is not held, so ControlloPossessoTitolo gives False for every
    ''' real date until a caller sets these.
    ''' </summary>
    Friend DataPossessoTitoloMedia As Date = Date.MaxValue
    Friend DataPossessoTitoloElementare As Date = Date.MaxValue
#End Region

    ' Tabelle Servizi interne
    Friend TabAnniScolastici_Servizio As New DataTable("TabAnniScolastici_Servizio")
    ''' <summary>
    ''' The gross and net recalculated tables are built with the same schema in CreaTabelle, and
    ''' every year object writes into these same instances.
    ''' </summary>
    Friend TabServiziLordi_Ricalcolati As New DataTable("TabServiziLordi_Ricalcolati")
    Friend TabServiziNetti_Ricalcolati As New DataTable("TabServiziNetti_Ricalcolati")



    Friend TabAnno_Scolastico_Calcolo As New DataTable("TabAnno_Scolastico_Calcolo ")
    Friend TabDatiUtili_Calcolati As New DataTable("TabDatiUtili_Calcolati")


    ''' <summary>
    ''' Typed table from DtsCalcoliServizi, so its columns come from that dataset's schema; each
    ''' Calcola clears it and adds at most one row.
    ''' </summary>
    Friend TabTotaliServizi_Ricalcolati As DataTable = New DtsCalcoliServizi.TotaliServiziRicalcolatiDataTable
    Friend TabServiziLordi_Complessivi As New DataTable
    Friend TabServiziNetti_Complessivi As New DataTable
    Friend TabAnno_Scolastico_Resoconto As New DataTable("TabAnno_Scolastico_Resoconto")


    ''' <summary>
    ''' These totals start at ValoreErrato and are zeroed, then filled from the resoconto, by
    ''' CalcolaDatiUtili_Ricalcolati.
    ''' </summary>
    Friend GiorniTotConTitolo_ConScuolaValida As Integer = ValoreErrato
    Friend GiorniTotSenzaTitolo_SenzaScuolaValida As Integer = ValoreErrato
    Friend GiorniTotSenzaTitolo_ConScuolaValida As Integer = ValoreErrato
    Friend GiorniTotConTitolo_SenzaScuolaValida As Integer = ValoreErrato
    Friend GiorniTotSomma_Titolo_Scuola As Integer = ValoreErrato
    Friend GiorniTotDetratti As Integer = ValoreErrato
    Friend GiorniTotValidi As Integer = ValoreErrato
    ''' <summary>
    ''' Starts at 0, not ValoreErrato, because every failure path in CalcoliGiorniFattiNel2013 also
    ''' leaves 0.
    ''' </summary>
    Friend GiorniTotDaDetrarre2013 As Integer = 0


    ''' <summary>
    ''' AnniTot, MesiTot and GiorniTot are the split of GiorniTotSomma_Titolo_Scuola; the Effettivi
    ''' fields are the split of GiorniTotValidi.
    ''' </summary>
    Friend AnniTot As Integer


    Friend MesiTot As Integer


    Friend GiorniTot As Integer


    Friend AnniEffettivi As Integer


    Friend MesiEffettivi As Integer

    Friend GiorniEffettivi As Integer

    Friend Anni_validi As Integer = 0

    ''' <summary>
    ''' Table schemas are created first so the internal tables have columns before any calculation.
    ''' An exception is shown and not rethrown, so a partly built object can still be returned.
    ''' </summary>
    Sub New()
        Try
            CreaTabelle()

            ' Reference assignments: these fields and DsArchivi see the same rows.
            TabServiziFatti = DsArchivi.ServiziPreruolo
            TabDatiUtiliForniti = DsArchivi.DatiUtili
            TabDateCarriera = DsArchivi.DateCarriera
            TabServiziDetratti = DsArchivi.ServiziDetratti
            TabAnniScolastici = DsArchivi.AnniScolastici
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Nuova classe", "Classe servizi")
        End Try

    End Sub

    ''' <summary>
    ''' Year 1900 (the default) recalculates every year found for the dipende. Any later year
    ''' recalculates only that one, keeping the other years' rows. Calcola returns True even after
    ''' a single year's exception has been caught and shown, so True does not prove every year was computed.
    ''' </summary>
    Friend Function Calcola(Optional _AnnoCorrente As Integer = 1900) As Boolean
        Try


            ' Without a dipende code every result table is emptied, so no earlier worker's results
            ' survive.
            If CodiceDipende = "" Then
                Azzeratabelle()
                DatoErrore = "Manca il codice dipende"
                Return False
            End If

            ' Year 1900 empties all result tables; a later year drops only that year's rows. A
            ' year from 1901 to 1950 empties everything here, yet Ricalcola_Anno then rejects it,
            ' so no year is rebuilt.
            Azzeratabelle(_AnnoCorrente)


            ' Rebuilds the list of school years the loop below walks, from the worker's performed
            ' periods.
            AggiornaFiltroAnni(_CodiceDipende)

            Dim _ViewServiziLordi As DataView = New DataView(TabServiziFatti)
            ' The worker code is put between quotes inside a DataView filter expression; the date
            ' sort gives the recalculation classes the periods in time order.
            _ViewServiziLordi.RowFilter = "CodiceLavoratore  = '" & _CodiceDipende & "'"
            _ViewServiziLordi.Sort = "DataInizio Asc"

            ' The result tables were already cleared above, so an early return here leaves them
            ' empty.
            If _ViewServiziLordi.Count <= 0 Then
                DatoErrore = "Nessun  servizio presente in memoria"
                Return False
            End If

            Dim _ViewServiziDetratti As DataView = New DataView(TabServiziDetratti)
            _ViewServiziDetratti.RowFilter = "CodiceLavoratore  = '" & _CodiceDipende & "'"
            _ViewServiziDetratti.Sort = "DataInizio Asc"

            ' The check shows its own MsgBox; DatoErrore only adds a summary for the caller.
            If Not Controlla_CongruenzaServizi(_CodiceDipende, _ViewServiziLordi.ToTable, _ViewServiziDetratti.ToTable) Then
                DatoErrore = "Servizi Prestati - I dati inseriti non sono congruenti"
                Return False
            End If

            Dim ServiziLordi As New ClsServiziDate_Ricalcola
            ServiziLordi.RicalcolaCompleto(_ViewServiziLordi.ToTable)

            TabDateServiziLordi = ServiziLordi.TabellaRicalcolata

            Dim ServiziDetratti As New ClsServiziDate_Ricalcola
            ServiziDetratti.RicalcolaCompleto(_ViewServiziDetratti.ToTable)

            TabDatedetratte = ServiziDetratti.TabellaRicalcolata

            Dim ServiziNetti As New ClsServiziDate_Sottrazione
            ' Copy gives the subtraction independent tables, so whatever it does to them leaves
            ' TabDateServiziLordi and TabDatedetratte as computed.
            ServiziNetti.TabellaBase = TabDateServiziLordi.Copy
            ServiziNetti.TabellaDaDetrarre = TabDatedetratte.Copy

            ServiziNetti.Ricalcola()
            TabDateServiziNetti = ServiziNetti.TabellaRicalcolata
            ' Without wildcards, LIKE here matches the code as a whole.
            Dim filter As String = "codicelavoratore like '" & CodiceDipende & "'"

            Dim Righe() As DataRow = TabServiziFatti.Select(filter)
            If Righe.Length > 0 Then
                If _AnnoCorrente > 1900 Then
                    Ricalcola_Anno(_AnnoCorrente)
                Else
                    ' Each year's exception is shown and the loop goes on, and a False from
                    ' Ricalcola_Anno is not checked, so one bad year does not stop the others.
                    For Each Riga As DataRow In TabAnniScolastici_Servizio.Rows
                        Dim CodiceAnno As Integer = Riga("CodiceAnno")

                        'effettua la ricerca dell'anno scolastico in esame
                        'crea la riga del resoconto anno
                        Try
                            Ricalcola_Anno(CodiceAnno)
                        Catch ex As Exception
                            MostraErrore(ex, "CodiceAnno = " & CodiceAnno, "Calcola Servizi Aggiorna Anni")
                        End Try
                    Next
                End If
            Else
                DatoErrore = "Righe Servizi Non presenti"
                Return False
            End If
            ' Totals are summed only after all years have written their resoconto rows; the 2013
            ' count then reads the net rows they produced.
            CalcolaDatiUtili_Ricalcolati()
            CalcoliGiorniFattiNel2013()

        Catch ex As Exception
            MostraErrore(ex, "", "Calcola Servizi")
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Builds and runs the year object for one school year. It returns True without doing anything
    ''' when the worker has no performed period in that year, and False on a rejected year, a failed
    ''' year calculation or an exception.
    ''' </summary>
    Friend Function Ricalcola_Anno(_CodiceA As Integer) As Boolean
        ' Years up to 1950 are treated as absent, matching the cut-off used in Azzeratabelle and
        ' AggiungeAnno_AnniScolastici_Servizio.
        If _CodiceA <= 1950 Then
            DatoErrore = "Anno scolastico non presnete in memoria"
            Return False
        End If


        Try
            Dim _ViewServiziDetratti As DataView = New DataView(TabServiziDetratti)
            _ViewServiziDetratti.RowFilter = "CodiceLavoratore = '" & CodiceDipende & "'" +
                                          "  and CodiceAnno = '" & _CodiceA & "'"

            Dim _ViewServiziFatti As DataView = New DataView(TabServiziFatti)
            _ViewServiziFatti.RowFilter = "CodiceLavoratore = '" & CodiceDipende & "'" +
                                          " and CodiceAnno = '" & (_CodiceA) & "'"

            ' Deducted periods alone never create a year: only a year with performed periods is
            ' computed.
            If _ViewServiziFatti.Count > 0 Then
                Dim AnnoScolastico As New ClsAnnoScolastico_Servizi

                AnnoScolastico.CodiceAnno = _CodiceA
                AnnoScolastico.CodiceDipende = _CodiceDipende

                AnnoScolastico.TabServiziFatti = _ViewServiziFatti.ToTable
                AnnoScolastico.TabServiziDetratti = _ViewServiziDetratti.ToTable


                ' The year object gets this class's own table instances, not copies, so any rows
                ' it adds land directly in the shared result tables summed later.
                AnnoScolastico.TabServiziLordi_Ricalcolati = TabServiziLordi_Ricalcolati
                AnnoScolastico.TabServiziNetti_Ricalcolati = TabServiziNetti_Ricalcolati
                AnnoScolastico.TabDatiUtili_Calcolati = TabDatiUtili_Calcolati

                AnnoScolastico.TabServiziLordi_Complessivi = TabServiziLordi_Complessivi
                AnnoScolastico.TabServiziNetti_Complessivi = TabServiziNetti_Complessivi

                AnnoScolastico.TabAnno_Scolastico_Calcolo = TabAnno_Scolastico_Calcolo

                AnnoScolastico.DataPossessotitoloElementare = DataPossessoTitoloElementare
                AnnoScolastico.DataPossessotitoloMedia = DataPossessoTitoloMedia

                AnnoScolastico.TabAnno_Scolastico_Resoconto = TabAnno_Scolastico_Resoconto


                ' A failed year shows a critical message and is not stored in AnniScolastici.
                If AnnoScolastico.Calcola() = False Then
                    MsgBox("Errore Anno non calcolato " & _CodiceA.ToString, MsgBoxStyle.Critical, "Attenzione")
                    Return False
                End If
                ' Collection.Add throws on a duplicate key, so an existing entry for the year is
                ' removed first and then replaced with the new object.
                If AnniScolastici.Contains(CStr(_CodiceA)) Then
                    AnniScolastici.Remove(CStr(_CodiceA))
                End If
                AnniScolastici.Add(AnnoScolastico, CStr(_CodiceA))

            End If
        Catch ex As Exception
            MostraErrore(ex, "Ricalcolo_Anno", "Calcolo Servizi")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Sums the per-year resoconto into the class totals and one TabTotaliServizi_Ricalcolati row,
    ''' splitting each total into years, months and days with DividiGiorni.
    ''' </summary>
    Private Sub CalcolaDatiUtili_Ricalcolati()

        Dim Anni As Integer
        Dim Mesi As Integer
        Dim Giorni As Integer
        Try

            ' Zeroing first means an empty resoconto leaves 0 rather than ValoreErrato.
            GiorniTotConTitolo_ConScuolaValida = 0
            GiorniTotSenzaTitolo_SenzaScuolaValida = 0

            GiorniTotSenzaTitolo_ConScuolaValida = 0
            GiorniTotConTitolo_SenzaScuolaValida = 0
            GiorniTotSomma_Titolo_Scuola = 0

            GiorniTotDetratti = 0
            GiorniTotValidi = 0

            ' The day totals of each year by title and school are in the resoconto of the years.
            If TabAnno_Scolastico_Resoconto.Rows.Count = 0 Then
                DatoErrore = "Tabella dati anni con calcolata"
                Exit Sub
            End If


            ' Compute returns an Object that is converted to Integer implicitly. If a column holds
            ' only nulls, the sum is DBNull, the conversion throws, and the catch below shows the
            ' error with no totals row added.
            GiorniTotConTitolo_ConScuolaValida = TabAnno_Scolastico_Resoconto.Compute("Sum (GiorniTotali_SiTitolo_SiScuola)", "")
            GiorniTotSenzaTitolo_SenzaScuolaValida = TabAnno_Scolastico_Resoconto.Compute("Sum (GiorniTotaliNOTitolo_NoScuola)", "")

            GiorniTotSenzaTitolo_ConScuolaValida = TabAnno_Scolastico_Resoconto.Compute("Sum ( GiorniTotaliNoTitolo)", "")
            GiorniTotConTitolo_SenzaScuolaValida = TabAnno_Scolastico_Resoconto.Compute("Sum ( GiorniTotaliNoScuola)", "")

            GiorniTotSomma_Titolo_Scuola = TabAnno_Scolastico_Resoconto.Compute("Sum (GiorniTotaliAnno)", "")
            GiorniTotDetratti = TabAnno_Scolastico_Resoconto.Compute("Sum (GiorniTotaliDetratti)", "")
            GiorniTotValidi = TabAnno_Scolastico_Resoconto.Compute("Sum (GiorniTotaliValidi)", "")
            ' aggiiunge i dati alla tabella riepilogo
            Dim RowTotaleServizi As DataRow = TabTotaliServizi_Ricalcolati.NewRow
            With RowTotaleServizi

                ' The code is taken from C_Anagrafe, not from this object's CodiceDipende.
                .Item("CodiceDipende") = C_Anagrafe.CodiceDipende

                .Item("GiorniTotali_SiTitolo_Scuola") = GiorniTotConTitolo_ConScuolaValida
                .Item("GiorniTotaliNoTitolo_NoScuola") = GiorniTotSenzaTitolo_SenzaScuolaValida
                .Item("GiorniTotaliNoTitolo") = GiorniTotSenzaTitolo_ConScuolaValida

                .Item("GiorniTotaliNoScuola") = GiorniTotConTitolo_SenzaScuolaValida
                .Item("GiorniTotSomma_Titolo_Scuola") = GiorniTotSomma_Titolo_Scuola
                .Item("GiorniTotaliDetratti") = GiorniTotDetratti
                .Item("GiorniTotaliValidi") = GiorniTotValidi

                ' Anni, Mesi and Giorni are filled by reference and overwritten by each
                ' DividiGiorni call, so each group of columns must be written before the next
                ' call.
                DividiGiorni(GiorniTotConTitolo_ConScuolaValida, Anni, Mesi, Giorni, 0)
                .Item("Anni_SiTitolo_Scuola") = Anni
                .Item("Mesi_SiTitolo_Scuola") = Mesi
                .Item("Giorni_SiTitolo_Scuola") = Giorni

                DividiGiorni(GiorniTotSenzaTitolo_SenzaScuolaValida, Anni, Mesi, Giorni, 0)
                .Item("AnniNoTitolo_NoScuola") = Anni
                .Item("MesiNoTitolo_NoScuola") = Mesi
                .Item("GiorniNoTitolo_NoScuola") = Giorni

                DividiGiorni(GiorniTotSenzaTitolo_ConScuolaValida, Anni, Mesi, Giorni, 0)
                .Item("AnniNoTitolo") = Anni
                .Item("MesiNoTitolo") = Mesi
                .Item("GiorniNoTitolo") = Giorni

                DividiGiorni(GiorniTotConTitolo_SenzaScuolaValida, Anni, Mesi, Giorni, 0)
                .Item("AnniNoScuola") = Anni
                .Item("MesiNoScuola") = Mesi
                .Item("GiorniNoScuola") = Giorni

                DividiGiorni(GiorniTotSomma_Titolo_Scuola, Anni, Mesi, Giorni, 0)
                .Item("AnniSomma_Titolo_Scuola") = Anni
                .Item("MesiSomma_Titolo_Scuola") = Mesi
                .Item("GiorniSomma_Titolo_Scuola") = Giorni
                ' Captured right after the Somma split, before the next calls overwrite the three
                ' variables.
                AnniTot = Anni
                MesiTot = Mesi
                GiorniTot = Giorni

                DividiGiorni(GiorniTotDetratti, Anni, Mesi, Giorni, 0)
                .Item("AnniDetratti") = Anni
                .Item("MesiDetratti") = Mesi
                .Item("GiorniDetratti") = Giorni

                DividiGiorni(GiorniTotValidi, Anni, Mesi, Giorni, 0)
                .Item("AnniValidi") = Anni
                .Item("MesiValidi") = Mesi
                .Item("GiorniValidi") = Giorni

                ' The last split is of GiorniTotValidi, so the Effettivi fields hold the valid
                ' time.
                AnniEffettivi = Anni
                MesiEffettivi = Mesi
                GiorniEffettivi = Giorni


            End With
            TabTotaliServizi_Ricalcolati.Rows.Add(RowTotaleServizi)
        Catch ex As Exception
            MostraErrore(ex, "CalcolaDatiUtili_Ricalcola", "Calcolo Servizi")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Always clears the totals table. At or below 1950 every result table and the AnniScolastici
    ''' collection are emptied. Above 1950, only that year's rows in the net, gross and dati utili
    ''' tables, plus its collection entry, are removed. The complessivi, calcolo and resoconto
    ''' tables keep their rows in that case.
    ''' </summary>
    Private Sub Azzeratabelle(Optional _Annocorrente As Integer = 1900)

        TabTotaliServizi_Ricalcolati.Clear() ' Questo non era azzerato
        If _Annocorrente <= 1950 Then

            Try


                TabServiziLordi_Complessivi.Clear()
                TabServiziNetti_Complessivi.Clear()

                TabServiziNetti_Ricalcolati.Clear()
                TabServiziLordi_Ricalcolati.Clear()
                TabDatiUtili_Calcolati.Clear()

                TabAnniScolastici_Servizio.Clear()
                TabAnno_Scolastico_Calcolo.Clear()
                TabAnno_Scolastico_Resoconto.Clear()
                TabTotaliServizi_Ricalcolati.Clear()


                AnniScolastici.Clear()
            Catch ex As Exception
                MostraErrore(ex, "AzzeraTabelle", "Servizi Prestati")
            End Try
        Else
            Try
                ' Matches the codicedipende column by LIKE and CodiceAnno as a number.
                Dim Filtro As String = "codicedipende like '" & CodiceDipende & "' AND CodiceAnno = " & _Annocorrente

                ' Rows are gathered with Select before deleting, so the deletes do not change a
                ' collection being enumerated; Delete removes rows added since the last
                ' AcceptChanges and marks older ones Deleted.
                Dim righe1() As DataRow = TabServiziNetti_Ricalcolati.Select(Filtro)
                Dim i As Integer = 0
                Dim Riga As DataRow
                While i < righe1.Length
                    Riga = righe1(i)
                    Riga.Delete()
                    i += 1
                End While

                Dim Righe2() As DataRow = TabServiziLordi_Ricalcolati.Select(Filtro)
                Dim j As Integer = 0
                While j < Righe2.Length
                    Riga = Righe2(j)
                    Riga.Delete()
                    j += 1
                End While

                For Each Riga In TabDatiUtili_Calcolati.Select(Filtro)
                    Riga.Delete()
                Next

                If AnniScolastici.Contains(CStr(_Annocorrente)) Then
                    AnniScolastici.Remove(CStr(_Annocorrente))
                End If
            Catch ex As Exception
                MostraErrore(ex, "Servizi Prestati", "CalcolaDatiUtili_Ricalcolati")
            End Try

        End If

    End Sub


#Region "Carica Anni Preruolo"

    Private Function AggiungeAnno_AnniScolastici_Servizio(_CodiceAnno As Integer) As Boolean
        If _CodiceAnno <= 1950 Then
            Return False
        End If
        Dim AnnoScolastico As New ClsAnnoScolastico_Servizi
        Try
            AnnoScolastico.CodiceAnno = _CodiceAnno

            Dim NuovaRiga As DataRow
            NuovaRiga = TabAnniScolastici_Servizio.NewRow
            NuovaRiga.Item("CodiceAnno") = _CodiceAnno
            NuovaRiga.Item("AnnoScolastico") = AnnoScolastico.AnnoScolastico
            NuovaRiga.Item("DataInizio") = AnnoScolastico.DataInizioAnno
            NuovaRiga.Item("DataFine") = AnnoScolastico.DataFineAnno
            NuovaRiga.Item("Filtro") = False
            TabAnniScolastici_Servizio.Rows.Add(NuovaRiga)

        Catch ex As System.Data.ConstraintException

        Catch ex As Exception
            MostraErrore(ex, "Carica Anni preruolo per filtro ", "")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Fills TabAnniScolastici_Servizio with one row per school year found in the worker's
    ''' performed periods, in date order, copying label and dates from the DsArchivi.AnniScolastici
    ''' table.
    ''' </summary>
    Private Sub AggiornaFiltroAnni(CodiceDipende As String)

        Try
            TabAnniScolastici_Servizio.Clear()
            Dim CodiceAnno As Integer = 0


            ' Sorting by start and end date keeps each year's periods adjacent, so comparing with
            ' the previous row's year is enough to add each year once.
            For Each RigaDipendePreruolo As DataRow In TabServiziFatti.Select("codicelavoratore = '" & CodiceDipende & "'", "DataInizio ASC, Datafine ASC")
                Try
                    Dim CodiceAnnoServizio As Integer = RigaDipendePreruolo.Item("CodiceAnno")

                    If CodiceAnnoServizio <> CodiceAnno Then
                        ' Rows.Find looks up the archive table's primary key; a year missing from
                        ' the archive is skipped and so is never computed by Calcola.
                        Dim RigaAnno As DataRow = DsArchivi.AnniScolastici.Rows.Find(CodiceAnnoServizio)

                        If RigaAnno IsNot Nothing Then
                            Dim NuovaRiga = TabAnniScolastici_Servizio.NewRow
                            NuovaRiga("CodiceAnno") = CodiceAnnoServizio
                            NuovaRiga.Item("AnnoScolastico") = RigaAnno.Item("AnnoScolastico")
                            NuovaRiga.Item("DataInizio") = RigaAnno.Item("Datainizio")
                            NuovaRiga.Item("DataFine") = RigaAnno.Item("DataFine")
                            TabAnniScolastici_Servizio.Rows.Add(NuovaRiga)

                            ' Marks the year in the shared archive table; nothing in this class
                            ' sets Filtro back to False.
                            RigaAnno.Item("Filtro") = True


                        End If
                        ' Updated even when the year was not found, so later periods of the same
                        ' missing year are skipped too.
                        CodiceAnno = CodiceAnnoServizio


                    End If
                Catch ex As Exception

                    ' A bad row is shown and skipped; the remaining rows are still processed.
                    MostraErrore(ex, "Aggiorna Filtro Anni", "Aggiungi riga")
                End Try
            Next

        Catch ex As Exception

            MostraErrore(ex, "Aggiorna Filtro Anni", "Calcolo Servizi")

        End Try

    End Sub


    ''' <summary>
    ''' Mansione codes 25 and 26 are checked against the elementare title date, 27 and 28 against
    ''' the media date, and any other code gives False. For example, code 27 with
    ''' DataPossessoTitoloMedia 1/9/2010 and date 15/10/2012 gives True.
    ''' </summary>
    Friend Function ControlloPossessoTitolo(_CodiceMansione As Integer, _DataCorrente As Date) As Boolean

        Select Case _CodiceMansione
            Case 25, 26
                If _DataCorrente >= DataPossessoTitoloElementare Then
                    Return True
                End If

            Case 27, 28
                If _DataCorrente >= DataPossessoTitoloMedia Then
                    Return True
                End If

        End Select

        Return False
    End Function

#End Region
#Region "Calcolo Parametri aiuto"
    ''' <summary>
    ''' Counts the net service days inside calendar year 2013. Only netti rows with Valido_Carriera
    ''' true are used, and only from school years 2012 and 2013, because only those two can overlap
    ''' that calendar year. A cast failure, such as a null date, sets the result to 0 with no
    ''' message; any other exception is shown and also gives 0.
    ''' </summary>
    Private Sub CalcoliGiorniFattiNel2013()
        Dim _Filtro As String = "Valido_Carriera = 'True' and (CodiceAnno = '2012' or CodiceAnno = '2013')"

        Dim _NumMesi As Integer = 0
        Dim _NumGiorni As Integer = 0
        Try
            Dim righeTab() As DataRow = TabServiziNetti_Ricalcolati.Select(_Filtro)
            Dim _DataInizio As Date
            Dim _DataFine As Date
            Dim _CodiceAnno As Integer

            For Each _RigaNetti As DataRow In righeTab


                _DataInizio = _RigaNetti.Item("DataInizio")
                _DataFine = _RigaNetti.Item("DataFine")
                _CodiceAnno = _RigaNetti.Item("CodiceAnno")
                ' Periods wholly outside calendar 2013 are ignored; overlapping ones are clipped
                ' to it, e.g. 15/9/2013–30/6/2014 becomes 15/9/2013–31/12/2013.
                If _DataFine < #1/1/2013# Or _DataInizio > #12/31/2013# Then
                    Continue For
                End If
                If _DataInizio < #1/1/2013# Then _DataInizio = #1/1/2013#
                If _DataFine > #12/31/2013# Then _DataFine = #12/31/2013#
                Dim _Anni As Integer
                Dim _Mesi As Integer
                Dim _Giorni As Integer

                DiffDate(_DataInizio, _DataFine, _Anni, _Mesi, _Giorni, 0)
                ' Years are folded into months and days are summed separately, with no carry of
                ' days into months between rows.
                _NumMesi += _Mesi + _Anni * 12
                _NumGiorni += _Giorni
            Next


            ' Uses 30-day months: 5 months and 17 days give 5 × 30 + 17 = 167.
            GiorniTotDaDetrarre2013 = _NumMesi * 30 + _NumGiorni
        Catch ex As InvalidCastException


            ' In caso di errore nessun detrazione
            GiorniTotDaDetrarre2013 = 0
        Catch ex As Exception
            MostraErrore(ex, "Calcola Preruolo", "Calcola Giorni 2013")
            GiorniTotDaDetrarre2013 = 0
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Gives the internal tables their columns through ClsTabelle; gross and net share one schema,
    ''' and so do the two complessivi tables. TabTotaliServizi_Ricalcolati is not built here because
    ''' its schema comes from the typed dataset.
    ''' </summary>
    Private Sub CreaTabelle()
        Dim Tabelle As New ClsTabelle

        Tabelle.CreaTabelle_DatiUtili_Calcolati(TabDatiUtili_Calcolati)

        Tabelle.Crea_TabServiziLordi_NettRicalcolati(TabServiziLordi_Ricalcolati)

        Tabelle.Crea_TabServiziLordi_NettRicalcolati(TabServiziNetti_Ricalcolati)

        Tabelle.CreaTabellaServiziComplessivi_Calcolati(TabServiziLordi_Complessivi)
        Tabelle.CreaTabellaServiziComplessivi_Calcolati(TabServiziNetti_Complessivi)

        Tabelle.CreaTabelle_Anno_Scolastico_Calcolo(TabAnno_Scolastico_Calcolo)
        Tabelle.CreaTabelle_AnniScolastici_Servizio(TabAnniScolastici_Servizio)
        Tabelle.CreaTabellaResocontoAnno(TabAnno_Scolastico_Resoconto)
    End Sub
    ''' <summary>
    ''' The complessivi, resoconto and dati utili tables, the totals and the AnniScolastici
    ''' collection keep their contents.
    ''' </summary>
    Friend Sub AzzeraTabelleInterne()
        ' Azzearta solo le tabelle con dati calcolati intermedi 

        TabAnniScolastici_Servizio.Clear()
        TabServiziLordi_Ricalcolati.Clear()
        TabServiziNetti_Ricalcolati.Clear()


        TabAnno_Scolastico_Calcolo.Clear()
    End Sub

#Region "Controlli servizi"

    ''' <summary>
    ''' Runs three checks in order and stops at the first failure, which is shown in a MsgBox with
    ''' its own title: performed dates, deducted dates, then whether deducted years exist among the
    ''' performed ones.
    ''' </summary>
    Private Function Controlla_CongruenzaServizi(ByRef _CodiceLavoratore As String, _TabserviziFatti As DataTable, _TabserviziDetratti As DataTable) As Boolean
        Dim Errore As String = ""
        If Not Controlla_DateInserite(_CodiceLavoratore, _TabserviziFatti, Errore) Then
            MsgBox(Errore, MsgBoxStyle.Critical, "Attenzione: errore nei Servizi Prestati")
            Return False
        ElseIf Not Controlla_DateInserite(_CodiceLavoratore, _TabserviziDetratti, Errore) Then
            MsgBox(Errore, MsgBoxStyle.Critical, "Attenzione: errore nei Servizi Detratti")
            Return False
        ElseIf Not Controlla_DateDetratte(_CodiceLavoratore, _TabserviziDetratti, Errore) Then
            MsgBox(Errore, MsgBoxStyle.Critical, "Attenzione: I servivi detratti non sono compresi tra quelli prestati")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each period must start no later than it ends and must lie within its school year as returned
    ''' by TrovaAnnoPerCodice. An exception is shown, and the check then fails.
    ''' </summary>
    Private Function Controlla_DateInserite(ByRef CodiceLavoratore As String, ByRef Tabella As DataTable, Optional ByRef Messaggio As String = "") As Boolean
        ' Without wildcards, LIKE matches the whole code.
        Dim Filtro As String = "CodiceLavoratore like '" & CodiceLavoratore & "'"
        Try
            For Each Riga As DataRow In Tabella.Select(Filtro)
                Dim CodiceAnnoRiga As Integer = CInt(Riga("CodiceAnno"))
                Dim DataInizioAnno As Date = Date.MinValue
                Dim DataFineAnno As Date = Date.MinValue
                Dim DataInizioPeriodo As Date
                Dim DataFinePeriodo As Date
                Dim AnnoScolasticoRiga As String = ""
                ' The school year's first and last day are returned by reference into
                ' DataInizioAnno and DataFineAnno.
                VbGestioneArchivi.TrovaAnnoPerCodice(CodiceAnnoRiga, DataInizioAnno, DataFineAnno, AnnoScolasticoRiga)
                DataInizioPeriodo = CDate(Riga("DataInizio"))
                DataFinePeriodo = CDate(Riga("DataFine"))
                If DataInizioPeriodo > DataFinePeriodo Then
                    Messaggio = " La data di inizio del periodo è successiva alla data finale" & vbCrLf & "Datainizio: " & DataInizioPeriodo.ToShortDateString
                    Return False
                End If
                ' If the year runs 1/9/2015 to 31/8/2016, a period starting 31/8/2015 fails here
                ' and one ending 1/9/2016 fails at the next check.
                If DataInizioPeriodo < DataInizioAnno Then
                    Messaggio = " La data di inizio del periodo è precedente a quala di inizio anno" & vbCrLf & "Datainizio: " & DataInizioPeriodo.ToShortDateString
                    Return False
                End If
                If DataFinePeriodo > DataFineAnno Then
                    Messaggio = " La data di fine periodo è succesviva a  quela di fine anno scolastico" & vbCrLf & "DataFine: " & DataFinePeriodo.ToShortDateString
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Controllo Date Inserite", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Requires that every deducted period's school year also has at least one performed period;
    ''' the dates inside the year are not compared here.
    ''' </summary>
    Private Function Controlla_DateDetratte(ByRef CodiceLavoratore As String, ByRef Tabella As DataTable, Optional ByRef Messaggio As String = "") As Boolean
        VbGestione_Archivi_Dipende.ControllaDateInserite(CodiceLavoratore, DsArchivi.ServiziDetratti)
        ' The filter uses C_Anagrafe.CodiceDipende and reads the DsArchivi tables directly, not
        ' the CodiceLavoratore and Tabella arguments.
        Dim Filtro As String = "CodiceLavoratore like '" & C_Anagrafe.CodiceDipende & "'"
        Dim ViewPrestati As New DataView(DsArchivi.ServiziPreruolo)
        ViewPrestati.RowFilter = Filtro
        ' Sorting on CodiceAnno makes DataView.Find search by that column.
        ViewPrestati.Sort = "CodiceAnno  ASC"
        Try
            For Each RigaDetratta As DataRow In DsArchivi.ServiziDetratti.Select(Filtro)
                Dim CodiceAnnoDetratto As Integer = CInt(RigaDetratta("CodiceAnno"))
                ' Find returns -1 when no performed row has that year; for example, a deduction in
                ' 2014 with performed years 2013 and 2015 only fails here.
                Dim Indice As Integer = ViewPrestati.Find(CodiceAnnoDetratto)
                If Indice < 0 Then
                    Dim DataInizioDetratta As Date = Date.MinValue
                    Dim DataFineDetratta As Date = Date.MinValue
                    DataInizioDetratta = CDate(RigaDetratta("DataInizio"))
                    DataFineDetratta = CDate(RigaDetratta("DataFine"))
                    Messaggio = "Errore nei dati detratti" & vbCrLf & "Datainizio: " & DataInizioDetratta.ToShortDateString & vbCrLf & "DataFine: " & DataFineDetratta.ToShortDateString
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Controllo Date Detratte", "Classe servizi prestati")
        End Try
        Return False
    End Function

#End Region


End Class
