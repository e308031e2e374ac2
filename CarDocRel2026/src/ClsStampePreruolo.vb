' Builds print previews of pre-role service data for the person held in DatiAnagrafe, drawing
' every page through PrintPage handlers attached to the inherited StampaTabella document. Setting
' Nometabella picks one handler by report name and copies the printer and page settings from
' DocumentoCampione. It then opens frmAnteprima modally and stores the outcome in
' StampaEffettuata. Each multi-page handler draws a header, full on page 1 and short afterwards,
' then calls a body routine that prints rows of TabellaDati from a row index it advances by
' reference until the page is full. The handlers keep that index and the page count in Static
' locals and reset both once every row is printed, so printing the same preview again starts from
' page 1.
Imports CarDocRel_2026.VbAvvioCarriera
Imports CarDocRel_2026.VBGenerali
Imports System.Drawing.Printing

''' <summary>
''' StampaTabella, DocumentoCampione, FoglioStampa, TabellaDati, the fonts, PennaCor,
''' StampaTestoCor, StampaLinea and the error helpers are not declared in this class; every method
''' here reads them as shared state rather than receiving them as parameters.
''' </summary>
Public Class ClsStampePreruolo
    Inherits CarDocRel_2026.ClsStampa_DatiGenerali
    ''' <summary>
    ''' Report key read only by StampaTab's Select Case; it must equal one of the five literal names
    ''' there, or StampaTab stops with an error and opens no preview.
    ''' </summary>
    Dim _Nometabella As String
    ''' <summary>
    ''' Write-only trigger: assigning a name stores it and immediately runs the whole preview, so
    ''' the assignment returns only after the preview window is closed. StampaEffettuata becomes
    ''' True when the preview was shown. It becomes False on an unknown name or an exception, with
    ''' the reason left in DatoErrore.
    ''' </summary>
    Friend WriteOnly Property Nometabella() As String
        Set(value As String)
            ' The field must be stored before StampaTab runs, because StampaTab reads the name
            ' only from _Nometabella.
            _Nometabella = value
            StampaEffettuata = StampaTab()
        End Set
    End Property
    ''' <summary>
    ''' Configures StampaTabella for the requested report, attaches the matching PrintPage handler
    ''' and shows the modal preview. It returns True once the preview has been closed and False on
    ''' an unknown key or any exception.
    ''' </summary>
    Private Function StampaTab() As Boolean
        Try
            With StampaTabella
                ' Copying from DocumentoCampione makes the preview use the printer and page setup
                ' chosen there. Each PrintPage handler assigns DefaultPageSettings again at the
                ' start of every page.
                .PrinterSettings = DocumentoCampione.PrinterSettings
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                ' Each case sets the document title from surname, first name and the report name,
                ' forces portrait and attaches its handler. A new report needs a new case and a
                ' handler that follows the same Static-counter reset pattern.
                Select Case _Nometabella
                    Case "DatiUtiliCalcolati"
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "     -   Stampa Dati Utili Calcolati Da servizi forniti "
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaDatiUtiliCalcolati_StampaPagina
                    Case "DatiUtili"
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "     -   Stampa Dati Utili "
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaDatiUtiliPreruolo_StampaPagina
                    Case "DatiUtiliPreruoloRicalcolati"
                        ' vbNewLine splits the document title over two lines in this case and the
                        ' next.
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "   " & vbNewLine &
                           " Dati Utili  Calcolati"
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaDatiUtiliPreruoloRicalcolati_StampaPagina
                    Case "DatiUtiliPreruoloForniti"
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "   " & vbNewLine &
                           " Dati Utili Forniti"
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaDatiUtiliPreruoloForniti_StampaPagina
                    Case "TotaliServiziPreruolo"
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "     -   Stampa Totali Servizi Preruolo"
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaTotaliServiziPreruolo_StampaPagina
                    ' An unknown key returns before any handler is attached, so frmAnteprima is
                    ' never shown for it.
                    Case Else
                        DatoErrore = "NomeTabella errata"
                        Return False
                End Select
            End With
            ' Giving the document to the preview and calling ShowDialog makes the preview render
            ' pages, which raises PrintPage on the attached handler; ShowDialog returns only when
            ' the user closes the window.
            frmAnteprima.Document = StampaTabella
            frmAnteprima.ShowDialog()
        Catch ex As Exception
            ' Failures while configuring or previewing reach the caller only as the message in
            ' DatoErrore and a False result.
            DatoErrore = ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' PrintPage handler for the provided data. Page 1 gets the full personal header; later pages
    ''' get the short header and a page number. Both kinds of page call
    ''' StampaCorpoDatiUtiliPreRuoloForniti for the rows and then StampaNotaBene. HasMorePages is
    ''' set True while rows remain, so the print system calls this handler again for the next page.
    ''' </summary>
    Private Sub StampaDatiUtiliPreruoloForniti_StampaPagina(sender As Object, e As PrintPageEventArgs)
        Try
            ' Static locals survive between PrintPage calls on this instance: ContaPagine is the
            ' page being drawn and IndiceRigaStampata the first TabellaDati row not yet printed.
            ' Both must return to 1 and 0 when a job ends, or the next preview or print would
            ' start partway through the table.
            Static ContaPagine As Integer = 1
            Static IndiceRigaStampata As Integer = 0
            Dim YINCor, YFINCor As Integer
            Dim TabellaRep As DataTable
            Dim NumTotRighe As Integer
            ' The With block only gives access to StampaTabella; the drawing goes to e.Graphics
            ' through the helpers.
            With StampaTabella
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                Dim Dati01(35) As TipoDatiStampa
                Dim Dati02(6) As TipoDatiStampa
                Dim DatiLinee(0 To 2) As TipoDatiStampa
                ' Rows are drawn between PosiYIn + 180, the same Y as the second horizontal rule,
                ' and PosiYFin - 100, which leaves a band above the bottom rule at PosiYFin - 10.
                YINCor = FoglioStampa.PosiYIn + 180
                YFINCor = FoglioStampa.PosiYFin - 100
                TabellaRep = TabellaDati
                ' The row count is read on every page; comparing it with the advanced index at the
                ' end decides whether another page follows.
                NumTotRighe = TabellaDati.Rows.Count

                ' The three rules are drawn on every page: one under the title band, one above the
                ' table and one near the bottom margin.
                StampaLinea(DatiLinee(0), FoglioStampa.PosiYIn + 55)
                StampaLinea(DatiLinee(1), FoglioStampa.PosiYIn + 180)
                StampaLinea(DatiLinee(2), FoglioStampa.PosiYFin - 10)


                If ContaPagine = 1 Then
                    ReDim Dati01(20)

                    ' Page 1 starts with the full header block, including the personal data grid.
                    StampaInizioReportPagina1("  Dati Utili Peruolo Forniti", "", e)
                    Dim numriga As Integer
                    numriga = CInt((DatiLinee(2).PosiY - DatiLinee(1).PosiY) / Altezza9)
                    Dim m As Integer = YINCor + 5
                    Try
                        ' The body advances IndiceRigaStampata by reference. A False result, for
                        ' example from a row whose C_Motivazione is null and cannot become a
                        ' String, resets both counters and returns with HasMorePages at its
                        ' default False, so the job ends after this page.
                        If Not StampaCorpoDatiUtiliPreRuoloForniti(TabellaRep, IndiceRigaStampata, YINCor, YFINCor, e) Then
                            ContaPagine = 1
                            IndiceRigaStampata = 0
                            Exit Sub
                        End If
                        StampaNotaBene(Dati02, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                Else
                    ' Later pages draw the short header, continue the body from the saved index
                    ' and add the page number.
                    If ContaPagine > 1 Then
                        Try
                            Dim YCorE As Single
                            Dim XCorE As Integer
                            StampaInizioReportPagina2("  Dati Utili Peruolo Forniti", "", e)
                            Try
                                If Not StampaCorpoDatiUtiliPreRuoloForniti(TabellaRep, IndiceRigaStampata, YINCor, YFINCor, e) Then
                                    ContaPagine = 1
                                    IndiceRigaStampata = 0
                                    Exit Sub
                                End If
                                StampaNotaBene(Dati02, e)
                            Catch exc As Exception
                                ShowError()
                            End Try
                            ' The page number sits at fixed offsets from the printable origin,
                            ' converted through TrasformainCentPollici, so its place does not
                            ' depend on where the rows stopped.
                            YCorE = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                            XCorE = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                            e.Graphics.DrawString("Pagina n." & ContaPagine, Font9B, Brushes.Black, XCorE, YCorE)
                        Catch ex As Exception
                            MostraErrore(ex, "Pagina2")
                            ShowError()
                        End Try
                    End If
                End If
                ' End of job: once the body has consumed every row, printing stops and the
                ' counters reset. Example: with 40 rows and 25 fitting on page 1, the index stops
                ' at 25, so page 2 is requested as ContaPagine 2; if the other 15 fit, the index
                ' reaches 40 and printing ends. An empty table still prints page 1 with its
                ' headers, then ends.
                If IndiceRigaStampata >= NumTotRighe Then
                    e.HasMorePages = False
                    ContaPagine = 1
                    IndiceRigaStampata = 0
                Else
                    ContaPagine = ContaPagine + 1
                    e.HasMorePages = True
                End If
            End With
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
        End Try
    End Sub

    ''' <summary>
    ''' Same page flow as the provided-data handler, but the rows come from
    ''' StampaCorpoDatiUtiliPreRuoloCalcolati and the titles name calculated data.
    ''' </summary>
    Private Sub StampaDatiUtiliPreruoloRicalcolati_StampaPagina(sender As Object, e As PrintPageEventArgs)
        Try
            Static ContaPagine As Integer = 1
            Static IndiceRigaStampata As Integer = 0
            Dim YINCor, YFINCor As Integer
            Dim TabellaRep As DataTable
            Dim NumTotRighe As Integer
            With StampaTabella
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                Dim Dati01(35) As TipoDatiStampa
                Dim Dati02(6) As TipoDatiStampa
                Dim DatiLinee(0 To 2) As TipoDatiStampa
                ' Same vertical band as the other handlers: the table starts at the second rule
                ' and must not pass PosiYFin - 100.
                YINCor = FoglioStampa.PosiYIn + 180
                YFINCor = FoglioStampa.PosiYFin - 100
                TabellaRep = TabellaDati
                NumTotRighe = TabellaDati.Rows.Count

                StampaLinea(DatiLinee(0), FoglioStampa.PosiYIn + 55)
                StampaLinea(DatiLinee(1), FoglioStampa.PosiYIn + 180)
                StampaLinea(DatiLinee(2), FoglioStampa.PosiYFin - 10)


                ' Page 1 draws the full header; the body then begins slightly lower than on later
                ' pages.
                If ContaPagine = 1 Then
                    ReDim Dati01(20)
                    StampaInizioReportPagina1("  Dati Utili Peruolo Calcolati", "", e)
                    Dim NumRighe As Integer = CInt((DatiLinee(2).PosiY - DatiLinee(1).PosiY) / Altezza9)
                    ' The table on page 1 starts 5 units below YINCor; later pages use YINCor
                    ' unchanged.
                    Dim YCorIN As Integer = YINCor + +5
                    YINCor = YCorIN
                    Try
                        ' The body advances IndiceRigaStampata by reference as it draws.
                        ' StampaNotaBene runs only when the body succeeded.
                        If Not StampaCorpoDatiUtiliPreRuoloCalcolati(TabellaRep, IndiceRigaStampata, YINCor, YFINCor, e) Then Exit Sub
                        StampaNotaBene(Dati02, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                Else
                    If ContaPagine > 1 Then
                        Try
                            Dim YCorE As Single
                            Dim XCorE As Integer
                            ' Later pages use the short header and start the body at YINCor, so
                            ' the column headings repeat at the top of each page.
                            StampaInizioReportPagina2("  Dati Utili Peruolo Calcolati", "", e)
                            Try
                                If Not StampaCorpoDatiUtiliPreRuoloCalcolati(TabellaRep, IndiceRigaStampata, YINCor, YFINCor, e) Then Exit Sub
                                StampaNotaBene(Dati02, e)
                            Catch exc As Exception
                                ShowError()
                            End Try
                            ' Same fixed page-number position as the provided-data handler.
                            YCorE = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                            XCorE = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                            e.Graphics.DrawString("Pagina n." & ContaPagine, Font9B, Brushes.Black, XCorE, YCorE)
                        Catch ex As Exception
                            MostraErrore(ex, "Pagina2")
                            ShowError()
                        End Try
                    End If
                End If
                ' The counters reset only once the index reaches the row count; otherwise the page
                ' count advances and another page is requested.
                If IndiceRigaStampata >= NumTotRighe Then
                    e.HasMorePages = False
                    ContaPagine = 1
                    IndiceRigaStampata = 0
                Else
                    ContaPagine = ContaPagine + 1
                    e.HasMorePages = True
                End If
            End With
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
        End Try
    End Sub
    ''' <summary>
    ''' Draws the same page frame as the other handlers, with no table body: the full header on page
    ''' 1, the short header and page number afterwards, and StampaNotaBene on both.
    ''' </summary>
    Private Sub aBAKStampaServiziPreRuolo_StampaPagina(sender As Object, e As PrintPageEventArgs)
        Try
            Static ContaPagine As Integer = 1
            Static IndiceRigaStampata As Integer = 0
            Dim YINCor, YFINCor As Integer
            Dim TabellaRep As DataTable
            Dim NumTotRighe As Integer
            With StampaTabella
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                Dim Dati01(35) As TipoDatiStampa
                Dim Dati02(6) As TipoDatiStampa
                Dim DatiLinee(0 To 2) As TipoDatiStampa
                YINCor = FoglioStampa.PosiYIn + 180
                YFINCor = FoglioStampa.PosiYFin - 100
                TabellaRep = TabellaDati
                NumTotRighe = TabellaDati.Rows.Count

                StampaLinea(DatiLinee(0), FoglioStampa.PosiYIn + 55)
                StampaLinea(DatiLinee(1), FoglioStampa.PosiYIn + 180)
                StampaLinea(DatiLinee(2), FoglioStampa.PosiYFin - 10)


                If ContaPagine = 1 Then
                    ReDim Dati01(20)
                    StampaInizioReportPagina1(" Servizi Preruolo", "", e)
                    Dim numriga As Integer
                    numriga = CInt((DatiLinee(2).PosiY - DatiLinee(1).PosiY) / Altezza9)
                    Dim m As Integer = YINCor + 5
                    Try
                        StampaNotaBene(Dati02, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                Else
                    If ContaPagine > 1 Then
                        Try
                            Dim YCorE As Single
                            Dim XCorE As Integer
                            StampaInizioReportPagina2(" Servizi Preruolo", "", e)
                            Try
                                StampaNotaBene(Dati02, e)
                            Catch exc As Exception
                                ShowError()
                            End Try
                            YCorE = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                            XCorE = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                            e.Graphics.DrawString("Pagina n." & ContaPagine, Font9B, Brushes.Black, XCorE, YCorE)
                        Catch ex As Exception
                            MostraErrore(ex, "Pagina2")
                            ShowError()
                        End Try
                    End If
                End If
                If IndiceRigaStampata >= NumTotRighe Then
                    e.HasMorePages = False
                    ContaPagine = 1
                    IndiceRigaStampata = 0
                Else
                    ContaPagine = ContaPagine + 1
                    e.HasMorePages = True
                End If
            End With
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
        End Try
    End Sub
    ''' <summary>
    ''' Handler for the DatiUtiliCalcolati key. It prints TabellaDati through
    ''' StampaCorpoDatiUtiliPreRuoloCalcolati under a recalculated-service title. Unlike the two
    ''' handlers above, it draws the three rules inside each page branch, after the header, and
    ''' calls StampaNotaBene only on page 1.
    ''' </summary>
    Private Sub StampaDatiUtiliCalcolati_StampaPagina(sender As Object, e As PrintPageEventArgs)
        Try
            Static ContaPagine As Integer = 1
            Static IndiceRigaStampata As Integer = 0
            Dim YINCor, YFINCor As Integer
            Dim NumTotRighe As Integer
            With StampaTabella

                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                Dim Dati01(7) As TipoDatiStampa
                Dim Dati02(2) As TipoDatiStampa
                Dim Dati03() As TipoDatiStampa
                Dim DatiTot(2, 2) As TipoDatiStampa
                YINCor = FoglioStampa.PosiYIn + 180
                YFINCor = FoglioStampa.PosiYFin - 100
                NumTotRighe = TabellaDati.Rows.Count
                ' First page: full header, then the rules drawn over it at the same heights the
                ' other handlers use.
                If ContaPagine = 1 Then
                    ReDim Dati03(20)
                    Dim _DatiUtiliPrRuolo As DataTable = New DataTable
                    _DatiUtiliPrRuolo = DsServizi.DatiUtiliCalcolati
                    StampaInizioReportPagina1("  Servizio preruolo Ricalcolato ", "", e)
                    StampaLinea(Dati02(0), FoglioStampa.PosiYIn + 55)
                    StampaLinea(Dati02(1), FoglioStampa.PosiYIn + 180)
                    StampaLinea(Dati02(2), FoglioStampa.PosiYFin - 10)
                    ' NumRighe is worked out from the distance between the second and bottom
                    ' rules, but the body decides page breaks from YFINCor.
                    Dim NumRighe As Integer = CInt((Dati02(2).PosiY - Dati02(1).PosiY) / Altezza9)

                    Try
                        ' A False body result exits the handler before the end-of-job check, so
                        ' HasMorePages stays False and printing stops.
                        If Not StampaCorpoDatiUtiliPreRuoloCalcolati(TabellaDati, IndiceRigaStampata, YINCor, YFINCor, e) Then Exit Sub
                        StampaNotaBene(Dati01, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                Else
                    ' Later pages repeat the short header, the rules and the column headings, then
                    ' resume rows from the Static index.
                    If ContaPagine > 1 Then
                        Try
                            Dim YCorE As Single
                            Dim XCorE As Integer
                            StampaInizioReportPagina2("  Servizio preruolo Ricalcolato", "", e)
                            StampaLinea(Dati02(0), FoglioStampa.PosiYIn + 55)
                            StampaLinea(Dati02(1), FoglioStampa.PosiYIn + 180)
                            StampaLinea(Dati02(2), FoglioStampa.PosiYFin - 10)
                            Try
                                If Not StampaCorpoDatiUtiliPreRuoloCalcolati(TabellaDati, IndiceRigaStampata, YINCor, YFINCor, e) Then Exit Sub
                            Catch exc As Exception
                                ShowError()
                            End Try
                            YCorE = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                            XCorE = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                            e.Graphics.DrawString("Pagina n." & ContaPagine, Font9B, Brushes.Black, XCorE, YCorE)
                        Catch ex As Exception
                            ' The error message carries the page number so a failure can be traced
                            ' to the page being drawn.
                            MostraErrore(ex, "Pagina: " & ContaPagine.ToString)
                            ShowError()
                        End Try
                    End If
                End If
                ' Same end-of-job rule: reset when every row is consumed, otherwise request the
                ' next page.
                If IndiceRigaStampata >= NumTotRighe Then
                    e.HasMorePages = False
                    ContaPagine = 1
                    IndiceRigaStampata = 0
                Else
                    ContaPagine = ContaPagine + 1
                    e.HasMorePages = True
                End If


            End With
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Handler for the DatiUtili key. StampaCorpoDatiUtiliPreruolo draws the rows and hands back,
    ''' through YCorServizi and XCor03, the Y just below the last row and the X of the first column.
    ''' After the final page those positions anchor a legend of motivation codes.
    ''' </summary>
    Private Sub StampaDatiUtiliPreruolo_StampaPagina(sender As Object, e As PrintPageEventArgs)
        ' DatiTot is declared before the Try so a single structure can be reused for every legend
        ' cell; each With block overwrites its fields.
        Dim DatiTot As TipoDatiStampa
        Try
            Static ContaPagine As Integer = 1
            Static IndiceRigaStampata As Integer = 0
            Dim YCor, YINCor, YFINCor As Integer
            Dim NumTotRighe As Integer
            With StampaTabella
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                Dim Dati01(7) As TipoDatiStampa
                Dim Dati02(2) As TipoDatiStampa
                Dim Dati03() As TipoDatiStampa
                YINCor = FoglioStampa.PosiYIn + 180
                YFINCor = FoglioStampa.PosiYFin - 100
                NumTotRighe = TabellaDati.Rows.Count
                ' Zeroed on each page and filled by reference only when the body call succeeds;
                ' they are read only on the page that prints the last row.
                Dim YCorServizi As Integer = 0
                Dim XCor03 As Integer = 0
                If ContaPagine = 1 Then
                    ReDim Dati03(20)
                    Dim _DatiUtiliPrRuolo As DataTable = New DataTable
                    _DatiUtiliPrRuolo = DsServizi.DatiUtiliCalcolati
                    ' The first page gets the full header, then the rules at the usual heights.
                    StampaInizioReportPagina1("  Servizio preruolo", "", e)
                    StampaLinea(Dati02(0), FoglioStampa.PosiYIn + 55)
                    StampaLinea(Dati02(1), FoglioStampa.PosiYIn + 180)
                    StampaLinea(Dati02(2), FoglioStampa.PosiYFin - 10)
                    Dim NumRighe As Integer = CInt((Dati02(2).PosiY - Dati02(1).PosiY) / Altezza9)

                    Try
                        ' YINCor is passed ByRef because the body's signature allows it; the two
                        ' trailing arguments receive the positions the legend needs.
                        If Not StampaCorpoDatiUtiliPreruolo(TabellaDati, IndiceRigaStampata, YINCor, YFINCor, e, YCorServizi, XCor03) Then Exit Sub
                        StampaNotaBene(Dati01, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                Else
                    If ContaPagine > 1 Then
                        Try
                            Dim YCorE As Single
                            Dim XCorE As Integer

                            ' Later pages use the short header, then draw the rules and continue
                            ' from the saved row index.
                            StampaInizioReportPagina2("  Servizio preruolo", "", e)
                            StampaLinea(Dati02(0), FoglioStampa.PosiYIn + 55)
                            StampaLinea(Dati02(1), FoglioStampa.PosiYIn + 180)
                            StampaLinea(Dati02(2), FoglioStampa.PosiYFin - 10)


                            Try
                                If Not StampaCorpoDatiUtiliPreruolo(TabellaDati, IndiceRigaStampata, YINCor, YFINCor, e, YCorServizi, XCor03) Then Exit Sub

                            Catch exc As Exception
                                ShowError()
                            End Try
                            YCorE = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                            XCorE = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                            e.Graphics.DrawString("Pagina n." & ContaPagine, Font9B, Brushes.Black, XCorE, YCorE)
                        Catch ex As Exception
                            MostraErrore(ex, "Pagina: " & ContaPagine.ToString)
                            ShowError()
                        End Try
                    End If
                End If
                ' The legend is laid out only when the last row has been printed on this page, so
                ' it follows the table on the final page.
                If IndiceRigaStampata >= NumTotRighe Then
                    e.HasMorePages = False
                    ContaPagine = 1
                    IndiceRigaStampata = 0
                    ' The legend title goes ten Altezza9 steps below the last row. Example: rows
                    ' ending at Y = 2000 with Altezza9 = 15 put the title at 2150, the first code
                    ' row at 2180 and the second at 2210.
                    YCor = YCorServizi + 10 * Altezza9
                    With DatiTot
                        .Nome = "Legenda"
                        .Testo = "Legenda"
                        .Font = Font9I
                        .Coloretesto = Brushes.Black
                        .PennaRettangolo = PennaCor
                        .PennaTesto = PennaCor
                        .ColoreRettangolo = Brushes.Black
                        .ColoraRettangolo = False
                        .DisegnaRettangolo = False
                        .RapportoAltezzaRiga = 1
                        ' The legend title box is 25 units wide, starts at the first table column
                        ' and has no border.
                        .Larghezza = TrasformainCentPollici(25)
                        .LarghezzaF = TrasformainCentPollici(25)
                        .AllineamentoF = StringAlignment.Near
                        .PosiX = XCor03
                        .PosiY = YCor
                    End With

                    ' Only motivation codes 120 to 123 inclusive are selected; DataTable.Select
                    ' filters the archive table with that expression, and each match moves the Y
                    ' down by 2 × Altezza9.
                    Dim MotivazioniLista As DataRow() = DsArchivi.TabMotivazione.Select("CodiceMotivazione >=120 and codicemotivazione <=123 ")
                    For Each MotiRiga As DataRow In MotivazioniLista
                        YCor = YCor + 2 * Altezza9
                        With DatiTot
                            .Nome = "Codice"
                            .Testo = MotiRiga.Item("CodiceMotivazione")
                            .Font = Font8
                            .Coloretesto = Brushes.Black
                            .PennaRettangolo = PennaCor
                            .PennaTesto = PennaCor
                            .ColoreRettangolo = Brushes.Black
                            .ColoraRettangolo = False
                            .DisegnaRettangolo = True
                            .RapportoAltezzaRiga = 2
                            ' The code cell is 25 units wide at the first column's X; the name
                            ' cell below starts right after it and is 145 units wide, both
                            ' converted through TrasformainCentPollici.
                            .Larghezza = TrasformainCentPollici(25)
                            .LarghezzaF = TrasformainCentPollici(25)
                            .AllineamentoF = StringAlignment.Near
                            .PosiX = XCor03
                            .PosiY = YCor
                        End With

                        With DatiTot
                            .Nome = "Nome"
                            .Testo = MotiRiga.Item("NomeMotivazione")
                            .Font = Font8
                            .Coloretesto = Brushes.Black
                            .PennaRettangolo = PennaCor
                            .PennaTesto = PennaCor
                            .ColoreRettangolo = Brushes.Black
                            .ColoraRettangolo = False
                            .DisegnaRettangolo = True
                            .RapportoAltezzaRiga = 2
                            .Larghezza = TrasformainCentPollici(145)
                            .LarghezzaF = TrasformainCentPollici(145)
                            .AllineamentoF = StringAlignment.Near
                            ' The name cell begins where the 25-unit code cell ends, so the two
                            ' cells form one legend row.
                            .PosiX = XCor03 + TrasformainCentPollici(25)
                            .PosiY = YCor
                        End With
                    Next

                Else
                    ' More rows remain: count the page and request another PrintPage call.
                    ContaPagine = ContaPagine + 1
                    e.HasMorePages = True
                End If
            End With
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Draws the 13-column table of provided pre-role data for one page: a heading row, then data
    ''' rows from IndiceCor on until the running Y passes YFIN. IndiceCor is ByRef, so on return it
    ''' points at the first row not yet drawn and the handler resumes there on the next page. False
    ''' comes only from an exception outside the per-cell handlers; a failing cell is simply left
    ''' out.
    ''' </summary>
    Friend Function StampaCorpoDatiUtiliPreRuoloForniti(DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, YIN As Integer, YFIN As Integer, e As PrintPageEventArgs) As Boolean
        Dim Dati01(25) As TipoDatiStampa
        Dim Dati02(0) As TipoDatiStampa
        ' Rapp multiplies the row height: 2 for normal rows and 4 for rows with a long motivation.
        ' Its starting value also sets the gap after the heading row.
        Dim Rapp As Single = 2
        Dim YAps As Integer = Altezza8
        Dim BaseRiga As Integer = FoglioStampa.BaseAreaStampa

        Dim PosiZero As Point
        PosiZero.X = FoglioStampa.PosiXIn
        PosiZero.Y = FoglioStampa.PosiYIn
        Dim PosiXIN As Integer = FoglioStampa.PosiXIn
        Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
        Dim PosiYFIN As Integer = YFIN
        Dim IndColonnaProv As Integer
        Dim MaxColonne As Integer = 11
        ' CampiStampa, IntestColonne and LarghezzaColonna run parallel by index, giving the field
        ' name, heading and width of each column. All three must keep 13 entries, because the
        ' loops index them with the same counter.
        Dim CampiStampa() As String = {"C_AnnoScolastico", "C_Mansione", "GiorniComplessivi", "GiorniTotIncarichi",
                "GiorniTotDetratti", "OrarioSvolto", "PossessoTitolo", "ScuolaStatale", "RagioniStrutturali",
                "ValidoCarriera", "AnnoUtile_Carriera", "MesiUtili_Carriera", "C_Motivazione"}
        Dim IntestColonne() As String = {"Anno Scolastico", "Mansione", "Giorni Totali", "Giorni Incarichi",
                "Giorni Detratti", "Orario Svolto", "Pos Tit", "Scuo Val", "Rag. Strut",
                "Val.Car.", "Anno Utile", "Mesi Utili", "Motivazione"}

        ' Widths are written in the units TrasformainCentPollici accepts and are converted in
        ' place, so after this loop they are output coordinates.
        Dim LarghezzaColonna() As Integer = {15, 40, 12, 12, 12, 10, 8, 8, 8, 8, 8, 8, 45}
        For i As Integer = 0 To LarghezzaColonna.Count - 1
            LarghezzaColonna(i) = TrasformainCentPollici(LarghezzaColonna(i))
        Next
        ' X0Colonna(i) is the left edge of column i. The first column starts at the converted 7,
        ' and each later one starts where the previous ends. Column 2, for example, starts at the
        ' converted 7 plus the converted 15 plus the converted 40.
        Dim X0Colonna(0 To (LarghezzaColonna.Count - 1)) As Integer
        X0Colonna(0) = TrasformainCentPollici(7)
        For IndiceX As Integer = 1 To LarghezzaColonna.Count - 1
            X0Colonna(IndiceX) = X0Colonna(IndiceX - 1) + LarghezzaColonna(IndiceX - 1)
        Next
        Dim YCorColonna As Integer
        Dim ColonneSaltate, ColonneDaSaltare As Integer
        Dim x0 As Integer = 1
        Dim Y0 As Integer
        Dim Y1 As Integer
        YCorColonna = YIN
        ' The headings sit one YAps below the YIN handed in by the page handler.
        Y0 = YCorColonna + YAps
        For i As Integer = 0 To IntestColonne.Count - 1
            With Dati01(i)
                .Nome = "Nome"
                .Testo = IntestColonne(i)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                ' Heading cells are 2.5 line heights tall and centred both ways, which leaves room
                ' for two-word headings.
                .RapportoAltezzaRiga = 2.5
                .Larghezza = LarghezzaColonna(i)
                .LarghezzaF = LarghezzaColonna(i)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = X0Colonna(i)
                .PosiY = Y0

            End With
            StampaTestoCor(Dati01(i), e)
            x0 = x0 + 1
        Next
        ' The first data row starts Rapp × 1.5 × YAps below the headings. With Rapp still 2 that
        ' is 3 × Altezza8, so this step must stay before the loop changes Rapp.
        Y0 = CInt(Y0 + (YAps * Rapp * 1.5))
        x0 = x0 + 1
        Try
            ' Font, pens and border flags are set once here; the loop then overwrites only the
            ' text, height ratio, width, alignment and position of each cell.
            With Dati02(0)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = Rapp

            End With

            ' Rows are drawn until the table is exhausted or the page is full, whichever comes
            ' first.
            Do While IndiceCor < DatiPreRuolo.Rows.Count
                Dim DataRiga As Data.DataRow
                DataRiga = DatiPreRuolo.Rows(IndiceCor)
                ' Reading C_Motivazione into a String throws on a null value, and the outer Catch
                ' turns that into a False result for the whole page.
                Dim Testo As String = DataRiga("C_Motivazione")
                ' A motivation longer than 35 characters doubles the row height (Rapp 4). A
                ' 36-character text gives a row of 4 × Altezza8, a 35-character text a row of 2 ×
                ' Altezza8.
                Dim MaggioreDi35 As Boolean = (Testo.Length) > 35
                If MaggioreDi35 Then
                    Rapp = 4
                Else
                    Rapp = 2
                End If
                For Ncampo As Integer = 0 To IntestColonne.Count - 1
                    Dim Ali As StringAlignment = StringAlignment.Center
                    Try
                        ' Column groups: counts and the utile-months value are centred text;
                        ' Mansione and Motivazione are left-aligned; the five flag columns 6 to
                        ' 10, including AnnoUtile_Carriera, are read as Boolean and shown as SI or
                        ' NO.
                        Select Case Ncampo
                            Case 0, 2, 3, 4, 5, 11
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                            Case 1, 12
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                                Ali = StringAlignment.Near
                            Case 6, 7, 8, 9, 10
                                ' A null or non-Boolean value throws here, and the inner Catch
                                ' skips only this cell, so the rest of the row is still drawn.
                                Dim Titolo As Boolean = DataRiga.Item(CampiStampa(Ncampo))

                                Select Case Titolo
                                    Case True
                                        Dati02(0).Testo = "SI"
                                    Case False
                                        Dati02(0).Testo = "NO"
                                End Select

                        End Select
                        Dati02(0).Nome = CampiStampa(Ncampo)
                        ' Every cell in a row takes the row's Rapp, so the cells line up with the
                        ' tallest one the motivation requires.
                        Dati02(0).RapportoAltezzaRiga = Rapp
                        Dati02(0).Larghezza = LarghezzaColonna(Ncampo)
                        Dati02(0).LarghezzaF = LarghezzaColonna(Ncampo)
                        Dati02(0).AllineamentoF = Ali
                        Dati02(0).AllineamentoCor = Ali
                        Dati02(0).PosiX = X0Colonna(Ncampo)
                        Dati02(0).PosiY = Y0
                        StampaTestoCor(Dati02(0), e)

                    Catch ex As Exception

                    End Try
                Next
                x0 = x0 + 1
                IndiceCor = IndiceCor + 1
                ' Y advances by the height of the row just drawn, and the check runs after each
                ' row. The loop keeps going while the previous row ended at or before YFIN, so the
                ' last row on a page can extend below YFIN.
                Y0 = CInt(Y0 + (YAps * Rapp))
                If Y0 > YFIN Then Exit Do
            Loop
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same mechanics as the provided-data body, with 11 columns from the recalculated fields. The
    ''' SI/NO columns are 6 to 9, and Mansione and Motivazione (1 and 10) are left-aligned. The
    ''' DatiUtiliCalcolati and DatiUtiliPreruoloRicalcolati handlers both use it, each passing its
    ''' own Static row index.
    ''' </summary>
    Friend Function StampaCorpoDatiUtiliPreRuoloCalcolati(DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, YIN As Integer, YFIN As Integer, e As PrintPageEventArgs) As Boolean
        Dim Dati01(25) As TipoDatiStampa
        Dim Dati02(0) As TipoDatiStampa
        Dim Rapp As Single = 2
        Dim YAps As Integer = Altezza8
        Dim BaseRiga As Integer = FoglioStampa.BaseAreaStampa

        Dim PosiZero As Point
        PosiZero.X = FoglioStampa.PosiXIn
        PosiZero.Y = FoglioStampa.PosiYIn
        Dim PosiXIN As Integer = FoglioStampa.PosiXIn
        Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
        Dim PosiYFIN As Integer = YFIN
        Dim IndColonnaProv As Integer
        Dim MaxColonne As Integer = 11
        ' The three parallel arrays must keep 11 entries each; the heading loop and the row loop
        ' index them with one counter.
        Dim CampiStampa() As String = {"C_AnnoScolastico", "C_Mansione", "GiorniTotali",
                "GiorniTotIncarichi", "GiorniTotDetratti",
                "OrarioSvolto", "PossessoTitolo", "Scuola_Valida", "RagioniStrutturali",
                "AnnoValido_Calcolato", "C_Motivazione"}
        Dim IntestColonne() As String = {"Anno Scolastico", "Mansione", "Giorni Totali", "Giorni Incarichi",
                "Giorni Detratti", "Orario Svolto", "Pos Tit", "Scuo Val", "Rag. Strut", "Anno Utile",
                "Motivazione"}

        Dim LarghezzaColonna() As Integer = {16, 45, 12, 12, 12, 10, 8, 8, 8, 8, 50}
        For i As Integer = 0 To LarghezzaColonna.Count - 1
            LarghezzaColonna(i) = TrasformainCentPollici(LarghezzaColonna(i))
        Next
        ' Sized from CampiStampa but filled from LarghezzaColonna, so the two arrays must stay the
        ' same length.
        Dim X0Colonna(0 To (CampiStampa.Count - 1)) As Integer
        X0Colonna(0) = TrasformainCentPollici(7)
        For IndiceX As Integer = 1 To LarghezzaColonna.Count - 1
            X0Colonna(IndiceX) = X0Colonna(IndiceX - 1) + LarghezzaColonna(IndiceX - 1)
        Next
        Dim YCorColonna As Integer
        Dim ColonneSaltate, ColonneDaSaltare As Integer
        Dim x0 As Integer = 1
        Dim Y0 As Integer
        Dim Y1 As Integer
        YCorColonna = YIN
        Y0 = YCorColonna + YAps
        For i As Integer = 0 To IntestColonne.Count - 1
            With Dati01(i)
                .Nome = "Nome"
                .Testo = IntestColonne(i)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2.5
                .Larghezza = LarghezzaColonna(i)
                .LarghezzaF = LarghezzaColonna(i)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = X0Colonna(i)
                .PosiY = Y0
            End With
            StampaTestoCor(Dati01(i), e)
            x0 = x0 + 1
        Next
        ' The data start 3 × Altezza8 below the headings, because Rapp is still 2 at this point.
        Y0 = CInt(Y0 + (YAps * Rapp * 1.5))
        x0 = x0 + 1
        Try
            With Dati02(0)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = Rapp
            End With
            ' The loop stops at the end of the table or once Y passes YFIN; IndiceCor then holds
            ' the next row to print.
            Do While IndiceCor < DatiPreRuolo.Rows.Count
                Dim DataRiga As Data.DataRow
                DataRiga = DatiPreRuolo.Rows(IndiceCor)
                ' A null motivation throws here and ends the page with a False result.
                Dim Testo As String = DataRiga("C_Motivazione")
                ' Over 35 characters gives a double-height row (Rapp 4), otherwise Rapp 2.
                Dim MaggioreDi35 As Boolean = (Testo.Length) > 35
                If MaggioreDi35 Then
                    Rapp = 4
                Else
                    Rapp = 2
                End If
                For Ncampo As Integer = 0 To IntestColonne.Count - 1
                    Dim Ali As StringAlignment = StringAlignment.Center
                    Try
                        ' Columns 0 and 2 to 5 are centred text, 1 and 10 are left-aligned text,
                        ' and 6 to 9 are flags printed as SI or NO.
                        Select Case Ncampo
                            Case 0, 2, 3, 4, 5
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                            Case 1, 10
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                                Ali = StringAlignment.Near
                            Case 6, 7, 8, 9
                                ' A cell whose flag is null or not Boolean is skipped by the inner
                                ' Catch; the other cells in the row are still drawn.
                                Dim Titolo As Boolean = DataRiga.Item(CampiStampa(Ncampo))

                                Select Case Titolo
                                    Case True
                                        Dati02(0).Testo = "SI"
                                    Case False
                                        Dati02(0).Testo = "NO"
                                End Select

                        End Select
                        Dati02(0).Nome = CampiStampa(Ncampo)
                        Dati02(0).RapportoAltezzaRiga = Rapp
                        Dati02(0).Larghezza = LarghezzaColonna(Ncampo)
                        Dati02(0).LarghezzaF = LarghezzaColonna(Ncampo)
                        Dati02(0).AllineamentoF = Ali
                        Dati02(0).AllineamentoCor = Ali
                        Dati02(0).PosiX = X0Colonna(Ncampo)
                        Dati02(0).PosiY = Y0
                        StampaTestoCor(Dati02(0), e)

                    Catch ex As Exception
                    End Try
                Next
                x0 = x0 + 1
                IndiceCor = IndiceCor + 1
                ' Y moves by this row's height; a row is drawn as long as the previous one ended
                ' at or before YFIN.
                Y0 = CInt(Y0 + (YAps * Rapp))
                If Y0 > YFIN Then Exit Do
            Loop
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws a 12-column services table with one fixed row height. YAps is Altezza8 × 2 converted
    ''' to Integer and is used both as the row pitch and, with Rapp 2, on each cell. Columns 3 and 4
    ''' are dates shown with ToShortDateString, so they follow the current culture's short format;
    ''' columns 10 and 11 are SI/NO flags.
    ''' </summary>
    Friend Function aBAKStampaCorpoServivioPreRuolo(DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, YIN As Integer, YFIN As Integer, e As PrintPageEventArgs) As Boolean
        Dim Dati01(25) As TipoDatiStampa
        Dim Dati02(0) As TipoDatiStampa
        Dim Rapp As Single = 2
        Dim YAps As Integer = Altezza8 * Rapp
        Dim BaseRiga As Integer = FoglioStampa.BaseAreaStampa

        Dim PosiZero As Point
        PosiZero.X = FoglioStampa.PosiXIn
        PosiZero.Y = FoglioStampa.PosiYIn
        Dim PosiXIN As Integer = FoglioStampa.PosiXIn
        Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
        Dim PosiYFIN As Integer = YFIN
        Dim IndColonnaProv As Integer
        Dim MaxColonne As Integer = 11
        ' Field names, headings and widths run parallel, with 12 entries each.
        Dim CampiStampa() As String = {"AnnoScolastico", "C_Nomina", "C_Mansione", "DataInizio", "DataFine",
                "OrarioSvolto", "C_Scuola",
                "Anni", "Mesi", "Giorni", "PossessoTitolo", "C_ScuolaValida"}
        Dim IntestColonne() As String = {"Anno Scolastico", "Nomina", "Mansione", "Data Inizio",
                "Data Fine", "Ore Fatte", "Scuola", "Anni", "Mesi", "Gior", "Pos Tit", "Scuo Val"}

        Dim LarghezzaColonna() As Integer = {16, 33, 40, 16, 16, 8, 23, 8, 8, 8, 8, 8}
        For i As Integer = 0 To LarghezzaColonna.Count - 1
            LarghezzaColonna(i) = TrasformainCentPollici(LarghezzaColonna(i))
        Next
        Dim X0Colonna(0 To (LarghezzaColonna.Count - 1)) As Integer
        X0Colonna(0) = TrasformainCentPollici(7)

        For IndiceX As Integer = 1 To LarghezzaColonna.Count - 1
            X0Colonna(IndiceX) = X0Colonna(IndiceX - 1) + LarghezzaColonna(IndiceX - 1)
        Next
        Dim YCorColonna As Integer
        Dim ColonneSaltate, ColonneDaSaltare As Integer
        Dim x0 As Integer = 1
        Dim Y0 As Integer
        Dim Y1 As Integer

        YCorColonna = YIN
        Y0 = YCorColonna + YAps

        For i As Integer = 0 To IntestColonne.Count - 1
            With Dati01(i)
                .Nome = "Nome"
                .Testo = IntestColonne(i)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2.5
                .Larghezza = LarghezzaColonna(i)
                .LarghezzaF = LarghezzaColonna(i)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = X0Colonna(i)
                .PosiY = Y0

            End With
            StampaTestoCor(Dati01(i), e)
            x0 = x0 + 1
        Next
        ' Data rows start 1.1 × YAps below the headings here, a smaller gap than in the other
        ' bodies.
        Y0 = CInt(Y0 + (YAps * 1.1))
        x0 = x0 + 1
        Try
            With Dati02(0)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = Rapp
            End With

            Do While IndiceCor < DatiPreRuolo.Rows.Count
                Dim DataRiga As Data.DataRow
                DataRiga = DatiPreRuolo.Rows(IndiceCor)
                For Ncampo As Integer = 0 To IntestColonne.Count - 1

                    Dim Ali As StringAlignment = StringAlignment.Center
                    Try

                        Select Case Ncampo
                            ' Columns 0, 5, 7, 8 and 9 are centred text, and 1, 2 and 6 are
                            ' left-aligned text.
                            Case 0, 5, 7, 8, 9
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                            Case 1, 2, 6
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                                Ali = StringAlignment.Near
                            Case 3, 4
                                ' A null date throws on conversion, and the inner Catch skips only
                                ' that cell.
                                Dim _Data As Date = DataRiga.Item(CampiStampa(Ncampo))
                                Dati02(0).Testo = _Data.ToShortDateString
                            Case 10, 11

                                Dim Titolo As Boolean = DataRiga.Item(CampiStampa(Ncampo))
                                Select Case Titolo
                                    Case True
                                        Dati02(0).Testo = "SI"
                                    Case False
                                        Dati02(0).Testo = "NO"
                                End Select

                        End Select
                        Dati02(0).Nome = CampiStampa(Ncampo)
                        Dati02(0).Larghezza = LarghezzaColonna(Ncampo)
                        Dati02(0).LarghezzaF = LarghezzaColonna(Ncampo)
                        Dati02(0).AllineamentoF = Ali
                        Dati02(0).AllineamentoCor = Ali
                        Dati02(0).PosiX = X0Colonna(Ncampo)
                        Dati02(0).PosiY = Y0
                        StampaTestoCor(Dati02(0), e)
                    Catch ex As Exception

                    End Try

                Next
                x0 = x0 + 1
                IndiceCor = IndiceCor + 1
                ' Every row has the same height, so the number of rows per page depends only on
                ' YAps and the band between YIN and YFIN.
                Y0 = CInt(Y0 + YAps)
                If Y0 > YFIN Then Exit Do
            Loop
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' An eight-column variant of the recalculated-data body with two row heights: headings use
    ''' Rapp 1.5, data rows Rapp 2.5, and each data cell gets an explicit Altezza. On success it
    ''' writes back, through the optional ByRef parameters, the first column's X and the Y just
    ''' below the last row.
    ''' </summary>
    Friend Function AbakStampaCorpoDatiUtiliPreRuoloCalcolati(_DatiUtiliCalcolai As DataTable, ByRef IndiceCor As Integer,
        ByRef YIN As Integer, YFIN As Integer, e As PrintPageEventArgs, Optional ByRef _PosiYCor As Integer = 0, Optional ByRef _PosiX0 As Integer = 0) As Boolean
        Dim Dati01(25) As TipoDatiStampa
        Dim Dati02(0) As TipoDatiStampa
        Dim Rapp As Single = 1.5
        ' Integer assignment rounds the Single product. A line height of 15 gives 22.5, stored as
        ' 22, because VB rounds halves to the even number.
        Dim YAps As Integer = Altezza8 * Rapp
        Dim BaseRiga As Integer = FoglioStampa.BaseAreaStampa

        Dim PosiZero As Point
        PosiZero.X = FoglioStampa.PosiXIn
        PosiZero.Y = FoglioStampa.PosiYIn
        Dim PosiXIN As Integer = FoglioStampa.PosiXIn
        Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
        Dim PosiYFIN As Integer = FoglioStampa.PosiYFin
        Dim IndColonnaProv As Integer
        Dim MaxColonne As Integer = 11
        ' Eight parallel columns; Motivazione is the widest at 90 units.
        Dim CampiStampa() As String = {"C_AnnoScolastico", "C_Mansione", "OrarioSvolto", "GiorniTotali",
                "PossessoTitolo", "Scuola_Valida", "AnnoValido_Calcolato", "C_Motivazione"}
        Dim IntestColonne() As String = {"Anno Scolastico", "Mansione", "Ore Fatte", "Giorni Totali",
                "Poss. Titolo", "Scuola valida", "Anno Valido", "Motivazione"}

        Dim LarghezzaColonna() As Integer = {18, 50, 9, 10, 10, 10, 10, 90}
        For i As Integer = 0 To LarghezzaColonna.Count - 1
            LarghezzaColonna(i) = TrasformainCentPollici(LarghezzaColonna(i))
        Next
        Dim X0Colonna(0 To CampiStampa.Count - 1) As Integer
        X0Colonna(0) = TrasformainCentPollici(7)

        For IndiceX As Integer = 1 To LarghezzaColonna.Count - 1
            X0Colonna(IndiceX) = X0Colonna(IndiceX - 1) + LarghezzaColonna(IndiceX - 1)
        Next
        Dim YCorColonna As Integer
        Dim ColonneSaltate, ColonneDaSaltare As Integer
        Dim x0 As Integer = 1
        Dim Y0 As Integer
        Dim Y1 As Integer

        YCorColonna = YIN
        Y0 = YCorColonna + YAps

        For i As Integer = 0 To IntestColonne.Count - 1
            With Dati01(i)
                .Nome = "Nome"
                .Testo = IntestColonne(i)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2
                .Larghezza = LarghezzaColonna(i)
                .LarghezzaF = LarghezzaColonna(i)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = X0Colonna(i)
                .PosiY = Y0

            End With
            StampaTestoCor(Dati01(i), e)
            x0 = x0 + 1
        Next
        ' Data start 1.5 × YAps below the headings, measured with the heading height; the height
        ' is then switched for the data rows. Example with Altezza8 = 20: YAps is 30 for the
        ' headings, the data start 45 lower, and each data row then takes 50.
        Y0 = CInt(Y0 + (YAps * Rapp))
        x0 = x0 + 1
        Rapp = 2.5
        YAps = Altezza8 * Rapp

        Try
            Do While IndiceCor < _DatiUtiliCalcolai.Rows.Count
                Dim DataRiga As Data.DataRow
                DataRiga = _DatiUtiliCalcolai.Rows(IndiceCor)
                For Ncampo As Integer = 0 To IntestColonne.Count - 1

                    Dim Ali As StringAlignment = StringAlignment.Center
                    Try

                        Select Case Ncampo
                            Case 0, 2, 3
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                            Case 1, 7
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                                Ali = StringAlignment.Near
                            Case 4, 5, 6
                                ' Columns 4 to 6 are flags printed as SI or NO; a null or
                                ' non-Boolean value skips that cell only.
                                Dim Titolo As Boolean = DataRiga.Item(CampiStampa(Ncampo))
                                Select Case Titolo
                                    Case True
                                        Dati02(0).Testo = "SI"
                                    Case False
                                        Dati02(0).Testo = "NO"
                                End Select
                        End Select
                        Dati02(0).Nome = CampiStampa(Ncampo)
                        Dati02(0).Font = Font8
                        Dati02(0).Coloretesto = Brushes.Black
                        Dati02(0).PennaRettangolo = PennaCor
                        Dati02(0).PennaTesto = PennaCor
                        Dati02(0).ColoreRettangolo = Brushes.Black
                        Dati02(0).ColoraRettangolo = False
                        Dati02(0).DisegnaRettangolo = True
                        Dati02(0).RapportoAltezzaRiga = Rapp
                        ' Altezza is set explicitly to YAps, matching the step the loop uses to
                        ' advance Y.
                        Dati02(0).Altezza = YAps
                        Dati02(0).Larghezza = LarghezzaColonna(Ncampo)
                        Dati02(0).LarghezzaF = LarghezzaColonna(Ncampo)
                        Dati02(0).AllineamentoCor = Ali
                        Dati02(0).PosiX = X0Colonna(Ncampo)
                        Dati02(0).PosiY = Y0
                        StampaTestoCor(Dati02(0), e)
                    Catch ex As Exception

                    End Try

                Next
                x0 = x0 + 1
                IndiceCor = IndiceCor + 1
                Y0 = CInt(Y0 + YAps)
                If Y0 > YFIN Then Exit Do
            Loop
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        ' Written only on the success path; after an exception the caller keeps the values it
        ' passed in.
        _PosiX0 = X0Colonna(0)
        _PosiYCor = Y0
        Return True
    End Function
    ''' <summary>
    ''' Draws the nine-column table of utile pre-role data used by the DatiUtili report, with
    ''' headings at Rapp 1.5 and data rows at Rapp 2.5. IndiceCor advances by reference so the page
    ''' handler can resume on the next page. On success, _PosiX0 and _PosiYCor return the first
    ''' column's X and the Y just below the last row, which the handler uses to place the legend.
    ''' </summary>
    Friend Function StampaCorpoDatiUtiliPreruolo(_DatiUtiliPreRuolo As DataTable, ByRef IndiceCor As Integer,
        ByRef YIN As Integer, YFIN As Integer, e As PrintPageEventArgs, Optional ByRef _PosiYCor As Integer =
        0, Optional ByRef _PosiX0 As Integer = 0) As Boolean
        Dim Dati01(25) As TipoDatiStampa
        Dim Dati02(0) As TipoDatiStampa
        Dim Rapp As Single = 1.5
        Dim YAps As Integer = Altezza8 * Rapp
        Dim BaseRiga As Integer = FoglioStampa.BaseAreaStampa

        Dim PosiZero As Point
        PosiZero.X = FoglioStampa.PosiXIn
        PosiZero.Y = FoglioStampa.PosiYIn
        Dim PosiXIN As Integer = FoglioStampa.PosiXIn
        Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
        Dim PosiYFIN As Integer = FoglioStampa.PosiYFin
        Dim IndColonnaProv As Integer
        Dim MaxColonne As Integer = 11
        ' Nine parallel field names, headings and widths; the loops index all three with the same
        ' counter.
        Dim CampiStampa() As String = {"C_AnnoScolastico", "C_Mansione", "GiorniComplessivi",
                "PossessoTitolo", "C_ScuolaValida", "ValidoCarriera",
                "AnnoUtile_Carriera", "MesiUtili_Carriera", "C_Motivazione"}
        Dim IntestColonne() As String = {"Anno Scolastico", "Mansione", "Giorni Totali",
                "Poss. Titolo", "Scuola valida", "Valido Carriera", "Anno Utile",
                "Mesi Utili", "Motivazione"}
        Dim LarghezzaColonna() As Integer = {18, 50, 10, 10, 10, 10, 10, 10, 75}
        For i As Integer = 0 To LarghezzaColonna.Count - 1
            LarghezzaColonna(i) = TrasformainCentPollici(LarghezzaColonna(i))
        Next
        ' Sized from CampiStampa but filled from LarghezzaColonna; both hold nine entries.
        Dim X0Colonna(0 To CampiStampa.Count - 1) As Integer
        X0Colonna(0) = TrasformainCentPollici(7)

        For IndiceX As Integer = 1 To LarghezzaColonna.Count - 1
            X0Colonna(IndiceX) = X0Colonna(IndiceX - 1) + LarghezzaColonna(IndiceX - 1)
        Next
        Dim YCorColonna, YCor0 As Integer
        Dim ColonneSaltate, ColonneDaSaltare As Integer
        Dim ContaCampi As Integer = 1
        ' The headings sit one heading-height YAps below YIN.
        YCor0 = YIN + YAps

        For I As Integer = 0 To IntestColonne.Count - 1
            With Dati01(I)
                .Nome = "Nome"
                .Testo = IntestColonne(I)
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2
                .Larghezza = LarghezzaColonna(I)
                .LarghezzaF = LarghezzaColonna(I)
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
                .PosiX = X0Colonna(I)
                .PosiY = YCor0
            End With
            StampaTestoCor(Dati01(I), e)
        Next
        ' The data start 1.5 heading YAps below the headings; YAps is then recomputed for the
        ' taller data rows. With Altezza8 = 20, for example, the headings use 30, the data start
        ' 45 lower, and each row adds 50.
        YCor0 = CInt(YCor0 + (YAps * Rapp))
        Rapp = 2.5
        YAps = Altezza8 * Rapp
        Try
            ' Rows are drawn until the table ends or YCor0 passes YFIN.
            Do While IndiceCor < _DatiUtiliPreRuolo.Rows.Count
                Dim DataRiga As Data.DataRow
                DataRiga = _DatiUtiliPreRuolo.Rows(IndiceCor)
                For Ncampo As Integer = 0 To IntestColonne.Count - 1
                    Dim Ali As StringAlignment = StringAlignment.Center
                    Try
                        Select Case Ncampo
                            ' Mansione and Motivazione are left-aligned; Case Else below covers
                            ' the centred text columns 0, 2 and 7.
                            Case 1, 8

                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                                Ali = StringAlignment.Near
                            Case 3, 4, 5, 6
                                ' Columns 3 to 6 are Boolean flags printed as SI or NO; a failing
                                ' conversion skips that cell only.
                                Dim Titolo As Boolean = DataRiga.Item(CampiStampa(Ncampo))
                                Select Case Titolo
                                    Case True
                                        Dati02(0).Testo = "SI"
                                    Case False
                                        Dati02(0).Testo = "NO"
                                End Select

                            Case Else
                                Dati02(0).Testo = DataRiga.Item(CampiStampa(Ncampo)).ToString
                        End Select
                        Dati02(0).Nome = CampiStampa(Ncampo)
                        Dati02(0).Font = Font8
                        Dati02(0).Coloretesto = Brushes.Black
                        Dati02(0).PennaRettangolo = PennaCor
                        Dati02(0).PennaTesto = PennaCor
                        Dati02(0).ColoreRettangolo = Brushes.Black
                        Dati02(0).ColoraRettangolo = False
                        Dati02(0).DisegnaRettangolo = True
                        Dati02(0).RapportoAltezzaRiga = Rapp
                        ' Each cell's explicit height equals the row pitch, so the boxes of
                        ' consecutive rows touch.
                        Dati02(0).Altezza = YAps
                        Dati02(0).Larghezza = LarghezzaColonna(Ncampo)
                        Dati02(0).LarghezzaF = LarghezzaColonna(Ncampo)
                        Dati02(0).AllineamentoCor = Ali
                        Dati02(0).PosiX = X0Colonna(Ncampo)
                        Dati02(0).PosiY = YCor0
                        StampaTestoCor(Dati02(0), e)
                    Catch ex As Exception
                    End Try
                Next
                IndiceCor = IndiceCor + 1
                ' Y advances one data row; the check after drawing lets a row start as long as the
                ' previous one ended at or before YFIN.
                YCor0 = CInt(YCor0 + YAps)
                If YCor0 > YFIN Then Exit Do
            Loop
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        ' StampaDatiUtiliPreruolo_StampaPagina reads these outputs for its legend. YCor0 already
        ' includes the last row's height.
        _PosiX0 = X0Colonna(0)
        _PosiYCor = YCor0
        Return True
    End Function
    ''' <summary>
    ''' Fills one TipoDatiStampa per visible DataGridView column, at the slot given by the column's
    ''' Index, with its data property, header text, width and alignment. The header can be followed
    ''' by the index. The array needs at least as many slots as the grid has columns.
    ''' ColonneVisibili is incremented from the value the caller passes, so pass 0 to get a count.
    ''' </summary>
    Friend Function DatiColonneGriglia(ByRef DatiColonne() As TipoDatiStampa,
            DatiGriglia As DataGridView,
            Optional ByVal _LarghezzaTotale As Integer = 0,
            Optional ByRef ColonneVisibili As Integer = 0,
           Optional TestoConIndice As Boolean = False) As Boolean
        ' Resets every IndiceColonna first, so slots filled for an earlier grid do not keep their
        ' old index. A visible column 0 also ends with 0, and slots of hidden columns are not
        ' otherwise touched.
        For I As Integer = 0 To DatiColonne.Count - 1
            DatiColonne(I).IndiceColonna = 0
        Next
        For Each DatiCol As DataGridViewColumn In DatiGriglia.Columns
            If DatiCol.Visible Then
                ColonneVisibili = ColonneVisibili + 1
                ' Slots are addressed by the grid index, not by a visible-column counter, so
                ' hidden columns leave gaps in the array.
                With DatiColonne(DatiCol.Index)
                    Dim Indice As Integer = DatiCol.Index
                    _LarghezzaTotale = _LarghezzaTotale + DatiCol.Width
                    .IndiceColonna = Indice
                    .Nome = DatiCol.DataPropertyName
                    If Not TestoConIndice Then
                        .Testo = DatiCol.HeaderText
                    Else
                        ' With TestoConIndice, the header is followed by a space and the column
                        ' index, for example "Anno 3" for the column at index 3.
                        .Testo = DatiCol.HeaderText & " " & DatiCol.Index.ToString
                    End If
                    .Larghezza = DatiCol.Width
                    .LarghezzaF = DatiCol.Width
                    ' Centre variants map to Center and left variants to Near; MiddleRight,
                    ' BottomRight and every other value, including TopRight and NotSet, map to
                    ' Far.
                    Select Case DatiCol.DefaultCellStyle.Alignment
                        Case DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter,
                                DataGridViewContentAlignment.TopCenter
                            .AllineamentoF = StringAlignment.Center
                        Case DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.BottomLeft,
                                DataGridViewContentAlignment.MiddleLeft
                            .AllineamentoF = StringAlignment.Near
                        Case DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                            .AllineamentoF = StringAlignment.Far
                        Case Else
                            .AllineamentoF = StringAlignment.Far
                    End Select
                    .Visibile = DatiCol.Visible
                End With

            End If
        Next
        ' There is no Try here, so an exception reaches the caller instead of a False result.
        Return True
    End Function
    ''' <summary>
    ''' Full first-page header. A bordered box holds the report title on a filled band and an
    ''' optional explanation line. Below it comes a grid of labels and boxed values: print date,
    ''' name, sex, birth date, qualification, role type, and the legal and economic entry dates.
    ''' RigaCor steps through 1, 3, 5 and 7 of YRighe, so each step of 2 leaves a blank line between
    ''' rows. Drawing errors go to MostraErrore and return False.
    ''' </summary>
    Private Function StampaInizioReportPagina1(Testo01 As String, Testo02 As String, ByRef e As PrintPageEventArgs) As Boolean
        ' Stampa Intesta e dati Stato
        Dim Dati01 As TipoDatiStampa
        Try
            Dim LargPag As Integer = FoglioStampa.BaseAreaStampa
            Dim AltezzaPag As Integer = FoglioStampa.AltezzaAreaStampa
            Dim PosiXIN As Integer = FoglioStampa.PosiXIn
            Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
            Dim PosiYIN As Integer = FoglioStampa.MargineSuperiore
            Dim PosiYFIN As Integer = FoglioStampa.LimiteStampaInferiore
            Dim PosiZero As Point
            PosiZero.X = FoglioStampa.PosiXIn
            PosiZero.Y = FoglioStampa.PosiYIn
            Dim NumRighe As Integer = 6
            Dim RigaLimite As Integer = 18
            Dim NumRigheUsate As Integer = RigaLimite - NumRighe
            ' YRighe(LR) = (6 + LR − 1 + 0.6) × Altezza9, so the rows are one Altezza9 apart. With
            ' Altezza9 = 20, row 1 is at 132, row 3 at 172 and row 7 at 252. Index 0 is never
            ' filled, and these values are not offset by FoglioStampa.PosiYIn.
            Dim YRighe(NumRigheUsate) As Integer
            For LR As Integer = 1 To NumRigheUsate
                YRighe(LR) = CInt(((NumRighe + (LR - 1)) * Altezza9) + (Altezza9 * 0.6))
            Next
            Dim DimX As Integer = LargPag \ 10
            Dim Scala As Single = LargPag / DimX
            Dim ScalaY As Single = AltezzaPag / DimX
            Dim RigaCor As Integer = 1

            Dim TabellaXCor As Integer
            TabellaXCor = PosiXIN

            ' Column anchors are offsets from the left printable edge, converted through
            ' TrasformainCentPollici. The labels for sex, birth date and entry dates are
            ' right-aligned boxes ending just before the value they describe; the sex label, for
            ' instance, starts 12 units before its box and is 11 wide.
            Dim Colonna1TitoloTabella As Integer = PosiXIN + TrasformainCentPollici(2)
            Dim Colonna1Titolo As Integer = PosiXIN + TrasformainCentPollici(20)
            Dim Colonna2 As Integer = PosiXIN + TrasformainCentPollici(70)
            Dim Colonna2Titolo As Integer = PosiXIN + TrasformainCentPollici(100)
            Dim Colonna3Titolo As Integer = PosiXIN + TrasformainCentPollici(110)
            Dim Colonna3Quadrato As Integer = PosiXIN + TrasformainCentPollici(120)
            Dim Colonna4Titolo As Integer = PosiXIN + TrasformainCentPollici(150)
            Dim Colonna4Titolo2 As Integer = PosiXIN + TrasformainCentPollici(170)
            Dim PosiComunicazione As Point
            PosiComunicazione.X = FoglioStampa.PosiXIn
            ' The outer border starts four Altezza9 below the printable top, is 8.5 Altezza9 tall
            ' and spans the full printable width.
            PosiComunicazione.Y = FoglioStampa.PosiYIn + (Altezza9 * 4)
            Dim AltezzaCom As Integer = CInt(Altezza9 * 8.5)
            Dim DimensioneComun As Size = New Size(LargPag, AltezzaCom)
            Dim BordoComunicazione As Rectangle = New Rectangle(PosiComunicazione, DimensioneComun)
            e.Graphics.DrawRectangle(PennaCor, BordoComunicazione)
            Try
                ' The title sits two Altezza9 below the printable top, right-aligned (Far) on a
                ' Bisque-filled box as wide as the printable area and 1.1 times the title font's
                ' height.
                Dim PuY As Integer = PosiZero.Y + (Altezza9 * 2)
                With Dati01
                    .Nome = "Comunicazione"
                    .Testo = Testo01
                    .Font = Font14BI
                    .PosiX = TabellaXCor
                    .PosiY = PuY
                    .PennaRettangolo = PennaCor
                    .PennaTesto = PennaCor
                    .Altezza = CInt(Font14BI.Height * 1.1)
                    .AltezzaF = CInt(Font14BI.Height * 1.1)
                    .LarghezzaF = FoglioStampa.BaseAreaStampa
                    .Larghezza = FoglioStampa.BaseAreaStampa
                    .DisegnaRettangolo = True
                    .ColoraRettangolo = True
                    .ColoreRettangolo = Brushes.Bisque
                    .Coloretesto = Brushes.Black
                    .AllineamentoCor = StringAlignment.Far
                    .RapportoAltezzaRiga = 2
                End With
                StampaTestoCor(Dati01, e)

                ' Stampa Spiegazione comunicazione
                PuY = CInt(PuY + (1.3 * Altezza9))
                ' The explanation line reuses Dati01, so only the fields set here differ from the
                ' title: the same X and height, an italic font, centred, with no box.
                With Dati01
                    .Nome = "EtiSpiegazione"
                    .Testo = Testo02
                    .PosiX = TabellaXCor
                    .PosiY = PuY
                    .LarghezzaF = FoglioStampa.BaseAreaStampa
                    .Larghezza = FoglioStampa.BaseAreaStampa
                    .Font = Font9I
                    .AllineamentoCor = StringAlignment.Center
                    .ColoraRettangolo = False
                    .DisegnaRettangolo = False
                    .RapportoAltezzaRiga = 1
                End With
                StampaTestoCor(Dati01, e)
                RigaCor = 1
                ' Stampa data Richiesta
                PuY = CInt(PuY + (1.3 * Altezza9))
                ' From here each label and value pair takes its Y from YRighe. Fields not
                ' reassigned in a With block, such as PosiY, widths or alignment, carry over from
                ' the previous call, so reordering these blocks changes the layout.
                With Dati01
                    .Nome = "EtiDataRichiesta"
                    .Testo = "Data Stampa"
                    .PosiX = Colonna1TitoloTabella
                    .PosiY = YRighe(RigaCor)
                    .DisegnaRettangolo = False
                    .LarghezzaF = TrasformainCentPollici(25)
                    .Larghezza = TrasformainCentPollici(25)
                    ' Height now follows the bold 9-point font instead of the title font, and it
                    ' carries over to every later cell.
                    .Altezza = CInt(Font9B.Height * 1.1)
                    .AltezzaF = CInt(Font9B.Height * 1.1)
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "DataStampa"
                    ' The print date is today's date in the current culture's short format.
                    .Testo = Date.Now.ToShortDateString
                    .PosiX = Colonna1Titolo + TrasformainCentPollici(5)
                    .PosiY = YRighe(RigaCor)
                    .DisegnaRettangolo = True
                    .AllineamentoF = StringAlignment.Center

                End With
                StampaTestoCor(Dati01, e)

                RigaCor = RigaCor + 2
                With Dati01
                    .Nome = "EtiCognomeNome"
                    .Testo = "Nome"
                    .PosiX = Colonna1TitoloTabella
                    .PosiY = YRighe(RigaCor)
                    .DisegnaRettangolo = False
                    .AllineamentoCor = StringAlignment.Near
                End With
                StampaTestoCor(Dati01, e)
                ' PosiY is not set here, so the sex label stays on the same row as the name.
                With Dati01
                    .Nome = "EtiSesso"
                    .Testo = "Sesso"
                    .PosiX = Colonna3Quadrato - TrasformainCentPollici(12)
                    .DisegnaRettangolo = False
                    .LarghezzaF = TrasformainCentPollici(11)
                    .Larghezza = TrasformainCentPollici(11)
                    .AllineamentoCor = StringAlignment.Far
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "EtiNatoil"
                    .Testo = "Nato il"
                    .PosiX = Colonna4Titolo2 - TrasformainCentPollici(17)
                    .DisegnaRettangolo = False
                    .AllineamentoCor = StringAlignment.Far
                    .LarghezzaF = TrasformainCentPollici(16)
                    .Larghezza = TrasformainCentPollici(16)
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "CognomeNome"
                    ' The name box is 86 units wide and left-aligned, and it starts at the value
                    ' column shared with the qualification and role rows.
                    .Testo = DatiAnagrafe.Cognome & "  " & DatiAnagrafe.Nome
                    .PosiX = Colonna1Titolo
                    .DisegnaRettangolo = True
                    .LarghezzaF = TrasformainCentPollici(86)
                    .Larghezza = TrasformainCentPollici(86)
                    .AllineamentoCor = StringAlignment.Near
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "Sesso"
                    .Testo = DatiAnagrafe.Sesso
                    .PosiX = Colonna3Quadrato
                    .PosiY = YRighe(RigaCor)
                    .LarghezzaF = TrasformainCentPollici(6)
                    .Larghezza = TrasformainCentPollici(6)
                    .AllineamentoCor = StringAlignment.Center
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "NatoIl"
                    ' The birth date box starts at Colonna4Titolo2, just after its right-aligned
                    ' label.
                    .Testo = DatiAnagrafe.DataNascita
                    .PosiX = Colonna4Titolo2
                    .LarghezzaF = TrasformainCentPollici(20)
                    .Larghezza = TrasformainCentPollici(20)
                    .AllineamentoF = StringAlignment.Center
                    .DisegnaRettangolo = True
                End With
                StampaTestoCor(Dati01, e)

                RigaCor = RigaCor + 2
                With Dati01
                    .Nome = "EtiQualifica"
                    .Testo = "Qualifica"
                    .PosiX = Colonna1TitoloTabella
                    .PosiY = YRighe(RigaCor)
                    .LarghezzaF = TrasformainCentPollici(15)
                    .Larghezza = TrasformainCentPollici(15)
                    .DisegnaRettangolo = False
                    .AllineamentoCor = StringAlignment.Near
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "Qualifica"
                    ' The qualification text comes from C_Anagrafe.NomeMansione, in a 70-unit box.
                    .Testo = C_Anagrafe.NomeMansione
                    .PosiX = Colonna1Titolo
                    .LarghezzaF = TrasformainCentPollici(70)
                    .Larghezza = TrasformainCentPollici(70)
                    .DisegnaRettangolo = True
                End With
                StampaTestoCor(Dati01, e)

                RigaCor = RigaCor + 2
                With Dati01
                    .Nome = "EtiRuolo"
                    .Testo = "Ruolo "
                    .PosiX = Colonna1TitoloTabella
                    .PosiY = YRighe(RigaCor)
                    .LarghezzaF = TrasformainCentPollici(15)
                    .Larghezza = TrasformainCentPollici(15)
                    .DisegnaRettangolo = False

                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "Ruolo"
                    ' The role row is RigaCor 7, the last row used on page 1.
                    .Testo = C_Anagrafe.Carriera.TipoRuolo
                    .PosiX = Colonna1Titolo
                    .PosiY = YRighe(RigaCor)
                    .LarghezzaF = TrasformainCentPollici(70)
                    .Larghezza = TrasformainCentPollici(70)
                    .DisegnaRettangolo = True
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "EtiImmGiuridica"
                    .Testo = "Imm Giuridica"
                    .PosiX = Colonna3Quadrato - TrasformainCentPollici(26)
                    .LarghezzaF = TrasformainCentPollici(25)
                    .Larghezza = TrasformainCentPollici(25)
                    .AllineamentoCor = StringAlignment.Far
                    .DisegnaRettangolo = False
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "ImmGiuridica"
                    ' The P-suffixed property is compared with DataErrata. When it is not later,
                    ' the box is drawn with no text.
                    If C_Anagrafe.DataImmissioneGiuridicaP > DataErrata Then
                        .Testo = C_Anagrafe.DataImmissioneGiuridica.ToShortDateString
                    Else
                        .Testo = ""
                    End If
                    .PosiX = Colonna3Quadrato
                    .LarghezzaF = TrasformainCentPollici(20)
                    .Larghezza = TrasformainCentPollici(20)

                    .AllineamentoCor = StringAlignment.Center
                    .DisegnaRettangolo = True
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "EtiImmEconomica"
                    .Testo = "Imm. Economica"
                    .PosiX = Colonna4Titolo2 - TrasformainCentPollici(29)
                    .PosiY = YRighe(RigaCor)
                    .LarghezzaF = TrasformainCentPollici(28)
                    .Larghezza = TrasformainCentPollici(28)
                    .AllineamentoCor = StringAlignment.Far
                    .DisegnaRettangolo = False
                End With
                StampaTestoCor(Dati01, e)
                With Dati01
                    .Nome = "ImmEconomica"
                    ' The economic entry date follows the same rule: it is shown only when the
                    ' checked property is later than DataErrata, and the box stays empty
                    ' otherwise.
                    If C_Anagrafe.DataImmissioneEconomicaP > DataErrata Then
                        .Testo = C_Anagrafe.DataImmissioneEconomica.ToShortDateString
                    Else
                        .Testo = ""
                    End If
                    .PosiX = Colonna4Titolo2
                    .PosiY = YRighe(RigaCor)
                    .LarghezzaF = TrasformainCentPollici(20)
                    .Larghezza = TrasformainCentPollici(20)
                    .AllineamentoCor = StringAlignment.Center
                    .DisegnaRettangolo = True
                End With
                StampaTestoCor(Dati01, e)
            Catch ex As Exception
                ' The stack trace is appended to the message passed to MostraErrore, and the
                ' header stops at the failing cell.
                MostraErrore(ex, "Stampa Inizio Pagina 1 " & ex.StackTrace)
                Return False
            End Try
        Catch ex As Exception
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Short header for pages after the first: a border 4 × Altezza9 tall, the same Bisque title
    ''' band, the explanation line and only the name row. A local thin pen shadows the inherited
    ''' PennaCor inside this method, so these boxes use it; it is disposed after the last box. It
    ''' always returns True, and errors go to MostraErrore.
    ''' </summary>
    Private Function StampaInizioReportPagina2(ByRef Testo01 As String, Testo02 As String, ByRef e As PrintPageEventArgs) As Boolean
        ' Stampa Intesta e dati Stato
        Dim Dati01 As TipoDatiStampa
        Try
            ' The pen is 0.05 wide; because the local PennaCor below shadows the member of the
            ' same name, every box in this method uses this pen.
            Dim _Penna = New Pen(Color.Black, 0.05)
            Dim PennaCor As Pen = _Penna
            Dim AlineaCaption As StringAlignment = StringAlignment.Center
            Dim AlineaTesto As StringAlignment = StringAlignment.Near
            Dim LargPag As Integer = FoglioStampa.BaseAreaStampa
            Dim AltezzaPag As Integer = FoglioStampa.AltezzaAreaStampa
            Dim PosiXIN As Integer = FoglioStampa.PosiXIn
            Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
            Dim PosiYIN As Integer = FoglioStampa.MargineSuperiore
            Dim PosiYFIN As Integer = FoglioStampa.LimiteStampaInferiore
            Dim PosiZero As Point
            PosiZero.X = FoglioStampa.PosiXIn
            PosiZero.Y = FoglioStampa.PosiYIn
            Dim NumRighe As Integer = 6
            Dim RigaLimite As Integer = 18
            Dim NumRigheUsate As Integer = RigaLimite - NumRighe
            Dim YRighe(NumRigheUsate) As Integer
            For LR As Integer = 1 To NumRigheUsate
                ' These rows use a 0.5 offset instead of page 1's 0.6. Row 2, the only one used,
                ' sits at 7.5 × Altezza9, for example 150 when Altezza9 = 20.
                YRighe(LR) = CInt(((NumRighe + (LR - 1)) * Altezza9) + (Altezza9 * 0.5))
            Next
            Dim DimX As Integer = LargPag \ 10
            Dim Scala As Single = LargPag / DimX
            Dim ScalaY As Single = AltezzaPag / DimX
            Dim TabX1(0 To DimX) As TipoTabulatore
            Dim X0 As Integer = 10
            For I As Integer = 0 To DimX - 1
                TabX1(I).mill = I * X0
            Next
            Dim RigaCor As Integer = 1

            Dim TabellaXCor As Integer
            TabellaXCor = PosiXIN

            Dim Colonna1TitoloTabella As Integer = PosiXIN + TrasformainCentPollici(2)
            Dim Colonna1Titolo As Integer = PosiXIN + TrasformainCentPollici(20)
            Dim Colonna2 As Integer = PosiXIN + TrasformainCentPollici(70)
            Dim Colonna2Titolo As Integer = PosiXIN + TrasformainCentPollici(100)
            Dim Colonna3Titolo As Integer = PosiXIN + TrasformainCentPollici(110)
            Dim Colonna3Quadrato As Integer = PosiXIN + TrasformainCentPollici(120)
            Dim Colonna4Titolo As Integer = PosiXIN + TrasformainCentPollici(150)
            Dim Colonna4Titolo2 As Integer = PosiXIN + TrasformainCentPollici(170)
            Dim PosiComunicazione As Point
            PosiComunicazione.X = FoglioStampa.PosiXIn
            PosiComunicazione.Y = FoglioStampa.PosiYIn + (Altezza9 * 4)
            ' The border is only four Altezza9 tall, enough for the title band and a single data
            ' row.
            Dim AltezzaCom As Integer = Altezza9 * 4
            Dim DimensioneComun As Size = New Size(LargPag, AltezzaCom)
            Dim BordoComunicazione As Rectangle = New Rectangle(PosiComunicazione, DimensioneComun)
            e.Graphics.DrawRectangle(PennaCor, BordoComunicazione)
            '-----------------------------------------------------------------------
            With Dati01 : .Font = Font9
                ' Base styling for Dati01; the later With blocks change only what differs.
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 1
                .Larghezza = TrasformainCentPollici(20)
                .LarghezzaF = TrasformainCentPollici(20)
                .AllineamentoF = StringAlignment.Near
                .AllineamentoCor = StringAlignment.Near
            End With
            Dim NRigaCor As Integer = PosiZero.Y + (Altezza9 * 2)
            Dim NPagina As Integer = 1

            ' Stampa Comunicazione
            With Dati01
                .Nome = "Comunicazione"
                .Testo = Testo01
                .Font = Font14BI
                .PosiX = TabellaXCor
                .PosiY = NRigaCor
                .Altezza = CInt(Font14BI.Height * 1.1)
                .AltezzaF = CInt(Font14BI.Height * 1.1)
                .LarghezzaF = FoglioStampa.BaseAreaStampa
                .Larghezza = FoglioStampa.BaseAreaStampa
                .DisegnaRettangolo = True
                .ColoraRettangolo = True
                .ColoreRettangolo = Brushes.Bisque
                .Coloretesto = Brushes.Black
                .AllineamentoCor = StringAlignment.Far
                .RapportoAltezzaRiga = 2
                ' The title is drawn before the fields below are changed, because the same
                ' structure is then reused for the explanation line.
                StampaTestoCor(Dati01, e)
                NPagina = NPagina + 1

                ' Stampa Spiegazione comunicazione
                .Nome = "EtiSpiegazione"
                .Testo = Testo02
                .PosiX = TabellaXCor

                .PosiY = NRigaCor
                .LarghezzaF = FoglioStampa.BaseAreaStampa
                .Larghezza = FoglioStampa.BaseAreaStampa
                .Font = Font9I
                .AllineamentoF = StringAlignment.Center
                .DisegnaRettangolo = False
                .ColoraRettangolo = False
                StampaTestoCor(Dati01, e)
                NPagina = NPagina + 1
            End With
            RigaCor = 1
            ' Stampa Predicato Cognome e Nome
            NPagina = NPagina + 1
            ' RigaCor becomes 2, so the name row is placed at YRighe(2).
            RigaCor = RigaCor + 1

            With Dati01
                .Nome = "EtiCognomeNome"
                .Testo = "Nome"
                .PosiX = Colonna1TitoloTabella
                .PosiY = YRighe(RigaCor)
                .ColoraRettangolo = False
                .DisegnaRettangolo = False
                .AllineamentoCor = StringAlignment.Near
            End With
            StampaTestoCor(Dati01, e)
            NPagina = NPagina + 1
            With Dati01
                .Nome = "CognomeNome"
                ' The name is printed as surname and first name separated by two spaces, as on
                ' page 1.
                .Testo = DatiAnagrafe.Cognome & "  " & DatiAnagrafe.Nome
                .PosiX = Colonna1Titolo
                .PosiY = YRighe(RigaCor)
                .DisegnaRettangolo = True
                .LarghezzaF = TrasformainCentPollici(86)
                .Larghezza = TrasformainCentPollici(86)

            End With
            StampaTestoCor(Dati01, e)
            ' Disposed once the last box has been drawn.
            _Penna.Dispose()
        Catch ex As Exception
            MostraErrore(ex, , "Stampa Inizio Report Pagina2")
        End Try
        Return True
    End Function
    ''' <summary>
    ''' One page: the first-page header, then the C_Servizi_Prestati totals drawn by
    ''' StampaTotaliServiziPreruolo.
    ''' </summary>
    Private Sub StampaTotaliServiziPreruolo_StampaPagina(sender As Object, e As PrintPageEventArgs)
        Try
            StampaTabella.DefaultPageSettings = DocumentoCampione.DefaultPageSettings
            ' The totals start at the same offset as the table reports. The result and the updated
            ' YIN from StampaTotaliServiziPreruolo are not read afterwards.
            Dim YINCor As Integer = FoglioStampa.PosiYIn + 180
            StampaInizioReportPagina1("  Totali Servizi Preruolo", "", e)
            StampaTotaliServiziPreruolo(TabellaDati, YINCor, FoglioStampa.PosiYFin - 100, e)
            ' Always a single page: HasMorePages is False whatever the totals contain.
            e.HasMorePages = False
        Catch ex As Exception
            MostraErrore(ex, "Stampa Totali")
        End Try
    End Sub
    ''' <summary>
    ''' Prints a totals grid from C_Servizi_Prestati under a "Totali" banner. It shows five day
    ''' counts: done, interrupted, valid, blocked for 2013, and valid minus blocked. Each count is
    ''' passed to DividiGiorni with year, month and day slots. The five counts form the columns and
    ''' the three units the rows. On success YIN moves to two YAps below the last row.
    ''' </summary>
    Private Function StampaTotaliServiziPreruolo(DatiPreRuolo As DataTable,
        ByRef YIN As Integer, YFIN As Integer, e As PrintPageEventArgs) As Boolean
        Try
            ' DimensioneNumeri must be at least 5, the number of entries in aGiorni, or the loop
            ' below indexes past the end of these arrays.
            Dim aNumAnni(0 To DimensioneNumeri - 1) As Integer
            Dim aNumMesi(0 To DimensioneNumeri - 1) As Integer
            Dim aNumGiorni(0 To DimensioneNumeri - 1) As Integer

            ' The fifth value is derived as valid days minus the days blocked for 2013. For
            ' example, 3650 valid days and 400 blocked days give 3250.
            Dim aGiorni() As Integer = {
                    C_Servizi_Prestati.GiorniTotSomma_Titolo_Scuola, ' Giorni Totali
                    C_Servizi_Prestati.GiorniTotDetratti, 'GiorniTotDetratti
                        C_Servizi_Prestati.GiorniTotValidi, 'GiorniTotValidi
                        C_Servizi_Prestati.GiorniTotDaDetrarre2013, 'giorni da detrarre 2013
                        C_Servizi_Prestati.GiorniTotValidi - C_Servizi_Prestati.GiorniTotDaDetrarre2013}

            For I As Integer = 0 To aGiorni.Count - 1
                ' Each count is passed with the three slots at the same index. The values found
                ' there afterwards are printed as the year, month and day rows of that column.
                DividiGiorni(aGiorni(I), aNumAnni(I), aNumMesi(I), aNumGiorni(I))
            Next
            '**************************************************************************
            'Variabili Per layaut
            Dim Rapp As Single = 2
            ' YAps is 2 × Altezza8 and serves as the row pitch for the whole grid.
            Dim YAps As Integer = Altezza8 * Rapp
            Dim BaseRiga As Integer = FoglioStampa.BaseAreaStampa
            Dim PosiZero As Point
            PosiZero.X = FoglioStampa.PosiXIn
            PosiZero.Y = FoglioStampa.PosiYIn
            Dim PosiXIN As Integer = FoglioStampa.PosiXIn
            Dim PosiXFIN As Integer = FoglioStampa.PosiXFIn
            Dim PosiYFIN As Integer = FoglioStampa.PosiYFin
            Dim IntestX() As String = {"Anni", "Mesi", "Giorni"} 'primaVoce
            Dim IntestY() As String = {"Servizi Fatti",
                                       "Interruzioni Servizi",
                                       "Servizi validi",
                                       "Periodi Bloccati (2013)", " Totale "}
            Dim WidthX() As Integer = {20, 20, 20, 20, 20}
            ' PosiX has one more entry than WidthX. PosiX(0) is the unit-label column at 30 units,
            ' and PosiX(1) to PosiX(5) are the five count columns, each starting where the
            ' previous one ends.
            Dim PosiX(0 To WidthX.Count) As Integer
            For I As Integer = 0 To WidthX.Count - 1
                WidthX(I) = CInt(TrasformainCentPollici(WidthX(I)))
            Next
            PosiX(0) = CInt(TrasformainCentPollici(30))
            For I As Integer = 1 To WidthX.Count
                PosiX(I) = PosiX(I - 1) + WidthX(I - 1)
            Next

            ' PosiX.Count − 2 is 4, so this is PosiX(4) + WidthX(4), the same value as PosiX(5);
            ' it is used as the banner width.
            Dim LarghTotServizi As Integer = PosiX((PosiX.Count) - 2) + WidthX((WidthX.Count) - 1)
            Dim Dati01 As TipoDatiStampa
            Dim Dati02(0) As TipoDatiStampa
            '***************************************************************************
            Dim YCor As Integer = YIN + YAps
            ' Default styling is set once here; later blocks override text, size and position.
            With Dati01
                .Nome = "Nome"
                .Font = Font8
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2
                .Larghezza = 50
                .LarghezzaF = 50
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
            End With

            With Dati01
                .Nome = "Nome"
                .Testo = "Totali"
                .Larghezza = LarghTotServizi
                .LarghezzaF = LarghTotServizi
                .PosiX = PosiX(0)
                .PosiY = YCor
                .Font = Font14
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 1.5
                .AllineamentoF = StringAlignment.Center
                .AllineamentoCor = StringAlignment.Center
            End With
            StampaTestoCor(Dati01, e)
            ' The column headings sit 1.5 YAps below the banner's top.
            YCor = CInt(YCor + (YAps * 1.5))
            'Stampa Intestazione
            For NumIntX As Integer = 0 To IntestY.Count - 1
                With Dati01
                    .Nome = "Nome"
                    .Testo = IntestY(NumIntX)
                    .Larghezza = WidthX(NumIntX)
                    .LarghezzaF = WidthX(NumIntX)
                    ' Headings go at PosiX(1) to PosiX(5), leaving PosiX(0) for the unit labels.
                    .PosiX = PosiX(NumIntX + 1)
                    .PosiY = YCor
                    .Font = Font8
                    .RapportoAltezzaRiga = Rapp
                End With
                StampaTestoCor(Dati01, e)
            Next
            'Stampa Intestazione
            For NumIntY As Integer = 0 To IntestX.Count - 1
                With Dati01
                    .Nome = "Nome"
                    .Testo = IntestX(NumIntY)
                    .Larghezza = WidthX(0)
                    .LarghezzaF = WidthX(0)
                    .PosiX = PosiX(0)
                    ' Unit labels are placed before the value rows are drawn. Label n is n + 1
                    ' YAps below the headings, which is the Y each value row reaches after the
                    ' increments below.
                    .PosiY = YCor + ((NumIntY + 1) * YAps)
                End With
                StampaTestoCor(Dati01, e)
            Next
            YCor = CInt(YCor + YAps)
            ' The fixed bound 4 covers the five count columns and must match aGiorni's length.
            For NumIntY As Integer = 0 To 4
                With Dati01
                    .Nome = "NomeA"
                    ' The integer is assigned to the text field and VB converts it to its string
                    ' form.
                    .Testo = aNumAnni(NumIntY)
                    .PosiX = PosiX(NumIntY + 1)
                    .PosiY = YCor
                End With
                StampaTestoCor(Dati01, e)
            Next
            YCor = CInt(YCor + YAps)
            For NumIntY As Integer = 0 To 4
                With Dati01
                    .Nome = "NomeM"
                    .Testo = aNumMesi(NumIntY)
                    .PosiX = PosiX(NumIntY + 1)
                    .PosiY = YCor
                End With
                StampaTestoCor(Dati01, e)
            Next
            YCor = CInt(YCor + YAps)
            For NumIntY As Integer = 0 To 4
                With Dati01
                    .Nome = "NomeG"
                    .Testo = aNumGiorni(NumIntY)
                    .PosiX = PosiX(NumIntY + 1)
                    .PosiY = YCor
                End With
                StampaTestoCor(Dati01, e)
            Next
            ' YIN is handed back two YAps below the day row, so the caller can place more content
            ' beneath the grid.
            YIN = CInt(YCor + (YAps * 2))
            Return True
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try

    End Function
End Class
