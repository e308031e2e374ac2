' Prints the rows of a DataGridView as a landscape table. Setting Nometabella to "Griglia" copies
' the printer and page settings from DocumentoCampione, hooks the page handler and shows a
' printer-selection dialog, and the result is stored in StampaEffettuata. Each PrintPage event
' calls StampaCorpoDatiGriglia, which shrinks column widths to fit the printable width, draws a
' header row and then as many data rows as fit above the lower limit. A row index and a page
' counter kept in Static locals carry progress from one page event to the next and are reset once
' the last row is printed.
Imports System.Drawing.Printing
Public Class ClsStampaDataGrid
    Inherits ClsStampa_DatiGenerali

    Private _Nometabella As String
    ''' <summary>
    ''' Assigning a value starts the whole print at once; there is no separate print call, and
    ''' StampaEffettuata holds the outcome.
    ''' </summary>
    Friend WriteOnly Property Nometabella As String
        Set(value As String)
            _Nometabella = value
            StampaEffettuata = StampaTab()
        End Set
    End Property
    ''' <summary>
    ''' Returns True once the dialog closes without an exception, so True does not mean pages were
    ''' sent to the printer. Returns False for an unknown table name or any exception, with the
    ''' reason left in DatoErrore.
    ''' </summary>
    Private Function StampaTab() As Boolean

        Try
            Using StampantePerStampa As New ClsPrintPreviewDialogSelectPrinter, PrintPreviewStampa As New PrintPreviewDialog

            With Stampa_Documento
                ' Copying both settings from DocumentoCampione makes this job use its printer and
                ' margins; landscape is then forced on top for the grid print.
                .PrinterSettings = DocumentoCampione.PrinterSettings
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings

                Select Case _Nometabella
                    Case "Griglia"
                        .DocumentName = DatiAnagrafe.Cognome & " " & DatiAnagrafe.Nome & "     -   Stampa Servizi  Ricalcolati"
                        .DefaultPageSettings.Landscape = True

                        AddHandler Stampa_Documento.PrintPage, AddressOf StampaServiziRicalcolati_StampaPagina

                    ' Any other name returns before the dialog is shown, so no page handler is
                    ' attached and nothing is printed.
                    Case Else
                        DatoErrore = "NomeTabella errata"
                        Return False
                End Select

            End With


            StampantePerStampa.Document = Stampa_Documento
            StampantePerStampa.ShowDialog()
            End Using

        Catch ex As Exception
            DatoErrore = ex.Message
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Called once per page. Static locals are per instance and keep their values between calls, so
    ''' each call continues from the row where the previous page stopped.
    ''' </summary>
    Private Sub StampaServiziRicalcolati_StampaPagina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try

            Const TitoloTabella As String = "Servizi Ricalcolati"
            Dim EtichetteRiga As TipoDatiStampa()
            Dim EtichetteColonna As TipoDatiStampa()
            Dim DatiTabella As TipoDatiStampa(,)

            Static NumPaginaStampata As Integer = 1

            Static Index As Integer = 0

            Dim XIniTabellaServiziRicalcolati As Integer = FoglioStampa.MargineSinistro
            Dim XFinTabellaServiziRicalcolati As Integer = FoglioStampa.MargineSinistro + FoglioStampa.BaseAreaStampa
            Dim YIniTabellaServiziRicalcolati As Integer = FoglioStampa.MargineSuperiore
            Dim YFinTabellaServiziRicalcolati As Integer = FoglioStampa.MargineInferiore
            Stampa_Documento.DefaultPageSettings = DocumentoCampione.DefaultPageSettings

            With TabellaDati

                ReDim EtichetteRiga(7)
                ReDim EtichetteColonna(2)
                ReDim DatiTabella(2, 2)

                ' The body limits sit 10 units inside the sheet's top and bottom print positions;
                ' only the lower one is used by the body routine.
                Dim YGriglia As Integer = FoglioStampa.PosiYIn + 10
                Dim YFinGriglia As Integer = FoglioStampa.PosiYFin - 10

                ' The end-of-job test below compares against TabellaDati's row count, while the
                ' rows actually drawn come from GrigliaDati.
                Dim NRiga As Integer = TabellaDati.Rows.Count

                If NumPaginaStampata = 1 Then
                    Dim EtichetteAttivita(20) As TipoDatiStampa

                    Dim AltezzaEtichette As Integer = (EtichetteColonna(2).PosiY - EtichetteColonna(1).PosiY) / Altezza9


                    Try

                        ' Index goes in ByRef and comes back pointing at the first row not yet
                        ' printed.
                        If StampaCorpoDatiGriglia(DatiTabella, GrigliaDati, Index, YGriglia, YFinGriglia, e) = False Then Exit Sub

                    Catch ex As Exception
                        Call VBGenerali.ShowError()
                    End Try


                ElseIf NumPaginaStampata > 1 Then
                    Try
                        Dim YPagina As Single
                        Dim XPagina As Integer
                        Try
                            If StampaCorpoDatiGriglia(DatiTabella, GrigliaDati, Index, YGriglia, YFinGriglia, e) = False Then Exit Sub


                        Catch ex As Exception
                            Call VBGenerali.ShowError()
                        End Try

                        ' The page number is drawn only from page 2 on, at fixed offsets from the
                        ' sheet's top-left print position.
                        YPagina = FoglioStampa.PosiYIn + TrasformainCentPollici(278)
                        XPagina = FoglioStampa.PosiXIn + TrasformainCentPollici(160)
                        e.Graphics.DrawString("Pagina n." & NumPaginaStampata, Font9B, Brushes.Black, XPagina, YPagina)
                    Catch ex As Exception
                        MostraErrore(ex, "Pagina2", "")
                        Call VBGenerali.ShowError()
                    End Try
                End If
                ' Resetting both counters lets a later rendering of the same document start again
                ' at page 1, row 0.
                If Index >= NRiga Then
                    e.HasMorePages = False
                    NumPaginaStampata = 1
                    Index = 0
                Else
                    NumPaginaStampata = NumPaginaStampata + 1
                    e.HasMorePages = True

                End If

            End With

        Catch ex As Exception
            MostraErrore(ex, "Stampa Tabella", "")
        End Try
    End Sub


    '*******************************************************************************
    '  il parametro DatiStampa va dimensionato con le info sulle colonne
    '
    ' Input:
    '       DatiStampa()        As TipoDatiStampa()    - informazione sulla tabella da riempire
    '       DatiGriglia         As DataGridView        - Griglia colonne
    '       IndiceCor           As integer             - riga iniziale  di stampa della tabella                  
    '       YIn                 As Integer             - inizio posizione verticale per la stampa del corpo
    '       YFin                As Integer             - fine  posizione verticale per la stampa del corpo
    ' Output:
    '       IndiceCor           As integer             - informazione sullo stampato effettuato
    '       Ritorno             As Boolean  
    '*******************************************************************************
    Friend Function StampaCorpoDatiGriglia(ByRef DatiStampa(,) As TipoDatiStampa, ByVal DatiGriglia As DataGridView,
                                           ByRef IndiceCor As Integer, ByRef YIN As Integer, ByVal YFIN As Integer,
                                           ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Boolean

        ' WOrig is the printable width that the column widths are scaled to fit.
        Dim WOrig As Integer = FoglioStampa.BaseAreaStampa
        Dim Punto As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim XFIN As Integer = FoglioStampa.PosiXFIn
        Dim YFINN As Integer = FoglioStampa.PosiYFin

        Dim XIni As Integer = Punto.X
        Dim NC As Integer = DatiGriglia.Columns.Count
        ' The array has NC + 1 slots (0 to NC), and the width total below skips slot 0, which is never printed.
        Dim TestDatiSt(NC) As TipoDatiStampa

        ' DatiColonneGriglia fills TestDatiSt with the grid's column names, texts and widths.
        DatiColonneGriglia(TestDatiSt, DatiGriglia)

        Dim LARGTOT As Integer = 0
        For I = 0 To TestDatiSt.Count - 1

            TestDatiSt(I).IndiceColonna = 0
            If I > 0 Then LARGTOT = LARGTOT + TestDatiSt(I).Larghezza
        Next
        Dim Rapporto As Single
        ' Example: WOrig 1000 and LARGTOT 1250 give Rapporto 0.8, so a 250-wide column becomes 250
        ' × 0.8 × 0.95 = 190. The extra 0.95 leaves a margin. When the columns already fit
        ' (Rapporto ≥ 1), widths are left unchanged and never widened.
        Rapporto = WOrig / (LARGTOT)
        If Rapporto < 1 Then
            For I = 0 To TestDatiSt.Count - 1

                TestDatiSt(I).Larghezza = (TestDatiSt(I).Larghezza * Rapporto * 0.95)
                TestDatiSt(I).LarghezzaF = (TestDatiSt(I).LarghezzaF * Rapporto * 0.95)
            Next
        End If

        Dim PosiX(NC) As Integer

        Dim PosiXF(NC) As TipoDatiStampa
        'Definisco punto X
        Dim XTesto As Integer = XIni
        ' Columns are laid left to right from a fixed 15 offset, each starting where the previous
        ' one ends. Example: widths 100 and 150 put column 2 at offset+100 and column 3 at
        ' offset+250.
        PosiX(1) = TrasformainCentPollici(15)
        For I = 2 To NC - 1
            PosiX(I) = PosiX(I - 1) + TestDatiSt(I - 1).Larghezza
        Next I
        Dim X As Integer = 1
        'Caricamento titoli colonne griglia
        Dim Y As Integer = Punto.Y + TrasformainCentPollici(60)
        Dim r As New TipoDatiStampa

        With r
            ' Headers are drawn for indices 1 to NC-1 only, so grid column 0 is never printed.
            ' Each header is centred in a boxed cell twice the normal row height.
            For X = 1 To NC - 1
                .Nome = TestDatiSt(X).Nome
                .Testo = TestDatiSt(X).Testo
                .Font = Font7
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False 'NO
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 2
                .Larghezza = TestDatiSt(X).Larghezza
                .LarghezzaF = TestDatiSt(X).Larghezza
                .AllineamentoF = Drawing.StringAlignment.Center
                .PosiX = PosiX(X)
                .PosiY = Y
                StampaTestoCor(r, e)
            Next X
        End With
        ' The 2.5 step leaves room below the double-height header before the first data row.
        Y = Y + (Altezza9 * 2.5)
        With DatiGriglia
            'REM dati tabella
            Dim Riga As DataGridViewRow

            Dim Cella As DataGridViewCell
            Dim Campo As New TipoDatiStampa

            Try
                ' IndiceCor is the shared cursor: it starts where the caller left off and ends at
                ' the next unprinted row.
                While IndiceCor < DatiGriglia.Rows.Count
                    Riga = DatiGriglia.Rows(IndiceCor)
                    'Carica Dati
                    For ICol = 1 To NC - 1

                        Cella = Riga.Cells(ICol)
                        ' Hidden cells are skipped, but PosiX is not recomputed, so the following
                        ' columns keep their positions.
                        If Cella.Visible = True Then
                            Try
                                If TypeOf (Cella) Is DataGridViewCheckBoxCell Then

                                    ' Checkbox cells print as "Sì"/"No" instead of their raw
                                    ' formatted value. An exception while drawing one cell skips
                                    ' just that cell.
                                    If Cella.FormattedValue = True Then
                                        Campo.Testo = "Sì"
                                    Else
                                        Campo.Testo = "No"
                                    End If
                                Else
                                    Campo.Testo = Cella.FormattedValue.ToString
                                End If

                                Campo.Nome = ICol.ToString
                                Campo.Font = Font7
                                Campo.Coloretesto = Brushes.Black
                                Campo.PennaRettangolo = PennaCor
                                Campo.PennaTesto = PennaCor
                                Campo.ColoreRettangolo = Brushes.Black
                                Campo.ColoraRettangolo = False 'NO
                                Campo.DisegnaRettangolo = True
                                Campo.RapportoAltezzaRiga = 1.2
                                Campo.Larghezza = TestDatiSt(ICol).Larghezza
                                Campo.LarghezzaF = TestDatiSt(ICol).Larghezza
                                ' Columns 1 and 4 are left-aligned and the rest are centred.
                                Select Case ICol
                                    Case 0
                                        Campo.AllineamentoF = Drawing.StringAlignment.Far
                                    Case 1, 4
                                        Campo.AllineamentoF = Drawing.StringAlignment.Near
                                    Case Else
                                        Campo.AllineamentoF = Drawing.StringAlignment.Center
                                End Select

                                Campo.PosiX = PosiX(ICol)
                                Campo.PosiY = Y
                                StampaTestoCor(Campo, e)

                            Catch ex As Exception
                            End Try
                        End If
                    Next ICol
                    ' The row step of 1.2 × Altezza9 matches the RapportoAltezzaRiga of 1.2 used
                    ' for the cell boxes.
                    Y = Y + (Altezza9 * 1.2)
                    IndiceCor = IndiceCor + 1
                    ' The test comes after a row is drawn, so a row whose top is within YFIN is
                    ' printed even if it runs past it. Example: with YFIN 1000 and a step of 14,
                    ' the row at 994 is printed, Y becomes 1008, and the page ends.
                    If Y > YFIN Then
                        Exit While
                    End If
                End While

                ' True covers both cases: the page filled up and rows remain, or every row was
                ' printed; the caller tells them apart through IndiceCor.
                Return True
            Catch ex As Exception
                Call MostraErrore(ex, "", "")
                Return False
            End Try
        End With
    End Function
End Class
