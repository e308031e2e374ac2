''' <summary>
''' Turns a worker's recorded service rows into recalculated rows, one or more for each date
''' interval of a chosen gross or net interval table. Calcola sorts the service rows by start and
''' end date, picks the interval table by calculation type, and hands both to
''' AggiornaServiziRicalcolati. For each interval, that method finds the service rows of the
''' requested year that fully cover it. A single covering row is copied directly, while several are
''' merged by AggiornaRighePlurime into up to three rows (invalid school, role codes 25/26, role
''' codes 27/28). Every recalculated row is appended to the caller's table through AggiungiRiga, so
''' the three table fields must be set before Calcola runs.
''' </summary>
Public Class ClsAggiornaServiziFatti

    ''' <summary>
    ''' Source service rows read by Calcola; the code expects columns such as DataInizio, DataFine,
    ''' CodiceAnno, CodiceMansione, orarioSvolto, CodiceLavoratore, CodiceTipoNomina,
    ''' C_ScuolaValida, Possessotitolo and Ragionistrutturali.
    ''' </summary>
    Friend TabServizi_Fatti As DataTable
    ''' <summary>
    ''' Date intervals used when the calculation type is Lordi; each row also supplies CodiceAnno,
    ''' Mesi, Giorni, GiorniTotali_TraLedate and, for merged rows, AnnoScolastico.
    ''' </summary>
    Friend TabServizi_DateLorde As DataTable
    ''' <summary>
    ''' Date intervals used when the calculation type is Netti, with the same columns as the gross
    ''' interval table.
    ''' </summary>
    Friend TabServizi_DateNette As DataTable

    Friend CodiciMansioni() As Integer
    ''' <summary>
    ''' One recalculated row assembled in memory; AggiungiRiga copies its fields onto same-named
    ''' columns of the output table.
    ''' </summary>
    Friend Structure TipoRigaServiziRicalcolati
        Public CodiceDipende As String
        Public CodiceAnno As Integer
        Public DataInizio As Date
        Public DataFine As Date
        Public Anni As Integer
        Public Mesi As Integer
        Public Giorni As Integer
        Public Giornitotali As Integer
        Public GiorniTotali_TraLedate As Integer
        Public OrarioSvolto_Totale As Integer
        Public OrarioSvolto_Incarico As Integer
        Public CodiceMansione As Integer
        Public Incarico As Boolean
        Public Scuola_Valida As Boolean
        Public PossessoTitolo As Boolean
        Public RagioniStrutturali As Boolean
        Public Valido_Carriera As Boolean
        Public Valido_Scatti As Boolean
        Public CodiceTipoScuola As String
        Public CodiceTipoNomina As String
        Public C_AnnoScolastico As String
        Public C_Mansione As String
    End Structure

    ''' <summary>
    ''' Does nothing when there are no service rows, and an unrecognised CodiceTipoCalcolo leaves
    ''' the output table untouched. The output table is only appended to and never cleared, so
    ''' repeated calls add more rows.
    ''' </summary>
    Friend Sub Calcola(ByRef TabServizi_Ricalcolati As DataTable, ByVal CodiceAnno As Integer, ByVal CodiceTipoCalcolo As String)
        Dim WsOrder As String = "Datainizio ASC, DataFine ASC"

        If TabServizi_Fatti.Rows.Count = 0 Then
            Exit Sub
        End If


        ' Sorting through a DataView and then ToTable hands the worker a sorted copy, leaving the
        ' row order of TabServizi_Fatti itself unchanged.
        Dim TabServiziFatti_Mansione As New DataView(TabServizi_Fatti)
        TabServiziFatti_Mansione.Sort = WsOrder

        Select Case CodiceTipoCalcolo
            Case "Lordi"
                AggiornaServiziRicalcolati(TabServizi_Ricalcolati, TabServizi_DateLorde, TabServiziFatti_Mansione.ToTable, CodiceAnno)
            Case "Netti"
                AggiornaServiziRicalcolati(TabServizi_Ricalcolati, TabServizi_DateNette, TabServiziFatti_Mansione.ToTable, CodiceAnno)
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Returns True after every interval is processed. On the first exception it shows the error
    ''' and returns False, skipping the remaining intervals, while rows already added stay in the
    ''' output table.
    ''' </summary>
    Private Function AggiornaServiziRicalcolati(ByRef TabServizi_Ricalcolati As DataTable, TabServizi_Date As DataTable, _TabServiziFatti_Mansione As DataTable, _CodiceAnno As Integer)

        For Each RigaCor As DataRow In TabServizi_Date.Rows
            Try

                Dim WsDataInizio As Date = RigaCor("DataInizio")
                Dim WsDataFine As Date = RigaCor("DataFine")

                ' Keeps service rows of the requested year that start on or before the interval
                ' start and end on or after its end, meaning rows that cover the whole interval.
                ' Dates are written in invariant M/dd/yyyy between # signs, the form DataView
                ' filter date literals use; for example, 5 March 2024 becomes #3/05/2024#.
                Dim WsCriterio As String = "CodiceAnno ='" & _CodiceAnno & "' and DataInizio <= #" & WsDataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                WsCriterio = WsCriterio & " And DataFine >= #" & WsDataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

                Dim TabServiziFatti_Mansione As New DataView(_TabServiziFatti_Mansione)
                TabServiziFatti_Mansione.Sort = "DataInizio ASC"
                TabServiziFatti_Mansione.RowFilter = WsCriterio

                ' An interval with no covering service row produces no output row.
                If TabServiziFatti_Mansione.Count <= 0 Then Continue For

                'da qui devo vedere se ci sono righe multiple. 
                'Per esempio sovrapposizioni o righe che si protraggono per tutta la estensione della data in class
                If TabServiziFatti_Mansione.Count = 1 Then 'Riga Unica

                    ' Single covering row: dates, Mesi, Giorni and the day count come from the
                    ' interval row, and everything else comes from the service row.
                    Dim RigaServizio_Ricalcolati As New TipoRigaServiziRicalcolati

                    RigaServizio_Ricalcolati.CodiceAnno = RigaCor("CodiceAnno")
                    RigaServizio_Ricalcolati.DataInizio = RigaCor("DataInizio")
                    RigaServizio_Ricalcolati.DataFine = RigaCor("DataFine")

                    RigaServizio_Ricalcolati.Mesi = RigaCor("Mesi")
                    RigaServizio_Ricalcolati.Giorni = RigaCor("Giorni")
                    RigaServizio_Ricalcolati.GiorniTotali_TraLedate = RigaCor("GiorniTotali_TraLedate")

                    Dim RigaCor_Mansione As DataRowView = TabServiziFatti_Mansione.Item(0)
                    ' DefinisciCodiceMansione normalises the role, so 25 and 26 both become 26, 27
                    ' and 28 become 27, and any other code becomes -1.
                    Dim WsCodiceMansione As Integer = DefinisciCodiceMansione(RigaCor_Mansione("CodiceMansione"))
                    RigaServizio_Ricalcolati.CodiceMansione = WsCodiceMansione
                    RigaServizio_Ricalcolati.C_Mansione = TrovaNomeMansione(WsCodiceMansione, 0)

                    RigaServizio_Ricalcolati.C_AnnoScolastico = RigaCor_Mansione("AnnoScolastico")
                    RigaServizio_Ricalcolati.OrarioSvolto_Totale = RigaCor_Mansione("orarioSvolto")
                    RigaServizio_Ricalcolati.CodiceDipende = RigaCor_Mansione("CodiceLavoratore")


                    RigaServizio_Ricalcolati.Scuola_Valida = RigaCor_Mansione("C_ScuolaValida")
                    RigaServizio_Ricalcolati.PossessoTitolo = RigaCor_Mansione("Possessotitolo")
                    RigaServizio_Ricalcolati.RagioniStrutturali = RigaCor_Mansione("Ragionistrutturali")
                    RigaServizio_Ricalcolati.CodiceTipoNomina = RigaCor_Mansione("CodiceTipoNomina")

                    ' Only the IncAn nomination code makes the row count for increments and copies
                    ' its hours into OrarioSvolto_Incarico; any other code leaves these at False
                    ' and 0.
                    If RigaCor_Mansione("CodiceTipoNomina") = "IncAn" Then
                        RigaServizio_Ricalcolati.Valido_Scatti = True
                        RigaServizio_Ricalcolati.OrarioSvolto_Incarico = RigaCor_Mansione("orarioSvolto")
                        RigaServizio_Ricalcolati.Incarico = True
                    Else
                        RigaServizio_Ricalcolati.Valido_Scatti = False
                        RigaServizio_Ricalcolati.OrarioSvolto_Incarico = 0
                        RigaServizio_Ricalcolati.Incarico = False
                    End If
                    ' Career validity starts as True, then both validity flags drop to False if
                    ' either the school is invalid or the title is missing. For example,
                    ' Scuola_Valida True with PossessoTitolo False gives both flags False.
                    RigaServizio_Ricalcolati.Valido_Carriera = True
                    If Not RigaServizio_Ricalcolati.Scuola_Valida Or Not RigaServizio_Ricalcolati.PossessoTitolo Then
                        RigaServizio_Ricalcolati.Valido_Scatti = False
                        RigaServizio_Ricalcolati.Valido_Carriera = False
                    End If


                    AggiungiRiga(TabServizi_Ricalcolati, RigaServizio_Ricalcolati)

                ElseIf TabServiziFatti_Mansione.Count > 1 Then

                    ' Several covering rows are split into groups by filtering a copy's
                    ' DefaultView, and each non-empty group becomes one merged row. The filters
                    ' are independent, so one row can land in two groups; for example, an
                    ' invalid-school row with code 25 is merged both into the code 100 row and
                    ' into the code 26 row.
                    Dim Tabservizi_Temporanea As DataTable = TabServiziFatti_Mansione.ToTable
                    Tabservizi_Temporanea.DefaultView.RowFilter = "C_scuolaValida ='False'"
                    If Tabservizi_Temporanea.DefaultView.Count > 0 Then
                        ' Rows whose school is not valid are merged under role code 100.
                        AggiornaRighePlurime(RigaCor, Tabservizi_Temporanea.DefaultView.ToTable, TabServizi_Ricalcolati, 100, False)
                    End If

                    ' Each group filter is applied against all rows of the copy, not against the
                    ' previous group.
                    Tabservizi_Temporanea.DefaultView.RowFilter = Nothing
                    ' CodiceMansione is compared with the raw codes 25 and 26 here, before any
                    ' normalisation, and the merged row is given code 26.
                    Tabservizi_Temporanea.DefaultView.RowFilter = "CodiceMansione ='" & 26 & "' or  CodiceMansione = '" & 25 & "'"
                    If Tabservizi_Temporanea.DefaultView.Count > 0 Then
                        AggiornaRighePlurime(RigaCor, Tabservizi_Temporanea.DefaultView.ToTable, TabServizi_Ricalcolati, 26)
                    End If

                    Tabservizi_Temporanea.DefaultView.RowFilter = Nothing
                    ' Raw codes 27 and 28 are merged into one row with code 27.
                    Tabservizi_Temporanea.DefaultView.RowFilter = "CodiceMansione ='" & 27 & "' or  CodiceMansione = '" & 28 & "'"
                    If Tabservizi_Temporanea.DefaultView.Count > 0 Then
                        AggiornaRighePlurime(RigaCor, Tabservizi_Temporanea.DefaultView.ToTable, TabServizi_Ricalcolati, 27)
                    End If

                End If
            Catch ex As Exception
                VBGenerali.MostraErrore(ex, "Aggiorna dati Anno", "ClsAggiornaSErvizi")
                Return False
            End Try
        Next
        Return True

    End Function
    ''' <summary>
    ''' Merges one group of covering service rows into a single recalculated row for the interval
    ''' _Rigacor and appends it. Hours are summed across the group, and title, valid school,
    ''' structural reasons and incarico become True if any row has them. CodiceTipoNomina ends with
    ''' the last row's value. Returns True on success, or False after showing an exception.
    ''' </summary>
    Private Function AggiornaRighePlurime(_Rigacor As DataRow, TabellaDati As DataTable, TabServizi_Ricalcolati As DataTable, _CodiceMansione As Integer, Optional _Scuolavalida As Boolean = True) As Boolean
        ' This line sits outside the Try, so a failure here reaches the caller's handler rather
        ' than this one.
        Dim WsTotOrarioSvolto As Integer = TabellaDati.Compute("Sum (orariosvolto)", "")
        Try
            Dim RigaServizio_Ricalcolati As New TipoRigaServiziRicalcolati

            ' The worker code is taken from the first row of the group.
            RigaServizio_Ricalcolati.CodiceDipende = TabellaDati.DefaultView.Item(0)("CodiceLavoratore")
            RigaServizio_Ricalcolati.CodiceMansione = _CodiceMansione
            RigaServizio_Ricalcolati.C_Mansione = TrovaNomeMansione(RigaServizio_Ricalcolati.CodiceMansione, 0)
            RigaServizio_Ricalcolati.DataInizio = _Rigacor("DataInizio")
            RigaServizio_Ricalcolati.DataFine = _Rigacor("DataFine")

            RigaServizio_Ricalcolati.CodiceAnno = _Rigacor("CodiceAnno")

            RigaServizio_Ricalcolati.Mesi = _Rigacor("Mesi")
            RigaServizio_Ricalcolati.Giorni = _Rigacor("Giorni")
            RigaServizio_Ricalcolati.GiorniTotali_TraLedate = _Rigacor("GiorniTotali_TraLedate")

            ' Unlike the single-row case, the school year is read from the interval row, so the
            ' interval table needs an AnnoScolastico column.
            RigaServizio_Ricalcolati.C_AnnoScolastico = _Rigacor("AnnoScolastico")
            RigaServizio_Ricalcolati.OrarioSvolto_Totale = 0
            RigaServizio_Ricalcolati.OrarioSvolto_Incarico = 0

            RigaServizio_Ricalcolati.OrarioSvolto_Incarico = 0
            ' Title and valid school start as False and are switched on by any row that has them.
            RigaServizio_Ricalcolati.PossessoTitolo = False
            RigaServizio_Ricalcolati.Scuola_Valida = False

            Dim RigaCor As Integer = 0
            ' Do...Loop While runs the body before testing the count, so it needs at least one
            ' row; callers pass only non-empty groups.
            Do
                RigaServizio_Ricalcolati.OrarioSvolto_Totale += TabellaDati.DefaultView(RigaCor)("Orariosvolto")
                RigaServizio_Ricalcolati.CodiceTipoNomina = TabellaDati.DefaultView(RigaCor)("CodiceTipoNomina")
                If TabellaDati.DefaultView(RigaCor)("Possessotitolo") = True Then RigaServizio_Ricalcolati.PossessoTitolo = True

                If TabellaDati.DefaultView(RigaCor)("C_ScuolaValida") = True Then
                    RigaServizio_Ricalcolati.Scuola_Valida = True
                    RigaServizio_Ricalcolati.Valido_Carriera = True
                End If


                If TabellaDati.DefaultView(RigaCor)("Ragionistrutturali") = True Then RigaServizio_Ricalcolati.RagioniStrutturali = True

                ' The test uses the current row's nomination code, so only IncAn rows add to
                ' OrarioSvolto_Incarico. For example, an IncAn row of 6 hours and another row of
                ' 12 hours give a total of 18 and incarico hours of 6.
                If RigaServizio_Ricalcolati.CodiceTipoNomina = "IncAn" Then
                    RigaServizio_Ricalcolati.Incarico = True
                    RigaServizio_Ricalcolati.OrarioSvolto_Incarico += TabellaDati.DefaultView(RigaCor)("orarioSvolto")
                    RigaServizio_Ricalcolati.Valido_Scatti = True
                End If

                RigaCor += 1
            Loop While RigaCor < TabellaDati.DefaultView.Count

            ' As in the single-row case, if no row had the title or no row had a valid school,
            ' both validity flags become False, overriding what the loop set.
            If RigaServizio_Ricalcolati.PossessoTitolo = False Or RigaServizio_Ricalcolati.Scuola_Valida = False Then
                RigaServizio_Ricalcolati.Valido_Scatti = False
                RigaServizio_Ricalcolati.Valido_Carriera = False
            End If


            AggiungiRiga(TabServizi_Ricalcolati, RigaServizio_Ricalcolati)

            Return True
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Aggiorna righe Plurime Anno", "ClsAggiornaSErvizi")

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Copies the structure into a new row of the output table. If any named column is missing, the
    ''' exception is shown and False is returned with nothing added.
    ''' </summary>
    Private Function AggiungiRiga(TabServizi_Ricalcolati As DataTable, RigaCor As TipoRigaServiziRicalcolati) As Boolean
        Try
            Dim NewRow As DataRow = TabServizi_Ricalcolati.NewRow
            NewRow("CodiceDipende") = RigaCor.CodiceDipende
            NewRow("CodiceAnno") = RigaCor.CodiceAnno
            NewRow("DataInizio") = RigaCor.DataInizio
            NewRow("DataFine") = RigaCor.DataFine

            NewRow("Mesi") = RigaCor.Mesi
            NewRow("Giorni") = RigaCor.Giorni
            NewRow("GiorniTotali_TraLedate") = RigaCor.GiorniTotali_TraLedate
            NewRow("C_AnnoScolastico") = RigaCor.C_AnnoScolastico
            NewRow("OrarioSvolto_Totale") = RigaCor.OrarioSvolto_Totale
            NewRow("OrarioSvolto_Incarico") = RigaCor.OrarioSvolto_Incarico
            NewRow("CodiceMansione") = RigaCor.CodiceMansione
            ' The role name is looked up again from the code rather than taken from the
            ' structure's C_Mansione.
            NewRow("C_Mansione") = TrovaNomeMansione(RigaCor.CodiceMansione, 0)

            NewRow("Incarico") = RigaCor.Incarico
            NewRow("CodiceTipoNomina") = RigaCor.CodiceTipoNomina

            NewRow("Scuola_Valida") = RigaCor.Scuola_Valida
            NewRow("PossessoTitolo") = RigaCor.PossessoTitolo
            NewRow("RagioniStrutturali") = RigaCor.RagioniStrutturali
            NewRow("Valido_carriera") = RigaCor.Valido_Carriera
            NewRow("Valido_Scatti") = RigaCor.Valido_Scatti
            TabServizi_Ricalcolati.Rows.Add(NewRow)
            Return True
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Aggiunge riga", If(ex.InnerException Is Nothing, "", ex.InnerException.ToString))

        End Try
        Return False
    End Function

    Private Sub AggiornaMansione(_TabServizi As DataTable)


        For Each wsROw As DataRow In _TabServizi.Rows
            Dim WsCodiceOriginaleMansione As Integer = wsROw("CodiceMansione")
            Dim WsCodiceRicalcolatoMansione As Integer = DefinisciCodiceMansione(WsCodiceOriginaleMansione)
            wsROw("CodiceMansione") = WsCodiceRicalcolatoMansione

            Dim WSTipoMansione As String = wsROw("CodiceTipoNomina")
        Next

    End Sub
    ''' <summary>
    ''' Folds paired role codes into one: 25 and 26 map to 26, 27 and 28 map to 27, and anything
    ''' else maps to -1. Being Shared, it can be called without an instance.
    ''' </summary>
    Friend Shared Function DefinisciCodiceMansione(_CodCor As Integer)
        Select Case _CodCor
            Case 25, 26
                Return 26

            Case 27, 28
                Return 27

            Case Else
                Return -1


        End Select
    End Function
End Class
