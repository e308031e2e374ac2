' Draws the fixed parts of a printed report page through a PrintPageEventArgs: a full header for
' the first page with a heading, an explanation, the print date and the person's registry data in
' a framed block; a shorter header for later pages with only the heading and the name; and a block
' of notes at the bottom. Each method fills one reusable TipoDatiStampa item at a time and passes
' it to StampaTestoCor with the same e. Any property not reassigned therefore carries over from
' the previous item. Positions come from FoglioStampa's print area, or on page one from the
' centred paper width, plus offsets converted by TrasformainCentPollici. The methods are meant to
' be called from a PrintPage handler, and none of them sets HasMorePages.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class ClsStampa_DatiGenerali
    Friend StampaEffettuata As Boolean = False
    Friend ValoreErrato As Integer = -2300
    Friend DatoErrore As String = ""
    ''' <summary>
    ''' Threshold date for the entry dates on page one: a date not later than this prints as an
    ''' empty box.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#
    Friend GrigliaDati As DataGridView
    Friend TabellaDati As New DataTable
    Friend TabellaImporti As New DataTable
    Friend Stampa_Documento As New PrintDocument
    Friend StampaTabella As New PrintDocument
    Friend frmAnteprima As New ClsPrintPreviewDialogSelectPrinter
    Friend frmAnteprimaRic As New PrintPreviewDialog
    ''' <summary>
    ''' Assigned from C_Anagrafe when the instance is created. Name, sex and birth date are read
    ''' from this field, while qualification, role and entry dates are read from C_Anagrafe
    ''' directly.
    ''' </summary>
    Friend DatiAnagrafe As ClsAnagrafe = C_Anagrafe
    Friend Carriera As ClsAnagrafe
    Friend CarrieraBase As ClsCarriera_Base
    Friend FlagStampaDiretta As Boolean = False


    ''' <summary>
    ''' Shared fonts used by the two header methods. Stampa_NotaBene creates and disposes its own
    ''' local fonts with the same names instead.
    ''' </summary>
    Friend Font7 As New Font("Arial", 7, FontStyle.Regular)
    Friend Font8 As New Font("Arial", 8, FontStyle.Regular)

    Friend Font9 As New Font("Arial", 9, FontStyle.Regular)
    Friend Font9B As New Font("Arial", 9, FontStyle.Bold)
    Friend Font9I As New Font("Arial", 9, FontStyle.Italic)
    Private Font9BI As New Font("Arial", 9, FontStyle.Bold Or FontStyle.Italic)

    Private Font12 As New Font("Arial", 12, FontStyle.Regular)
    Private Font12B As New Font("Arial", 12, FontStyle.Bold)
    Private Font12BI As New Font("Arial", 12, FontStyle.Bold Or FontStyle.Italic)
    Friend Font14 As New Font("Arial", 14, FontStyle.Regular)
    Friend Font14I As New Font("Arial", 14, FontStyle.Italic)
    Friend Font14BI As New Font("Arial", 14, FontStyle.Bold Or FontStyle.Italic)

    ''' <summary>
    ''' Thin black pen used for frames and text on page one. The later-page header and the notes
    ''' block each create a local pen under their own Using.
    ''' </summary>
    Friend PennaCor As New Pen(Color.Black, 0.05)
    ''' <summary>
    ''' These heights are read from the fonts during construction, so the font fields must stay
    ''' declared above them. Field initializers run in declaration order, and moving these lines up
    ''' would read a font that is still Nothing.
    ''' </summary>
    Friend Altezza8 As Integer = Font8.Height
    Friend Altezza9 As Integer = Font9.Height
    Private Altezza12 As Integer = Font12.Height

    ''' <summary>
    ''' Draws the page-one header. The heading and explanation come first, then a frame holding four
    ''' label/value rows: print date; name, sex and birth date; qualification; role and both entry
    ''' dates. Returns False only when the inner block fails, after showing the error.
    ''' </summary>
    Friend Function StampaInizioReportPaginaUNO(Testo01 As String, Testo02 As String, ByRef e As Printing.PrintPageEventArgs) As Boolean
        Try

            ' The print-area size is used here only for the PassoX/PassoY step values. The
            ' horizontal layout of this page is derived from the paper size instead.
            Dim LarghezzaFoglio As Integer = FoglioStampa.BaseAreaStampa
            Dim AltezzaFoglio As Integer = FoglioStampa.AltezzaAreaStampa
            Dim LarghezzaCarta As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Width
            Dim AltezzaCarta As Integer = Stampa_Documento.DefaultPageSettings.PaperSize.Height
            ' PaperSize always reports portrait dimensions, so in landscape the paper's height is
            ' the usable width.
            Dim Orizzontale As Boolean = Stampa_Documento.DefaultPageSettings.Landscape
            If Orizzontale = True Then
                LarghezzaCarta = AltezzaCarta
            End If
            Dim diff01 As Integer = 190
            Dim InCaratteri As Integer = TrasformainCentPollici(diff01)
            ' Centres the block on the paper. For example, with paper 850 wide and InCaratteri
            ' 750, DiffSx is 50 and the block spans 50 to 800. The Double result of "/" is rounded
            ' when stored in an Integer.
            Dim DiffSx As Integer = (LarghezzaCarta - InCaratteri) / 2
            Dim MargineSinistra As Integer = DiffSx
            Dim DiffDx As Integer = DiffSx + InCaratteri
            ' The top margin is taken from DocumentoCampione's page settings, not from
            ' Stampa_Documento, which supplies the paper size.
            Dim MargineSuperiore As Integer = DocumentoCampione.DefaultPageSettings.Margins.Top
            Dim LimiteSuperiore As Integer = MargineSuperiore + (TrasformainCentPollici(40))

            Dim StartPoint As New Point(MargineSinistra, MargineSuperiore)

            Dim RiCorta As Integer = 6
            Dim RiTesto As Integer = 18
            Dim RiTotali As Integer = RiTesto - RiCorta
            ' The local variable hides the field of the same name. It holds the same value as long
            ' as Font9 is not replaced.
            Dim Altezza9 As Integer = Font9.Height
            ' Integer division. For example, a width of 750 gives passo 75 and PassoX 10. A width
            ' below 10 gives passo 0, and the Single divisions then yield Infinity instead of
            ' throwing.
            Dim passo As Integer = LarghezzaFoglio \ 10
            Dim PassoX As Single = LarghezzaFoglio / passo
            Dim PassoY As Single = AltezzaFoglio / passo

            Dim RiCOr As Integer = 1
            Dim CorTipo As Integer = MargineSinistra
            Dim CorNumero As Integer = TrasformainCentPollici(2) + MargineSinistra
            Dim CorCognomeNome As Integer = TrasformainCentPollici(20) + MargineSinistra
            Dim CorSesso As Integer = TrasformainCentPollici(70) + MargineSinistra
            Dim CorDataNascita As Integer = TrasformainCentPollici(100) + MargineSinistra
            Dim CorDataImmissGiur As Integer = TrasformainCentPollici(110) + MargineSinistra
            Dim CorDataImmissEcon As Integer = TrasformainCentPollici(120) + MargineSinistra
            Dim CorCodFiscale As Integer = TrasformainCentPollici(157) + MargineSinistra
            Dim CorCodice As Integer = TrasformainCentPollici(167) + MargineSinistra
            ' The frame starts three Font9 lines below the top margin and is 8.5 lines tall. With
            ' a line height of 14 and a top margin of 100, it runs from 142 to 261.
            Dim StampaAnagrafe As New Point(MargineSinistra, MargineSuperiore + Altezza9 * 3)
            Dim Altezza As Integer = Altezza9 * 8.5
            Dim SizeAnagrafe As New Size(InCaratteri, Altezza)
            Dim RectAnagrafe As New Rectangle(StampaAnagrafe, SizeAnagrafe)

            ' The frame is drawn before any text, so the boxes and text that follow are drawn over
            ' it.
            e.Graphics.DrawRectangle(PennaCor, RectAnagrafe)
            Try
                ' Stampa descrizione tabella
                Dim Stampa As New TipoDatiStampa
                Dim PosiY As Integer = StartPoint.Y + Altezza9
                ' The heading is placed one line below the top margin, above the frame, in a
                ' Bisque-filled box as wide as the block.
                Stampa.Nome = "Comunicazione"
                Stampa.Testo = Testo01
                Stampa.Font = Font14BI
                Stampa.PosiX = CorTipo
                Stampa.PosiY = PosiY
                Stampa.PennaRettangolo = PennaCor
                Stampa.PennaTesto = PennaCor
                Stampa.Altezza = Font14BI.Height * 1.1
                Stampa.AltezzaF = Font14BI.Height * 1.1
                Stampa.LarghezzaF = InCaratteri
                Stampa.Larghezza = InCaratteri
                Stampa.DisegnaRettangolo = True
                Stampa.ColoraRettangolo = True
                Stampa.ColoreRettangolo = Brushes.Bisque
                Stampa.Coloretesto = Brushes.Black
                Stampa.AllineamentoCor = StringAlignment.Far
                Stampa.RapportoAltezzaRiga = 2
                StampaTestoCor(Stampa, e)
                ' With a line height of 14 this adds 18 (1.3 × 14 = 18.2, rounded), so the
                ' explanation sits just below the heading.
                PosiY = PosiY + 1.3 * Altezza9
                Stampa.Nome = "EtiSpiegazione"
                Stampa.Testo = Testo02
                Stampa.PosiX = CorTipo
                Stampa.PosiY = PosiY
                Stampa.Font = Font9I
                Stampa.AllineamentoCor = StringAlignment.Center
                ' The fill and frame flags must be cleared here, because the descriptor still
                ' carries the heading's settings.
                Stampa.ColoraRettangolo = False
                Stampa.DisegnaRettangolo = False
                Stampa.RapportoAltezzaRiga = 1

                StampaTestoCor(Stampa, e)

                ' RICHIEDENTE
                ' Genera l'array con gli ettichetta
                Dim ArrEtich(RiTotali) As Integer
                ArrEtich(0) = 0
                For RiTo As Integer = 1 To RiTotali
                    ArrEtich(RiTo) = PosiY + RiTo * Altezza9 + Altezza9 * 0.6
                Next
                RiCOr = 1
                Stampa.Nome = "EtiDataRichiesta"
                Stampa.Testo = "Data Stampa"
                Stampa.PosiX = CorNumero
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.DisegnaRettangolo = False
                ' These widths carry over to the date box that follows, which only moves X and
                ' turns its frame on.
                Stampa.LarghezzaF = TrasformainCentPollici(25)
                Stampa.Larghezza = TrasformainCentPollici(25)
                Stampa.Altezza = Font9B.Height * 1.1
                Stampa.AltezzaF = Font9B.Height * 1.1
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "DataStampa"
                Stampa.Testo = Date.Now.ToShortDateString
                ' The date box starts 5 units to the right of the name column.
                Stampa.PosiX = CorCognomeNome + TrasformainCentPollici(5)
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.DisegnaRettangolo = True
                ' AllineamentoF set to Center here stays in effect for every later box on this
                ' page, because it is never reset.
                Stampa.AllineamentoF = StringAlignment.Center
                StampaTestoCor(Stampa, e)

                ' Rows advance by 2, so only the odd rows 1, 3, 5 and 7 are used and a blank row
                ' is left between them.
                RiCOr = RiCOr + 2
                Stampa.Nome = "EtiCognomeNome"
                Stampa.Testo = "Nome"
                Stampa.PosiX = CorNumero
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.DisegnaRettangolo = False
                Stampa.AllineamentoCor = StringAlignment.Near
                StampaTestoCor(Stampa, e)
                Stampa.Nome = "EtiSesso"
                Stampa.Testo = "Sesso"
                ' Labels are right-aligned and end one unit before their value box. Here the label
                ' spans 108–119 and the sex box starts at 120. In the same units the name box
                ' spans 20–106, so nothing overlaps.
                Stampa.PosiX = CorDataImmissEcon - TrasformainCentPollici(12)
                Stampa.DisegnaRettangolo = False
                Stampa.LarghezzaF = TrasformainCentPollici(11)
                Stampa.Larghezza = TrasformainCentPollici(11)
                Stampa.AllineamentoCor = StringAlignment.Far
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "EtiNatoil"
                Stampa.Testo = "Nato il"
                ' The "Nato il" label spans 150–166, and the birth date box starts at 167.
                Stampa.PosiX = CorCodice - TrasformainCentPollici(17)
                Stampa.DisegnaRettangolo = False
                Stampa.AllineamentoCor = StringAlignment.Far
                Stampa.LarghezzaF = TrasformainCentPollici(16)
                Stampa.Larghezza = TrasformainCentPollici(16)
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "CognomeNome"
                Stampa.Testo = DatiAnagrafe.Cognome & "  " & DatiAnagrafe.Nome
                Stampa.PosiX = CorCognomeNome
                Stampa.DisegnaRettangolo = True
                Stampa.LarghezzaF = TrasformainCentPollici(86)
                Stampa.Larghezza = TrasformainCentPollici(86)
                Stampa.AllineamentoCor = StringAlignment.Near
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "Sesso"
                Stampa.Testo = DatiAnagrafe.Sesso
                Stampa.PosiX = CorDataImmissEcon
                ' Same row as the label. It is reassigned only for clarity, since Y already
                ' carries over.
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.LarghezzaF = TrasformainCentPollici(6)
                Stampa.Larghezza = TrasformainCentPollici(6)
                Stampa.AllineamentoCor = StringAlignment.Center
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "NatoIl"
                Stampa.Testo = DatiAnagrafe.DataNascita
                Stampa.PosiX = CorCodice
                Stampa.LarghezzaF = TrasformainCentPollici(20)
                Stampa.Larghezza = TrasformainCentPollici(20)
                Stampa.AllineamentoF = StringAlignment.Center
                Stampa.DisegnaRettangolo = True
                StampaTestoCor(Stampa, e)

                RiCOr = RiCOr + 2
                Stampa.Nome = "EtiQualifica"
                Stampa.Testo = "Qualifica"
                Stampa.PosiX = CorNumero
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.LarghezzaF = TrasformainCentPollici(15)
                Stampa.Larghezza = TrasformainCentPollici(15)
                Stampa.DisegnaRettangolo = False
                Stampa.AllineamentoCor = StringAlignment.Near
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "Qualifica"
                ' This value and the role and dates below come from C_Anagrafe, not from
                ' DatiAnagrafe.
                Stampa.Testo = C_Anagrafe.NomeMansione
                Stampa.PosiX = CorCognomeNome
                Stampa.LarghezzaF = TrasformainCentPollici(70)
                Stampa.Larghezza = TrasformainCentPollici(70)
                Stampa.DisegnaRettangolo = True
                StampaTestoCor(Stampa, e)

                RiCOr = RiCOr + 2
                Stampa.Nome = "EtiRuolo"
                Stampa.Testo = "Ruolo "
                Stampa.PosiX = CorNumero
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.LarghezzaF = TrasformainCentPollici(15)
                Stampa.Larghezza = TrasformainCentPollici(15)
                Stampa.DisegnaRettangolo = False
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "Ruolo"
                ' If C_Anagrafe.Carriera is Nothing, this line throws. The inner Catch then shows
                ' the error and the method returns False, leaving the rest of the row undrawn.
                Stampa.Testo = C_Anagrafe.Carriera.TipoRuolo
                Stampa.PosiX = CorCognomeNome
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.LarghezzaF = TrasformainCentPollici(70)
                Stampa.Larghezza = TrasformainCentPollici(70)
                Stampa.DisegnaRettangolo = True
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "EtiImmGiuridica"
                Stampa.Testo = "Imm Giuridica"
                ' The label spans 94–119 and ends just before the entry-date box at 120.
                Stampa.PosiX = CorDataImmissEcon - TrasformainCentPollici(26)
                Stampa.LarghezzaF = TrasformainCentPollici(25)
                Stampa.Larghezza = TrasformainCentPollici(25)
                Stampa.AllineamentoCor = StringAlignment.Far
                Stampa.DisegnaRettangolo = False
                StampaTestoCor(Stampa, e)


                Stampa.Nome = "ImmGiuridica"
                ' An unset date that equals or precedes DataErrata, such as #1/1/1900# or
                ' Date.MinValue, prints as an empty framed box rather than as a date.
                If C_Anagrafe.DataImmissioneGiuridica > DataErrata Then
                    Stampa.Testo = C_Anagrafe.DataImmissioneGiuridica.ToShortDateString
                Else
                    Stampa.Testo = ""
                End If
                Stampa.PosiX = CorDataImmissEcon
                Stampa.LarghezzaF = TrasformainCentPollici(20)
                Stampa.Larghezza = TrasformainCentPollici(20)
                Stampa.AllineamentoCor = StringAlignment.Center
                Stampa.DisegnaRettangolo = True
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "EtiImmEconomica"
                Stampa.Testo = "Imm. Economica"
                ' The label spans 138–166 and is right-aligned against the box starting at 167.
                Stampa.PosiX = CorCodice - TrasformainCentPollici(29)
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.LarghezzaF = TrasformainCentPollici(28)
                Stampa.Larghezza = TrasformainCentPollici(28)
                Stampa.AllineamentoCor = StringAlignment.Far
                Stampa.DisegnaRettangolo = False
                StampaTestoCor(Stampa, e)

                Stampa.Nome = "ImmEconomica"
                If C_Anagrafe.DataImmissioneEconomica > DataErrata Then
                    Stampa.Testo = C_Anagrafe.DataImmissioneEconomica.ToShortDateString
                Else
                    Stampa.Testo = ""
                End If
                Stampa.PosiX = CorCodice
                Stampa.PosiY = ArrEtich(RiCOr)
                Stampa.LarghezzaF = TrasformainCentPollici(20)
                Stampa.Larghezza = TrasformainCentPollici(20)
                Stampa.AllineamentoCor = StringAlignment.Center
                Stampa.DisegnaRettangolo = True
                StampaTestoCor(Stampa, e)

            Catch ex As Exception
                ' The stack trace is appended to the message so the failing draw call can be
                ' located.
                MostraErrore(ex, "Stampa Inizio Pagina 1 " & ex.StackTrace, "")
                Return False
            End Try
        Catch ex As Exception
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws the header for pages after the first: the heading and explanation across the full
    ''' print area, then a framed block with only the name row. Errors are shown but the method
    ''' still returns True.
    ''' </summary>
    Friend Function StampaInizioReportPaginaSucc(ByRef Testo01 As String, Testo02 As String, ByRef e As Printing.PrintPageEventArgs) As Boolean
        Try
            ' The local pen hides the PennaCor field and is disposed at End Using. The
            ' descriptor's reference to it is used only inside this block.
            Using PennaCor As New Pen(Color.Black, 0.05)
            Dim Centro As StringAlignment = StringAlignment.Center
            Dim Sinistra As StringAlignment = StringAlignment.Near
            Dim LarghezzaFoglio As Integer = FoglioStampa.BaseAreaStampa
            Dim AltezzaFoglio As Integer = FoglioStampa.AltezzaAreaStampa
            ' Unlike page one, the horizontal layout here follows FoglioStampa's print area
            ' (PosiXIn) rather than centring on the paper.
            Dim MarginSx As Integer = FoglioStampa.PosiXIn
            Dim MarginDx As Integer = FoglioStampa.PosiXFIn
            Dim MargineSuperiore As Integer = FoglioStampa.MargineSuperiore
            Dim LimiteSuperiore As Integer = FoglioStampa.LimiteStampaInferiore
            Dim StartPoint As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)

            Dim RiCorta As Integer = 6
            Dim RiTesto As Integer = 18
            Dim RiTotali As Integer = RiTesto - RiCorta
            Dim ArrEtich(RiTotali) As Integer
            Dim Altezza9 As Integer = Me.Altezza9
            Dim passo As Integer = LarghezzaFoglio \ 10
            Dim PassoX As Single = LarghezzaFoglio / passo
            Dim PassoY As Single = AltezzaFoglio / passo

            ' The array has passo + 1 entries, and the loop fills indexes 0 to passo − 1 with
            ' multiples of 10. With passo 75 that gives 0, 10, …, 740, and the last entry keeps
            ' its default.
            Dim Tabulatore(passo) As VbStampaFunzioni.TipoTabulatore
            Dim DiffT As Integer = 10
            For TabX As Integer = 0 To passo - 1
                Tabulatore(TabX).mill = TabX * DiffT
            Next
            Dim RiCOr As Integer = 1
            Dim CorTipo As Integer = MarginSx
            Dim CorNumero As Integer = MarginSx + TrasformainCentPollici(2)
            Dim CorCognomeNome As Integer = MarginSx + TrasformainCentPollici(20)
            Dim CorSesso As Integer = MarginSx + TrasformainCentPollici(70)
            Dim CorDataNascita As Integer = MarginSx + TrasformainCentPollici(100)
            Dim CorDataImmissGiur As Integer = MarginSx + TrasformainCentPollici(110)
            Dim CorDataImmissEcon As Integer = MarginSx + TrasformainCentPollici(120)
            Dim CorCodFiscale As Integer = MarginSx + TrasformainCentPollici(150)
            Dim CorCodice As Integer = MarginSx + TrasformainCentPollici(170)
            ' The frame starts four lines below the print-area start and is four lines tall,
            ' spanning the full print-area width.
            Dim StampaAnagrafe As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn + Altezza9 * 4)
            Dim Altezza As Integer = Altezza9 * 4
            Dim SizeAnagrafe As New Size(LarghezzaFoglio, Altezza)
            Dim RectAnagrafe As New Rectangle(StampaAnagrafe, SizeAnagrafe)

            e.Graphics.DrawRectangle(PennaCor, RectAnagrafe)
            ' Defaults set once. Every item below inherits whatever it does not override.
            Dim StampaTipo As New TipoDatiStampa
            StampaTipo.Font = Font9
            StampaTipo.Coloretesto = Brushes.Black
            StampaTipo.PennaRettangolo = PennaCor
            StampaTipo.PennaTesto = PennaCor
            StampaTipo.ColoreRettangolo = Brushes.Black
            StampaTipo.ColoraRettangolo = False
            StampaTipo.DisegnaRettangolo = True
            StampaTipo.RapportoAltezzaRiga = 1
            StampaTipo.Larghezza = TrasformainCentPollici(20)
            StampaTipo.LarghezzaF = TrasformainCentPollici(20)
            StampaTipo.AllineamentoF = StringAlignment.Near
            StampaTipo.AllineamentoCor = StringAlignment.Near
            ' With a line height of 14, PosiY is the start plus 28.
            Dim PosiY As Integer = StartPoint.Y + Altezza9 * 2

            Dim PosiX As Integer = 1
            StampaTipo.Nome = "Comunicazione"
            StampaTipo.Testo = Testo01
            StampaTipo.Font = Font14BI
            StampaTipo.PosiX = CorTipo
            StampaTipo.PosiY = PosiY
            StampaTipo.Altezza = Font14BI.Height * 1.1
            StampaTipo.AltezzaF = Font14BI.Height * 1.1
            StampaTipo.LarghezzaF = FoglioStampa.BaseAreaStampa
            StampaTipo.Larghezza = FoglioStampa.BaseAreaStampa
            StampaTipo.DisegnaRettangolo = True
            StampaTipo.ColoraRettangolo = True
            StampaTipo.ColoreRettangolo = Brushes.Bisque
            StampaTipo.Coloretesto = Brushes.Black
            StampaTipo.AllineamentoCor = StringAlignment.Far
            StampaTipo.RapportoAltezzaRiga = 2
            StampaTestoCor(StampaTipo, e)

            PosiX = PosiX + 1
            StampaTipo.Nome = "EtiSpiegazione"
            StampaTipo.Testo = Testo02
            StampaTipo.PosiX = CorTipo
            ' PosiY is not advanced here, so the explanation receives the same Y as the heading.
            StampaTipo.PosiY = PosiY
            StampaTipo.LarghezzaF = FoglioStampa.BaseAreaStampa
            StampaTipo.Larghezza = FoglioStampa.BaseAreaStampa
            StampaTipo.Font = Font9I
            StampaTipo.AllineamentoF = StringAlignment.Center
            StampaTipo.DisegnaRettangolo = False
            StampaTipo.ColoraRettangolo = False
            StampaTestoCor(StampaTipo, e)
            PosiX = PosiX + 1
            ' RICHIEDENTE
            ' Genera l'array con gli ettichetta

            RiCOr = 1
            ArrEtich(0) = 0
            For RiTo As Integer = 1 To RiTotali
                ' Same row formula as page one, based on this page's PosiY.
                ArrEtich(RiTo) = PosiY + RiTo * Altezza9 + Altezza9 * 0.6
            Next
            PosiX = PosiX + 1

            ' RiCOr becomes 2, so the name row lies 2.6 lines below PosiY. With a line height of
            ' 14 that is the start plus 64, inside the frame that runs from the start plus 56 to
            ' the start plus 112.
            RiCOr = RiCOr + 1
            StampaTipo.Nome = "EtiCognomeNome"
            StampaTipo.Testo = "Nome"
            StampaTipo.PosiX = CorNumero
            StampaTipo.PosiY = ArrEtich(RiCOr)
            StampaTipo.ColoraRettangolo = False
            StampaTipo.DisegnaRettangolo = False
            StampaTipo.AllineamentoCor = StringAlignment.Near
            StampaTestoCor(StampaTipo, e)
            PosiX = PosiX + 1
            StampaTipo.Nome = "CognomeNome"
            StampaTipo.Testo = DatiAnagrafe.Cognome & "  " & DatiAnagrafe.Nome
            StampaTipo.PosiX = CorCognomeNome
            StampaTipo.PosiY = ArrEtich(RiCOr)
            StampaTipo.DisegnaRettangolo = True
            StampaTipo.LarghezzaF = TrasformainCentPollici(86)
            StampaTipo.Larghezza = TrasformainCentPollici(86)
            StampaTestoCor(StampaTipo, e)
            End Using
        Catch ex As Exception
            ' The error is reported, but the Return below still gives True to the caller.
            MostraErrore(ex, "", "Stampa Inizio Report Pagina2")
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Draws the notes block at the bottom of the print area. It consists of a full-width line, a
    ''' notice with the print date on the same row, and two more notice lines. It has no Catch, so
    ''' any exception propagates to the caller after the Using disposes its fonts and pen.
    ''' </summary>
    Public Function Stampa_NotaBene(ByRef e As Printing.PrintPageEventArgs) As Boolean
        ' These locals hide the Font9 field. VB names ignore case, so font9 and font9semi below
        ' refer to these same locals.
        Using Font9 As New Font("Arial", 9, FontStyle.Regular), _
            Font9semi As New Font("Arial", 9, FontStyle.Italic), _
            PennaCor As New Pen(Color.Black, 0.02)
        Dim MargineSinistro As Integer = 0
        ' Stampato in centesimi di pollici
        MargineSinistro = VbStampaFunzioni.FoglioStampa.MargineSinistro
        Dim PosizioneYIn As Integer = VbStampaFunzioni.FoglioStampa.PosiYFin
        Dim AltezzaRigaStampa As Integer = Font9.Height
        ' The block starts four lines above PosiYFin. With PosiYFin 1000 and a line height of 14,
        ' the rows fall at 944 (line), 951, 965 and 979.
        Dim PosiY As Integer = PosizioneYIn - 4 * AltezzaRigaStampa
        Dim Prog As Integer = 1

        Dim StampaTesto001 As New TipoDatiStampa
        StampaTesto001.Nome = "Linea"
        StampaTesto001.Testo = ""
        StampaTesto001.PosiX = MargineSinistro
        StampaTesto001.PosiY = PosiY
        StampaTesto001.PennaRettangolo = PennaCor
        StampaTesto001.ColoreRettangolo = Brushes.Black
        StampaTesto001.LarghezzaF = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        StampaTesto001.Larghezza = VbStampaFunzioni.FoglioStampa.BaseAreaStampa
        StampaTesto001.DisegnaRettangolo = True
        ' The empty text, the full width and the drawn rectangle together form the separator above
        ' the notes.
        StampaTesto001.RapportoAltezzaRiga = -1
        StampaTesto001.AllineamentoF = StringAlignment.Center
        StampaTestoCor(StampaTesto001, e)
        ' Only half a line is added, so the first notice row sits close under the separator.
        PosiY = PosiY + AltezzaRigaStampa * 0.5
        Prog = Prog + 1
        StampaTesto001.Nome = "Testo01"
        StampaTesto001.Testo = "I risultati sono solo indicativi"
        StampaTesto001.Font = font9semi
        StampaTesto001.PennaRettangolo = PennaCor
        StampaTesto001.PosiX = MargineSinistro
        StampaTesto001.PosiY = PosiY
        StampaTesto001.LarghezzaF = TrasformainCentPollici(130)
        StampaTesto001.Larghezza = TrasformainCentPollici(130)
        StampaTesto001.DisegnaRettangolo = False
        StampaTesto001.ColoraRettangolo = False
        StampaTesto001.ColoreRettangolo = Brushes.Black
        StampaTesto001.Coloretesto = Brushes.Black
        StampaTesto001.AllineamentoF = StringAlignment.Near
        StampaTesto001.RapportoAltezzaRiga = 1
        StampaTestoCor(StampaTesto001, e)

        Prog = Prog + 1
        StampaTesto001.Nome = "Data"
        StampaTesto001.Testo = "Data"
        StampaTesto001.Font = font9
        ' The "Data" label spans 150–165 from the left margin, and the date value starts at 165,
        ' on the same row as the first notice.
        StampaTesto001.PosiX = MargineSinistro + TrasformainCentPollici(150)
        StampaTesto001.PosiY = PosiY
        StampaTesto001.LarghezzaF = TrasformainCentPollici(15)
        StampaTesto001.Larghezza = TrasformainCentPollici(15)
        StampaTesto001.DisegnaRettangolo = False
        StampaTesto001.ColoraRettangolo = False
        StampaTesto001.ColoreRettangolo = Brushes.Black
        StampaTesto001.Coloretesto = Brushes.Black
        StampaTesto001.AllineamentoF = StringAlignment.Center
        StampaTesto001.RapportoAltezzaRiga = 1
        StampaTesto001.PennaRettangolo = PennaCor
        StampaTestoCor(StampaTesto001, e)
        Prog = Prog + 1
        StampaTesto001.Nome = "Data"
        StampaTesto001.Testo = Date.Now.ToShortDateString
        StampaTesto001.Font = font9semi
        StampaTesto001.PosiX = MargineSinistro + TrasformainCentPollici(165)
        StampaTesto001.PosiY = PosiY
        StampaTesto001.LarghezzaF = TrasformainCentPollici(20)
        StampaTesto001.Larghezza = TrasformainCentPollici(20)
        StampaTesto001.DisegnaRettangolo = False
        StampaTesto001.ColoraRettangolo = False
        StampaTesto001.ColoreRettangolo = Brushes.Black
        StampaTesto001.Coloretesto = Brushes.Black
        StampaTesto001.AllineamentoF = StringAlignment.Near
        StampaTesto001.RapportoAltezzaRiga = 1
        StampaTestoCor(StampaTesto001, e)

        ' Each further notice moves down one full line. These rows are 130 units wide and end
        ' before the date columns.
        PosiY = PosiY + AltezzaRigaStampa
        Prog = Prog + 1
        StampaTesto001.Nome = "Testo02"
        StampaTesto001.Testo = "I calcoli sono stati effettuati con la normativa in vigore a fine 2012"
        StampaTesto001.Font = font9semi
        StampaTesto001.PosiX = MargineSinistro
        StampaTesto001.PosiY = PosiY
        StampaTesto001.LarghezzaF = TrasformainCentPollici(130)
        StampaTesto001.Larghezza = TrasformainCentPollici(130)
        StampaTesto001.DisegnaRettangolo = False
        StampaTesto001.ColoraRettangolo = False
        StampaTesto001.ColoreRettangolo = Brushes.Black
        StampaTesto001.Coloretesto = Brushes.Black
        StampaTesto001.AllineamentoF = StringAlignment.Near
        StampaTesto001.RapportoAltezzaRiga = 1

        StampaTestoCor(StampaTesto001, e)

        PosiY = PosiY + AltezzaRigaStampa
        Prog = Prog + 1
        StampaTesto001.Nome = "Testo03"
        StampaTesto001.Testo = "Eventuali variazioni della stessa possono rendere i dati del tutto errati"
        StampaTesto001.Font = font9semi
        StampaTesto001.PosiX = MargineSinistro
        StampaTesto001.PosiY = PosiY
        StampaTesto001.LarghezzaF = TrasformainCentPollici(130)
        StampaTesto001.Larghezza = TrasformainCentPollici(130)
        StampaTesto001.DisegnaRettangolo = False
        StampaTesto001.ColoraRettangolo = False
        StampaTesto001.ColoreRettangolo = Brushes.Black
        StampaTesto001.Coloretesto = Brushes.Black
        StampaTesto001.AllineamentoF = StringAlignment.Near
        StampaTesto001.RapportoAltezzaRiga = 1
        StampaTestoCor(StampaTesto001, e)

        End Using
        ' Always True. Failures surface only as exceptions.
        Return True
    End Function

End Class
