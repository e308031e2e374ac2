' Prints a teacher's career and salary tables through a print preview, choosing the report by a
' table name. Assigning Nometabella runs StampaTab at once. StampaTab copies printer and page
' settings from DocumentoCampione, names the document, attaches one PrintPage handler and opens
' frmAnteprima as a modal dialog; the result goes to StampaEffettuata. The three list handlers
' page through TabellaDati with Static page and row counters, and each calls a body function that
' draws a header row, then as many data rows as fit, moving the shared row cursor forward by
' reference. The reconstruction handler instead prints four fixed pages in a set order.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data

Public Class ClsStampaCarriera
    Inherits ClsStampa_DatiGenerali

    Dim _DatoErrore As String = "Stampa: "

    ''' <summary>
    ''' There is no getter, so the name serves only as the trigger for printing. The setter stores
    ''' the name and runs StampaTab before it returns. The page handlers read TabellaDati,
    ''' TabellaImporti and DatiAnagrafe while the preview is open inside that call, so those must
    ''' already hold the data to print when this property is assigned.
    ''' </summary>
    Friend WriteOnly Property Nometabella() As String
        Set(ByVal Value As String)
            _Nometabella = Value
            StampaEffettuata = StampaTab()
        End Set
    End Property

    Private _Nometabella As String

    ''' <summary>
    ''' Returns False without opening the preview when the name matches none of the four cases, and
    ''' puts "NomeTabella errata" in DatoErrore. Returns False with the exception message in
    ''' DatoErrore if setting up or showing the preview throws. True only means the dialog was shown
    ''' and then closed; it says nothing about how many pages were printed.
    ''' </summary>
    Private Function StampaTab() As Boolean
        Try
            With StampaTabella
                ' Every report starts from the printer and page set-up of DocumentoCampione. The
                ' cases below change only the orientation, and the reconstruction case keeps
                ' whatever orientation DocumentoCampione already has.
                .PrinterSettings = DocumentoCampione.PrinterSettings
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                ' This is a provisional name. Each matching case replaces it, and the first case
                ' builds its name from DatiAnagrafe rather than C_Anagrafe.
                .DocumentName = C_Anagrafe.Cognome & " " & C_Anagrafe.Nome & " Stampa"
                ' Each accepted name attaches its own PrintPage handler. That handler, not this
                ' method, decides how many pages a job produces and when e.HasMorePages turns
                ' False.
                Select Case _Nometabella
                    Case ("CarrieraPreruoloReligione")
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "   " & vbNewLine & " Carriera Doc. Religione Incaricati"
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaCarrieraPreruoloReligione_StampaPagina

                    Case ("Carriera_IncaricatiReligione")
                        .DocumentName = C_Anagrafe.Cognome & " " & C_Anagrafe.Nome & "   " & vbNewLine & "Stampa Carriera Completa"
                        .DefaultPageSettings.Landscape = False
                        AddHandler StampaTabella.PrintPage, AddressOf StampaCarriera_IncaricatiReligione_StampaPagina

                    Case ("StampaRicostruzioneCarriera")
                        .DocumentName = C_Anagrafe.Cognome & " " & C_Anagrafe.Nome & " Stampa Ricostruzione Carriera"
                        AddHandler StampaTabella.PrintPage, AddressOf StampaRicostruzioneCarriera_StampaPagina

                    Case ("RiepilogoImportiStipendi")
                        .DocumentName = C_Anagrafe.Cognome & " " & C_Anagrafe.Nome & "   " & vbNewLine & "Stampa Riepilogo Stipendi"
                        ' Only the salary summary is forced to landscape. Its twelve columns add
                        ' up to 201 width units before conversion, plus a 7-unit left offset,
                        ' compared with 196 units for the fifteen career columns printed in
                        ' portrait.
                        .DefaultPageSettings.Landscape = True
                        AddHandler StampaTabella.PrintPage, AddressOf StampaRiepilogoImportiStipendi_StampaPagina

                    Case Else
                        DatoErrore = "NomeTabella errata"
                        Return False
                End Select
            End With

            ' ShowDialog blocks until the user closes the preview, and the page handlers run from
            ' inside this call. For that reason each handler puts its Static counters back to page
            ' 1 and the first row when a job ends, so that the next rendering starts from the top.
            frmAnteprima.Document = StampaTabella
            frmAnteprima.ShowDialog()
        Catch ex As Exception
            DatoErrore = ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Prints one page per call for the pre-role career list of religion teachers. Page 1 gets the
    ''' first-page heading and no page number. Later pages get the continuation heading and a page
    ''' number. The body function draws rows starting from IndiceCor and leaves IndiceCor at the
    ''' first row it did not print, and the test at the end turns that into a request for another
    ''' page or the end of the job.
    ''' </summary>
    Private Sub StampaCarrieraPreruoloReligione_StampaPagina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Static locals keep their values between PrintPage calls of one job and also between
            ' jobs. They return to 1 and 0 only when the data runs out or when the body returns
            ' False, and that reset lets the next job start again from the first row.
            Static Pagina As Integer = 1
            Static IndiceCor As Integer = 0
            Dim DefaultPageSetting As System.Drawing.Printing.PageSettings
            DefaultPageSetting = DocumentoCampione.DefaultPageSettings
            ' The page settings of DocumentoCampione are applied to StampaTabella again on every
            ' page, not only once when the job starts.
            StampaTabella.DefaultPageSettings = DefaultPageSetting

            Dim FieldNames(35) As TipoDatiStampa
            Dim Campi(6) As TipoDatiStampa
            Dim LineeOri(2) As TipoDatiStampa
            ' The body band starts 180 units below PosiYIn, the same y as the second rule line
            ' drawn below, and rows stop once they pass 100 units above PosiYFin. That leaves room
            ' at the bottom for the note and the page number.
            Dim YIN As Integer = FoglioStampa.PosiYIn + 180
            Dim YFIN As Integer = FoglioStampa.PosiYFin - 100
            Dim DatiTabella As DataTable
            DatiTabella = TabellaDati
            Dim righe As Int32 = TabellaDati.Rows.Count
            ' Three rules frame the page: 55 below the top, 180 below the top (where the table
            ' starts) and 10 above PosiYFin.
            StampaLinea(LineeOri(0), FoglioStampa.PosiYIn + 55)
            StampaLinea(LineeOri(1), FoglioStampa.PosiYIn + 180)
            StampaLinea(LineeOri(2), FoglioStampa.PosiYFin - 10)

            Dim Testo As String

            Testo = "DOCENTI RELIGIONE  -  Carriera Incaricati "
            If Pagina = 1 Then
                ReDim FieldNames(20)
                StampaInizioReportPaginaUNO(Testo, "", e)
                Dim NRighe As Int32 = (LineeOri(2).PosiY - LineeOri(1).PosiY) / Altezza9
                Dim TYIN As Int32 = YIN + 5
                Try

                    ' A False return means the body hit an error outside a single cell. Both
                    ' counters are reset and the sub exits without setting e.HasMorePages, which
                    ' stays at its default of False, so the job ends on this page.
                    If StampaCorpoCarrieraPreruoloReligione(DatiTabella, IndiceCor, YIN, YFIN, e) = False Then Pagina = 1 : IndiceCor = 0 : Exit Sub

                    ' The closing note is drawn after the body on every page, whether or not more
                    ' rows follow.
                    StampaNotaBene(Campi, e)
                Catch ex As Exception
                    ShowError()
                End Try
            ElseIf Pagina > 1 Then
                Try
                    StampaInizioReportPaginaSucc(Testo, "", e)
                    Try

                        If StampaCorpoCarrieraPreruoloReligione(DatiTabella, IndiceCor, YIN, YFIN, e) = False Then Pagina = 1 : IndiceCor = 0 : Exit Sub
                        StampaNotaBene(Campi, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                    Dim MargineVe As Single, MargineOr As Integer
                    ' Only continuation pages show a page number. It sits 250 converted units
                    ' below PosiYIn and 160 to the right of PosiXIn; the sibling handlers use 275
                    ' and 278 for the vertical offset.
                    MargineVe = FoglioStampa.PosiYIn + TrasformainCentPollici(250)
                    MargineOr = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                    e.Graphics.DrawString("Pagina n." & Pagina, Font9B, Brushes.Black, MargineOr, MargineVe)
                Catch ex As Exception
                    MostraErrore(ex, "Pagina2")
                    ShowError()
                End Try

            End If
            ' Worked example: 30 rows with 18 fitting on a page. Page 1 leaves IndiceCor at 18,
            ' which is below 30, so Pagina becomes 2 and another page is requested. Page 2 leaves
            ' it at 30, which is at least 30, so the job ends and the counters go back to 1 and 0.
            ' An empty table gives one page with only headers, because 0 >= 0.
            If IndiceCor >= righe Then
                e.HasMorePages = False
                Pagina = 1
                IndiceCor = 0
            Else
                Pagina = Pagina + 1
                e.HasMorePages = True
            End If
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same paging rules as the pre-role handler above but calls
    ''' StampaCorpoCarriera_IncaricatiReligione for the body. The page number on continuation pages
    ''' sits 275 converted units below PosiYIn instead of 250.
    ''' </summary>
    Private Sub StampaCarriera_IncaricatiReligione_StampaPagina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            Static Pagina As Integer = 1
            Static IndiceCor As Integer = 0
            Dim DefaultPageSetting As System.Drawing.Printing.PageSettings
            DefaultPageSetting = DocumentoCampione.DefaultPageSettings
            StampaTabella.DefaultPageSettings = DefaultPageSetting

            Dim FieldNames(35) As TipoDatiStampa
            Dim Campi(6) As TipoDatiStampa
            Dim LineeOri(2) As TipoDatiStampa
            Dim YIN As Integer = FoglioStampa.PosiYIn + 180
            Dim YFIN As Integer = FoglioStampa.PosiYFin - 100
            Dim DatiTabella As DataTable
            DatiTabella = TabellaDati
            Dim righe As Int32 = TabellaDati.Rows.Count
            StampaLinea(LineeOri(0), FoglioStampa.PosiYIn + 55)
            StampaLinea(LineeOri(1), FoglioStampa.PosiYIn + 180)
            StampaLinea(LineeOri(2), FoglioStampa.PosiYFin - 10)

            Dim Testo As String

            ' The heading is the same text as the pre-role report. The two outputs differ in
            ' document name, body function and page number position.
            Testo = "DOCENTI RELIGIONE  -  Carriera Incaricati "
            If Pagina = 1 Then
                ReDim FieldNames(20)
                StampaInizioReportPaginaUNO(Testo, "", e)
                Dim NRighe As Int32 = (LineeOri(2).PosiY - LineeOri(1).PosiY) / Altezza9
                Dim TYIN As Int32 = YIN + 5
                Try

                    If StampaCorpoCarriera_IncaricatiReligione(DatiTabella, IndiceCor, YIN, YFIN, e) = False Then Pagina = 1 : IndiceCor = 0 : Exit Sub

                    StampaNotaBene(Campi, e)
                Catch ex As Exception
                    ShowError()
                End Try
            ElseIf Pagina > 1 Then
                Try
                    StampaInizioReportPaginaSucc(Testo, "", e)
                    Try

                        If StampaCorpoCarriera_IncaricatiReligione(DatiTabella, IndiceCor, YIN, YFIN, e) = False Then Pagina = 1 : IndiceCor = 0 : Exit Sub
                        StampaNotaBene(Campi, e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                    Dim MargineVe As Single, MargineOr As Integer
                    MargineVe = FoglioStampa.PosiYIn + TrasformainCentPollici(275)
                    MargineOr = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                    e.Graphics.DrawString("Pagina n." & Pagina, Font9B, Brushes.Black, MargineOr, MargineVe)
                Catch ex As Exception
                    MostraErrore(ex, "Pagina2")
                    ShowError()
                End Try

            End If
            ' The end-of-job test works as in the handler above: once the cursor reaches the row
            ' count, the job stops and both Static counters are reset for the next rendering.
            If IndiceCor >= righe Then
                e.HasMorePages = False
                Pagina = 1
                IndiceCor = 0
            Else
                Pagina = Pagina + 1
                e.HasMorePages = True
            End If
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
        End Try
    End Sub

    ''' <summary>
    ''' Pages TabellaDati through the salary summary body with the same counter rules as the two
    ''' handlers above. The closing note is drawn with StampaNotaBene_Diretta, and the page number
    ''' sits 278 converted units below PosiYIn.
    ''' </summary>
    Private Sub StampaRiepilogoImportiStipendi_StampaPagina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            Static Pagina As Integer = 1
            Static IndiceCor As Integer = 0
            Dim DefaultPageSetting As System.Drawing.Printing.PageSettings
            DefaultPageSetting = DocumentoCampione.DefaultPageSettings
            StampaTabella.DefaultPageSettings = DefaultPageSetting

            Dim FieldNames(35) As TipoDatiStampa
            Dim Campi(6) As TipoDatiStampa
            Dim LineeOri(2) As TipoDatiStampa
            Dim YIN As Integer = FoglioStampa.PosiYIn + 180
            Dim YFIN As Integer = FoglioStampa.PosiYFin - 100
            Dim DatiTabella As DataTable
            DatiTabella = TabellaDati
            Dim righe As Int32 = TabellaDati.Rows.Count
            StampaLinea(LineeOri(0), FoglioStampa.PosiYIn + 55)
            StampaLinea(LineeOri(1), FoglioStampa.PosiYIn + 180)
            StampaLinea(LineeOri(2), FoglioStampa.PosiYFin - 10)

            Dim Testo As String

            Testo = "DOCENTI RELIGIONE  -  Riepilogo Stipendi "
            If Pagina = 1 Then
                ReDim FieldNames(20)
                StampaInizioReportPaginaUNO(Testo, "", e)
                Dim NRighe As Int32 = (LineeOri(2).PosiY - LineeOri(1).PosiY) / Altezza9
                Dim TYIN As Int32 = YIN + 5
                Try

                    ' On failure the counters reset and the job ends on this page, because
                    ' e.HasMorePages keeps its default of False.
                    If StampaCorpoRiepilogoImportiStipendi_Religione(DatiTabella, IndiceCor, YIN, YFIN, e) = False Then Pagina = 1 : IndiceCor = 0 : Exit Sub

                    StampaNotaBene_Diretta(e)
                Catch ex As Exception
                    ShowError()
                End Try
            ElseIf Pagina > 1 Then
                Try
                    StampaInizioReportPaginaSucc(Testo, "", e)
                    Try

                        If StampaCorpoRiepilogoImportiStipendi_Religione(DatiTabella, IndiceCor, YIN, YFIN, e) = False Then Pagina = 1 : IndiceCor = 0 : Exit Sub
                        StampaNotaBene_Diretta(e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                    Dim MargineVe As Single, MargineOr As Integer
                    MargineVe = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                    MargineOr = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                    e.Graphics.DrawString("Pagina n." & Pagina, Font9B, Brushes.Black, MargineOr, MargineVe)
                Catch ex As Exception
                    MostraErrore(ex, "Pagina2")
                    ShowError()
                End Try

            End If
            If IndiceCor >= righe Then
                e.HasMorePages = False
                Pagina = 1
                IndiceCor = 0
            Else
                Pagina = Pagina + 1
                e.HasMorePages = True
            End If
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page of the career table. A fixed header row comes first, then rows from IndiceCor
    ''' onward until the next row would start below YFIN. IndiceCor is ByRef, so the caller's Static
    ''' cursor moves forward with every row drawn. Returns False only when an error escapes the row
    ''' loop, and the caller then resets its counters. An error in a single cell is swallowed and
    ''' drawing continues.
    ''' </summary>
    Friend Function StampaCorpoCarrieraPreruoloReligione(ByVal DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim RapportoAlt As Single = 2
        Dim Altezza As Integer = Altezza8
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa()
        Dim PuntoIn As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XFIN = FoglioStampa.PosiXFIn()
        Dim YFFIN = YFIN

        ' CampiDb, Campi and LarCampi are parallel: entry J is the column read, its heading and
        ' its width. Select Case below picks columns by position (1 as a date, 2 and 3
        ' left-aligned, 14 right-aligned), so reordering or inserting entries shifts those rules
        ' onto other columns.
        Dim CampiDb As String() = {"AnnoScolastico", "DataCorrente", "C_Motivazione", "C_MansioneStipendio", "NomeClasseStip", "ScattoStip", "OreFatte", "Oremansione", "AnniGiuridici", "MesiGiuridici", "GiorniGiuridici", "AnniEconomici", "MesiEconomici", "GiorniEconomici", "ImportoAdPersonam"}
        Dim Campi As String() = {"Anno Scolastico", "Data Corrente", "Motivazione", "Mansione Stipendio", "Classe", "Scat. Bien.", "Ore Fatte", "Ore Man.", "Anni Giur", "Mesi Giur", "Gior. Giur", "Anni Econ", "Mesi Econ", "Gior. Econ", "AdPersonam"}
        Dim LarCampi As Integer() = {15, 17, 30, 30, 12, 8, 8, 8, 8, 8, 8, 8, 8, 8, 20}
        ' The widths are converted in place before positions are summed, so CampoIN and every
        ' width passed on are in converted units.
        For NCampo As Integer = 0 To LarCampi.Count - 1
            LarCampi(NCampo) = TrasformainCentPollici(LarCampi(NCampo))
        Next
        ' Each column starts where the previous one ends. If the 7-unit offset converted to 70 and
        ' the first two widths to 150 and 170, the columns would start at 70, 220 and 390.
        Dim CampoIN(LarCampi.Count - 1) As Integer
        CampoIN(0) = TrasformainCentPollici(7)
        For Cont As Integer = 1 To LarCampi.Count - 1
            CampoIN(Cont) = CampoIN(Cont - 1) + LarCampi(Cont - 1)
        Next
        Dim Colonna As Integer = 1
        ' Header cells sit one Altezza below YIN and use a height ratio of 2.5, taller than the
        ' data rows at 2.
        Dim Riga As Integer = YIN + Altezza
        For I As Integer = 0 To Campi.Count - 1
            Dim campo As New TipoDatiStampa
            campo.Nome = "Nome"
            campo.Testo = Campi(I)
            campo.Font = Font8
            campo.Coloretesto = Brushes.Black
            campo.PennaRettangolo = PennaCor
            campo.PennaTesto = PennaCor
            campo.ColoreRettangolo = Brushes.Black
            campo.ColoraRettangolo = False
            campo.DisegnaRettangolo = True
            campo.RapportoAltezzaRiga = 2.5
            campo.Larghezza = LarCampi(I)
            campo.LarghezzaF = LarCampi(I)
            campo.AllineamentoF = StringAlignment.Center
            campo.AllineamentoCor = StringAlignment.Center
            campo.PosiX = CampoIN(I)
            campo.PosiY = Riga
            StampaTestoCor(campo, e)
            Colonna = Colonna + 1
        Next
        ' RapportoAlt is still 2 here because the loop has not run yet, so the gap is 3 × Altezza.
        ' With Altezza 10, the headers sit at YIN+10 and the first data row at YIN+40. The Single
        ' product is rounded when it is stored in the Integer Riga.
        Riga = Riga + (Altezza * RapportoAlt * 1.5)
        Colonna = Colonna + 1

        Try
            ' One TipoDatiStampa is reused for every cell. Each cell overwrites its text, name,
            ' height ratio, widths, alignment and position, so the font, pens and rectangle flags
            ' set here carry over unchanged to every cell.
            Dim campoC As New TipoDatiStampa
            campoC.Font = Font8
            campoC.Coloretesto = Brushes.Black
            campoC.PennaRettangolo = PennaCor
            campoC.PennaTesto = PennaCor
            campoC.ColoreRettangolo = Brushes.Black
            campoC.ColoraRettangolo = False
            campoC.DisegnaRettangolo = True
            campoC.RapportoAltezzaRiga = RapportoAlt

            ' The loop starts at the caller's cursor, so a continuation page resumes at the first
            ' row not yet printed. It ends either when the table runs out or when the vertical
            ' limit is passed.
            While IndiceCor < DatiPreRuolo.Rows.Count
                Dim rigaDati As DataRow = DatiPreRuolo.Rows(IndiceCor)
                Dim m = rigaDati.Item("C_Motivazione").ToString
                ' C_Motivazione is read as text. Motivations longer than 35 characters get a
                ' row height ratio of 4 instead of 2. A null value reads as empty text and gets 2.
                If m.length > 35 Then
                    RapportoAlt = 4
                Else
                    RapportoAlt = 2
                End If

                For J As Integer = 0 To Campi.Count - 1
                    Dim Allineamento As StringAlignment = StringAlignment.Center
                    ' This Try covers one cell only. A field that cannot be read or converted, for
                    ' example a null DataCorrente, leaves that cell undrawn without a message. The
                    ' other cells of the row still print, and the row still counts as printed.
                    Try
                        Select Case J
                            Case 1
                                ' The field is converted implicitly to Date and printed in the
                                ' current culture's short date format.
                                Dim dd As Date = rigaDati.Item(CampiDb(J))
                                campoC.Testo = dd.ToShortDateString
                            Case 2, 3
                                ' Motivation and salary task are left-aligned because they are
                                ' long free text; the other columns stay centred.
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                                Allineamento = StringAlignment.Near
                            Case 14
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                                Allineamento = StringAlignment.Far
                            Case Else
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                        End Select

                        campoC.Nome = CampiDb(J)
                        campoC.RapportoAltezzaRiga = RapportoAlt
                        campoC.Larghezza = LarCampi(J)
                        campoC.LarghezzaF = LarCampi(J)
                        campoC.AllineamentoF = Allineamento
                        campoC.AllineamentoCor = Allineamento
                        campoC.PosiX = CampoIN(J)
                        campoC.PosiY = Riga
                        StampaTestoCor(campoC, e)
                    Catch ex As Exception
                    End Try

                Next
                Colonna = Colonna + 1
                ' The cursor moves forward after every row, including rows whose cells all failed,
                ' so a bad row can never stall paging.
                IndiceCor = IndiceCor + 1
                ' Each row advances by its own height: 2 × Altezza normally, 4 × Altezza when the
                ' motivation is long.
                Riga = Riga + (Altezza * RapportoAlt)
                ' The test runs after drawing, so a row is drawn whenever its top is at or above
                ' YFIN. Example: YFIN 1000, a row drawn at 990 with height 20 moves Riga to 1010,
                ' and the loop stops with IndiceCor pointing at the next row.
                If Riga > YFIN Then Exit While
            End While
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Produces the same table as StampaCorpoCarrieraPreruoloReligione: same columns, widths,
    ''' alignment rules, row-height rule and cursor handling. It is called by the handler for the
    ''' "Carriera_IncaricatiReligione" report, which passes TabellaDati as DatiPreRuolo.
    ''' </summary>
    Friend Function StampaCorpoCarriera_IncaricatiReligione(ByVal DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim RapportoAlt As Single = 2
        Dim Altezza As Integer = Altezza8
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa()
        Dim PuntoIn As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XFIN = FoglioStampa.PosiXFIn()
        Dim YFFIN = YFIN

        Dim CampiDb As String() = {"AnnoScolastico", "DataCorrente", "C_Motivazione", "C_MansioneStipendio", "NomeClasseStip", "ScattoStip", "OreFatte", "Oremansione", "AnniGiuridici", "MesiGiuridici", "GiorniGiuridici", "AnniEconomici", "MesiEconomici", "GiorniEconomici", "ImportoAdPersonam"}
        Dim Campi As String() = {"Anno Scolastico", "Data Corrente", "Motivazione", "Mansione Stipendio", "Classe", "Scat. Bien.", "Ore Fatte", "Ore Man.", "Anni Giur", "Mesi Giur", "Gior. Giur", "Anni Econ", "Mesi Econ", "Gior. Econ", "AdPersonam"}
        Dim LarCampi As Integer() = {15, 17, 30, 30, 12, 8, 8, 8, 8, 8, 8, 8, 8, 8, 20}
        For NCampo As Integer = 0 To LarCampi.Count - 1
            LarCampi(NCampo) = TrasformainCentPollici(LarCampi(NCampo))
        Next
        Dim CampoIN(LarCampi.Count - 1) As Integer
        CampoIN(0) = TrasformainCentPollici(7)
        For Cont As Integer = 1 To LarCampi.Count - 1
            CampoIN(Cont) = CampoIN(Cont - 1) + LarCampi(Cont - 1)
        Next
        Dim Colonna As Integer = 1
        Dim Riga As Integer = YIN + Altezza
        For I As Integer = 0 To Campi.Count - 1
            Dim campo As New TipoDatiStampa
            campo.Nome = "Nome"
            campo.Testo = Campi(I)
            campo.Font = Font8
            campo.Coloretesto = Brushes.Black
            campo.PennaRettangolo = PennaCor
            campo.PennaTesto = PennaCor
            campo.ColoreRettangolo = Brushes.Black
            campo.ColoraRettangolo = False
            campo.DisegnaRettangolo = True
            campo.RapportoAltezzaRiga = 2.5
            campo.Larghezza = LarCampi(I)
            campo.LarghezzaF = LarCampi(I)
            campo.AllineamentoF = StringAlignment.Center
            campo.AllineamentoCor = StringAlignment.Center
            campo.PosiX = CampoIN(I)
            campo.PosiY = Riga
            StampaTestoCor(campo, e)
            Colonna = Colonna + 1
        Next
        Riga = Riga + (Altezza * RapportoAlt * 1.5)
        Colonna = Colonna + 1

        Try
            Dim campoC As New TipoDatiStampa
            campoC.Font = Font8
            campoC.Coloretesto = Brushes.Black
            campoC.PennaRettangolo = PennaCor
            campoC.PennaTesto = PennaCor
            campoC.ColoreRettangolo = Brushes.Black
            campoC.ColoraRettangolo = False
            campoC.DisegnaRettangolo = True
            campoC.RapportoAltezzaRiga = RapportoAlt

            While IndiceCor < DatiPreRuolo.Rows.Count
                Dim rigaDati As DataRow = DatiPreRuolo.Rows(IndiceCor)
                Dim m = rigaDati.Item("C_Motivazione").ToString
                ' Uses the same height rule as the pre-role body: a motivation longer than 35
                ' characters makes the row twice as tall.
                If m.length > 35 Then
                    RapportoAlt = 4
                Else
                    RapportoAlt = 2
                End If

                For J As Integer = 0 To Campi.Count - 1
                    Dim Allineamento As StringAlignment = StringAlignment.Center
                    Try
                        Select Case J
                            Case 1
                                Dim dd As Date = rigaDati.Item(CampiDb(J))
                                campoC.Testo = dd.ToShortDateString
                            Case 2, 3
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                                Allineamento = StringAlignment.Near
                            Case 14
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                                Allineamento = StringAlignment.Far
                            Case Else
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                        End Select

                        campoC.Nome = CampiDb(J)
                        campoC.RapportoAltezzaRiga = RapportoAlt
                        campoC.Larghezza = LarCampi(J)
                        campoC.LarghezzaF = LarCampi(J)
                        campoC.AllineamentoF = Allineamento
                        campoC.AllineamentoCor = Allineamento
                        campoC.PosiX = CampoIN(J)
                        campoC.PosiY = Riga
                        StampaTestoCor(campoC, e)
                    Catch ex As Exception
                    End Try

                Next
                Colonna = Colonna + 1
                IndiceCor = IndiceCor + 1
                Riga = Riga + (Altezza * RapportoAlt)
                ' As in the other bodies, the check after the advance leaves IndiceCor at the
                ' first row not printed, ready for the caller's next page.
                If Riga > YFIN Then Exit While
            End While
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws one page of the salary summary. It has twelve columns, a header row at ratio 2.5 and
    ''' data rows in Font7. Paging works as in the career bodies: IndiceCor is the shared ByRef
    ''' cursor, rows stop past YFIN, a failed cell is skipped, and a False return means an error
    ''' outside the row loop.
    ''' </summary>
    Friend Function StampaCorpoRiepilogoImportiStipendi_Religione(ByVal DatiPreRuolo As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim RapportoAlt As Single = 2
        Dim Altezza As Integer = Altezza8
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa()
        Dim PuntoIn As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XFIN = FoglioStampa.PosiXFIn()
        Dim YFFIN = YFIN

        ' Position decides formatting: column 0 is a date, columns 3 to 10 are decimal amounts
        ' aligned right, and column 11 is the left-aligned note. C_Motivazione is both the note
        ' column and the input to the row-height rule below.
        Dim CampiDb As String() = {"DataCorrente", "NomeClasseStip", "PosizioneStipendio", "Stipendio", "Contingenza", "Funzione_CompAcc_Ret_Doc", "Vacanza", "AdPersonam", "Scatti_Stipendio", "Aumento", "Totale", "C_Motivazione"}
        Dim Campi As String() = {"Data Corr.", "Clas. Stip", "Scat. Stip", "Stipendio", "IIS", "Retrib. Profes.", "Vacanza", "AdPersonam", "Importo Scatti Stip", "Aumento", "Totale", "Nota"}
        ' The 42-unit note column is the widest, which is why this report's row-height threshold
        ' below is higher than the career report's.
        Dim LarCampi As Integer() = {18, 8, 8, 15, 15, 16, 16, 15, 15, 15, 18, 42}
        For NCampo As Integer = 0 To LarCampi.Count - 1
            LarCampi(NCampo) = TrasformainCentPollici(LarCampi(NCampo))
        Next
        Dim CampoIN(LarCampi.Count - 1) As Integer
        CampoIN(0) = TrasformainCentPollici(7)
        For Cont As Integer = 1 To LarCampi.Count - 1
            CampoIN(Cont) = CampoIN(Cont - 1) + LarCampi(Cont - 1)
        Next
        Dim Colonna As Integer = 1
        Dim Riga As Integer = YIN + Altezza
        For I As Integer = 0 To Campi.Count - 1
            Dim campo As New TipoDatiStampa
            campo.Nome = "Nome"
            campo.Testo = Campi(I)
            campo.Font = Font8
            campo.Coloretesto = Brushes.Black
            campo.PennaRettangolo = PennaCor
            campo.PennaTesto = PennaCor
            campo.ColoreRettangolo = Brushes.Black
            campo.ColoraRettangolo = False
            campo.DisegnaRettangolo = True
            campo.RapportoAltezzaRiga = 2.5
            campo.Larghezza = LarCampi(I)
            campo.LarghezzaF = LarCampi(I)
            campo.AllineamentoF = StringAlignment.Center
            campo.AllineamentoCor = StringAlignment.Center
            campo.PosiX = CampoIN(I)
            campo.PosiY = Riga
            StampaTestoCor(campo, e)
            Colonna = Colonna + 1
        Next
        Riga = Riga + (Altezza * RapportoAlt * 1.5)
        Colonna = Colonna + 1

        Try
            Dim campoC As New TipoDatiStampa
            campoC.Font = Font7
            campoC.Coloretesto = Brushes.Black
            campoC.PennaRettangolo = PennaCor
            campoC.PennaTesto = PennaCor
            campoC.ColoreRettangolo = Brushes.Black
            campoC.ColoraRettangolo = False
            campoC.DisegnaRettangolo = True
            campoC.RapportoAltezzaRiga = RapportoAlt

            While IndiceCor < DatiPreRuolo.Rows.Count
                Dim rigaDati As DataRow = DatiPreRuolo.Rows(IndiceCor)
                Dim m = rigaDati.Item("C_Motivazione").ToString
                ' A note longer than 60 characters makes the row 3 × Altezza tall instead of 2 ×
                ' Altezza. A 61-character note triggers it; exactly 60 does not.
                If m.length > 60 Then
                    RapportoAlt = 3
                Else
                    RapportoAlt = 2
                End If

                For J As Integer = 0 To Campi.Count - 1
                    Dim Allineamento As StringAlignment = StringAlignment.Center
                    Try
                        Select Case J
                            Case 0
                                Dim dd As Date = rigaDati.Item(CampiDb(J))
                                campoC.Testo = dd.ToShortDateString
                            Case 3 To 10
                                ' The field is converted implicitly to Decimal, so a value that
                                ' cannot convert throws inside the cell's Try and that cell is
                                ' skipped.
                                Dim ddd As Decimal = rigaDati.Item(CampiDb(J))
                                ' Non-zero amounts print with two decimals and zero amounts with
                                ' none. Under an English culture 1234.5 prints as 1,234.50, 0 as
                                ' 0 and -12.40 as -12.40. A null value fails the Decimal
                                ' conversion and leaves the cell undrawn.
                                If ddd <> 0 Then
                                    campoC.Testo = ddd.ToString("N2")
                                Else

                                    campoC.Testo = ddd.ToString("N0")
                                End If
                                Allineamento = StringAlignment.Far
                            Case 11
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                                Allineamento = StringAlignment.Near
                            Case Else
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                        End Select

                        campoC.Nome = CampiDb(J)
                        campoC.RapportoAltezzaRiga = RapportoAlt
                        campoC.Larghezza = LarCampi(J)
                        campoC.LarghezzaF = LarCampi(J)
                        campoC.AllineamentoF = Allineamento
                        campoC.AllineamentoCor = Allineamento
                        campoC.PosiX = CampoIN(J)
                        campoC.PosiY = Riga
                        StampaTestoCor(campoC, e)
                    Catch ex As Exception
                    End Try

                Next
                Colonna = Colonna + 1
                ' The cursor moves forward before the height check, so when the loop exits,
                ' IndiceCor already names the first row for the next page.
                IndiceCor = IndiceCor + 1
                Riga = Riga + (Altezza * RapportoAlt)
                If Riga > YFIN Then Exit While
            End While
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Prints the career reconstruction as four pages in a fixed order: useful service data,
    ''' initial classification, career development and salary amounts. Pagina is Static, moves from
    ''' 1 to 4 one call at a time, and returns to 1 after page 4 so the next job starts again at
    ''' page 1. Each body function draws a single page, and rows that do not fit are not continued
    ''' onto an extra page.
    ''' </summary>
    Private Sub StampaRicostruzioneCarriera_StampaPagina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try

            Static Pagina As Integer = 1
            ' IndiceCor and NRiga also persist between calls. Only NRiga is passed on, as the
            ' salary cursor of page 4, where it is zeroed first.
            Static IndiceCor As Integer = 1
            Static NRiga As Integer = 1

            ' If a previous job left Pagina past 4, all three counters are reset before anything
            ' is drawn.
            If Pagina > 4 Then
                Pagina = 1
                IndiceCor = 1
                NRiga = 1
            End If

            ' IndiceRiga is set only when the page is 4, and nothing below reads it.
            Dim IndiceRiga As Integer
            If Pagina = 4 Then IndiceRiga = 0

            Dim Testo As String

            Dim Riga1 As Integer
            Dim RigaIN As Integer

            ' The margin values are read into locals here; the body functions take their positions
            ' from Riga1 and RigaIN instead.
            Dim XSinistro As Integer = FoglioStampa.MargineSinistro()
            Dim XDestro As Integer = FoglioStampa.MargineSinistro + FoglioStampa.BaseAreaStampa()
            Dim YSuperiore As Integer = FoglioStampa.MargineSuperiore()
            Dim FondoFoglio As Integer = FoglioStampa.MargineInferiore

            Dim DefaultPageSetting As System.Drawing.Printing.PageSettings

            DefaultPageSetting = DocumentoCampione.DefaultPageSettings

            StampaTabella.DefaultPageSettings = DefaultPageSetting

            ' Riga1 is the top of the body (180 below PosiYIn) and RigaIN its bottom (10 above
            ' PosiYFin). They are passed as YIN and YFIN to each body function on these pages.
            Riga1 = FoglioStampa.PosiYIn + 180
            RigaIN = FoglioStampa.PosiYFin - 10

            Dim NumRiga As Integer = 2
            Dim numRigaPag As Integer = 1
            Dim DXTesto As Integer = 10
            Dim LineaIN As Integer = 55
            Dim LineaFIN As Integer = 150
            ' RigaDati1 starts at 0 on every call and is passed by reference as the row cursor.
            ' Page 1 leaves it holding the number of rows drawn, but its value is not kept for
            ' later pages.
            Dim RigaDati1 As Integer = 0

            If Pagina = 1 Then
                ' DataVal is the reconstruction request date. Page 1 lists only this worker's
                ' useful-data rows that start strictly before it.
                Dim DataVal As Date = DatiAnagrafe.Carriera.DataRichiestaRicostruzioneCarriera
                Dim ST As Date
                Dim ET As Date
                Dim numSC As Integer
                Dim AnnoSC As String = ""
                Dim DT As Integer = -CInt(TrovaAnnoScolasticoPerData(DataVal, ST, ET, numSC, AnnoSC))
                Dim DV1 As New DataView(DsArchivi.DatiUtili)
                ' The date is written month-first with the invariant culture because DataView
                ' filter expressions read #...# literals in that order regardless of the current
                ' culture. 5 March 2024 becomes #3/05/2024#. The strict < leaves out a row that
                ' starts on the request date itself.
                DV1.RowFilter = "CodiceLavoratore = '" & DatiAnagrafe.CodiceDipende & "' and   C_DataInizio < #" & DataVal.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

                ' The filtered rows are materialised here, and their count adds 8 to give
                ' numRigaPag.
                Dim DTDatiUtiliSelezionati As DataTable = DV1.ToTable()
                NumRiga = 5
                numRigaPag = DTDatiUtiliSelezionati.Rows.Count + 8
                Testo = "DOCENTI RELIGIONE  -  Ricostruzione Carriera - Dati Utili "
                StampaInizioReportPaginaUNO(Testo, "", e)
                StampaLinea_Diretta(FoglioStampa.PosiYIn + LineaIN, e)
                Dim NRighe As Integer = (LineaFIN - LineaIN) / Altezza9

                Try
                    ' DV1.ToTable builds a new table from the filtered rows. The C_Mesi and
                    ' C_giorni values that the body writes therefore land in that new table and
                    ' not in DsArchivi.DatiUtili. On a False return the sub exits without
                    ' requesting more pages, so the job ends after page 1.
                    If StampaCorpoRicostruzione_DatiUtiliCompleti(DV1.ToTable, RigaDati1, Riga1, RigaIN, e) = False Then Exit Sub
                Catch ex As Exception
                    ShowError()
                End Try

            ElseIf Pagina = 2 Then
                Try
                    Dim DtNuovo As New DataTable

                    ' The filter is set on the DefaultView of DsArchivi.DatiUtili. That view
                    ' belongs to the shared table, so the filter stays in place for any later
                    ' reader of it. The body on this page draws from TabellaDati and
                    ' C_Inquadramento, not from this view.
                    DsArchivi.DatiUtili.DefaultView.RowFilter = "CodiceLavoratore = '" & DatiAnagrafe.CodiceDipende & "'"

                    DtNuovo = TabellaDati

                    Testo = "DOCENTI RELIGIONE - Ricostruzione Carriera - Inquadramento iniziale"

                    StampaInizioReportPaginaSucc(Testo, "", e)
                    StampaLinea_Diretta(FoglioStampa.PosiYIn + 55, e)
                    StampaLinea_Diretta(FoglioStampa.PosiYIn + 180, e)
                    Dim NRighe As Integer = 125 / Altezza9
                    ' The Boolean result is ignored here; the body reports its own errors through
                    ' MostraErrore.
                    StampaCorpoRicostruzione_CalcoloRicostruzione(DtNuovo, RigaDati1, Riga1, RigaIN, e)

                Catch ex As Exception
                    MostraErrore(ex, "Pagina2")
                    ShowError()
                End Try
            ElseIf Pagina = 3 Then

                Try
                    Dim Dtnuovo As New DataTable

                    ' The shared DatiUtili view is filtered to this worker again and copied with
                    ' ToTable, while the body below receives TabellaDati.
                    DsArchivi.DatiUtili.DefaultView.RowFilter = "CodiceLavoratore = '" & DatiAnagrafe.CodiceDipende & "'"
                    Dtnuovo = DsArchivi.DatiUtili.DefaultView.ToTable()

                    Testo = "DOCENTI RELIGIONE  -  Ricostruzione Carriera - Sviluppo carriera"

                    StampaInizioReportPaginaSucc(Testo, "", e)
                    StampaLinea_Diretta(FoglioStampa.PosiYIn + 55, e)
                    StampaLinea_Diretta(FoglioStampa.PosiYIn + 180, e)
                    Dim NRighe As Integer = 125 / Altezza9
                    StampaCorpoRicostruzione_SviluppoCarriera(TabellaDati, RigaDati1, Riga1, RigaIN, e)
                Catch ex As Exception
                    MostraErrore(ex, "Pagina3")
                    ShowError()
                End Try
            ElseIf Pagina = 4 Then
                Try
                    ' NRiga is zeroed every time page 4 is reached, so the salary rows always
                    ' start from the first row of TabellaImporti.
                    If Pagina = 4 Then
                        NRiga = 0
                    End If
                    Testo = "DOCENTI RELIGIONE  -  Ricostruzione Carriera - Importi"
                    StampaInizioReportPaginaSucc(Testo, "", e)
                    StampaLinea_Diretta(FoglioStampa.PosiYIn + 55, e)
                    StampaLinea_Diretta(FoglioStampa.PosiYIn + 180, e)
                    Dim NRighe As Integer = 125 / Altezza9
                    Try
                        ' On failure Pagina goes back to 1 and the sub exits without setting
                        ' e.HasMorePages, so the job ends. Salary rows past RigaIN are not carried
                        ' over, because page 4 is always the last page.
                        If StampaCorpoRicostruzione_RiepilogoImportiStipendi_Religione(TabellaImporti, NRiga, Riga1, RigaIN, e) = False Then Pagina = 1 : Exit Sub

                        StampaNotaBene_Diretta(e)
                    Catch ex As Exception
                        ShowError()
                    End Try
                Catch ex As Exception
                    MostraErrore(ex, "Pagina4")
                    ShowError()
                End Try
            Else
                e.HasMorePages = False
                Pagina = 1
                Exit Sub
            End If
            ' Runs after every page that did not exit early. On page 4, StampaNotaBene_Diretta has
            ' already run once inside the branch.
            StampaNotaBene_Diretta(e)

            If Pagina <= 4 Then
                Dim MargineVe As Single, MargineOr As Integer
                ' Every page of this report shows its number, 270 converted units below PosiYIn.
                MargineVe = FoglioStampa.PosiYIn + TrasformainCentPollici(270)
                MargineOr = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                e.Graphics.DrawString("Pagina n." & Pagina, Font9B, Brushes.Black, MargineOr, MargineVe)
            End If

            ' Pages 1, 2 and 3 each request one more page. Page 4 ends the job and returns Pagina
            ' to 1, while IndiceCor and NRiga keep their values until the next reset.
            If Pagina < 4 Then
                Pagina = Pagina + 1
                e.HasMorePages = True
            Else

                e.HasMorePages = False
                Pagina = 1
            End If
        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella")

        End Try
    End Sub
    ''' <summary>
    ''' Draws page 1 of the reconstruction. It shows a heading with the request date, the number of
    ''' rows passed in, and a table with school year, months, days, useful months, usefulness and
    ''' note. It then counts rows flagged as useful and prints the career totals from
    ''' CarrieraBase.DatiPreruolo. IndiceCor comes back holding the number of data rows drawn, and
    ''' YIN is read but never changed.
    ''' </summary>
    Private Function StampaCorpoRicostruzione_DatiUtiliCompleti(ByRef TabellaDati As DataTable, ByRef IndiceCor As Integer, ByRef YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean

        Try
            ' Splits the total days into 30-day months: 400 days give 13 months and 10 days, and
            ' 29 days give 0 months and 29 days. An error skips that row without a message, and
            ' that row keeps its previous values.
            For Each RigaDato As DataRow In TabellaDati.Rows
                Try
                    RigaDato("C_Mesi") = RigaDato("GiorniComplessivi") \ 30
                    RigaDato("C_giorni") = RigaDato("GiorniComplessivi") Mod 30
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try

        ' The three arrays are parallel. The Select Case below picks columns by position: 0 to 3
        ' as text, 4 as a Boolean shown as SI or NO, and 5 as the left-aligned note.
        Dim NomiCampi As String() = {"C_AnnoSColastico", "C_Mesi", "C_Giorni", "MesiUtili_Carriera", "AnnoUtile_Carriera", "C_Motivazione"}
        Dim Intestazioni As String() = {"Anno Scolastico", "Mesi", "Giorni", "Mesi Utili", "AnnoUtile_Carriera", "Nota"}
        Dim Larghezze As Integer() = {18, 12, 12, 12, 12, 90}
        For c As Integer = 0 To Larghezze.Count - 1
            Larghezze(c) = TrasformainCentPollici(Larghezze(c))
        Next
        Dim Altezza As Integer = Altezza8
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa
        Dim PuntoIN As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XIn As Integer = FoglioStampa.PosiXFIn
        Dim YFinFoglio As Integer = FoglioStampa.PosiYFin
        Dim Larghezzatabella As Integer = 0

        For c As Integer = 0 To Larghezze.Count - 1
            Larghezzatabella += Larghezze(c)
        Next

        Dim PosizioneX(Larghezze.Count - 1) As Integer
        ' The table is centred in the print area. With BaseAreaStampa 1900 and a total width of
        ' 1560, it starts 170 units right of PosiXIn. A negative result falls back to x = 10.
        PosizioneX(0) = PuntoIN.X + ((BaseAreaStampa - Larghezzatabella) / 2)
        If PosizioneX(0) < 0 Then PosizioneX(0) = 10
        For i As Integer = 1 To Larghezze.Count - 1
            PosizioneX(i) = PosizioneX(i - 1) + Larghezze(i - 1)
        Next

        Dim campo As TipoDatiStampa
        Dim t As Integer = IndiceCor
        Dim riga As Integer = YIN + (Altezza * 0)
        Dim c1 As Integer = 1

        Dim DataValidita = DatiAnagrafe.DataRichiestaRicostruzioneCarriera
        ' campo is a plain local here, not created with New, and the same variable is reused for
        ' every heading, cell and summary line. Any setting not reassigned carries over to the
        ' next thing drawn.
        campo.Nome = "Testo"
        campo.Testo = "DataRichiesta ricostruzione carriera: " & DataValidita.ToShortDateString
        campo.Font = Font9B
        campo.Coloretesto = Brushes.Black
        campo.RapportoAltezzaRiga = c1
        campo.Larghezza = TrasformainCentPollici(100)
        campo.LarghezzaF = TrasformainCentPollici(100)
        campo.Altezza = Altezza9
        campo.AltezzaF = Altezza9
        campo.AllineamentoF = StringAlignment.Near
        campo.PosiX = PosizioneX(0) + 10
        campo.PosiY = riga
        StampaTestoCor(campo, e)
        riga = riga + (Altezza * 2)
        StampaLinea_Diretta(riga, e)
        riga = riga + (Altezza * 2)
        campo.Nome = "Testo"
        campo.Testo = "Dati Utili Posseduti: Calcolo Mesi/giorni"
        campo.Font = Font9
        campo.RapportoAltezzaRiga = c1
        campo.Larghezza = TrasformainCentPollici(100)
        campo.LarghezzaF = TrasformainCentPollici(100)
        campo.Altezza = Altezza9
        campo.AltezzaF = Altezza9
        campo.AllineamentoF = StringAlignment.Near
        campo.PosiX = PosizioneX(0) + 10
        campo.PosiY = riga
        StampaTestoCor(campo, e)
        riga = riga + (Altezza * 2)
        ' Counted before the AnnoUtile_Carriera filter is applied below. On a table freshly built
        ' with ToTable, this is every row passed in.
        Dim QuantiAnni As Int32 = TabellaDati.DefaultView.Count
        campo.Nome = "Testo"
        campo.Testo = "Anni precedenti domanda  di cui si chiede la valutazione: " & QuantiAnni.ToString
        campo.Font = Font8
        campo.Coloretesto = Brushes.Black
        campo.PennaRettangolo = PennaCor
        campo.PennaTesto = PennaCor
        campo.ColoreRettangolo = Brushes.Black
        campo.ColoraRettangolo = False
        campo.DisegnaRettangolo = False
        campo.RapportoAltezzaRiga = 2.5
        campo.Larghezza = TrasformainCentPollici(200)
        campo.LarghezzaF = TrasformainCentPollici(200)
        campo.AllineamentoF = StringAlignment.Near
        campo.AllineamentoCor = StringAlignment.Near
        campo.PosiX = PosizioneX(0) + 10
        campo.PosiY = riga
        StampaTestoCor(campo, e)
        riga = riga + (Altezza * 2)
        t = t + 1

        For i As Integer = 0 To Intestazioni.Count - 1
            ' Header cells keep the Font8 and pen settings from the line above and switch the
            ' rectangle flag back on. Their text is centred and all of them share the name
            ' "Nome11".
            campo.Nome = "Nome" & 11
            campo.Testo = Intestazioni(i)
            campo.DisegnaRettangolo = True
            campo.RapportoAltezzaRiga = c1
            campo.Larghezza = Larghezze(i)
            campo.LarghezzaF = Larghezze(i)
            campo.AllineamentoF = StringAlignment.Center
            campo.PosiX = PosizioneX(i)
            campo.PosiY = riga
            StampaTestoCor(campo, e)
            t = t + 1
        Next

        riga = riga + (Altezza * c1)
        t = t + 1
        ' The cursor restarts at 0 and counts up once for each row, so the caller ends up with the
        ' number of rows drawn.
        IndiceCor = 0
        Try

            Dim fine As Integer = 0
            Dim Allineamento As StringAlignment
            Dim RapportoAlt As Integer

            For Each Riga1 In TabellaDati.Rows
                Allineamento = StringAlignment.Center
                IndiceCor = IndiceCor + 1
                RapportoAlt = 1
                ' Both branches give 2, so every data row is 2 × Altezza tall whatever c_Giorni
                ' holds.
                If Riga1("c_Giorni") <= 180 Then
                    RapportoAlt = 2
                Else
                    RapportoAlt = 2
                End If

                For x = 0 To NomiCampi.Count - 1
                    Try

                        Select Case x
                            Case 0, 1, 2, 3
                                ' The field is assigned to Testo through implicit conversion. A
                                ' null field throws inside the cell's Try, and only that cell is
                                ' left blank.
                                campo.Testo = Riga1.Item(NomiCampi(x))
                                Allineamento = StringAlignment.Center
                                campo.AllineamentoF = StringAlignment.Center

                            Case 4

                                ' The field must convert to Boolean: True prints "SI" and False
                                ' prints "NO". A null field skips the cell.
                                Dim liv As Boolean = Riga1.Item(NomiCampi(x))
                                If liv = True Then
                                    campo.Testo = "SI"
                                Else
                                    campo.Testo = "NO"

                                End If
                            Case 5
                                campo.Testo = Riga1.Item(NomiCampi(x))
                                Allineamento = StringAlignment.Near
                        End Select

                        campo.Nome = NomiCampi(x)
                        campo.RapportoAltezzaRiga = RapportoAlt
                        campo.Larghezza = Larghezze(x)
                        campo.LarghezzaF = Larghezze(x)
                        ' Both the ratio and the explicit heights are set, so each cell's height
                        ' is Altezza × 2.
                        campo.Altezza = Altezza * RapportoAlt
                        campo.AltezzaF = Altezza * RapportoAlt
                        campo.AllineamentoF = Allineamento
                        campo.PosiX = PosizioneX(x)
                        campo.PosiY = riga
                        StampaTestoCor(campo, e)
                    Catch ex As Exception

                    End Try

                Next

                If fine = 2 Then Exit For
                t = t + 1

                riga = riga + (Altezza * RapportoAlt)
                ' Rows stop once riga passes YFIN. Page 1 has no continuation, so rows beyond that
                ' point are not printed anywhere.
                If riga > YFIN Then Exit For

            Next

            Dim anni As Integer

            ' The filter is applied to the passed table's DefaultView and stays there. With 6 rows
            ' of which 4 have AnnoUtile_Carriera True, the sentence reads "4 anni".
            TabellaDati.DefaultView.RowFilter = "AnnoUtile_Carriera = True"
            anni = TabellaDati.DefaultView.Count

            Dim Testo As String = "Considerata la documentazione allegata sono considerati validi: " & anni.ToString & " anni ai fini della carriera"

            riga = riga + (Altezza * 2)
            campo.Nome = "Testo"
            campo.Testo = Testo
            campo.DisegnaRettangolo = False
            campo.RapportoAltezzaRiga = c1
            campo.Larghezza = TrasformainCentPollici(200)
            campo.LarghezzaF = TrasformainCentPollici(200)
            campo.Altezza = Altezza9
            campo.AltezzaF = Altezza9
            campo.AllineamentoF = StringAlignment.Near
            campo.PosiX = PosizioneX(0) + 10
            campo.PosiY = riga
            StampaTestoCor(campo, e)
            riga = riga + (Altezza * 2)
            StampaLinea_Diretta(riga, e)
            riga = riga + (Altezza * 2)
            campo.Nome = "Testo"
            campo.Testo = "Dati Utili Posseduti: Calcolo Giorni Totali"
            campo.Font = Font9
            campo.RapportoAltezzaRiga = c1
            campo.Larghezza = TrasformainCentPollici(100)
            campo.LarghezzaF = TrasformainCentPollici(100)
            campo.Altezza = Altezza9
            campo.AltezzaF = Altezza9
            campo.AllineamentoF = StringAlignment.Near
            campo.PosiX = PosizioneX(0) + 10
            campo.PosiY = riga
            StampaTestoCor(campo, e)
            riga = riga + (Altezza * 2)
            campo.Nome = "Testo"
            ' The totals come from CarrieraBase.DatiPreruolo, not from the rows printed above, so
            ' they can differ from what the table shows.
            campo.Testo = "Giorni totali di carriera: " & CarrieraBase.DatiPreruolo.GiorniTotComplessivi.ToString
            campo.DisegnaRettangolo = False
            campo.RapportoAltezzaRiga = c1
            campo.Larghezza = TrasformainCentPollici(200)
            campo.LarghezzaF = TrasformainCentPollici(200)
            campo.Altezza = Altezza9
            campo.AltezzaF = Altezza9
            campo.AllineamentoF = StringAlignment.Near
            campo.PosiX = PosizioneX(0) + 10
            campo.PosiY = riga
            StampaTestoCor(campo, e)
            campo.Nome = "Testo"
            ' This line is drawn at the same riga as the total days, starting at the fifth
            ' column's x, so the two statements share one line.
            campo.Testo = "Che corrispondono a:   Anni " & CarrieraBase.DatiPreruolo.AnniComplessivi.ToString & "  Mesi " & CarrieraBase.DatiPreruolo.MesiComplessivi.ToString & " Giorni " & CarrieraBase.DatiPreruolo.GiorniComplessivi.ToString & " validi ai fini della carriera"
            campo.DisegnaRettangolo = False
            campo.RapportoAltezzaRiga = c1
            campo.Larghezza = TrasformainCentPollici(200)
            campo.LarghezzaF = TrasformainCentPollici(200)
            campo.Altezza = Altezza9
            campo.AltezzaF = Altezza9
            campo.AllineamentoF = StringAlignment.Near
            campo.PosiX = PosizioneX(4)
            campo.PosiY = riga
            StampaTestoCor(campo, e)
            riga = riga + (Altezza * 2)
            StampaLinea_Diretta(riga, e)

        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Draws page 2 of the reconstruction. It prints the request date, the calculation type, the
    ''' seniority and military lines, then a seven-column table with three rows: previous seniority,
    ''' military service and total. After that it prints an optional recovery date and the assigned
    ''' salary position. The values come from CarrieraBase and DatiAnagrafe; the DataTable and
    ''' cursor parameters are not read.
    ''' </summary>
    Private Function StampaCorpoRicostruzione_CalcoloRicostruzione(ByRef TabellaDati As DataTable, ByRef IndiceCor As Integer, ByRef YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim Altezza As Integer = Altezza9
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa
        Dim PuntoIN As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XIn As Integer = FoglioStampa.PosiXFIn
        Dim YFinFoglio As Integer = FoglioStampa.PosiYFin
        Dim XSinistro As Integer = PuntoIN.X

        Dim NomiCampi As String() = {"Motivazione", "Anni_1", "Mesi_1", "Giorni_1", "Anni_2", "Mesi_2", "Giorni_2"}
        Dim Intestazioni As String() = {"Motivo", "Anni", "Mesi", "Giorni", "Anni", "Mesi", "Giorni"}
        ' The three row labels are printed in this order in the first column of the table's three
        ' data rows.
        Dim Motiviazioni As String() = {"Anzianità complessiva precedente domanda", "Anzianità Militare e/o altro", "Totale = Giuridica + Miltare"}

        ' Column 0 holds the row labels at 70 units, followed by six 16-unit number columns. The
        ' table is centred the same way as on page 1, falling back to x = 10 when the result is
        ' negative.
        Dim Larghezze As Integer() = {70, 16, 16, 16, 16, 16, 16}
        For c As Integer = 0 To Larghezze.Count - 1
            Larghezze(c) = TrasformainCentPollici(Larghezze(c))
        Next

        Try

            Dim PosizioneX(6) As Integer
            Dim QuantiCampi = NomiCampi.Count()
            Dim TA As Integer = 0
            For tx As Integer = 0 To Larghezze.Count - 1
                TA = TA + Larghezze(tx)
            Next

            PosizioneX(0) = PuntoIN.X + ((BaseAreaStampa - TA) / 2)
            If PosizioneX(0) < 0 Then PosizioneX(0) = 10

            For I As Integer = 1 To Larghezze.Count - 1
                PosizioneX(I) = PosizioneX(I - 1) + Larghezze(I - 1)
            Next

            Dim Campo As New TipoDatiStampa


            Dim RigaD As Integer = 1
            Campo.Font = Font9B
            Campo.Coloretesto = Brushes.Black
            Campo.PennaRettangolo = PennaCor
            Campo.PennaTesto = PennaCor
            Campo.RapportoAltezzaRiga = RigaD
            Campo.Altezza = Altezza9
            Campo.AltezzaF = Altezza9
            Campo.AllineamentoF = StringAlignment.Near
            Campo.PosiX = PosizioneX(0) + 10

            ' CampoTit and CampoTit1 are title cells with heights of 1.5 × Altezza, rounded when
            ' stored as Integer. Only CampoTit is drawn below, as the blank cell above the label
            ' column.
            Dim CampoTit As New TipoDatiStampa
            CampoTit.Font = Font9B
            CampoTit.Coloretesto = Brushes.Black
            CampoTit.PennaRettangolo = PennaCor
            CampoTit.PennaTesto = PennaCor
            CampoTit.RapportoAltezzaRiga = RigaD

            CampoTit.Larghezza = TrasformainCentPollici(60)
            CampoTit.LarghezzaF = TrasformainCentPollici(60)
            CampoTit.Altezza = Altezza * 1.5
            CampoTit.AltezzaF = Altezza * 1.5
            CampoTit.AllineamentoF = StringAlignment.Near
            CampoTit.PosiX = PosizioneX(0)

            Dim CampoTit1 As New TipoDatiStampa
            CampoTit1.Font = Font9B
            CampoTit1.Coloretesto = Brushes.Black
            CampoTit1.PennaRettangolo = PennaCor
            CampoTit1.PennaTesto = PennaCor
            CampoTit1.RapportoAltezzaRiga = RigaD
            CampoTit1.Larghezza = TrasformainCentPollici(30)
            CampoTit1.LarghezzaF = TrasformainCentPollici(30)
            CampoTit1.Altezza = Altezza * 1.5
            CampoTit1.AltezzaF = Altezza * 1.5
            CampoTit1.AllineamentoF = StringAlignment.Near

            Dim NumRiga As Integer = 1


            ' The text lines start two Altezza below YIN. Each following line moves down 2 ×
            ' Altezza, and 3 × Altezza before the table.
            Dim Riga As Integer = YIN + Altezza * 2

            Dim DataValidita = DatiAnagrafe.Carriera.DataRichiestaRicostruzioneCarriera

            Dim Testo As String = "Data Richiesta ricostruzione carriera:  " & DataValidita.ToShortDateString


            Campo.Nome = "Testo"
            Campo.Testo = Testo
            Campo.Larghezza = TrasformainCentPollici(120)
            Campo.LarghezzaF = TrasformainCentPollici(120)
            Campo.AllineamentoF = StringAlignment.Near
            Campo.PosiY = Riga
            StampaTestoCor(Campo, e)

            Riga = Riga + (Altezza * 2)


            Testo = CarrieraBase.DatiPreruolo.TipoCalcoloPreruolo
            Campo.Nome = "Testo"
            Campo.Testo = Testo

            Campo.PosiY = Riga
            StampaTestoCor(Campo, e)

            Riga = Riga + (Altezza * 2)



            ' This assignment changes DatiAnagrafe.Carriera: its DatiPreruolo is replaced by the
            ' one held on DatiAnagrafe before the years, months and days are read. Printing this
            ' page therefore changes the career object as well as reading it.
            DatiAnagrafe.Carriera.DatiPreruolo = DatiAnagrafe.DatiPreruolo

            Dim Anni As String = DatiAnagrafe.Carriera.DatiPreruolo.Anni

            Testo = "Anzianità maturata utilizzanta per calcolo   Anni: " & Anni.ToString & " - Mesi: " & DatiAnagrafe.Carriera.DatiPreruolo.Mesi.ToString & " - Giorni: " & DatiAnagrafe.Carriera.DatiPreruolo.Giorni.ToString

            Campo.Nome = "Testo"
            Campo.Testo = Testo

            Campo.PosiY = Riga
            StampaTestoCor(Campo, e)


            Testo = "Militare:   Anni: " & DatiAnagrafe.Carriera.DatiPreruolo.AnniMilitare.ToString & " -  Mesi: " & DatiAnagrafe.Carriera.DatiPreruolo.MesiMilitare.ToString & "  -  Giorni: " & DatiAnagrafe.Carriera.DatiPreruolo.GiorniMilitare.ToString
            Riga = Riga + (Altezza * 2)

            Campo.Nome = "Testo"
            Campo.Testo = Testo

            Campo.PosiY = Riga
            StampaTestoCor(Campo, e)
            Riga = Riga + (Altezza * 3)

            Campo.Font = Font8
            CampoTit.Font = Font8
            CampoTit1.Font = Font8

            Campo.DisegnaRettangolo = True

            CampoTit1.Testo = ""
            CampoTit1.PosiY = Riga

            CampoTit.Testo = " "

            CampoTit.Font = Font8
            StampaTestoCor(CampoTit, e)
            Campo.Testo = "Ai fini giuridici ed economci"
            ' Each group heading spans three number columns: legal and economic over columns 1 to
            ' 3, economic only over columns 4 to 6. All six number columns are 16 units wide, so
            ' any three of them add up to 48 units.
            Campo.LarghezzaF = Larghezze(2) + Larghezze(3) + Larghezze(4)
            Campo.Larghezza = Larghezze(2) + Larghezze(3) + Larghezze(4)
            Campo.AllineamentoF = StringAlignment.Center

            Campo.PosiY = Riga
            Campo.PosiX = PosizioneX(1)
            StampaTestoCor(Campo, e)


            Campo.PosiX = PosizioneX(4)
            Campo.Testo = "Ai Soli Fini economici"
            StampaTestoCor(Campo, e)
            ' The column headings go one and a half Altezza below the group headings, in Font8
            ' with the rectangle flag on.
            Riga = CInt(Riga + (Altezza * 1.5))
            For c As Integer = 0 To Intestazioni.Count - 1
                Campo.Nome = "Testo"
                Campo.Testo = Intestazioni(c)
                Campo.Larghezza = Larghezze(c)
                Campo.LarghezzaF = Larghezze(c)
                Campo.RapportoAltezzaRiga = RigaD

                Campo.ColoreRettangolo = Brushes.Black
                Campo.ColoraRettangolo = False
                Campo.DisegnaRettangolo = True
                Campo.RapportoAltezzaRiga = 1
                Campo.PosiX = PosizioneX(c)
                Campo.PosiY = Riga
                StampaTestoCor(Campo, e)


            Next
            RigaD = 1
            ' This loop draws nothing; it only sets Campo. Its last pass leaves Campo with height
            ' 1.5 × Altezza and right alignment, and the three data rows inherit both. PosiX and
            ' Testo are overwritten for each cell below.
            For r As Integer = 2 To 2
                For c As Integer = 0 To 6
                    Dim w As Integer = Larghezze(c)
                    Campo.Nome = "Testo"
                    Campo.Testo = ""
                    Campo.PennaRettangolo = PennaCor
                    Campo.Larghezza = w
                    Campo.LarghezzaF = w
                    Campo.RapportoAltezzaRiga = RigaD

                    Campo.Altezza = Altezza * 1.5
                    Campo.AltezzaF = Altezza * 1.5
                    Campo.ColoreRettangolo = Brushes.Black
                    Campo.ColoraRettangolo = False
                    Campo.DisegnaRettangolo = False
                    Campo.RapportoAltezzaRiga = 1
                    Campo.AllineamentoF = StringAlignment.Far
                    Campo.PosiX = PosizioneX(c)
                Next
            Next

            Dim RigaSucc As Integer = CInt(Riga + (Altezza * 3))

            NumRiga = NumRiga + 1
            Riga = CInt(Riga + (Altezza * 1.5))
            Campo.PosiY = Riga
            Campo.PosiX = PosizioneX(0)
            ' The rectangle flag is turned back on for the data rows after the loop above cleared
            ' it.
            Campo.DisegnaRettangolo = True
            Campo.Larghezza = Larghezze(0)
            Campo.LarghezzaF = Larghezze(0)
            Campo.Testo = Motiviazioni(0)
            StampaTestoCor(Campo, e)

            Campo.Larghezza = Larghezze(1)
            Campo.PosiX = PosizioneX(1)
            ' First row: years, months and days of legal seniority, then the economic ones, all
            ' taken from C_Inquadramento.
            With CarrieraBase.C_Inquadramento
                Campo.Testo = .AnniMaturatiGiur.ToString
            End With

            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(2)
            Campo.Testo = CarrieraBase.C_Inquadramento.MesiMaturatiGiur.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(3)
            Campo.Testo = CarrieraBase.C_Inquadramento.GiorniMaturatiGiur.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(4)
            Campo.Testo = CarrieraBase.C_Inquadramento.AnniMaturatiEcon.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(5)
            Campo.Testo = CarrieraBase.C_Inquadramento.MesiMaturatiEcon.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(6)
            Campo.Testo = CarrieraBase.C_Inquadramento.GiorniMaturatiEcon.ToString
            StampaTestoCor(Campo, e)

            Riga = CInt(Riga + (Altezza * 1.5))
            Campo.PosiY = Riga
            Campo.PosiX = PosizioneX(0)
            Campo.DisegnaRettangolo = True
            Campo.Larghezza = Larghezze(0)
            Campo.LarghezzaF = Larghezze(0)
            Campo.Testo = Motiviazioni(1)
            StampaTestoCor(Campo, e)

            Campo.PosiX = PosizioneX(1)
            Campo.Larghezza = Larghezze(1)
            Campo.LarghezzaF = Larghezze(1)
            ' Second row: military service from DatiPreruolo in the legal columns. The three
            ' economic cells are drawn with empty text.
            Campo.Testo = CarrieraBase.DatiPreruolo.AnniMilitare.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(2)
            Campo.Testo = CarrieraBase.DatiPreruolo.MesiMilitare.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(3)
            Campo.Testo = CarrieraBase.DatiPreruolo.GiorniMilitare.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(4)
            Campo.Testo = ""
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(5)
            Campo.Testo = ""
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(6)
            Campo.Testo = ""
            StampaTestoCor(Campo, e)

            Riga = CInt(Riga + (Altezza * 1.5))
            Campo.PosiY = Riga
            Campo.PosiX = PosizioneX(0)
            Campo.DisegnaRettangolo = True
            Campo.Larghezza = Larghezze(0)
            Campo.LarghezzaF = Larghezze(0)
            Campo.Testo = Motiviazioni(2)
            StampaTestoCor(Campo, e)

            Campo.PosiX = PosizioneX(1)
            Campo.Larghezza = Larghezze(1)
            Campo.LarghezzaF = Larghezze(1)
            ' Third row: the total at role confirmation in the legal columns. The economic columns
            ' repeat the matured economic values of the first row.
            Campo.Testo = CarrieraBase.C_Inquadramento.AnniTotaleConfermaRuolo.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(2)
            Campo.Testo = CarrieraBase.C_Inquadramento.MesiTotaleConfermaRuolo.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(3)
            Campo.Testo = CarrieraBase.C_Inquadramento.GiorniTotaleConfermaRuolo.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(4)
            Campo.Testo = CarrieraBase.C_Inquadramento.AnniMaturatiEcon.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(5)
            Campo.Testo = CarrieraBase.C_Inquadramento.MesiMaturatiEcon.ToString
            StampaTestoCor(Campo, e)
            Campo.PosiX = PosizioneX(6)
            Campo.Testo = CarrieraBase.C_Inquadramento.GiorniMaturatiEcon.ToString
            StampaTestoCor(Campo, e)

            Dim DataCP As Date = DatiAnagrafe.Carriera.C_Inquadramento.DataRecuperoAnzianita
            ' CDate("01/01/1900") gives the same date whether the culture reads day or month
            ' first. A recovery date that is unset (year 1) or not later than that date prints
            ' nothing.
            If DataCP > CDate("01/01/1900") Then
                Testo = "Data Recupero anzianità economica: " & DataCP.ToShortDateString
                Riga = CInt(Riga + (Altezza * 5))
                Campo.Nome = "Testo"
                Campo.Testo = Testo
                Campo.DisegnaRettangolo = False
                Campo.Larghezza = TrasformainCentPollici(210)
                Campo.LarghezzaF = TrasformainCentPollici(210)
                Campo.AllineamentoF = StringAlignment.Near
                Campo.PosiX = CInt(XSinistro + 10)
                Campo.PosiY = Riga
                StampaTestoCor(Campo, e)
            End If


            ' After the recovery line the text moves down 1.5, 1.5 and then 5 Altezza, 8 × Altezza
            ' in all, before the assignment sentence.
            Riga = CInt(Riga + (Altezza * 1.5))

            Dim ClasseStipendio As String = ""
            Dim Dataric As Date = DatiAnagrafe.Carriera.DataRichiestaRicostruzioneCarriera

            Dim ClasseAssegnata As String = CarrieraBase.C_Inquadramento.NomeClasseAssegnataRicostruzione

            ' The assigned salary position comes from C_Inquadramento and the date from the
            ' reconstruction request.
            Testo = "A decorrerre dal " & Dataric.ToShortDateString & " è assegnata la posizione economica - " & ClasseAssegnata & " - con anzianita totale di anni  " & ClasseStipendio

            Riga = CInt(Riga + (Altezza * 1.5))

            Riga = CInt(Riga + (Altezza * 5))

            Campo.Nome = "Testo"
            Campo.Testo = Testo
            Campo.DisegnaRettangolo = False
            Campo.Larghezza = TrasformainCentPollici(210)
            Campo.LarghezzaF = TrasformainCentPollici(210)
            Campo.AllineamentoF = StringAlignment.Near
            Campo.PosiX = CInt(XSinistro + 10)
            Campo.PosiY = Riga
            StampaTestoCor(Campo, e)

        Catch ex As Exception
            MostraErrore(ex, "Ricostruzione")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws page 3 of the reconstruction. It prints a title at YIN + 2 × Altezza, a header row at
    ''' a fixed offset below the top of the page, and one row for every entry in DatiCarriera. The
    ''' rows are not checked against YFIN, so all of them go on this single page. Always returns
    ''' True; cell and row errors are shown through MostraErrore and drawing carries on.
    ''' </summary>
    Private Function StampaCorpoRicostruzione_SviluppoCarriera(ByRef DatiCarriera As DataTable, ByRef IndiceCor As Integer, ByRef YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean


        Dim Altezza As Integer = Altezza8
        ' The arrays are parallel. Column 0 is formatted as a date and column 1 is left-aligned;
        ' the rest are centred text.
        Dim NomiCampi As String() = {"DataCorrente", "C_Motivazione", "NomeClasseStip", "ScattoStip", "AnniGiuridici", "MesiGiuridici", "AnniEconomici", "MesiEconomici"}
        Dim Intestazioni As String() = {"Data", "Motivazione", "Classe Retrib.", "Scatto Stip.", "Anni Giur.", "Mesi Giur.", "Anni Econ.", "Mesi Econ."}
        Dim Larghezze As Integer() = {20, 60, 12, 12, 10, 10, 10, 10}
        For c As Integer = 0 To Larghezze.Count - 1
            Larghezze(c) = TrasformainCentPollici(Larghezze(c))
        Next
        Dim PuntoIn As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XFIN = FoglioStampa.PosiXFIn()
        Dim YFIN1 = FoglioStampa.PosiYFin()

        Dim XSinistro = PuntoIn.X
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa
        Dim NumeroCampi = NomiCampi.Count()
        ' The array has one more slot than there are columns; only the first eight are filled and
        ' read.
        Dim PosizioneX(NumeroCampi) As Integer

        Dim LarMancanti As Integer = 0

        For i As Integer = 1 To Larghezze.Count - 1
            LarMancanti = LarMancanti + Larghezze(i)
        Next

        ' Columns 1 to 7 are centred in the print area without counting column 0, and the result
        ' is not offset by PosiXIn. If it lands left of the margin, the table starts at the
        ' margin. Example: area 1900 and the other widths adding up to 740 give (1900 − 740) / 2 =
        ' 580.
        PosizioneX(0) = CInt((BaseAreaStampa - LarMancanti) / 2)
        If PosizioneX(0) < XSinistro Then PosizioneX(0) = XSinistro

        For i As Integer = 1 To Larghezze.Count - 1
            PosizioneX(i) = PosizioneX(i - 1) + Larghezze(i - 1)
        Next

        Dim IEsimoCampo As TipoDatiStampa
        Dim RigaCor As Integer = 1

        Dim RigaE As Integer = YIN + (Altezza * 2)
        Dim RigaD As Integer = 1
        Dim Testo As String = "Sviluppo della carriera"
        IEsimoCampo.Nome = "Testo"
        IEsimoCampo.Testo = Testo
        IEsimoCampo.Font = Font9B
        IEsimoCampo.Coloretesto = Brushes.Black
        IEsimoCampo.PennaRettangolo = PennaCor
        IEsimoCampo.PennaTesto = PennaCor
        IEsimoCampo.RapportoAltezzaRiga = RigaD
        IEsimoCampo.Larghezza = TrasformainCentPollici(100)
        IEsimoCampo.LarghezzaF = TrasformainCentPollici(100)
        IEsimoCampo.Altezza = Altezza9
        IEsimoCampo.AltezzaF = Altezza9
        IEsimoCampo.AllineamentoF = StringAlignment.Near
        IEsimoCampo.PosiX = XSinistro + 10
        IEsimoCampo.PosiY = RigaE
        StampaTestoCor(IEsimoCampo, e)
        RigaCor = RigaCor + 1
        ' The header row is placed 70 converted units below PosiYIn whatever YIN is, so it does
        ' not follow the title's position.
        RigaE = CInt(PuntoIn.Y + TrasformainCentPollici(70))

        For I As Integer = 0 To Intestazioni.Count - 1
            With IEsimoCampo
                .Nome = "NOme"
                .Testo = Intestazioni(I)
                .Font = Font9
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2.1
                ' Header cells are 2.1 × Altezza tall, rounded to Integer. The first data row
                ' starts 2.5 × Altezza below the header's top.
                .Altezza = CInt(Altezza * 2.1)
                .AltezzaF = CInt(Altezza * 2.1)
                .Larghezza = Larghezze(I)
                .LarghezzaF = Larghezze(I)
                .AllineamentoF = StringAlignment.Center

                .PosiX = PosizioneX(I)
                .PosiY = RigaE
                StampaTestoCor(IEsimoCampo, e)
            End With
        Next
        RigaE = CInt(RigaE + (Altezza * 2.5))
        RigaCor = RigaCor + 1
        ' Data rows use a height ratio of 2, and each row moves RigaE down by 2 × Altezza.
        RigaD = 2

        Try
            IEsimoCampo.Nome = ""
            IEsimoCampo.DisegnaRettangolo = True
            IEsimoCampo.RapportoAltezzaRiga = RigaD
            IEsimoCampo.Altezza = (Altezza * RigaD)
            IEsimoCampo.AltezzaF = (Altezza * RigaD)
            ' With 40 rows the table grows 80 × Altezza below its start. No page limit stops it.
            For Each IEsimaRiga As DataRow In DatiCarriera.Rows
                For I As Integer = 0 To Intestazioni.Count - 1
                    Dim Allineamento As StringAlignment = StringAlignment.Center

                    Dim NomeC As String = NomiCampi(I)

                    Try

                        Select Case I


                            Case 0
                                ' A null or non-date value throws; the error is shown with its
                                ' column and row number and that cell stays blank.
                                Dim DataC As Date = IEsimaRiga.Item(NomeC)
                                IEsimoCampo.Testo = DataC.ToShortDateString
                            Case 1
                                ' The field is assigned to Testo through implicit conversion. The
                                ' row number in the error message counts the title and header, so
                                ' the first data row is reported as "Riga 3".
                                IEsimoCampo.Testo = IEsimaRiga.Item(NomeC)
                                Allineamento = StringAlignment.Near
                            Case 2, 3, 4, 5, 6, 7, 8
                                IEsimoCampo.Testo = IEsimaRiga.Item(NomeC)

                        End Select

                        IEsimoCampo.Nome = NomiCampi(I)
                        IEsimoCampo.Larghezza = Larghezze(I)
                        IEsimoCampo.LarghezzaF = Larghezze(I)

                        IEsimoCampo.AllineamentoF = Allineamento
                        IEsimoCampo.PosiX = PosizioneX(I)
                        IEsimoCampo.PosiY = RigaE
                        StampaTestoCor(IEsimoCampo, e)
                    Catch ex As Exception
                        MostraErrore(ex, "Colonne" & I & " Riga " & RigaCor)

                    End Try

                Next
                RigaCor = RigaCor + 1
                RigaE = RigaE + (Altezza * RigaD)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Righe")
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Draws the page-4 salary table. The columns match the salary summary body, but the widths and
    ''' headings differ: twelve columns adding up to 274 units plus the 7-unit offset. IndiceCor is
    ''' the handler's NRiga, zeroed before each call. Rows stop past YFIN, a failed cell is skipped,
    ''' and a False return means an error outside the row loop.
    ''' </summary>
    Friend Function StampaCorpoRicostruzione_RiepilogoImportiStipendi_Religione(ByVal TabStipendi As DataTable, ByRef IndiceCor As Integer, ByVal YIN As Integer, ByVal YFIN As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim RapportoAlt As Single = 2
        Dim Altezza As Integer = Altezza8
        Dim BaseAreaStampa As Integer = FoglioStampa.BaseAreaStampa()
        Dim PuntoIn As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XFIN = FoglioStampa.PosiXFIn()
        Dim YFFIN = YFIN

        ' The arrays are parallel and formatted by position: 0 is a date, 3 to 10 are
        ' right-aligned amounts, 11 is the left-aligned motivation. Non-zero amounts print with
        ' two decimals and zero amounts with none, as in the summary body.
        Dim CampiDb As String() = {"DataCorrente", "NomeClasseStip", "PosizioneStipendio", "Stipendio", "Contingenza", "Funzione_CompAcc_Ret_Doc", "Vacanza", "AdPersonam", "Scatti_Stipendio", "Aumento", "Totale", "C_Motivazione"}
        Dim Campi As String() = {"Data Corrente", "Classe Stip", "Scatti Stip", "Stipendio", "Contingenza", "Retrib Profess.", "Vacanza", "AdPersonam", "Importo Scatti Stip", "Aumento", "Totale", "Motivazione"}
        Dim LarCampi As Integer() = {20, 10, 10, 20, 20, 20, 20, 18, 18, 18, 25, 75}
        For NCampo As Integer = 0 To LarCampi.Count - 1
            LarCampi(NCampo) = TrasformainCentPollici(LarCampi(NCampo))
        Next
        Dim CampoIN(LarCampi.Count - 1) As Integer
        CampoIN(0) = TrasformainCentPollici(7)
        For Cont As Integer = 1 To LarCampi.Count - 1
            CampoIN(Cont) = CampoIN(Cont - 1) + LarCampi(Cont - 1)
        Next
        Dim Colonna As Integer = 1
        Dim Riga As Integer = YIN + Altezza
        For I As Integer = 0 To Campi.Count - 1
            Dim campo As New TipoDatiStampa
            campo.Nome = "Nome"
            campo.Testo = Campi(I)
            campo.Font = Font8
            campo.Coloretesto = Brushes.Black
            campo.PennaRettangolo = PennaCor
            campo.PennaTesto = PennaCor
            campo.ColoreRettangolo = Brushes.Black
            campo.ColoraRettangolo = False
            campo.DisegnaRettangolo = True
            campo.RapportoAltezzaRiga = 2.5
            campo.Larghezza = LarCampi(I)
            campo.LarghezzaF = LarCampi(I)
            campo.AllineamentoF = StringAlignment.Center
            campo.AllineamentoCor = StringAlignment.Center
            campo.PosiX = CampoIN(I)
            campo.PosiY = Riga
            StampaTestoCor(campo, e)
            Colonna = Colonna + 1
        Next
        ' With Altezza 10 the header row sits at YIN+10 and the first data row at YIN+40, as in
        ' the other table bodies.
        Riga = Riga + (Altezza * RapportoAlt * 1.5)
        Colonna = Colonna + 1

        Try
            Dim campoC As New TipoDatiStampa
            campoC.Font = Font7
            campoC.Coloretesto = Brushes.Black
            campoC.PennaRettangolo = PennaCor
            campoC.PennaTesto = PennaCor
            campoC.ColoreRettangolo = Brushes.Black
            campoC.ColoraRettangolo = False
            campoC.DisegnaRettangolo = True
            campoC.RapportoAltezzaRiga = RapportoAlt

            While IndiceCor < TabStipendi.Rows.Count
                Dim rigaDati As DataRow = TabStipendi.Rows(IndiceCor)
                Dim m = rigaDati.Item("C_Motivazione").ToString
                ' A motivation longer than 60 characters makes the row 3 × Altezza tall, otherwise
                ' 2 × Altezza.
                If m.length > 60 Then
                    RapportoAlt = 3
                Else
                    RapportoAlt = 2
                End If

                For J As Integer = 0 To Campi.Count - 1
                    Dim Allineamento As StringAlignment = StringAlignment.Center
                    Try
                        Select Case J
                            Case 0
                                Dim dd As Date = rigaDati.Item(CampiDb(J))
                                campoC.Testo = dd.ToShortDateString
                            Case 3 To 10
                                ' Conversion to Decimal fails on a null field, and that amount
                                ' cell is left blank.
                                Dim ddd As Decimal = rigaDati.Item(CampiDb(J))

                                If ddd <> 0 Then
                                    campoC.Testo = ddd.ToString("N2")
                                Else
                                    campoC.Testo = ddd.ToString("N0")
                                End If
                                Allineamento = StringAlignment.Far
                            Case 11
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                                Allineamento = StringAlignment.Near
                            Case Else
                                campoC.Testo = rigaDati.Item(CampiDb(J)).ToString
                        End Select

                        campoC.Nome = CampiDb(J)
                        campoC.RapportoAltezzaRiga = RapportoAlt
                        campoC.Larghezza = LarCampi(J)
                        campoC.LarghezzaF = LarCampi(J)
                        campoC.AllineamentoF = Allineamento
                        campoC.AllineamentoCor = Allineamento
                        campoC.PosiX = CampoIN(J)
                        campoC.PosiY = Riga
                        StampaTestoCor(campoC, e)
                    Catch ex As Exception
                    End Try

                Next
                Colonna = Colonna + 1
                ' The cursor advances before the height check. When the loop stops at YFIN, NRiga
                ' holds the first row not printed; page 4 is the last page, so those rows are not
                ' printed.
                IndiceCor = IndiceCor + 1
                Riga = Riga + (Altezza * RapportoAlt)
                If Riga > YFIN Then Exit While
            End While
        Catch ex As Exception
            MostraErrore(ex)
            Return False
        End Try
        Return True
    End Function

End Class
