''' <summary>
''' Splits a set of service periods, each with CodiceAnno, DataInizio and DataFine, into consecutive
''' segments that do not overlap. Each segment is stored in TabellaRicalcolata with its month and
''' day counts and a "Y/Y+1" school-year label. Ricalcola processes the whole input at once, while
''' RicalcolaCompleto runs the same splitting once per CodiceAnno, so only periods of the same year
''' are compared. AggiornaDateServiziRicalcolati splits a copy of its input and passes each segment
''' to AggiungeRiga_ServiziRicalcolati, which measures it with Calc_DiffDate. The constructor builds
''' the result table before any row is added, and rows accumulate across calls.
''' </summary>
Public Class ClsServiziDate_Ricalcola

    'Tabella_Record_Ruolo
    Dim _DatoErrore As String = "Calcola Date Accavallate"

    Friend Messaggio As String = ""

    Friend DataErrata As DateTime = #1/1/1900#
    ''' <summary>
    ''' Computed once from DataErrata when the object is created; assigning DataErrata later does
    ''' not update this string.
    ''' </summary>
    Friend DataErrata_S As String = DataErrata.ToShortDateString

    Friend DatoErrore As String = ""
    Friend CalcoloEffettuato As Boolean = False

    Dim _AnnoScolastico As String = ""
    Friend TipoTabella As String = ""
    ''' <summary>
    ''' Result table built by CreaTabella. Each call to Ricalcola or RicalcolaCompleto appends rows,
    ''' and nothing in this class empties it.
    ''' </summary>
    Friend TabellaRicalcolata As New DataTable()


    Sub New()

        CreaTabella()

    End Sub

    ''' <summary>
    ''' Returns False for an empty input or after an exception reported by MostraErrore. Otherwise
    ''' it returns True, even when one year's splitting failed, because the per-year result is not
    ''' checked.
    ''' </summary>
    Friend Function RicalcolaCompleto(TabellaBase As DataTable) As Boolean
        'Scopo della funzioen è di ricalcolare la tabella "ServiziPre-ruolo"
        'in caso di calcolo Pr-opzione
        'e di individuare i periodi non coperti dai servizi Ruolo (contenuti in un'altra tabella)
        'in tale periodo dovrebbe essere collocato un servizio pre-ruolo
        Try
            Dim VistaBase As New DataView(TabellaBase)
            VistaBase.Sort = "CodiceAnno ASC"

            If VistaBase.Count <= 0 Then
                Return False
            End If

            Dim CodAnnoMin As Integer = VistaBase(0)("CodiceAnno")
            Dim CodAnnoMax As Integer = VistaBase(VistaBase.Count - 1)("CodiceAnno")

            ' Every integer from the lowest to the highest CodiceAnno is visited, and years with
            ' no rows give an empty view and are skipped. ToTable passes a separate table for each
            ' year, so overlaps are resolved only within one year.
            For CodiceAnno = CodAnnoMin To CodAnnoMax
                Dim Filtro As String = "CodiceAnno ='" & CodiceAnno & "'"
                VistaBase.RowFilter = Filtro
                If VistaBase.Count > 0 Then
                    AggiornaDateServiziRicalcolati(VistaBase.ToTable)
                End If
                VistaBase.RowFilter = Nothing
            Next


            Return True
        Catch ex As Exception
            MostraErrore(ex, "Ricalcola Completo Date", "")
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Resolves overlaps across all rows of TabellaBase regardless of CodiceAnno; each segment
    ''' keeps the CodiceAnno of the row it came from.
    ''' </summary>
    Friend Function Ricalcola(TabellaBase As DataTable) As Boolean
        'Scopo della funzioen è di ricalcolare la tabella "ServiziPre-ruolo"
        'in caso di calcolo Pr-opzione
        'e di individuare i periodi non coperti dai servizi Ruolo (contenuti in un'altra tabella)
        'in tale periodo dovrebbe essere collocato un servizio pre-ruolo

        Try


            Return AggiornaDateServiziRicalcolati(TabellaBase)

        Catch ex As Exception
            MostraErrore(ex, "Ricalcola Date", "")
        End Try

        Return False
    End Function


    ''' <summary>
    ''' Returns False only for an empty table or an exception inside the loop, and a single row is
    ''' copied as is. With several rows, each pass takes the earliest period (by start, then end)
    ''' and either emits the part before the next overlapping start, or emits it whole and deletes
    ''' it. Example: A 1/9–30/9 and B 15/9–10/10 give 1/9–14/9, then 15/9–30/9 once A is trimmed to
    ''' start with B and B is pushed to 1/10, then 1/10–10/10.
    ''' </summary>
    Private Function AggiornaDateServiziRicalcolati(Tabella As DataTable) As Boolean
        If Tabella.Rows.Count <= 0 Then
            Return False
        ElseIf Tabella.Rows.Count = 1 Then
            Dim DataIn As Date = Tabella.Rows(0)("DataInizio")
            Dim DataFin As Date = Tabella.Rows(0)("DataFine")

            Dim CodAnnoCorrente As Integer = Tabella.Rows(0)("CodiceAnno")

            AggiungeRiga_ServiziRicalcolati(CodAnnoCorrente, DataIn, DataFin)
        Else

            ' Working copy, so the caller's table is never edited.
            Dim TabellaCopiaSuFunzione As DataTable = Tabella.Copy
            Dim CriterioOrdine As String = "Datainizio ASC, DataFine ASC"
            Dim Conteggio As Integer = 0
            Do 'Loop Per Sistemare i Valori
                Try
                    Conteggio += 1
                    ' After 50 passes a message is shown and the loop stops. The function still
                    ' returns True with only the segments emitted so far.
                    If Conteggio > 50 Then
                        MsgBox("ERRORE: Numero cicli elevato ", MsgBoxStyle.Critical, "Attenzione")
                        Exit Do
                    End If

                    TabellaCopiaSuFunzione.DefaultView.Sort = CriterioOrdine

                    Dim MioInizio As Date = TabellaCopiaSuFunzione.DefaultView(0)("Datainizio")
                    Dim MioFine As Date = TabellaCopiaSuFunzione.DefaultView(0)("DataFine")

                    'Per riparare i periodi con date uguali prima
                    Dim CodAnnoCorrente As Integer = TabellaCopiaSuFunzione.DefaultView(0)("CodiceAnno")

                    ' Date literals in DataTable expressions need the #MM/dd/yyyy# form, so the
                    ' invariant culture is used whatever the machine locale. Of several identical
                    ' periods, only the first copy is kept.
                    Dim Righe() As DataRow = TabellaCopiaSuFunzione.Select("datainizio = #" & MioInizio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and datafine = #" & MioFine.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")
                    If Righe.Length > 1 Then
                        For K = 1 To Righe.Length - 1
                            Righe(K).Delete()
                        Next

                        If TabellaCopiaSuFunzione.Rows.Count = 1 Then
                            AggiungeRiga_ServiziRicalcolati(CodAnnoCorrente, MioInizio, MioFine)
                            Exit Do
                        End If
                    End If

                    ' A longer period with the same start keeps only the days after the current
                    ' one, so the two no longer overlap.
                    Righe = TabellaCopiaSuFunzione.Select("datainizio = #" & MioInizio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and datafine > #" & MioFine.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")
                    For Each RigaCorrente As DataRow In Righe
                        RigaCorrente("Datainizio") = MioFine.AddDays(1)
                    Next


                    TabellaCopiaSuFunzione.DefaultView.RowFilter = Nothing

                    ' Finds periods that start inside the current one, strictly after its start
                    ' and no later than its end.
                    TabellaCopiaSuFunzione.DefaultView.RowFilter = "datainizio > #" & MioInizio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and datainizio <= #" & MioFine.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                    Dim NuovaDataFine As Date = MioFine
                    If TabellaCopiaSuFunzione.DefaultView.Count > 0 Then
                        Dim NuovoInizio As Date = TabellaCopiaSuFunzione.DefaultView(0)("DataInizio")
                        NuovaDataFine = NuovoInizio.AddDays(-1)

                        TabellaCopiaSuFunzione.DefaultView.RowFilter = Nothing
                        ' With the filter cleared, view row 0 is again the current period. Moving
                        ' its start to NuovoInizio makes it share the start of the overlapping
                        ' period, which the next pass handles with the same-start rule above.
                        TabellaCopiaSuFunzione.DefaultView(0)("DataInizio") = NuovoInizio
                        AggiungeRiga_ServiziRicalcolati(CodAnnoCorrente, MioInizio, NuovaDataFine)
                    Else
                        'Non va bene se ha un numero di giorni uguali al periodo da sfoltire
                        'devo eliminarlo
                        AggiungeRiga_ServiziRicalcolati(CodAnnoCorrente, MioInizio, MioFine)


                        TabellaCopiaSuFunzione.DefaultView.RowFilter = Nothing
                        ' Deleted rows drop out of DefaultView, so the count below reaches zero
                        ' once every period has been emitted.
                        TabellaCopiaSuFunzione.DefaultView(0).Delete()

                        If TabellaCopiaSuFunzione.DefaultView.Count = 0 Then
                            Exit Do
                        End If


                    End If
                Catch ex As Exception
                    MostraErrore(ex, "Tabella " & TipoTabella & " Calcolo Periodi accavallati", "")
                    Return False
                End Try
            Loop


        End If

        Return True
    End Function

    ''' <summary>
    ''' DataFin is inclusive, so one day is added before measuring: a period 1/9–30/9 is measured
    ''' from 1/9 to 1/10, giving 1 month, 0 days and 30 total. Any exception while adding, including
    ''' a Unique constraint clash, goes to MostraErrore and the row is dropped.
    ''' </summary>
    Private Sub AggiungeRiga_ServiziRicalcolati(_CodAnnoCor As Integer, Datain As Date, DataFin As Date)
        '-----------------------------------------------------------------------------------------------
        ' AGGIUNGE UNA RIGA ALL'ARRAY
        '-----------------------------------------------------------------------------------------------
        Dim Datainizio As Date = Datain
        Dim Datafine As Date = DataFin.AddDays(1)

        Dim Mesi As Integer
        Dim Giorni As Integer
        Dim GiorniTotali As Integer
        Dim GiorniTotali_TraLeDate As Integer
        Calc_DiffDate(Datainizio, Datafine, Mesi, Giorni, GiorniTotali, GiorniTotali_TraLeDate)

        Try

            Dim RigaDoc As DataRow

            RigaDoc = TabellaRicalcolata.NewRow

            RigaDoc("CodiceAnno") = _CodAnnoCor
            RigaDoc("DataInizio") = Datain
            RigaDoc("DataFine") = DataFin
            RigaDoc("Mesi") = Mesi
            RigaDoc("Giorni") = Giorni
            RigaDoc("GiorniTotali") = GiorniTotali
            RigaDoc("GiorniTotali_TraLeDate") = GiorniTotali_TraLeDate
            ' For CodiceAnno 2019 the label is "2019/2020".
            RigaDoc("AnnoScolastico") = _CodAnnoCor.ToString.Trim & "/" & (_CodAnnoCor + 1).ToString.Trim

            TabellaRicalcolata.Rows.Add(RigaDoc)

        Catch ex As Exception
            MostraErrore(ex, "Calcolo Anno Scolastico", "Aggiunge Riga ServizipreruoloCalcolati")
        End Try

    End Sub


    ''' <summary>
    ''' DataInizio and DataFine are Unique, so Rows.Add refuses a second result row whose start date
    ''' or end date is already present. NumeroRiga is never filled here and keeps its default 0.
    ''' </summary>
    Private Sub CreaTabella()
        Try

            With TabellaRicalcolata

                .Columns.Add("CodiceAnno", Type.GetType("System.Int16"))
                .Columns.Add("AnnoScolastico", Type.GetType("System.String"))
                Dim Colonna As New DataColumn("DataInizio")
                Call Valori_Colonna(Colonna, "System.DateTime", "Data Inizio", -1, 0, True)
                .Columns.Add(Colonna)

                Colonna = New DataColumn("DataFine")
                Call Valori_Colonna(Colonna, "System.DateTime", "Data Fine", -1, 0, True)
                .Columns.Add(Colonna)

                Colonna = New DataColumn("Mesi")
                Call Valori_Colonna(Colonna, "System.Int16", "Mesi", -1, 0)
                .Columns.Add(Colonna)

                Colonna = New DataColumn("Giorni")
                Call Valori_Colonna(Colonna, "System.Int16", "Giorni", -1, 0)
                .Columns.Add(Colonna)

                Colonna = New DataColumn("GiorniTotali")
                Call Valori_Colonna(Colonna, "System.Int16", "Giorni Totali", -1, 0)
                .Columns.Add(Colonna)

                Colonna = New DataColumn("GiorniTotali_TraLeDate")
                Call Valori_Colonna(Colonna, "System.Int16", "Giorni Totali", -1, 0)
                .Columns.Add(Colonna)

                Colonna = New DataColumn("NumeroRiga")
                Call Valori_Colonna(Colonna, "System.Int16", "Numero Riga", -1, 0)
                .Columns.Add(Colonna)

            End With


        Catch ex As Exception
            MostraErrore(ex, "", "Creatabella")
        End Try
    End Sub
    ''' <summary>
    ''' A length of zero or less leaves MaxLength untouched, and no default value is set for
    ''' DateTime columns.
    ''' </summary>
    Private Sub Valori_Colonna(Colonna As DataColumn, _Tipo As String, _Caption As String, _Lunghezza As Integer, _Predefinito As Object, Optional Unico As Boolean = False)
        With Colonna
            .DataType = Type.GetType(_Tipo)
            .Caption = _Caption
            If _Lunghezza > 0 Then
                .MaxLength = _Lunghezza
            End If
            .Unique = Unico
            If IsNothing(_Predefinito) = False And _Tipo <> "System.DateTime" Then
                .DefaultValue = _Predefinito
            End If
        End With
    End Sub


    ''' <summary>
    ''' Counts with 30-day months. Both dates are shifted back so the earlier one falls on day 1,
    ''' the DateDiff month count is taken, then the leftover days. Example 15/9 to 1/10: shifted to
    ''' 1/9 and 17/9 this gives 0 months and 16 leftover days, so Giornitotali 16, Mesi 0, Giorni
    ''' 16. GiorniTraLeDueDate is the plain day difference, and the order of the arguments does not
    ''' matter.
    ''' </summary>
    Private Function Calc_DiffDate(ByVal Data1 As Date, ByVal Data2 As Date,
                          Optional ByRef Mesi As Integer = 0, Optional ByRef Giorni As Integer = 0, Optional ByRef Giornitotali As Integer = 0,
                          Optional ByRef GiorniTraLeDueDate As Long = 0) As Boolean


        '          Modo                         vb2010
        '               Differenza            in Sif
        'Giorno     "d"  31/01/1990 -  1/1/1990  =  30 
        'Mese      "m"  31/01/1990 -  1/1/1990  =  0 

        'Per ottenere lo stesso modo della SIF impostato in mesi

        Dim Inizio As Date = Data1
        Dim Fine As Date = Data2

        If Data2 < Data1 Then
            Inizio = Data2
            Fine = Data1
        End If

        Dim Mese As Long = DateDiff("m", Inizio.AddDays(-Inizio.Day + 1), Fine.AddDays(-Inizio.Day + 1))
        Dim DataFittizia As Date = Inizio.AddMonths(Mese)
        Dim Giorno As Long = DateDiff("d", DataFittizia.AddDays(-DataFittizia.Day + 1), Fine.AddDays(-DataFittizia.Day + 1))

        Giornitotali = (Mese * 30) + Giorno

        Mesi = Giornitotali \ 30
        Giorni = Giornitotali Mod 30

        GiorniTraLeDueDate = DateDiff("d", Inizio, Fine)
        Return True
    End Function

    ''' <summary>
    ''' Starts from the date's year and steps back one year at a time until a window contains
    ''' _DataCor; the window rules change in 1975 and after 1984. Example 15/3/2000: the 2000 window
    ''' 1/9/2000–31/8/2001 misses it, and 1999 gives 1/9/1999–31/8/2000, so _CodiceAnno is 1999 and
    ''' _AnnoCorrente is "1999/2000".
    ''' </summary>
    Private Sub TrovaAnnoScolastico(_DataCor As Date, ByRef _CodiceAnno As Integer, ByRef _Datainizio As Date, ByRef _DataFine As Date, ByRef _AnnoCorrente As String)
        _CodiceAnno = _DataCor.Year
        Do
            Select Case _CodiceAnno
                Case Is < 1975
                    _Datainizio = DateSerial(_CodiceAnno, 10, 1)
                    _DataFine = DateSerial(_CodiceAnno + 1, 9, 30)
                Case 1975 To 1984
                    _Datainizio = DateSerial(_CodiceAnno, 9, 10)
                    _DataFine = DateSerial(_CodiceAnno + 1, 9, 9)
                Case Is > 1984
                    _Datainizio = DateSerial(_CodiceAnno, 9, 1)
                    _DataFine = DateSerial(_CodiceAnno + 1, 8, 31)
            End Select

            If _DataCor >= _Datainizio And _DataCor <= _DataFine Then Exit Do

            _CodiceAnno = _CodiceAnno - 1
        Loop

        _AnnoCorrente = _Datainizio.Year.ToString.Trim & "/" & _DataFine.Year.ToString.Trim

    End Sub
End Class
