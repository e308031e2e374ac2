' Prints tables of a person's service periods through System.Drawing.Printing. Assigning
' Nometabella picks one of seven report names, sets up the shared Stampa_Documento and attaches
' the matching PrintPage handler, then either opens a dialog or prints at once. On each page the
' handler draws the page header and calls a body routine. The body routine works out centred
' column positions, draws a heading row and then one row per DataRow of TabellaDati until it
' passes the page's lower limit. The handlers keep the page number and the next row index in
' Static locals, and the body routines advance that index by reference. The handler compares the
' index with the row count to set HasMorePages, and resets both counters once the last row has
' been printed.
Imports CarDocRel_2026.ModuloCalcoli
Imports CarDocRel_2026.ModuliDichiarazione
Imports CarDocRel_2026.VbStampaFunzioni

''' <summary>
''' Works on print objects it does not declare itself: Stampa_Documento, DocumentoCampione,
''' StampaTabella, TabellaDati, the fonts and pens. It reaches them through the base class or the
''' imported modules, and reads them at print time rather than at construction.
''' </summary>
Public Class ClsStampaServizi
    Inherits ClsStampa_DatiGenerali
    ''' <summary>
    ''' Report selector read by StampaTab; only the seven strings listed in its Select Case produce
    ''' a printout.
    ''' </summary>
    Private _Nometabella As String

    ''' <summary>
    ''' Assigning a value is what starts printing, so callers have no separate print method to call.
    ''' The outcome is stored in StampaEffettuata, and on failure the reason is left in DatoErrore.
    ''' </summary>
    Friend WriteOnly Property Nometabella() As String
        Set(ByVal value As String)
            _Nometabella = value
            ' The field must hold the new name before StampaTab runs, because StampaTab reads
            ' _Nometabella rather than the value being assigned.
            StampaEffettuata = StampaTab()
        End Set
    End Property
    ''' <summary>
    ''' Returns True once the document has been handed to the dialog or the printer without an
    ''' exception. Returns False for an unknown report name, or when any exception occurs, in which
    ''' case the message goes into DatoErrore. It only configures Stampa_Documento; the pages are
    ''' drawn later by the handler attached here, each time the printing system raises PrintPage.
    ''' </summary>
    Private Function StampaTab() As Boolean
        Try
            ' Both objects are disposed when the Using block ends, including on the early Return
            ' taken for an unknown report name.
            Using DoPrint As New ClsPrintPreviewDialogSelectPrinter, printPreview As New PrintPreviewDialog
            ' Every report starts from the printer and page settings of DocumentoCampione, so the
            ' cases below only change the document name, the orientation and the handler.
            With Stampa_Documento
                .PrinterSettings = DocumentoCampione.PrinterSettings
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
            End With
            ' Matching is against the exact strings below; any other value, including an empty
            ' string, falls through to Case Else.
            Select Case _Nometabella
                Case "ServiziPrestati"
                    With Stampa_Documento
                        ' DocumentName is the label shown for the job in the print queue and the
                        ' preview; it joins surname and name from DatiAnagrafe with a report
                        ' caption.
                        .DocumentName = DatiAnagrafe.Cognome + " " + DatiAnagrafe.Nome + "     -   Stampa Servizi Prestati"
                        .DefaultPageSettings.Landscape = False

                        ' The handler reads TabellaDati when each page is drawn, not now, so that
                        ' table must already hold the rows to print when printing starts.
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaServiziPrestati_StampaPagina
                    End With
                ' Shares its handler with ServiziNettiPrestati; the printed title is chosen inside
                ' the handler from TabellaDati.TableName, not from this report name.
                Case "ServiziRicalcolati"
                    With Stampa_Documento
                        .DocumentName = DatiAnagrafe.Cognome + " " + DatiAnagrafe.Nome + "     -   Stampa Servizi  Ricalcolati"
                        .DefaultPageSettings.Landscape = False
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaServiziRicalcolati_StampaPagina
                    End With
                ' Portrait report whose rows come from TabellaDati through
                ' StampaCorpoServiziDetratti.
                Case "ServiziDetratti"
                    With Stampa_Documento
                        .DocumentName = DatiAnagrafe.Cognome + " " + DatiAnagrafe.Nome + "     -   Stampa Servizi  Detratti"
                        .DefaultPageSettings.Landscape = False
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaServiziDetratti_StampaPagina
                    End With
                ' Uses the same handler as ServiziRicalcolati, so only the document name differs
                ' here. The printed title changes only when TabellaDati is named
                ' TabServiziNetti_Ricalcolati.
                Case "ServiziNettiPrestati"
                    With Stampa_Documento
                        .DocumentName = DatiAnagrafe.Cognome + " " + DatiAnagrafe.Nome + "     -   Stampa Servizi Netti Ricacolati - Senza Interruzioni"
                        .DefaultPageSettings.Landscape = False
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaServiziRicalcolati_StampaPagina
                    End With

                ' The last three reports take the name from C_Anagrafe instead of DatiAnagrafe and
                ' put a line break into DocumentName. They also reload the sample page settings
                ' before switching to landscape.
                Case "DatiUtili_Forniti"
                    With Stampa_Documento
                        .DocumentName = C_Anagrafe.Cognome + " " + C_Anagrafe.Nome + "   " + ControlChars.NewLine + "  -   Stampa Dati Utili "
                        .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                        ' With Landscape set, the body routines measure the available width along
                        ' the paper height, which gives their wider column sets more room.
                        .DefaultPageSettings.Landscape = True
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaDatiUtili_Forniti_StampaPagina
                    End With
                Case "DatiUtili_Calcolati"
                    With Stampa_Documento
                        .DocumentName = C_Anagrafe.Cognome + " " + C_Anagrafe.Nome + "   " + ControlChars.NewLine + "DatiUtili_Calcolati"
                        .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                        .DefaultPageSettings.Landscape = True
                        ' Prints the calculated useful-data table through
                        ' StampaCorpoDatiUtili_Calcolati.
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaDatiUtili_Calcolati_StampaPagina
                    End With
                Case "Servizi_Complessivi"
                    With Stampa_Documento
                        .DocumentName = C_Anagrafe.Cognome + " " + C_Anagrafe.Nome + "   " + ControlChars.NewLine + "Stampa Servizi Complessivi"
                        .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                        .DefaultPageSettings.Landscape = True
                        ' Prints the complete service table, the one with the most columns,
                        ' through StampaCorpoServiziComplessivi.
                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaServiziComplessivi_StampaPagina
                    End With

                Case Else
                    ' An unknown name prints nothing: no handler is attached, and the caller gets
                    ' False with this text in DatoErrore.
                    DatoErrore = "NomeTabella errata"
                    Return False
            End Select
            ' FlagStampaDiretta chooses between showing the dialog and sending the job straight to
            ' the printer named in the copied PrinterSettings.
            If FlagStampaDiretta = False Then
                DoPrint.Document = Stampa_Documento
                ' ShowDialog blocks until the dialog closes. Its result is not read, so this
                ' method returns True whether or not the user goes on to print.
                DoPrint.ShowDialog()
            Else
                ' Print raises PrintPage once per page and stops after a handler leaves
                ' HasMorePages False.
                Stampa_Documento.Print()
            End If
            End Using
        Catch ex As Exception
            ' Any exception, whether raised while configuring or while printing directly, is
            ' stored, shown through MostraErrore and turned into a False result.
            DatoErrore = ex.Message
            MostraErrore(ex, "Stampa Servizi", "")
            Return False
        End Try
        ' Reached only when a known report name was configured and the dialog or the direct print
        ' returned without throwing.
        Return True
    End Function
    ''' <summary>
    ''' PrintPage handler for the services-performed report. The first page gets the full header
    ''' from StampaInizioReportPaginaUNO; later pages get the shorter header and a page number. On
    ''' every page, StampaCorpoServiviPrestati prints as many rows as fit between Y_Inizio and
    ''' Y_Finale.
    ''' </summary>
    Private Sub StampaServiziPrestati_StampaPagina(ByVal sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Static locals keep their values between PrintPage calls on this instance. They go
            ' back to page 1 and row 0 only after the last row, so a later rendering of the same
            ' document starts from the first row.
            Static NumPag As Integer = 1
            ' Index of the first DataRow not yet printed; StampaCorpoServiviPrestati advances it
            ' by reference, and the value carries over to the next page.
            Static IndiceCor As Integer = 0

            ' Reapplies the sample page settings to StampaTabella at the start of every page.
            StampaTabella.DefaultPageSettings = DocumentoCampione.DefaultPageSettings
            Dim TestaTabella(35) As TipoDatiStampa
            Dim PieTabella(6) As TipoDatiStampa
            Dim TestoTabella(2) As TipoDatiStampa
            ' Rows start 180 units below the printable top and stop after the first row that
            ' passes 100 units above the printable bottom.
            Dim Y_Inizio As Integer = FoglioStampa.PosiYIn + 180
            Dim Y_Finale As Integer = FoglioStampa.PosiYFin - 100
            Dim TabellaServizi As DataTable = TabellaDati
            ' Row count read once per page and compared with IndiceCor at the end to decide
            ' whether another page follows.
            Dim NumrigheTabellaDati As Integer = TabellaDati.Rows.Count
            ' The three guide positions lie 55 and 180 units below the printable top and 10 above
            ' its bottom; the 180 matches Y_Inizio.
            StampaLinea(TestoTabella(0), FoglioStampa.PosiYIn + 55)
            StampaLinea(TestoTabella(1), FoglioStampa.PosiYIn + 180)
            StampaLinea(TestoTabella(2), FoglioStampa.PosiYFin - 10)
            Dim TitoloTabella As String = "Servizi Prestati "
            ' NumPag selects the header style. The two branches cannot both run, and since NumPag
            ' never drops below 1, one of them always does.
            If NumPag = 1 Then
                ReDim TestaTabella(20)

                ' Page 1 gets the full report header with this title and an empty second caption.
                StampaInizioReportPaginaUNO(TitoloTabella, "", e)
                Dim NumRighe As Integer = CInt((TestoTabella(2).PosiY - TestoTabella(1).PosiY) / Altezza9)
                Dim YREsid As Integer = Y_Inizio + 5
                Try
                    ' A False result leaves the handler at once, before HasMorePages and the
                    ' counters are handled at the end of this method.
                    If Not (StampaCorpoServiviPrestati(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub

                    ' The note block is drawn on every page after the rows, using the local
                    ' PieTabella descriptors.
                    StampaNotaBene(PieTabella, e)
                Catch exc As Exception
                    ' An exception in the body or the note is shown, but execution still reaches
                    ' the end-of-rows check below.
                    ShowError()
                End Try
            ElseIf NumPag > 1 Then
                'Se si è in pagina > 1         
                Try
                    ' Later pages use the shorter continuation header, with the same title.
                    StampaInizioReportPaginaSucc(TitoloTabella, "", e)

                    Try
                        If Not (StampaCorpoServiviPrestati(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub
                        StampaNotaBene(PieTabella, e)
                    Catch exc As Exception
                        ShowError()
                    End Try
                    Dim posiYPagine As Single
                    ' The page number sits at fixed offsets from the printable origin, 278 down
                    ' and 160 across, after both offsets pass through TrasformainCentPollici.
                    posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                    ' Page 1 carries no number in this report; the second page reads "Pagina n.2".
                    e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)

                Catch exc As Exception
                    ' Failures in the header or page-number drawing are reported under the caption
                    ' "Pagina2", whatever the page number.
                    MostraErrore(exc, "Pagina2", "")
                    ShowError()
                End Try
            End If
            'Se non ci sono più righe
            If IndiceCor >= NumrigheTabellaDati Then
                ' Example: with 25 rows and 20 fitting on page 1, IndiceCor is 20, so a second
                ' page is requested. After that page IndiceCor is 25, the document ends and the
                ' counters are reset. An empty table ends after one page showing only the
                ' headings.
                e.HasMorePages = False
                NumPag = 1
                IndiceCor = 0
            Else
                'se ci sono altre righe.  Stampa nuova pagina
                NumPag += 1
                ' Asks for another PrintPage call, which resumes at IndiceCor with NumPag already
                ' incremented.
                e.HasMorePages = True
            End If
        Catch ex As Exception
            ' Errors outside the inner handlers are only reported; HasMorePages keeps whatever
            ' value it had when the exception occurred.
            MostraErrore(ex, "Stampa Tabella", "")
        End Try
    End Sub
    ''' <summary>
    ''' PrintPage handler shared by the ServiziRicalcolati and ServiziNettiPrestati reports. It
    ''' follows the same page and row bookkeeping as the other handlers, and draws the rows through
    ''' StampaCorpoServizioPreRuoloRicalcolato.
    ''' </summary>
    Private Sub StampaServiziRicalcolati_StampaPagina(ByVal sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Page counter kept between PrintPage calls and reset to 1 after the last row.
            Static NumPag As Integer = 1
            ' Next row to print, kept between pages and reset to 0 when the table is finished.
            Static IndiceCor As Integer = 0

            Dim MargineSin As Integer = VbStampaFunzioni.FoglioStampa.MargineSinistro
            ' Right edge of the printable band, computed as the left margin plus the printable
            ' base width of FoglioStampa.
            Dim MargineDestro As Integer = VbStampaFunzioni.FoglioStampa.MargineSinistro + VbStampaFunzioni.FoglioStampa.BaseAreaStampa
            Dim Margine_Sup As Integer = VbStampaFunzioni.FoglioStampa.MargineSuperiore
            Dim Margine_Inf As Integer = VbStampaFunzioni.FoglioStampa.MargineInferiore
            ' Unlike the other handlers, this one reassigns the page settings of Stampa_Documento,
            ' the document being printed, on every page. The body routine then reads paper size
            ' and orientation from those settings.
            Stampa_Documento.DefaultPageSettings = DocumentoCampione.DefaultPageSettings
            Dim TabellaServizi As DataTable = TabellaDati

            Dim TestaTabella(7) As TipoDatiStampa
            Dim PieTabella(2) As TipoDatiStampa
            Dim TestoTabella(2, 2) As TipoDatiStampa
            ' Same vertical band as the other reports: rows start 180 units below the printable
            ' top and stop once past 100 units above its bottom.
            Dim Y_Inizio As Integer = VbStampaFunzioni.FoglioStampa.PosiYIn + 180
            Dim Y_Finale As Integer = FoglioStampa.PosiYFin - 100
            Dim NumColonneTesto As Integer = 5
            Dim NumrigheTabellaDati As Integer = TabellaDati.Rows.Count
            Dim TitoloTabella As String = " Servizio Prestati Ricalcolati -Senza Accavallamenti "
            ' Example: a table named "TabServiziNetti_Ricalcolati" prints the net-services title,
            ' and any other table name keeps the default title.
            If TabellaServizi.TableName = "TabServiziNetti_Ricalcolati" Then
                TitoloTabella = " Servizi Netti Ricalcolati - Senza Interruzioni "
            End If

            ' First page: full header, then rows starting at Y_Inizio.
            If NumPag = 1 Then
                ReDim TestaTabella(20)
                StampaInizioReportPaginaUNO(TitoloTabella, "", e)
                Dim NumRighe As Integer = CInt((PieTabella(2).PosiY - PieTabella(1).PosiY) / Altezza9)

                Try

                    ' A False result from the body returns immediately, skipping the note and the
                    ' end-of-rows check.
                    If Not (StampaCorpoServizioPreRuoloRicalcolato(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub
                    ' The first page's note comes from StampaNotaBene_Diretta; later pages call
                    ' StampaNotaBene with the local TestaTabella array instead.
                    StampaNotaBene_Diretta(e)
                Catch exc As Exception
                    ShowError()
                End Try
            ElseIf NumPag > 1 Then
                Try

                    ' Continuation header for pages after the first.
                    StampaInizioReportPaginaSucc(TitoloTabella, "", e)

                    ' In this handler the three guide positions are set only on later pages, at 55
                    ' and 180 below the top and 10 above the bottom.
                    StampaLinea(PieTabella(0), FoglioStampa.PosiYIn + 55)
                    StampaLinea(PieTabella(1), FoglioStampa.PosiYIn + 180)
                    StampaLinea(PieTabella(2), FoglioStampa.PosiYFin - 10)

                    Try
                        ' TestoTabella is resized to 6 by (row count + 1) elements before each
                        ' later page's body; for example, 40 rows give indices 0..5 by 0..40.
                        ReDim TestoTabella(NumColonneTesto, NumrigheTabellaDati)
                        If Not (StampaCorpoServizioPreRuoloRicalcolato(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub
                        ' Later pages draw the note from TestaTabella, which was sized to 36
                        ' elements when declared.
                        StampaNotaBene(TestaTabella, e)
                    Catch exc As Exception
                        ShowError()
                    End Try
                    Dim posiYPagine As Single
                    posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                    ' Page number drawn at the same fixed offsets as in the other reports, from
                    ' page 2 onward only.
                    e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)

                Catch exc As Exception
                    ' Header or page-number failures on later pages are reported with the caption
                    ' "Pagina2".
                    MostraErrore(exc, "Pagina2", "")
                    ShowError()

                End Try
            End If
            'Se non ci sono più righe
            If IndiceCor >= NumrigheTabellaDati Then
                ' All rows printed: the document ends and the static counters go back to their
                ' starting values for the next print run.
                e.HasMorePages = False
                NumPag = 1
                IndiceCor = 0
            Else
                'se ci sono altre righe.  Stampa nuova pagina
                NumPag += 1
                ' Rows remain, so the printing system will call this handler again for page
                ' NumPag.
                e.HasMorePages = True
            End If


        Catch ex As Exception
            ' Outer catch for anything raised outside the inner Try blocks; the error is only
            ' shown.
            MostraErrore(ex, "Stampa Tabella", "")
        End Try
    End Sub
    ''' <summary>
    ''' PrintPage handler for the deducted-services report. Its paging and error handling match the
    ''' services-performed handler, and StampaCorpoServiziDetratti draws the six-column body.
    ''' </summary>
    Private Sub StampaServiziDetratti_StampaPagina(ByVal sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Page number carried across PrintPage calls; reset to 1 once the table is complete.
            Static NumPag As Integer = 1
            ' Next DataRow index carried across pages; the body routine moves it forward by
            ' reference.
            Static IndiceCor As Integer = 0

            StampaTabella.DefaultPageSettings = DocumentoCampione.DefaultPageSettings
            Dim TestaTabella(35) As TipoDatiStampa
            Dim PieTabella(6) As TipoDatiStampa
            Dim TestoTabella(2) As TipoDatiStampa
            ' Rows start 180 below the printable top, and the body stops after the first row that
            ' crosses 100 above the printable bottom.
            Dim Y_Inizio As Integer = FoglioStampa.PosiYIn + 180
            Dim Y_Finale As Integer = FoglioStampa.PosiYFin - 100
            Dim TabellaServizi As DataTable = TabellaDati
            ' Used at the end of the handler to decide whether more pages are needed.
            Dim NumrigheTabellaDati As Integer = TabellaDati.Rows.Count
            ' Guide positions at 55 and 180 below the printable top and 10 above its bottom, set
            ' on every page.
            StampaLinea(TestoTabella(0), FoglioStampa.PosiYIn + 55)
            StampaLinea(TestoTabella(1), FoglioStampa.PosiYIn + 180)
            StampaLinea(TestoTabella(2), FoglioStampa.PosiYFin - 10)
            Dim TitoloTabella As String = " Servizi Detratti  "
            ' Page 1 takes the full header and no page number.
            If NumPag = 1 Then
                ReDim TestaTabella(20)

                StampaInizioReportPaginaUNO(TitoloTabella, "", e)
                Dim NumRighe As Integer = CInt((TestoTabella(2).PosiY - TestoTabella(1).PosiY) / Altezza9)
                Dim YREsid As Integer = Y_Inizio + 5
                Try
                    ' If the body reports failure, the handler exits without deciding HasMorePages
                    ' or resetting the counters.
                    If Not (StampaCorpoServiziDetratti(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub


                    ' The note is drawn below the rows on every page.
                    StampaNotaBene(PieTabella, e)
                Catch exc As Exception
                    ShowError()
                End Try
            ElseIf NumPag > 1 Then
                'Se si è in pagina > 1
                Try

                    ' Shorter header for continuation pages.
                    StampaInizioReportPaginaSucc(TitoloTabella, "", e)

                    Try
                        ' Continues from the row index left by the previous page.
                        If Not (StampaCorpoServiziDetratti(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub
                        StampaNotaBene(PieTabella, e)
                    Catch exc As Exception
                        ShowError()
                    End Try
                    Dim posiYPagine As Single
                    posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                    ' The page number is drawn only on pages after the first, at fixed offsets 278
                    ' down and 160 across.
                    e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)

                Catch exc As Exception
                    ' Drawing failures on continuation pages are reported under the caption
                    ' "Pagina2".
                    MostraErrore(exc, "Pagina2", "")
                    ShowError()
                End Try
            End If
            'Se non ci sono più righe
            If IndiceCor >= NumrigheTabellaDati Then
                ' Example: 8 rows that all fit on page 1 leave IndiceCor at 8, equal to the row
                ' count, so printing stops after one page.
                e.HasMorePages = False
                NumPag = 1
                IndiceCor = 0
            Else
                'se ci sono altre righe.  Stampa nuova pagina
                NumPag += 1
                ' The next PrintPage call resumes at IndiceCor.
                e.HasMorePages = True
            End If
        Catch ex As Exception
            ' Outer failures are shown under the caption "Stampa Tabella".
            MostraErrore(ex, "Stampa Tabella", "")
        End Try
    End Sub
    ''' <summary>
    ''' PrintPage handler for the supplied useful-data report, printed in landscape. The paging
    ''' logic matches the other handlers, and StampaCorpoDatiUtili_Forniti draws the thirteen-column
    ''' body.
    ''' </summary>
    Private Sub StampaDatiUtili_Forniti_StampaPagina(ByVal sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Try
            ' Persists across PrintPage calls; reset to 1 once all rows are printed.
            Static NumPag As Integer = 1
            ' Persists across pages as the position in TabellaDati; reset to 0 at the end.
            Static IndiceCor As Integer = 0

            StampaTabella.DefaultPageSettings = DocumentoCampione.DefaultPageSettings
            Dim TestaTabella(35) As TipoDatiStampa
            Dim PieTabella(6) As TipoDatiStampa
            Dim TestoTabella(2) As TipoDatiStampa
            ' Vertical band for the rows: 180 below the printable top down to 100 above its
            ' bottom, the same on every page of this report.
            Dim Y_Inizio As Integer = FoglioStampa.PosiYIn + 180
            Dim Y_Finale As Integer = FoglioStampa.PosiYFin - 100
            Dim TabellaServizi As DataTable = TabellaDati
            ' Compared with IndiceCor after the body has run to decide on another page.
            Dim NumrigheTabellaDati As Integer = TabellaDati.Rows.Count
            StampaLinea(TestoTabella(0), FoglioStampa.PosiYIn + 55)
            StampaLinea(TestoTabella(1), FoglioStampa.PosiYIn + 180)
            StampaLinea(TestoTabella(2), FoglioStampa.PosiYFin - 10)
            Dim TitoloTabella As String = " Dati Utili Forniti "
            ' The first page gets the full report header.
            If NumPag = 1 Then
                ReDim TestaTabella(20)

                StampaInizioReportPaginaUNO(TitoloTabella, "", e)
                Dim NumRighe As Integer = CInt((TestoTabella(2).PosiY - TestoTabella(1).PosiY) / Altezza9)
                Dim YREsid As Integer = Y_Inizio + 5
                Try
                    ' On a False result, the rest of this page's handling, including the
                    ' HasMorePages decision, is skipped.
                    If Not (StampaCorpoDatiUtili_Forniti(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub

                    StampaNotaBene(PieTabella, e)
                Catch exc As Exception
                    ShowError()
                End Try
            ElseIf NumPag > 1 Then
                'Se si è in pagina > 1                       
                Try

                    ' Continuation header for page 2 onward.
                    StampaInizioReportPaginaSucc(TitoloTabella, "", e)

                    Try

                        ' Resumes from where the previous page stopped, since IndiceCor is static
                        ' and passed by reference.
                        If Not (StampaCorpoDatiUtili_Forniti(TabellaServizi, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub


                        StampaNotaBene(PieTabella, e)
                    Catch exc As Exception
                        ShowError()
                    End Try
                    Dim posiYPagine As Single
                    posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                    ' Page number shown from page 2 onward at the fixed offsets used throughout
                    ' this file.
                    e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)

                Catch exc As Exception
                    ' Failures while drawing a continuation page are shown under the caption
                    ' "Pagina2".
                    MostraErrore(exc, "Pagina2", "")
                    ShowError()
                End Try
            End If
            'Se non ci sono più righe
            If IndiceCor >= NumrigheTabellaDati Then
                ' No rows left: the document ends here and the counters are ready for a new print
                ' run.
                e.HasMorePages = False
                NumPag = 1
                IndiceCor = 0
            Else
                'se ci sono altre righe.  Stampa nuova pagina
                NumPag += 1
                ' More rows remain, so another page is requested.
                e.HasMorePages = True
            End If
        Catch ex As Exception
            ' Outer failures are shown under the caption "Stampa Dati utili".
            MostraErrore(ex, "Stampa Dati utili", "")
        End Try
    End Sub

    ''' <summary>
    ''' PrintPage handler for the calculated useful-data report, printed in landscape. It differs
    ''' from the earlier handlers in three ways: later pages start the table higher, a failed body
    ''' on a later page ends the document cleanly, and a page-number block runs on every page up to
    ''' the tenth.
    ''' </summary>
    Private Sub StampaDatiUtili_Calcolati_StampaPagina(ByVal sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Page counter kept across calls; reset to 1 either at the end of the table or when a
            ' continuation page's body fails.
            Static NumPag As Integer = 1
            ' Row index kept across calls and advanced by StampaCorpoDatiUtili_Calcolati.
            Static IndiceCor As Integer = 0
            Dim Y_Inizio As Integer = FoglioStampa.PosiYIn + 180
            Dim Y_Finale As Integer = FoglioStampa.PosiYFin - 100

            ' Continuation pages start the table at PosiYIn + 115 instead of + 180. For the same
            ' Y_Finale, more rows fit on those pages.
            If NumPag > 1 Then Y_Inizio = FoglioStampa.PosiYIn + 115


            Dim TabellaDatiUtili As DataTable = TabellaDati
            Dim NumrigheTab As Integer = TabellaDati.Rows.Count
            Dim TitoloTabella As String
            ' Title printed in the header of every page of this report.
            TitoloTabella = "DOCENTI RELIGIONE  -  Dati Utili Calcolati "
            If NumPag = 1 Then
                ' First page: full header, rows from PosiYIn + 180.
                StampaInizioReportPaginaUNO(TitoloTabella, "", e)
                Dim NumRighe As Integer = CInt((FoglioStampa.PosiYFin() - 10 - (FoglioStampa.PosiYIn() + 180)) / Altezza9)
                Dim YREsid As Integer = Y_Inizio + 5
                Try
                    ' A False body result on the first page leaves the handler without touching
                    ' HasMorePages or the counters.
                    If Not (StampaCorpoDatiUtili_Calcolati(TabellaDatiUtili, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub
                    ' The note here comes from Stampa_NotaBene, drawn after the rows of each page.
                    Stampa_NotaBene(e)
                Catch exc As Exception
                    ShowError()
                End Try
            ElseIf NumPag > 1 Then
                'Se si è in pagina > 1
                Try

                    ' Continuation header for pages after the first.
                    StampaInizioReportPaginaSucc(TitoloTabella, "", e)


                    Try
                        ' On a later page, a False body result ends the document and resets both
                        ' counters before leaving, so a new print starts from the first row.
                        If Not (StampaCorpoDatiUtili_Calcolati(TabellaDatiUtili, IndiceCor, Y_Inizio, Y_Finale, e)) Then
                            e.HasMorePages = False
                            NumPag = 1
                            IndiceCor = 0
                            Exit Sub
                        End If
                        Stampa_NotaBene(e)
                    Catch exc As Exception
                        ShowError()
                    End Try
                    Dim posiYPagine As Single
                    posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                    ' First drawing of the page number, on continuation pages only.
                    e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)

                Catch exc As Exception
                    ' Drawing failures on continuation pages are reported under the caption
                    ' "Pagina2".
                    MostraErrore(exc, "Pagina2", "")
                    ShowError()
                End Try
            End If
            ' This block also numbers page 1, which the branch above does not. Pages 2 to 10 get
            ' the label from both places at the same spot, and pages after the tenth only from the
            ' branch above.
            If NumPag <= 10 Then
                Dim posiYPagine As Single
                posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)
            End If
            'Se non ci sono più righe
            If IndiceCor >= NumrigheTab Then
                ' All rows printed: end the document and reset the counters for any later
                ' rendering.
                e.HasMorePages = False
                NumPag = 1
                IndiceCor = 0
            Else
                'se ci sono altre righe.  Stampa nuova pagina
                NumPag += 1
                ' Rows remain: another page follows, with the higher starting position set at the
                ' top of this handler.
                e.HasMorePages = True
            End If

        Catch ex As Exception
            ' Outer failures are shown under the caption "Stampa Tabella".
            MostraErrore(ex, "Stampa Tabella", "")
        End Try
    End Sub
    ''' <summary>
    ''' PrintPage handler for the complete services report, printed in landscape. It follows the
    ''' same scheme as the calculated useful-data handler, including the clean ending on a failed
    ''' later page and the page-number block up to page 10, but every page starts its rows at
    ''' PosiYIn + 180.
    ''' </summary>
    Private Sub StampaServiziComplessivi_StampaPagina(ByVal sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Page counter surviving between PrintPage calls; reset when the table ends.
            Static NumPag As Integer = 1
            ' Row cursor surviving between PrintPage calls; StampaCorpoServiziComplessivi moves it
            ' forward.
            Static IndiceCor As Integer = 0
            ' Unlike the calculated useful-data report, continuation pages here keep the same
            ' starting height as page 1.
            Dim Y_Inizio As Integer = FoglioStampa.PosiYIn + 180
            Dim Y_Finale As Integer = FoglioStampa.PosiYFin - 100

            Dim TabellaDatiUtili As DataTable = TabellaDati
            Dim NumrigheTab As Integer = TabellaDati.Rows.Count
            Dim TitoloTabella As String
            ' Title used for both the first-page and continuation headers.
            TitoloTabella = "DOCENTI RELIGIONE  -  Servizi Complessivi "
            If NumPag = 1 Then
                ' Full header on page 1.
                StampaInizioReportPaginaUNO(TitoloTabella, "", e)
                Dim NumRighe As Integer = CInt((FoglioStampa.PosiYFin() - 10 - (FoglioStampa.PosiYIn() + 180)) / Altezza9)
                Dim YREsid As Integer = Y_Inizio + 5
                Try
                    ' On page 1 a False body result exits before HasMorePages is decided.
                    If Not (StampaCorpoServiziComplessivi(TabellaDatiUtili, IndiceCor, Y_Inizio, Y_Finale, e)) Then Exit Sub
                    ' Note drawn after the rows of each page.
                    Stampa_NotaBene(e)
                Catch exc As Exception
                    ShowError()
                End Try
            ElseIf NumPag > 1 Then
                'Se si è in pagina > 1
                Try

                    ' Continuation header.
                    StampaInizioReportPaginaSucc(TitoloTabella, "", e)

                    Try
                        ' A failed body on a continuation page ends the document and puts the
                        ' counters back to page 1, row 0.
                        If Not (StampaCorpoServiziComplessivi(TabellaDatiUtili, IndiceCor, Y_Inizio, Y_Finale, e)) Then
                            e.HasMorePages = False
                            NumPag = 1
                            IndiceCor = 0
                            Exit Sub
                        End If

                        Stampa_NotaBene(e)
                    Catch exc As Exception
                        ShowError()
                    End Try
                    Dim posiYPagine As Single
                    posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                    ' Continuation pages draw the page number here as well as in the block below.
                    e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)

                Catch exc As Exception
                    ' Reports drawing failures on continuation pages under the caption "Pagina2".
                    MostraErrore(exc, "Pagina2", "")
                    ShowError()
                End Try
            End If
            ' Numbers every page up to the tenth, including page 1; later pages rely on the
            ' continuation branch alone.
            If NumPag <= 10 Then
                Dim posiYPagine As Single
                posiYPagine = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                Dim posiXPagine As Integer = CInt(FoglioStampa.PosiXIn + TrasformainCentPollici(160))
                e.Graphics.DrawString("Pagina n." & NumPag, Font9B, Brushes.Black, posiXPagine, posiYPagine)
            End If
            'Se non ci sono più righe
            If IndiceCor >= NumrigheTab Then
                ' End of table: stop paging and reset for the next run.
                e.HasMorePages = False
                NumPag = 1
                IndiceCor = 0
            Else
                'se ci sono altre righe.  Stampa nuova pagina
                NumPag += 1
                ' Rows remain, so the handler will be called again for the next page.
                e.HasMorePages = True
            End If

        Catch ex As Exception
            ' Outer failures are shown under the caption "Stampa Tabella".
            MostraErrore(ex, "Stampa Tabella", "")
        End Try
    End Sub
    ''' <summary>
    ''' Draws one page of the 17-column complete services table. It lays out the columns centred on
    ''' the sheet, prints a heading row at YIN plus one row height, then prints DataRows from
    ''' IndiceCor onward until a row pushes the y position past YFIN. It returns True even when rows
    ''' remain, since the caller decides paging from IndiceCor, and False only when an exception
    ''' escapes the per-cell handling.
    ''' </summary>
    Friend Function StampaCorpoServiziComplessivi(ByVal Tabella_Dati As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        ' Data rows use a height ratio of 2, while the heading row below uses 3.
        Dim RapportoAltezzariga As Single = 2

        ' Base row height taken from Altezza8; the y steps below are multiples of it.
        Dim AltezzaRiga As Integer = CInt(Altezza8)

        Dim Basearea As Integer = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim YFinestraCor As Integer = YFIN

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Three parallel arrays share the same index: the DataTable column name, the heading text
        ' and the column width. Adding or removing a column means changing all three, and the
        ' Select Case below, in step.
        Dim NomeColonneDati() As String =
                 {"AnnoScolastico", "DataInizio", "DataFine", "Anni", "Mesi", "Giorni", "OrarioSvolto", "TitoloElementare", "TitoloMedia", "SvoltoElementare", "SvoltoMedia", "ScuolaValidaElementare", "ScuolaValidaMedia", "ServizioValidoElementare", "ServizioValidoMedia", "RagioniStrutturali", "IncaricoAnnuale"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Data Inizio", "Data Fine", "Anni", "Mesi", "Giorni", "Orario Svolto", "Possesso Titolo Element.", "Possesso Titolo Media", "Svolto Scuola Element.", "Svolto Scuola Media", "Scuola Valida Element.", "Scuola Valida Media", "Servizio Valido Element.", "Servizio Valido Media", "Ragioni Struttruali", "Incarico Annuale"}
        ' Column widths before conversion. They are converted in place below; the array literal
        ' builds a fresh array on each call, so the conversion does not build up from page to
        ' page.
        Dim LunghezzeTestoIniziali() As Integer =
                    {20, 20, 20, 10, 10, 10, 12, 15, 15, 15, 15, 15, 15, 15, 15, 15, 15}

        ' PaperSize reports the sheet in portrait terms, in hundredths of an inch, whatever the
        ' orientation.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        ' In landscape, the horizontal room is the paper height, so the two are swapped before the
        ' table is centred.
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Each width passes through TrasformainCentPollici and is added to the total table width
        ' in the same units as the paper size.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Left offset that centres the table. Example: a sheet 1169 wide holding columns that
        ' total 969 gives (1169 - 969) / 2 = 100.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' When the columns are wider than the sheet, the negative offset is passed through
        ' TrasformainCentPollici once more instead of being used as is.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        ' X position of each column: the offset plus the widths of all earlier columns.
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            ' Example: with offset 100 and converted widths 79, 79 and 79, the first three columns
            ' start at 100, 179 and 258.
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        Dim PosiRettangolo As Integer = 1
        ' The heading row sits one row height below YIN.
        Dim Posi_Y As Integer = YIN + AltezzaRiga

        ' One boxed, centred heading cell per column, all on the same y.
        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Headings use a ratio of 3, which leaves room for the two-word captions.
                .RapportoAltezzaRiga = 3
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = Posi_Y
            End With
            ' StampaTestoCor draws the cell from the descriptor, using the position, width, font,
            ' pen and alignment set above.
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        ' Moves below the heading by 1.5 times two row heights, that is three base heights.
        ' Example: with Altezza8 of 14, the first data row sits 42 units below the heading's y.
        Posi_Y = CInt(Posi_Y + AltezzaRiga * RapportoAltezzariga * 1.5)
        'Scrive le righe
        PosiRettangolo += 1
        Try
            ' Formatting shared by all data cells is set once. Each cell then overwrites only
            ' text, name, width, alignment and position on the reused descriptor.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Stops when the table is exhausted or, further down, when the page is full. An
                ' empty table prints only the heading row and returns True.
                Do Until IndiceCor >= Tabella_Dati.Rows.Count

                    ' IndiceCor points at the next unprinted row; it carries over from the
                    ' previous page through the caller's static variable.
                    Dim RigaDati As DataRow = Tabella_Dati.Rows(IndiceCor)
                    'Scrive i dati nella pagina  
                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Cells are centred unless the column type below sets a different
                        ' alignment.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Center
                        Try
                            Select Case I
                                Case 0
                                    ' The school year is printed as stored.
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1, 2
                                    ' Start and end dates appear in the current culture's short
                                    ' date format. A value that is DBNull or not a date throws,
                                    ' and that cell is left blank.
                                    Dim MyData As DateTime = CDate(RigaDati.Item(NomeColonneDati(I)))
                                    .Testo = MyData.ToShortDateString
                                Case 3, 4, 5
                                    ' Years, months and days are shown right-aligned, without
                                    ' decimals and with culture group separators; e.g. 1234
                                    ' becomes "1,234" under en-US.
                                    Dim MyIntero As Decimal = CDec(RigaDati.Item(NomeColonneDati(I)))
                                    .Testo = MyIntero.ToString("N0")
                                    AllineamentoTestoCorrente = StringAlignment.Far
                                Case 6
                                    ' The hours worked keep one decimal, for example 18.5 stays
                                    ' "18.5" under en-US.
                                    Dim MyDecimal As Decimal = CDec(RigaDati.Item(NomeColonneDati(I)))
                                    .Testo = MyDecimal.ToString("N1")
                                    AllineamentoTestoCorrente = StringAlignment.Far
                                Case 7 To 17
                                    ' Columns 7 onward are flags printed as "SI" or "NO"; a DBNull
                                    ' throws in CBool and leaves the cell empty.
                                    Dim myBool As Boolean = CBool(RigaDati.Item(NomeColonneDati(I)))
                                    Select Case myBool
                                        Case True
                                            .Testo = "SI"
                                        Case False
                                            .Testo = "NO"
                                    End Select
                                    AllineamentoTestoCorrente = StringAlignment.Center
                                Case Else
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                            End Select
                            .Nome = NomeColonneDati(I)
                            .RapportoAltezzaRiga = RapportoAltezzariga
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = Posi_Y
                            ' Drawing happens inside the per-cell Try. A conversion error skips
                            ' only the drawing of that cell, and the row still advances.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception
                        End Try
                    Next
                    PosiRettangolo += 1
                    ' The row counts as printed even if some of its cells failed, so the next page
                    ' never repeats it.
                    IndiceCor += 1
                    ' Rows advance by two base heights, matching RapportoAltezzariga.
                    Posi_Y = CInt(Posi_Y + AltezzaRiga * RapportoAltezzariga)

                    ' The check comes after the row is drawn, so a row starting at or just above
                    ' YFIN is still printed on this page.
                    If Posi_Y > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' Only exceptions outside the per-cell Try reach here; the caller treats False as a
            ' reason to stop this page.
            StampaCorpoServiziComplessivi = False
            Exit Function
        End Try
        ' True means no error escaped; whether rows remain is read from IndiceCor, not from this
        ' value.
        StampaCorpoServiziComplessivi = True
    End Function
    ''' <summary>
    ''' Draws one landscape page of the 13-column calculated useful-data table. It uses the same
    ''' centring, heading and row-loop scheme as StampaCorpoServiziComplessivi, with its own columns
    ''' and an alignment that defaults to right.
    ''' </summary>
    Private Function StampaCorpoDatiUtili_Calcolati(ByVal Tabella_Dati As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        'Stampa corpo
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 2
        ' Base height from Altezza8; the heading sits one base height down, and rows step by two.
        Dim AltezzaRiga As Integer = CInt(Altezza8)
        Dim Basearea As Integer = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim NumColonneTesto As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer = YFIN
        Dim RigheContate As Integer
        Dim PosiY As Integer

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Data column names, heading captions and widths are matched by index; the two 50-wide
        ' columns hold free text.
        Dim NomeColonneDati() As String =
                 {"C_AnnoScolastico", "C_Mansione", "OrarioSvolto", "GiorniComplessivi", "GiorniTotIncarichi", "MesiUtili_Scatti", "MesiUtili_Carriera", "Scuola_Valida", "RagioniStrutturali", "PossessoTitolo", "AnnoValido_Carriera", "AnnoValido_Scatti", "C_Motivazione"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Mansione", "Orario Svolto", "Giorni Totali", "Giorni Incarichi", "Mesi Utili Scatti", "Mesi Utili Carriera", "Scuola Valida", "Ragioni Strutt.", "Poss. Titolo", "Anno Utile Carriera", "Anno Utile Scatti", "Nota"}
        Dim LunghezzeTestoIniziali() As Integer =
                    {20, 50, 12, 12, 12, 12, 12, 12, 12, 12, 12, 12, 50}

        ' Sheet size in portrait terms; orientation is handled just below.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        ' Landscape swaps in the paper height as the available width, since PaperSize itself is
        ' not rotated.
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Converts each width in place and builds the total used for centring.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Half of the unused width becomes the left offset, which centres the table on the sheet.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' A negative offset, from a table wider than the sheet, is passed through
        ' TrasformainCentPollici again.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        ' Cumulative widths give each column's left edge, starting from the centring offset.
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        PosiRettangolo = 1
        ' Heading row placed one base height below the requested top.
        PosiY = YIN + AltezzaRiga


        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Ratio 3 for the heading cells, against 2 for data rows.
                .RapportoAltezzaRiga = 3
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            ' Each heading cell is boxed and centred over its column.
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga * 1.5)

        PosiRettangolo += 1
        Try
            ' Common look of the data cells set once on the reused descriptor.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Continues until all rows are printed or the page is full.
                Do Until IndiceCor >= Tabella_Dati.Rows.Count
                    'Scrive i dati nella pagina  
                    Dim RigaDati As DataRow = Tabella_Dati.Rows(IndiceCor)

                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Alignment defaults to right for any column the Select Case does not
                        ' change.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Far
                        Try
                            Select Case I
                                Case 0
                                    ' The school year is centred.
                                    AllineamentoTestoCorrente = StringAlignment.Center
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1, 12
                                    ' Duty and note, the two wide text columns, are left-aligned.
                                    AllineamentoTestoCorrente = StringAlignment.Near
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 2 To 6
                                    ' Hours, days and months print as whole numbers; e.g. 12.6
                                    ' becomes "13", since "N0" rounds.
                                    Dim MiInteri As Decimal = CDec(RigaDati.Item(NomeColonneDati(I)))
                                    .Testo = MiInteri.ToString("N0")
                                    AllineamentoTestoCorrente = StringAlignment.Far
                                Case 7 To 11
                                    ' Columns 7 to 11 are flags shown as "SI" or "NO", centred.
                                    Dim myBool As Boolean = CBool(RigaDati.Item(NomeColonneDati(I)))
                                    Select Case myBool
                                        Case True
                                            .Testo = "SI"
                                        Case False
                                            .Testo = "NO"
                                    End Select
                                    AllineamentoTestoCorrente = StringAlignment.Center
                                Case Else
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString

                            End Select
                            .Nome = NomeColonneDati(I)
                            .RapportoAltezzaRiga = RapportoAltezzariga
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = PosiY
                            ' Drawn inside the per-cell Try, so a failed conversion leaves that
                            ' cell blank and the rest of the row still prints.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception

                        End Try
                    Next
                    PosiRettangolo += 1
                    ' Advances the caller's cursor; rows with blank cells are not retried.
                    IndiceCor += 1
                    PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga)
                    ' Stops after the first row drawn past YFIN; the next page starts at the row
                    ' after it.
                    If PosiY > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' Reached only when an error escapes the row loop itself.
            StampaCorpoDatiUtili_Calcolati = False
            Exit Function
        End Try
        StampaCorpoDatiUtili_Calcolati = True
    End Function
    ''' <summary>
    ''' Draws one page of the 14-column recalculated pre-role services table. It uses the same
    ''' centring, heading and row-loop scheme as the other body routines, with cells right-aligned
    ''' unless the Select Case says otherwise.
    ''' </summary>
    Private Function StampaCorpoServizioPreRuoloRicalcolato(ByVal Tabella_Dati As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 2
        ' Base height from Altezza8; rows step by twice this.
        Dim AltezzaRiga As Integer = CInt(Altezza8)
        Dim Basearea As Integer = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim NumColonneTesto As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer = YFIN
        Dim RigheContate As Integer
        Dim PosiY As Integer

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Index-matched column names, captions and widths, from school year through to the total
        ' days between the dates.
        Dim NomeColonneDati() As String =
                 {"C_AnnoScolastico", "C_Mansione", "DataInizio", "DataFine", "OrarioSvolto_Totale", "OrarioSvolto_Incarico", "Mesi", "Giorni", "PossessoTitolo", "RagioniStrutturali", "Scuola_Valida", "Valido_Scatti", "Valido_carriera", "GiorniTotali_TraLedate"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Mansione", "Data Inizio", "Data Fine", "Ore Totali", "Ore incar.", "Mesi", "Gior", "Pos  Tit.", "Rag. Strut", "Scuo Val", "Utile Scatti", "Utile Carr.", "Giorni Totali"}
        Dim LunghezzeTestoIniziali() As Integer =
                    {16, 40, 16, 16, 8, 8, 8, 8, 10, 10, 10, 10, 10, 10}

        ' Orientation-independent paper size, swapped below when printing in landscape.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Converted widths and their total, used to centre the table.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Left offset that centres the table; e.g. a sheet 827 wide with columns totalling 727
        ' gives 50.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' A table wider than the sheet makes the offset negative; it then goes through
        ' TrasformainCentPollici again.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        ' Each column's left edge is the previous edge plus the previous width.
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        PosiRettangolo = 1
        ' Heading row drawn one base height below YIN.
        PosiY = YIN + AltezzaRiga


        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Heading cells use ratio 3 and centred text.
                .RapportoAltezzaRiga = 3
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga * 1.5)

        PosiRettangolo += 1
        Try
            ' Shared cell formatting set once before the loop.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Stops at the end of the table or when the page is full.
                Do Until IndiceCor >= Tabella_Dati.Rows.Count
                    'Scrive i dati nella pagina  
                    Dim RigaDati As DataRow = Tabella_Dati.Rows(IndiceCor)

                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Right alignment by default, which covers the numeric and school-year
                        ' columns.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Far
                        Try
                            Select Case I
                                Case 0, 4, 5, 6, 7, 13
                                    ' School year, hours, months, days and total days are printed
                                    ' exactly as stored, without number formatting.
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                    ' Only the duty column is left-aligned.
                                    AllineamentoTestoCorrente = StringAlignment.Near
                                Case 2, 3
                                    Dim MyData As DateTime = CDate(RigaDati.Item(NomeColonneDati(I)))
                                    ' Start and end dates in the current culture's short date
                                    ' format; a non-date value leaves the cell blank.
                                    .Testo = MyData.ToShortDateString
                                Case 8 To 12
                                    ' Five flag columns rendered as "SI" or "NO".
                                    Dim myBool As Boolean = CBool(RigaDati.Item(NomeColonneDati(I)))
                                    Select Case myBool
                                        Case True
                                            .Testo = "SI"
                                        Case False
                                            .Testo = "NO"
                                    End Select
                            End Select
                            .Nome = NomeColonneDati(I)
                            .RapportoAltezzaRiga = RapportoAltezzariga
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = PosiY
                            ' Conversion errors are swallowed per cell, so a bad cell leaves a gap
                            ' but not a broken page.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception

                        End Try
                    Next
                    PosiRettangolo += 1
                    ' Advances the shared cursor so the next page starts at the following row.
                    IndiceCor += 1
                    PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga)
                    ' The row that crosses YFIN is still drawn; the loop stops right after it.
                    If PosiY > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' False only for errors escaping the loop; the handler then skips the rest of the
            ' page.
            StampaCorpoServizioPreRuoloRicalcolato = False
            Exit Function
        End Try
        StampaCorpoServizioPreRuoloRicalcolato = True
    End Function
    ''' <summary>
    ''' Draws one portrait page of the 12-column services-performed table. AltezzaRiga already
    ''' includes the ratio of 2, so rows step by AltezzaRiga itself and the heading gap is 1.1 row
    ''' heights. Like the others, it advances IndiceCor by reference and leaves paging to the
    ''' caller.
    ''' </summary>
    Friend Function StampaCorpoServiviPrestati(ByVal DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 2
        ' Example: with Altezza8 of 14 this is 28, the full step between data rows.
        Dim AltezzaRiga As Integer = CInt(Altezza8 * RapportoAltezzariga)
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer = YFIN
        Dim RigheContate As Integer
        Dim PosiY As Integer

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Column names, captions and widths are matched by index, from school year through to
        ' total days between the two dates.
        Dim NomeColonneDati() As String =
                 {"AnnoScolastico", "C_Nomina", "C_Mansione", "DataInizio", "DataFine", "OrarioSvolto", "C_Scuola", "Mesi", "Giorni", "PossessoTitolo", "C_ScuolaValida", "GiorniComplessiviTraleDueDate"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Nomina", "Mansione", "Data Inizio", "Data Fine", "Ore Fatte", "Scuola", "Mesi", "Gior", "Pos Tit", "Scuo Val", "Giorni Totali"}
        Dim LunghezzeTestoIniziali() As Integer =
                    {16, 31, 38, 16, 16, 8, 22, 8, 8, 8, 8, 9}

        ' Portrait paper size, swapped below if the document is landscape.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Converts widths in place for this call only; the array literal is rebuilt every time the
        ' function runs.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Centring offset: half of the width left over beside the table.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' When the table is wider than the sheet, the negative offset is converted again rather
        ' than used directly.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        ' Running sum of widths gives each column's left edge.
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        PosiRettangolo = 1
        ' With the doubled AltezzaRiga, the heading sits two base heights below YIN.
        PosiY = YIN + AltezzaRiga


        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' This table's headings use ratio 2.5 rather than 3.
                .RapportoAltezzaRiga = 2.5
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * 1.1)

        PosiRettangolo += 1
        Try
            ' Font, pens and box style set once; the height ratio of 2 is also set only here and
            ' applies to all rows.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Prints until the table ends or the page is full; an empty table yields only
                ' headings.
                Do Until IndiceCor >= DatiPreRuolo.Rows.Count
                    'Scrive i dati nella pagina  
                    Dim RigaDati As DataRow = DatiPreRuolo.Rows(IndiceCor)
                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Centred unless the column type below changes it.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Center

                        Try
                            Select Case I
                                Case 0, 5, 7, 8, 11
                                    ' Year, hours, months, days and total days are shown centred
                                    ' and unformatted.
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1, 2, 6
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                    ' Appointment, duty and school columns are left-aligned text.
                                    AllineamentoTestoCorrente = StringAlignment.Near
                                Case 3, 4
                                    Dim MyData As DateTime = CDate(RigaDati.Item(NomeColonneDati(I)))
                                    ' Dates in the current culture's short format.
                                    .Testo = MyData.ToShortDateString
                                Case 9, 10
                                    ' Title held and valid school print as "SI" or "NO".
                                    Dim myBool As Boolean = CBool(RigaDati.Item(NomeColonneDati(I)))
                                    Select Case myBool
                                        Case True
                                            .Testo = "SI"
                                        Case False
                                            .Testo = "NO"
                                    End Select
                            End Select
                            .Nome = NomeColonneDati(I)
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = PosiY
                            ' A failing cell is skipped and the remaining cells of the row still
                            ' print.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception

                        End Try
                    Next
                    PosiRettangolo += 1
                    ' The cursor advances even if some cells were blank.
                    IndiceCor += 1
                    ' Moves down one full row height.
                    PosiY = CInt(PosiY + AltezzaRiga)
                    ' Page-full check after each row; the caller decides on a further page from
                    ' IndiceCor.
                    If PosiY > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' False only when an error escapes the row loop.
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws one portrait page of the six-column deducted-services table: school year, dates, note,
    ''' months and days. It uses the same heading spacing and row stepping as
    ''' StampaCorpoServiviPrestati.
    ''' </summary>
    Friend Function StampaCorpoServiziDetratti(ByVal TabellaDati As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 2
        ' Row step of two base heights, used for the heading offset and for each row.
        Dim AltezzaRiga As Integer = CInt(Altezza8 * RapportoAltezzariga)
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer = YFIN
        Dim RigheContate As Integer
        Dim PosiY As Integer

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Index-matched column names, captions and widths; the 50-wide note column takes most of
        ' the room.
        Dim NomeColonneDati() As String =
                 {"AnnoScolastico", "DataInizio", "DataFine", "C_Motivazione", "Mesi", "Giorni"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Data Inizio", "Data Fine", "Nota", "Mesi", "Gior"}
        Dim LunghezzeTestoIniziali() As Integer =
                    {16, 16, 16, 50, 9, 9}

        ' Paper size before orientation; the landscape case swaps in the height.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Converted widths and their sum for centring.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Example: a sheet 827 wide holding columns that total 527 leaves 300, so the table starts
        ' 150 from the left.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' A negative offset, from a table wider than the sheet, is converted once more.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        ' Left edge of each column from the offset and the earlier widths.
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        PosiRettangolo = 1
        ' Heading one full row height below YIN.
        PosiY = YIN + AltezzaRiga


        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Headings use ratio 2.5, centred.
                .RapportoAltezzaRiga = 2.5
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * 1.1)

        PosiRettangolo += 1
        Try
            ' Shared formatting and ratio 2 set once for every data cell.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Loops over the remaining rows until the table ends or the page is full.
                Do Until IndiceCor >= TabellaDati.Rows.Count
                    'Scrive i dati nella pagina  
                    Dim RigaDati As DataRow = TabellaDati.Rows(IndiceCor)
                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Centred by default; only the note is left-aligned.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Center

                        Try
                            Select Case I
                                Case 0, 4, 5, 6
                                    ' Year, months and days are printed as stored.
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1, 2
                                    Dim MyData As DateTime = CDate(RigaDati.Item(NomeColonneDati(I)))
                                    ' Start and end dates in short date form; bad values leave the
                                    ' cell blank.
                                    .Testo = MyData.ToShortDateString
                                Case 3

                                    ' The note text is left-aligned in its wide column.
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                    AllineamentoTestoCorrente = StringAlignment.Near
                            End Select
                            .Nome = NomeColonneDati(I)
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = PosiY
                            ' Cell errors are swallowed here, so one bad value does not stop the
                            ' row.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception

                        End Try
                    Next
                    PosiRettangolo += 1
                    ' Next unprinted row for the following page or loop pass.
                    IndiceCor += 1
                    PosiY = CInt(PosiY + AltezzaRiga)
                    ' Stops once the y position passes YFIN, after drawing the row that crossed
                    ' it.
                    If PosiY > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' Only errors escaping the loop turn the result into False.
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws one landscape page of the 13-column supplied useful-data table. The layout matches
    ''' StampaCorpoDatiUtili_Calcolati, but reads a partly different set of data columns, such as
    ''' C_ScuolaValida and AnnoUtile_Carriera.
    ''' </summary>
    Private Function StampaCorpoDatiUtili_Forniti(ByVal Tabella_Dati As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean

        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 2
        ' Base row height; the heading is one base height below YIN, and rows step by two.
        Dim AltezzaRiga As Integer = CInt(Altezza8)
        Dim Basearea As Integer = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim NumColonneTesto As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer = YFIN
        Dim RigheContate As Integer
        Dim PosiY As Integer

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Index-matched column names, captions and widths; duty and note are the wide text
        ' columns.
        Dim NomeColonneDati() As String =
                 {"C_AnnoScolastico", "C_Mansione", "OrarioSvolto", "GiorniComplessivi", "GiorniTotIncarichi", "MesiUtili_Scatti", "MesiUtili_Carriera", "C_ScuolaValida", "RagioniStrutturali", "PossessoTitolo", "AnnoUtile_Carriera", "AnnoUtile_Scatti", "C_Motivazione"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Mansione", "Orario Svolto", "Giorni Totali", "Giorni Incarichi", "Mesi Utili Scatti", "Mesi Utili Carriera", "Scuola Valida", "Ragioni Strutt.", "Poss. Titolo", "Anno Utile Carriera", "Anno Utile Scatti", "Nota"}
        Dim LunghezzeTestoIniziali() As Integer =
                    {20, 50, 12, 12, 12, 12, 12, 12, 12, 12, 12, 12, 50}

        ' Paper size in portrait terms; landscape swaps in the height as the usable width.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Converts the widths of this call and sums them for centring.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Left offset that centres the table, e.g. (1169 - 969) / 2 = 100 on a landscape sheet
        ' 1169 wide.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' A negative offset is converted again instead of being used directly.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        ' Left edges from the offset and the cumulative widths.
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        PosiRettangolo = 1
        ' Heading row one base height below YIN.
        PosiY = YIN + AltezzaRiga


        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Heading ratio 3, centred captions.
                .RapportoAltezzaRiga = 3
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga * 1.5)

        PosiRettangolo += 1
        Try
            ' Formatting common to all data cells, set once.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Stops at the end of the table or when a row passes YFIN.
                Do Until IndiceCor >= Tabella_Dati.Rows.Count
                    'Scrive i dati nella pagina  
                    Dim RigaDati As DataRow = Tabella_Dati.Rows(IndiceCor)

                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Cells are right-aligned unless the Select Case sets otherwise.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Far
                        Try
                            Select Case I
                                Case 0
                                    ' School year centred.
                                    AllineamentoTestoCorrente = StringAlignment.Center
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1, 12
                                    ' Duty and note are left-aligned free text.
                                    AllineamentoTestoCorrente = StringAlignment.Near
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 2 To 6
                                    ' Columns 2 to 6 print as whole numbers with group separators,
                                    ' right-aligned.
                                    Dim MiInteri As Decimal = CDec(RigaDati.Item(NomeColonneDati(I)))
                                    .Testo = MiInteri.ToString("N0")
                                    AllineamentoTestoCorrente = StringAlignment.Far
                                Case 7 To 11
                                    ' Columns 7 to 11 print as centred "SI"/"NO"; a DBNull leaves
                                    ' the cell empty.
                                    Dim myBool As Boolean = CBool(RigaDati.Item(NomeColonneDati(I)))
                                    Select Case myBool
                                        Case True
                                            .Testo = "SI"
                                        Case False
                                            .Testo = "NO"

                                    End Select
                                    AllineamentoTestoCorrente = StringAlignment.Center

                                Case Else
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString

                            End Select
                            .Nome = NomeColonneDati(I)
                            .RapportoAltezzaRiga = RapportoAltezzariga
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = PosiY
                            ' A per-cell failure skips only that cell's drawing.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception

                        End Try
                    Next
                    PosiRettangolo += 1
                    ' The shared cursor moves on regardless of cell failures.
                    IndiceCor += 1
                    PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga)
                    ' The page is full once a drawn row pushes the position past YFIN.
                    If PosiY > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' False is returned only for errors outside the per-cell Try.
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws one page of a 13-column pre-role services table with the same heading and row spacing
    ''' as StampaCorpoServiviPrestati. Instead of centring, it starts the first column at a fixed
    ''' offset of TrasformainCentPollici(7), whatever the paper size or orientation.
    ''' </summary>
    Friend Function EldazaStampaCorpoServivioPreRuoloRicalcolato(ByVal DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 2
        ' Full row step of two base heights, used for the heading offset and for each row.
        Dim AltezzaRiga As Integer = CInt(Altezza8 * RapportoAltezzariga)
        Dim Basearea As Integer = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim NumColonneTesto As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer = YFIN
        Dim RigheContate As Integer
        Dim PosiY As Integer


        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        ' Column names, captions and widths matched by index; this set includes the school and
        ' omits the hours-by-appointment and total-days columns.
        Dim NomeColonneDati() As String =
                 {"C_AnnoScolastico", "C_Mansione", "DataInizio", "DataFine", "OrarioSvolto", "Scuola", "Mesi", "Giorni", "PossessoTitolo", "RagioniStrutturali", "Scuola_Valida", "Valido_Scatti", "Valido_carriera"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Mansione", "Data Inizio", "Data Fine", "Ore Fatte", "Scuola", "Mesi", "Gior", "Pos Tit", "Rag. Strut", "Scuo Val", "Utile Scatti", "Utile Carr."}
        Dim LunghezzeTestoIniziali() As Integer =
                    {16, 40, 16, 16, 8, 20, 8, 8, 10, 10, 10, 10, 10}

        ' Converts the widths in place; no total is needed, since the table is not centred.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
        Next

        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        ' Fixed left edge for the first column, independent of the sheet width.
        LunghezzeTesto(0) = CInt(TrasformainCentPollici(7))
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            ' Each further column starts where the previous one ends.
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        PosiRettangolo = 1
        ' Heading one full row height below YIN.
        PosiY = YIN + AltezzaRiga


        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Headings use ratio 2.5.
                .RapportoAltezzaRiga = 2.5
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            StampaTestoCor(TestoTabella, e)
            PosiRettangolo += 1
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * 1.1)

        PosiRettangolo += 1
        Try
            ' Cell formatting and ratio 2 set once for all rows.
            With RigaTabella
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = RapportoAltezzariga

                ' Prints remaining rows until the table ends or the page is full.
                Do Until IndiceCor >= DatiPreRuolo.Rows.Count
                    'Scrive i dati nella pagina  
                    Dim RigaDati As DataRow = DatiPreRuolo.Rows(IndiceCor)
                    For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                        ' Centred by default; only the duty column is left-aligned.
                        Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Center

                        Try
                            Select Case I
                                Case 0, 4, 5, 6, 7
                                    ' Year, hours, school, months and days are printed as stored.
                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                Case 1

                                    .Testo = RigaDati.Item(NomeColonneDati(I)).ToString
                                    AllineamentoTestoCorrente = StringAlignment.Near
                                Case 2, 3
                                    Dim MyData As DateTime = CDate(RigaDati.Item(NomeColonneDati(I)))
                                    ' Start and end dates in short date form.
                                    .Testo = MyData.ToShortDateString
                                Case 8 To 12
                                    ' Columns 8 to 12 are flags shown as "SI"/"NO".
                                    Dim myBool As Boolean = CBool(RigaDati.Item(NomeColonneDati(I)))
                                    Select Case myBool
                                        Case True
                                            .Testo = "SI"
                                        Case False
                                            .Testo = "NO"
                                    End Select

                            End Select
                            .Nome = NomeColonneDati(I)
                            .Larghezza = LunghezzeTestoIniziali(I)
                            .LarghezzaF = LunghezzeTestoIniziali(I)
                            .AllineamentoF = AllineamentoTestoCorrente
                            .AllineamentoCor = AllineamentoTestoCorrente
                            .PosiX = LunghezzeTesto(I)
                            .PosiY = PosiY
                            ' Failures are caught per cell, leaving that cell blank.
                            StampaTestoCor(RigaTabella, e)
                        Catch ex As Exception

                        End Try
                    Next

                    PosiRettangolo += 1
                    ' Advances the caller's cursor for the next row or page.
                    IndiceCor += 1
                    PosiY = CInt(PosiY + AltezzaRiga)
                    ' Page-full check after each drawn row.
                    If PosiY > YFIN Then Exit Do
                Loop
            End With
        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' Only errors escaping the loop return False.
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws one page of a nine-column useful-data table. Rows are taller than the heading: 1.5
    ''' base heights for the heading step, then 3.2 for each data row. The Select Case is keyed on I
    ''' - 1, so each case label refers to the column after it, and every descriptor field is set on
    ''' every cell.
    ''' </summary>
    Friend Function EldazaStampaCorpoDatiUtili_Forniti(ByVal _DatiUtiliPreRuolo As DataTable, ByRef IndiceCor As Integer, ByRef YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional ByRef _PosiYCor As Integer = 0, Optional ByRef _PosiX0 As Integer = 0) As Boolean
        Dim TestoTabella As TipoDatiStampa
        Dim RigaTabella As TipoDatiStampa
        Dim RapportoAltezzariga As Single = 1.5
        ' Heading step: 1.5 base heights, e.g. 21 when Altezza8 is 14.
        Dim AltezzaRiga As Integer = CInt(Altezza8 * RapportoAltezzariga)
        Dim PosIn As Point
        Dim PosFIn As Integer
        Dim PosiTesto As Integer
        Dim PosTesto As Integer
        Dim NumRighe As Integer
        Dim NumRighePerArea As Integer
        Dim NumColonneTesto As Integer
        Dim PosiRettangolo As Integer
        Dim YFinestraCor As Integer
        Dim RigheContate As Integer
        Dim PosiY As Integer
        Dim PosiX As Integer

        PosIn = New Point(VbStampaFunzioni.FoglioStampa.PosiXIn, VbStampaFunzioni.FoglioStampa.PosiYIn)
        PosFIn = VbStampaFunzioni.FoglioStampa.PosiXFIn
        PosiY = VbStampaFunzioni.FoglioStampa.PosiYFin
        ' Column names, captions and widths matched by index; the 60-wide last column holds the
        ' note.
        Dim NomeColonneDati() As String =
                 {"C_AnnoScolastico", "C_Mansione", "GiorniComplessivi", "PossessoTitolo", "C_ScuolaValida", "ValidoCarriera", "AnnoUtile_Carriera", "MesiUtili_Carriera", "C_Motivazione"}
        Dim NomeColonneIntestazione() As String =
                 {"Anno Scolastico", "Mansione", "Giorni Totali", "Poss. Titolo", "Scuola valida", "Valido Carriera", "Anno Utile", "Mesi Utili", "Nota"}
        Dim LunghezzeTestoIniziali() As Integer =
                    {18, 50, 10, 10, 10, 10, 10, 10, 60}

        ' Paper size before orientation; landscape swaps in the height as the usable width.
        Dim LarghezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
        Dim AltezzaFoglio As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
        Dim DaVerticaleAOrizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
        If DaVerticaleAOrizzontale = True Then
            LarghezzaFoglio = AltezzaFoglio
        End If
        Dim LarghezzaTotale As Integer = 0
        ' Converted widths and their total, used for centring.
        For I As Integer = 0 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTestoIniziali(I) = TrasformainCentPollici(LunghezzeTestoIniziali(I))
            LarghezzaTotale += LunghezzeTestoIniziali(I)
        Next

        ' Half the leftover width centres the table on the sheet.
        Dim LarghezzaDisp As Integer = CInt((LarghezzaFoglio - LarghezzaTotale) / 2)

        ' A negative offset, from a table wider than the sheet, is converted again.
        If LarghezzaDisp < 0 Then
            LarghezzaDisp = TrasformainCentPollici(LarghezzaDisp)
        End If
        Dim LunghezzeTesto(LunghezzeTestoIniziali.Count - 1) As Integer
        LunghezzeTesto(0) = LarghezzaDisp
        ' Column left edges from the offset and the cumulative widths.
        For I As Integer = 1 To LunghezzeTestoIniziali.Count - 1
            LunghezzeTesto(I) = LunghezzeTesto(I - 1) + LunghezzeTestoIniziali(I - 1)
        Next

        ' The heading row is placed one heading step below YIN.
        PosiY = YIN + AltezzaRiga
        'Intestazione
        For I As Integer = 0 To NomeColonneIntestazione.Count - 1
            With TestoTabella
                .Nome = "Nome"
                .Testo = NomeColonneIntestazione(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Heading cells use ratio 2 with centred text.
                .RapportoAltezzaRiga = 2
                .Larghezza = LunghezzeTestoIniziali(I)
                .LarghezzaF = LunghezzeTestoIniziali(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = LunghezzeTesto(I)
                .PosiY = PosiY
            End With
            StampaTestoCor(TestoTabella, e)
        Next

        'Scrive le righe
        PosiY = CInt(PosiY + AltezzaRiga * RapportoAltezzariga)
        ' From here the rows use a ratio of 3.2, so each row is about 45 units high when Altezza8
        ' is 14.
        RapportoAltezzariga = 3.2
        AltezzaRiga = CInt(Altezza8 * RapportoAltezzariga)

        Try

            ' Prints rows until the table ends or a row passes YFIN.
            Do Until IndiceCor >= _DatiUtiliPreRuolo.Rows.Count
                'Scrive i dati nella pagina  
                Dim Riga As DataRow = _DatiUtiliPreRuolo.Rows(IndiceCor)
                For I As Integer = 0 To NomeColonneIntestazione.Count - 1
                    ' Centred unless the shifted case below chooses left alignment.
                    Dim AllineamentoTestoCorrente As StringAlignment = StringAlignment.Center
                    Try
                        ' Keyed on I - 1. Column 0, the school year, hits Case Else; column 1,
                        ' duty, and column 8, note, hit cases 0 and 7 and are left-aligned.
                        ' Columns 3 to 6 hit cases 2 to 5 and print "SI"/"NO"; columns 2 and 7 are
                        ' printed as stored.
                        Select Case I - 1
                            Case 0, 7
                                RigaTabella.Testo = Riga.Item(NomeColonneDati(I)).ToString
                                AllineamentoTestoCorrente = StringAlignment.Near
                            Case 1
                                RigaTabella.Testo = Riga.Item(NomeColonneDati(I)).ToString
                            Case 2 To 5
                                ' Title held, valid school, valid for career and useful career
                                ' year are treated as flags.
                                Dim myBool As Boolean = CBool(Riga.Item(NomeColonneDati(I)))
                                Select Case myBool
                                    Case True
                                        RigaTabella.Testo = "SI"
                                    Case False
                                        RigaTabella.Testo = "NO"
                                End Select
                            Case 6
                                RigaTabella.Testo = Riga.Item(NomeColonneDati(I)).ToString
                            Case Else
                                RigaTabella.Testo = Riga.Item(NomeColonneDati(I)).ToString
                        End Select
                        RigaTabella.Nome = NomeColonneDati(I)
                        RigaTabella.Font = Font8
                        RigaTabella.Coloretesto = Brushes.Black
                        RigaTabella.PennaRettangolo = PennaCor
                        RigaTabella.PennaTesto = PennaCor
                        RigaTabella.ColoreRettangolo = Brushes.Black
                        RigaTabella.ColoraRettangolo = False
                        RigaTabella.DisegnaRettangolo = True
                        RigaTabella.RapportoAltezzaRiga = RapportoAltezzariga
                        ' The row height is passed explicitly here, along with the 3.2 ratio,
                        ' unlike the other body routines.
                        RigaTabella.Altezza = AltezzaRiga
                        RigaTabella.Larghezza = LunghezzeTestoIniziali(I)
                        RigaTabella.LarghezzaF = LunghezzeTestoIniziali(I)
                        RigaTabella.AllineamentoCor = AllineamentoTestoCorrente
                        RigaTabella.PosiX = LunghezzeTesto(I)
                        RigaTabella.PosiY = PosiY
                        ' Each cell is drawn inside its own Try, so one failed conversion leaves
                        ' just that cell empty.
                        StampaTestoCor(RigaTabella, e)
                    Catch ex As Exception
                    End Try
                Next
                ' Advances the caller's cursor past the printed row.
                IndiceCor += 1
                ' Steps down by the taller data-row height set after the heading.
                PosiY = CInt(PosiY + AltezzaRiga)
                ' Stops after the first row whose next position lies past YFIN.
                If PosiY > YFIN Then Exit Do
            Loop


        Catch ex As Exception
            MostraErrore(ex, "", "")
            ' False only when an error escapes the row loop; otherwise the caller reads progress
            ' from IndiceCor.
            Return False
        End Try
        Return True


    End Function

End Class
