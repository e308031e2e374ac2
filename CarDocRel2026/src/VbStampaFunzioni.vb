' Builds and draws the printed pages of a career and service report with System.Drawing printing.
' Small Stampa routines hand data tables to report classes, while the drawing helpers lay out
' header, footer and note blocks on a PrintPageEventArgs. Every layout figure comes from
' TipoFoglioStampa, which reads the margins and page bounds of the shared DocumentoCampione. So
' ImpostaDocumentoCampione must run before any layout, and DocumentoStampa_SettaPaginaStampa
' copies its settings onto DocumentoStampa. Each text box is a TipoDatiStampa value drawn by
' StampaTestoCor, and the header and note routines either fill a caller's array of these values or
' draw them at once.
Option Explicit On
'Modulo trattamento di stampa 
Imports ElmeTia.ClsTrattamentoEtichette
Imports VariabiliPensioni
Imports Costanti
Imports DllFunzioni_26
Imports CNPensSt_26.ClsTrattamentoStampa

Module VbStampaFunzioni
    ''' <summary>
    ''' Default instance used by every layout routine; it holds no page data besides
    ''' AltezzaIntestazione, because its methods read DocumentoCampione each time they are called.
    ''' </summary>
    Friend FoglioStampa As CarDocRel_2026.VbStampaFunzioni.TipoFoglioStampa
    ''' <summary>
    ''' Pairs a mill and a poll value; mm and pp convert between them with the factor 2.539 in
    ''' opposite directions, each reading the other field, and neither stores its result back.
    ''' </summary>
    Friend Structure TipoTabulatore
        Public mill As Integer
        Public poll As Integer
        'Modulo Tabulatore 
        Friend Function mm() As Integer
            ' Divides poll by 2.539 and rounds to the nearest integer, ties to even; poll 100
            ' gives 39.385, so 39.
            mm = CInt(poll / 2.539)
        End Function
        Friend Function pp() As Integer
            ' Multiplies mill by 2.539 and rounds; mill 10 gives 25.39, so 25. The header routines
            ' fill only mill, in steps of 10.
            pp = CInt(mill * 2.539)
        End Function
    End Structure 'TipoTabulatore
    ''' <summary>
    ''' Describes one text box: position, two sizes, font, brushes, pens and flags. StampaTestoCor
    ''' receives it by value, so drawing never changes the caller's copy, while the array routines
    ''' below fill values for their caller.
    ''' </summary>
    Friend Structure TipoDatiStampa
        Public IndiceColonna As Integer 'IndiceColonna specifica Quale cella della griglia e da stampare 
        Public NumeroPagina As Integer  'qualora il report occupi piu pagine lo si desume da NumeroPagina
        Public Nome As String
        Public Testo As String
        Public Font As Font
        Public PennaTesto As Pen
        Public PennaRettangolo As Pen
        Public ColoreRettangolo As Brush
        Public Coloretesto As Brush
        Public PosiX As Integer
        Public PosiY As Integer
        Public Larghezza As Integer 'larghezza usuale 
        Public Altezza As Integer   ' Altezza a prescindere dal Font 
        Public LarghezzaF As Integer 'Larghezza in funzione del font 
        Public AltezzaF As Integer 'Altezza in funzione del font
        Public ColoraRettangolo As Boolean  'lascia la tabella libera o la rende tutta colorata  
        Public DisegnaRettangolo As Boolean 'determina la stampa o meno di una delle caselle 
        ''' <summary>
        ''' StampaTestoCor takes horizontal alignment from AllineamentoCor: Center and Far pass
        ''' through, and any other value gives Near.
        ''' </summary>
        Public AllineamentoCor As StringAlignment
        Public AllineamentoF As StringAlignment
        ''' <summary>
        ''' Scales the font height into a row height when AltezzaF is 0. The value -1, together with
        ''' DisegnaRettangolo, makes StampaTestoCor draw only a horizontal line.
        ''' </summary>
        Public RapportoAltezzaRiga As Single
        Public FormatoStampa As String
        Public Visibile As Boolean
        ''' <summary>
        ''' Negative values and 0 both give 0, so AltezzaRiga returns 0 for them rather than a
        ''' negative height.
        ''' </summary>
        Private Function PriRapportoAltezzaRiga() As Single
            If RapportoAltezzaRiga > 0.0! Then
                PriRapportoAltezzaRiga = RapportoAltezzaRiga
            Else
                PriRapportoAltezzaRiga = 0
            End If
        End Function
        Friend Function PuntoIN() As Point
            PuntoIN.X = CType(PosiX, Integer)
            PuntoIN.Y = CType(PosiY, Integer)
        End Function
        ''' <summary>
        ''' Height comes from AltezzaRiga when AltezzaF is 0 and from Altezza otherwise; width is
        ''' always Larghezza. Example: AltezzaF 0, RapportoAltezzaRiga 2 and a font 15 high give a
        ''' box 30 high.
        ''' </summary>
        Friend Function Dimensioni() As Size
            If AltezzaF = 0 Then
                Dimensioni.Height = AltezzaRiga()
            Else
                Dimensioni.Height = Altezza
            End If
            Dimensioni.Width = Larghezza
        End Function
        ''' <summary>
        ''' Follows the same height rule as Dimensioni, but uses AltezzaF instead of Altezza once
        ''' AltezzaF is set, and LarghezzaF as width. StampaTestoCor lays out the text in this size,
        ''' so it can differ from the outline.
        ''' </summary>
        Friend Function DimensioniF() As Size
            If AltezzaF = 0 Then
                DimensioniF.Height = AltezzaRiga()
            Else
                DimensioniF.Height = AltezzaF
            End If
            DimensioniF.Width = LarghezzaF
        End Function
        ''' <summary>
        ''' Returns font height times the ratio, rounded; ratio 1.5 with a font 14 high gives 21.
        ''' Font must be set whenever the ratio is positive, since Font.Height is read then.
        ''' </summary>
        Friend Function AltezzaRiga() As Integer
            If PriRapportoAltezzaRiga > 0 Then
                AltezzaRiga = CType(Font.Height * PriRapportoAltezzaRiga, Integer)
            Else
                AltezzaRiga = 0
            End If
        End Function
        ''' <summary>
        ''' Rounds Font.Size to an integer: 9 for the module's 9-point fonts.
        ''' </summary>
        Friend Function LarghezzaFont() As Integer
            LarghezzaFont = CType(Font.Size, Integer)
        End Function
        ''' <summary>
        ''' Estimates text width as character count times that size: 10 characters in a 9-point font
        ''' give 90. Testo.Length throws when Testo is Nothing.
        ''' </summary>
        Friend Function LarghezzaTesto() As Integer
            LarghezzaTesto = CType(Testo.Length * LarghezzaFont, Integer)
        End Function
    End Structure 'TipoDatiStampa
    ''' <summary>
    ''' Page geometry helpers in the hundredths of an inch used by PageSettings. Each call reads
    ''' DocumentoCampione.DefaultPageSettings afresh, so results follow whatever was last set there.
    ''' </summary>
    Public Structure TipoFoglioStampa
        Friend AltezzaIntestazione As Integer
        Friend Function MargineSuperiore() As Integer
            ' Top margin minus the printer's hard Y margin; with a 59 margin and a hard margin of
            ' 0 this is 59. The right and bottom margins below subtract no hard margin.
            MargineSuperiore = CType(DocumentoCampione.DefaultPageSettings.Margins.Top - DocumentoCampione.DefaultPageSettings.HardMarginY, Integer)
        End Function
        Friend Function MargineSinistro() As Integer
            MargineSinistro = CType(DocumentoCampione.DefaultPageSettings.Margins.Left - DocumentoCampione.DefaultPageSettings.HardMarginX, Integer)
        End Function
        Friend Function MargineDestro() As Integer
            MargineDestro = DocumentoCampione.DefaultPageSettings.Margins.Right
        End Function
        Friend Function MargineInferiore() As Integer
            MargineInferiore = DocumentoCampione.DefaultPageSettings.Margins.Bottom
        End Function
        ''' <summary>
        ''' Bounds follows orientation, so after ImpostaDocumentoCampione the portrait A4 page gives
        ''' 827 wide and 1169 high.
        ''' </summary>
        Friend Function LarghezzaPagina() As Integer
            LarghezzaPagina = DocumentoCampione.DefaultPageSettings.Bounds.Width
        End Function
        Friend Function AltezzaPagina() As Integer
            AltezzaPagina = DocumentoCampione.DefaultPageSettings.Bounds.Height
        End Function
        ''' <summary>
        ''' Page height less top and bottom margins: 1169 - (59 + 59) = 1051.
        ''' AltezzaAreaIntestazione computes the same value.
        ''' </summary>
        Friend Function AltezzaAreaStampa() As Integer
            AltezzaAreaStampa = AltezzaPagina() - (DocumentoCampione.DefaultPageSettings.Margins.Top + DocumentoCampione.DefaultPageSettings.Margins.Bottom)
        End Function
        Friend Function AltezzaAreaIntestazione() As Integer
            AltezzaAreaIntestazione = AltezzaPagina() - (DocumentoCampione.DefaultPageSettings.Margins.Top + DocumentoCampione.DefaultPageSettings.Margins.Bottom)
        End Function
        ''' <summary>
        ''' Page width less left and right margins: 827 - 118 = 709. The header routines use it as
        ''' the full width of title and rule boxes and derive grid counts from it.
        ''' </summary>
        Friend Function BaseAreaStampa() As Integer
            BaseAreaStampa = LarghezzaPagina() - (DocumentoCampione.DefaultPageSettings.Margins.Left + DocumentoCampione.DefaultPageSettings.Margins.Right)
        End Function
        Friend Function LimiteStampaSuperiore() As Integer
            LimiteStampaSuperiore = MargineSuperiore()
        End Function
        ''' <summary>
        ''' Page height minus bottom margin, 1169 - 59 = 1110, counted from the page edge with no
        ''' hard margin taken off.
        ''' </summary>
        Friend Function LimiteStampaInferiore() As Integer
            LimiteStampaInferiore = AltezzaPagina() - MargineInferiore()
        End Function
        Friend Function PosiXIn() As Integer
            PosiXIn = MargineSinistro()
        End Function
        ''' <summary>
        ''' Left edge plus print width; with no hard margin 59 + 709 = 768. The header layouts align
        ''' their rightmost boxes to this edge.
        ''' </summary>
        Friend Function PosiXFIn() As Integer
            PosiXFIn = MargineSinistro() + BaseAreaStampa()
        End Function
        Friend Function PosiYIn() As Integer
            PosiYIn = MargineSuperiore()
        End Function
        ''' <summary>
        ''' Top edge plus print height: 59 + 1051 = 1110 with no hard margin. The note and footer
        ''' routines place their blocks relative to this bottom.
        ''' </summary>
        Friend Function PosiYFin() As Integer
            PosiYFin = MargineSuperiore() + AltezzaAreaStampa()
        End Function
    End Structure 'TipoFoglioStampa
    '
    Public DocumentoCampione As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The document that is previewed or printed. It gets its printer and page settings from
    ''' DocumentoCampione through DocumentoStampa_SettaPaginaStampa.
    ''' </summary>
    Public DocumentoStampa As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Fonts and pen shared by the header routines for the module's lifetime. They are stored into
    ''' TipoDatiStampa values and never disposed here, so disposing one would break later routines
    ''' that still use it.
    ''' </summary>
    Private Font8 As New Font("Arial", 8, FontStyle.Regular)
    Private Font9 As New Font("Arial", 9, FontStyle.Regular)
    Private Font9B As New Font("Arial", 9, FontStyle.Bold)
    Private Font9I As New Font("Arial", 9, FontStyle.Italic)
    Private Font14 As New Font("Arial", 14, FontStyle.Regular)
    Private Font14I As New Font("Arial", 14, FontStyle.Italic)
    Private Font14BI As New Font("Arial", 14, FontStyle.Bold Or FontStyle.Italic)
    Private PennaCor As New Pen(Color.Black, 0.05!)
    ''' <summary>
    ''' Line spacings read once when the module initialises; the header layouts use Altezza9 as
    ''' their row unit. Several routines declare a local Altezza9 that hides this field.
    ''' </summary>
    Private Altezza8 As Integer = Font8.Height
    Private Altezza9 As Integer = Font9.Height
    ''' <summary>
    ''' Read from VbAvvioCarriera.C_Anagrafe once, when the module's fields are initialised, while
    ''' other lines read VbAvvioCarriera.C_Anagrafe itself at call time.
    ''' </summary>
    Private DatiAnagrafe As ClsAnagrafe = VbAvvioCarriera.C_Anagrafe
    ''' <summary>
    ''' Hands over the flag and a table built from the current DefaultView of TabServiziFatti, with
    ''' that view's sort and filter as they stand at this call. Nometabella is set last.
    ''' </summary>
    Friend Sub Stampa_ServiziPrestati(Optional ByVal _FlagStampaDiretta As Boolean = False)
        Dim Rptstampa As New ClsStampaServizi
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.C_Servizi_Prestati.TabServiziFatti.DefaultView.ToTable
            .Nometabella = "ServiziPrestati"
        End With
    End Sub
    Friend Sub Stampa_ServiziNettiPrestati(Optional ByVal _FlagStampaDiretta As Boolean = False)
        ' Calcola(1900) runs before TabServiziNetti_Ricalcolati is read. That table goes over
        ' directly, not through DefaultView.ToTable.
        VbAvvioCarriera.C_Servizi_Prestati.Calcola(1900)
        Dim Rptstampa As New ClsStampaServizi
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.C_Servizi_Prestati.TabServiziNetti_Ricalcolati
            .Nometabella = "ServiziNettiPrestati"
        End With
    End Sub
    ''' <summary>
    ''' The services after the recalculation, overlaps removed (the gross table, not the net one
    ''' of Stampa_ServiziNettiPrestati).
    ''' </summary>
    Friend Sub Stampa_ServiziRicalcolati(Optional ByVal _FlagStampaDiretta As Boolean = False)
        VbAvvioCarriera.C_Servizi_Prestati.Calcola(1900)
        Dim Rptstampa As New ClsStampaServizi
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.C_Servizi_Prestati.TabServiziLordi_Ricalcolati
            .Nometabella = "ServiziRicalcolati"
        End With
    End Sub
    ''' <summary>
    ''' The interruptions (ServiziDetratti) of the current employee, in date order.
    ''' </summary>
    Friend Sub Stampa_ServiziDetratti(Optional ByVal _FlagStampaDiretta As Boolean = False)
        ' A new DataView leaves the table's DefaultView untouched. RowFilter keeps only rows whose
        ' CodiceLavoratore equals the current CodiceDipende, and ToTable keeps the DataInizio
        ' order.
        Dim Vista As New DataView(VbAvvioCarriera.DsArchivi.ServiziDetratti)
        Vista.RowFilter = "CodiceLavoratore = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "'"
        Vista.Sort = "DataInizio ASC"
        Dim Rptstampa As New ClsStampaServizi
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = Vista.ToTable
            .Nometabella = "ServiziDetratti"
        End With
    End Sub
    ''' <summary>
    ''' The pre-role totals that C_Servizi_Prestati.Calcola leaves in its Giorni fields.
    ''' </summary>
    Friend Sub Stampa_TotaliPreruolo()
        ' Only the table name is set on ClsStampePreruolo; this routine has no direct-print flag.
        VbAvvioCarriera.C_Servizi_Prestati.Calcola(1900)
        Dim Rptstampa As New ClsStampePreruolo
        Rptstampa.Nometabella = "TotaliServiziPreruolo"
    End Sub
    Friend Sub Stampa_DatiUtili_Calcolati(Optional ByVal _FlagStampaDiretta As Boolean = False)
        Dim Rptstampa As New ClsStampaServizi
        ' The sort goes onto the shared DefaultView and stays there after this call. Later readers
        ' of that view also see rows ordered by CodiceAnno, then CodiceMansione.
        VbAvvioCarriera.C_Servizi_Prestati.TabDatiUtili_Calcolati.DefaultView.Sort = "CodiceAnno ASC, CodiceMansione ASC"
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.C_Servizi_Prestati.TabDatiUtili_Calcolati.DefaultView.ToTable
            .Nometabella = "DatiUtili_Calcolati"
        End With
    End Sub
    Friend Sub Stampa_DatiUtili_Forniti(Optional ByVal _FlagStampaDiretta As Boolean = False)
        ' CalcolaDatiUtili(1900) runs before the DatiUtili DefaultView is copied, so the copy
        ' reflects that call.
        VbAvvioCarriera.C_DatiUtili.CalcolaDatiUtili(1900)
        Dim Rptstampa As New ClsStampaServizi
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.DsArchivi.DatiUtili.DefaultView.ToTable
            .Nometabella = "DatiUtili_Forniti"
        End With
    End Sub
    Friend Sub Stampa_Carriera_Scattibiennali(Optional ByVal _FlagStampaDiretta As Boolean = False)
        Dim Rptstampa As New ClsStampaCarriera
        ' An empty TabCarrieraScatti shows a message and returns before any property of the report
        ' object is set.
        If VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraScatti.Rows.Count = 0 Then
            MsgBox("Carriera Non Presente", MsgBoxStyle.Information, "Attenzione")
            Exit Sub
        End If
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            ' The sort must come before the ToTable call two lines below, because ToTable copies
            ' rows in view order. It also stays on the shared DefaultView.
            VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraScatti.DefaultView.Sort = "CodiceAnno ASC"
            .DatiAnagrafe = VbAvvioCarriera.C_Anagrafe
            .TabellaDati = VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraScatti.DefaultView.ToTable
            .Nometabella = "Carriera_IncaricatiReligione"
        End With
    End Sub
    Friend Sub StampaCarriera_Maturata(Optional ByVal _FlagStampaDiretta As Boolean = False)
        ' Returns silently when Carriera_Maturata has no rows; otherwise that table goes over
        ' directly, without a DefaultView copy.
        If VbAvvioCarriera.DsCalcoliRuolo.Carriera_Maturata.Rows.Count <= 0 Then Exit Sub
        Dim Rptstampa As New ClsStampaCarriera
        With Rptstampa
            .DatiAnagrafe = VbAvvioCarriera.C_Anagrafe
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.DsCalcoliRuolo.Carriera_Maturata
            .Nometabella = "CarrieraPreruoloReligione"
        End With
    End Sub
    Friend Sub StampaCarriera_Completa(Optional ByVal _FlagStampaDiretta As Boolean = False)
        ' Same silent guard for TabCarrieraCompleta. The Nometabella is the same as in
        ' StampaCarriera_Maturata, so only the data differ.
        If VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraCompleta.Rows.Count <= 0 Then Exit Sub
        Dim Rptstampa As New ClsStampaCarriera
        With Rptstampa
            .FlagStampaDiretta = _FlagStampaDiretta
            .DatiAnagrafe = VbAvvioCarriera.C_Anagrafe
            .TabellaDati = VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraCompleta
            .Nometabella = "CarrieraPreruoloReligione"
        End With
    End Sub
    Friend Sub StampaRiepilogoStipendi(Optional ByVal _FlagStampaDiretta As Boolean = False)
        Dim Rptstampa As New ClsStampaCarriera
        ' Sorting the shared DefaultView by DataCorrente before ToTable gives the report its rows
        ' in date order, and the sort remains set afterwards. This routine has no empty-table
        ' guard.
        VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera.DefaultView.Sort = "DataCorrente ASC"
        With Rptstampa
            .DatiAnagrafe = VbAvvioCarriera.C_Anagrafe
            .FlagStampaDiretta = _FlagStampaDiretta
            .TabellaDati = VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera.DefaultView.ToTable
            .Nometabella = "RiepilogoImportiStipendi"
        End With
    End Sub
    ''' <summary>
    ''' Draws one TipoDatiStampa box: an outline, a fill and text centred vertically, each only when
    ''' its flag or text asks for it. Returns True when drawing finishes, and False after reporting
    ''' an exception through MostraErrore.
    ''' </summary>
    Friend Function StampaTestoCor(ByVal TeSt As TipoDatiStampa, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        ' The outline uses Dimensioni and the text layout uses DimensioniF. The two differ
        ' whenever Altezza and AltezzaF or Larghezza and LarghezzaF differ.
        Dim sSize As Size = CType(TeSt.Dimensioni, Size)
        Dim sSizeF As SizeF = CType(TeSt.DimensioniF, Size)
        Dim PuntoIn As New Point(TeSt.PosiX, TeSt.PosiY)
        Dim NewRectangle As New RectangleF(PuntoIn, sSizeF)
        Dim aRectangle As New Rectangle(PuntoIn, sSize)
        Dim aFont As Font = TeSt.Font
        Dim aPen As Pen = TeSt.PennaTesto
        Dim sF As StringFormat = New StringFormat
        ' Center and Far pass through; Near and any other value give Near.
        If TeSt.AllineamentoCor = StringAlignment.Center Then
            sF.Alignment = StringAlignment.Center
        ElseIf TeSt.AllineamentoCor = StringAlignment.Far Then
            sF.Alignment = StringAlignment.Far
        Else
            sF.Alignment = StringAlignment.Near
        End If
        ' Text is centred vertically in its layout rectangle, so a box taller than one line keeps
        ' the line in its middle.
        sF.LineAlignment = StringAlignment.Center
        Try
            ' With ratio -1 and the outline flag set, only a line from PosiX to PosiX + Larghezza
            ' at PosiY is drawn, and fill and text are skipped. With the flag off, -1 falls
            ' through and AltezzaRiga gives a height of 0.
            If TeSt.RapportoAltezzaRiga = -1 And TeSt.DisegnaRettangolo = True Then
                Dim p1 As New Point(TeSt.PosiX, TeSt.PosiY)
                Dim p2 As New Point(TeSt.PosiX + TeSt.Larghezza, TeSt.PosiY)
                e.Graphics.DrawLine(TeSt.PennaRettangolo, p1, p2)
                Return True
            End If
            If TeSt.DisegnaRettangolo Then
                e.Graphics.DrawRectangle(TeSt.PennaRettangolo, aRectangle)
            End If
            ' The fill comes after the outline, so it paints over the outline's inner side. Text
            ' is drawn last and stays on top of both.
            If TeSt.ColoraRettangolo Then
                e.Graphics.FillRectangle(TeSt.ColoreRettangolo, aRectangle)
            End If
            ' Empty text is skipped. In Visual Basic a Nothing string also compares equal to ""
            ' here, so a box without Testo draws only its outline and fill.
            If Not TeSt.Testo = "" Then
                e.Graphics.DrawString(TeSt.Testo, TeSt.Font, TeSt.Coloretesto, NewRectangle, sF)
            End If
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Stampa", "")
            Return False
        Finally
            ' The StringFormat is disposed on every path, including the early return after drawing
            ' the line.
            sF.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Gives DocumentoCampione a new PrinterSettings, which names the default printer, and fixes a
    ''' portrait A4 page of 827 by 1169 hundredths of an inch with 59 on every margin.
    ''' TipoFoglioStampa reads these values, so this must run before any layout routine; it always
    ''' returns True.
    ''' </summary>
    Public Function ImpostaDocumentoCampione() As Boolean
        Dim StampanteFinPredefinita As String = StampantePredefinita()
        Dim printSettings As New System.Drawing.Printing.PrinterSettings
        DocumentoCampione.PrinterSettings = printSettings
        With DocumentoCampione.DefaultPageSettings
            .PaperSize = New System.Drawing.Printing.PaperSize("A4", 827, 1169)
            .Landscape = False
            .Margins.Top = 59    ' la pagina c'e se top+bottom  <= all'altezza del documento 
            .Margins.Bottom = 59
            .Margins.Left = 59
            .Margins.Right = 59
        End With
        Return True
    End Function
    ''' <summary>
    ''' Shows DocumentoStampa in a preview dialog with two page columns side by side. Any exception
    ''' raised while loading shows a fixed error message instead.
    ''' </summary>
    Public Sub StampaEtichette()
        Dim UsaPreview As Boolean = True
        Try
            ' With UsaPreview True the preview branch runs. The PrintDialog branch prints only
            ' after the user confirms with OK.
            If UsaPreview = True Then
                Dim ppd As New ClsPrintPreviewDialogSelectPrinter
                With ppd
                    .Document = VbStampaFunzioni.DocumentoStampa
                    .PrintPreviewControl.Columns = 2
                    .ShowDialog()
                End With
            Else
                Dim pDialog As New System.Windows.Forms.PrintDialog
                With pDialog
                    .Document = DocumentoStampa
                    If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        DocumentoStampa.Print()
                    End If
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", "me.ext", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False without drawing anything.
    ''' </summary>
    Public Function StampaInizioPagina() As Boolean
        StampaInizioPagina = False
    End Function
    ''' <summary>
    ''' Draws the page footer: a full-width rule near the bottom of the print area, then on the row
    ''' below it the current date, "pag. N" and "di M". Example: page 2 of 5 prints "pag. 2" and "di
    ''' 5". Always returns True.
    ''' </summary>
    Public Function EldazaStampaFinePagina(ByVal PaginaCorrente As Integer, ByVal PagineTotali As Integer, ByVal Testo As String,
                                         ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim aPen As New Pen(Color.Black, 0.05!)
        Dim aPosiXin As Integer = FoglioStampa.MargineSinistro
        Dim aPosiXFin As Integer = aPosiXin + FoglioStampa.BaseAreaStampa
        Dim aPosiYin As Integer = FoglioStampa.MargineSuperiore
        ' aPosiYFin is the bottom of the print area: with the A4 settings and no hard margin, 59 +
        ' 1051 = 1110.
        Dim aPosiYFin As Integer = aPosiYin + FoglioStampa.AltezzaAreaStampa
        Dim PosiX As Integer = aPosiXin
        ' The rule sits TrasformainCentPollici(6) above that bottom, and the text row starts
        ' TrasformainCentPollici(1) below the rule.
        Dim PosiY As Integer = CType(aPosiYFin - TrasformainCentPollici(6), Integer)
        Dim AltezzaTesto As Integer = FontStampa.Height
        Dim LarghezzaTesto As Integer = CType(TrasformainCentPollici(30), Integer)
        Dim PuntoIn As New Point(PosiX, PosiY)
        Dim sSizeF As New SizeF(LarghezzaTesto, AltezzaTesto)
        Dim sSize As New Size(LarghezzaTesto, AltezzaTesto)
        Dim aRectangle As New Rectangle(PuntoIn, sSize)
        Dim sF As New StringFormat
        Dim DisegnaRettangolo As Boolean = False
        Dim ColoraRettangolo As Boolean = False
        Dim TestoCor As String = ""
        Dim MyDatiStampa As TipoDatiStampa
        'linea di fine pagina
        e.Graphics.DrawLine(aPen, aPosiXin, PuntoIn.Y, aPosiXFin, PuntoIn.Y)
        sF.Alignment = StringAlignment.Near
        ' Moves the text row below the rule. This Y is copied into MyDatiStampa next, so all three
        ' texts share it.
        PuntoIn.Y = CType(PuntoIn.Y + TrasformainCentPollici(1), Integer)
        MyDatiStampa.Font = FontStampa
        MyDatiStampa.Coloretesto = Brushes.Black
        MyDatiStampa.PosiY = PuntoIn.Y
        MyDatiStampa.Larghezza = LarghezzaTesto
        MyDatiStampa.LarghezzaF = LarghezzaTesto
        MyDatiStampa.Altezza = AltezzaTesto
        ' A non-zero AltezzaF makes Dimensioni and DimensioniF use the fixed height. Otherwise
        ' AltezzaRiga would apply, and with RapportoAltezzaRiga left at 0 it gives a height of 0.
        MyDatiStampa.AltezzaF = AltezzaTesto
        ' Without outline or fill, StampaTestoCor never touches the pens or the rectangle brush,
        ' which are left unset here.
        MyDatiStampa.DisegnaRettangolo = DisegnaRettangolo
        MyDatiStampa.ColoraRettangolo = ColoraRettangolo
        MyDatiStampa.AllineamentoCor = StringAlignment.Near
        'Data
        TestoCor = Today.ToShortDateString
        MyDatiStampa.PosiX = PuntoIn.X
        MyDatiStampa.Testo = TestoCor
        StampaTestoCor(MyDatiStampa, e)
        'Pagina corrente
        PuntoIn.X = CType(TrasformainCentPollici(140), Integer)
        TestoCor = "pag. " + PaginaCorrente.ToString
        MyDatiStampa.PosiX = PuntoIn.X
        MyDatiStampa.Testo = TestoCor
        StampaTestoCor(MyDatiStampa, e)
        'Pagine totali
        PuntoIn.X = CType(TrasformainCentPollici(155), Integer)
        TestoCor = "di  " + PagineTotali.ToString
        MyDatiStampa.PosiX = PuntoIn.X
        MyDatiStampa.Testo = TestoCor
        StampaTestoCor(MyDatiStampa, e)
        ' Font and pen are disposed only after the last StampaTestoCor, because MyDatiStampa
        ' refers to FontStampa until then.
        FontStampa.Dispose()
        aPen.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Fills the caller's array with the first-page header layout and draws only the frame around
    ''' it. The array is passed by value but its elements change in place, so the caller sees them.
    ''' Entries 1 to 18 are used, so the array must reach index 18, and index 0 is untouched.
    ''' Returns True.
    ''' </summary>
    Public Function StampaInizioReport(ByVal DatiStampaInizioReport() As TipoDatiStampa, ByVal Testo01 As String, ByVal Testo02 As String,
                                       ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim AllineamentoCor As StringAlignment = StringAlignment.Center
        Dim AllineamentoF As StringAlignment = StringAlignment.Near
        ' aPosiXin holds the print-area width and aPosiXFin its height, whatever their names
        ' suggest.
        Dim aPosiXin As Integer = FoglioStampa.BaseAreaStampa
        Dim aPosiXFin As Integer = FoglioStampa.AltezzaAreaStampa
        Dim MargineXsinistro As Integer = FoglioStampa.PosiXIn
        Dim MargineXDestro As Integer = FoglioStampa.PosiXFIn
        Dim aPosiYin As Integer = FoglioStampa.MargineSuperiore
        Dim aPosiYFin As Integer = FoglioStampa.LimiteStampaInferiore
        Dim PosiYin As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim NumeroTabulatori As Integer = 6
        Dim NumeroDiRighe As Integer = 18
        ' Twelve row positions, indices 1 to 12.
        Dim N_RighePagina As Integer = NumeroDiRighe - NumeroTabulatori
        Dim RigaPagina(N_RighePagina) As Integer
        Dim i As Integer
        For i = 1 To N_RighePagina
            ' Row i sits (5 + i) rows plus half a row down, with Altezza9 as row height. With
            ' Altezza9 14, row 1 is 6 * 14 + 7 = 91 and row 3 is 119; PosiYIn is not added.
            RigaPagina(i) = CType((NumeroTabulatori + i - 1) * Altezza9 + Altezza9 * 0.5, Integer)
        Next
        'FINE INIZIALIZZAZIONI
        Dim NumeroSuddivisioniGrigia As Integer = aPosiXin \ 10
        ' The count is the width divided by 10 with integer division: 709 \ 10 = 70. MultipliX is
        ' then 709 / 70 ≈ 10.13 and MultipliY is 1051 / 70 ≈ 15.01.
        Dim MultipliX As Single = CType(aPosiXin / NumeroSuddivisioniGrigia, Single)
        Dim MultipliY As Single = CType(aPosiXFin / NumeroSuddivisioniGrigia, Single)
        Dim VetoreTabulatori(NumeroSuddivisioniGrigia) As TipoTabulatore
        Dim StepTabulatori As Integer = 10
        Dim j As Integer
        For j = 0 To NumeroSuddivisioniGrigia - 1
            ' Tab stops at mill 0, 10, 20 and so on up to (count - 1) * 10. With 70 divisions the
            ' last filled stop is 690, and slot 70 stays 0.
            VetoreTabulatori(j).mill = j * StepTabulatori
        Next
        ''''''''''''''''''''''' FINE SCHEMA STAMPA 
        Dim NumeroRiga As Integer = 1
        ' Column anchors x1 to x9 are the left edge of the print area plus TrasformainCentPollici
        ' of a fixed figure. Labels use x2, values use x3, x7 and x9.
        Dim x1 As Integer = MargineXsinistro
        Dim x2 As Integer = CType(x1 + TrasformainCentPollici(2), Integer)
        Dim x3 As Integer = CType(x1 + TrasformainCentPollici(20), Integer)
        Dim x4 As Integer = CType(x1 + TrasformainCentPollici(70), Integer)
        Dim x5 As Integer = CType(x1 + TrasformainCentPollici(100), Integer)
        Dim x6 As Integer = CType(x1 + TrasformainCentPollici(110), Integer)
        Dim x7 As Integer = CType(x1 + TrasformainCentPollici(120), Integer)
        Dim x8 As Integer = CType(x1 + TrasformainCentPollici(150), Integer)
        Dim x9 As Integer = CType(x1 + TrasformainCentPollici(170), Integer)
        ' The frame starts four rows below the top of the print area and spans the full print
        ' width and eight rows. With Altezza9 14 and no hard margin its top is 59 + 56 = 115 and
        ' its height 112.
        Dim PosiCor1 As New Point(FoglioStampa.PosiXIn(), FoglioStampa.PosiYIn() + Altezza9 * 4)
        Dim AltezzaMaxPossibile As Integer = Altezza9 * 8
        Dim Dimen1 As New Size(aPosiXin, AltezzaMaxPossibile)
        Dim RectangleDaStampare1 As New Rectangle(PosiCor1, Dimen1)
        e.Graphics.DrawRectangle(PennaCor, RectangleDaStampare1)
        ' Sets defaults on entries 1 to the last index: Font9, black text, outline on, fill off,
        ' ratio 1 and width TrasformainCentPollici(20). Later steps override only some fields, so
        ' anything not set below keeps these defaults.
        For i = 1 To DatiStampaInizioReport.Count - 1
            With DatiStampaInizioReport(i)
                .Font = Font9
                .Coloretesto = Brushes.Black
                .PennaRettangolo = PennaCor
                .PennaTesto = PennaCor
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 1
                .Larghezza = CType(TrasformainCentPollici(20), Integer)
                .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
                .AllineamentoF = StringAlignment.Near
                .AllineamentoCor = StringAlignment.Near
            End With
        Next
        ' Two rows below the top of the print area; the title and the explanation both take this
        ' Y.
        Dim yy As Integer = PosiYin.Y + Altezza9 * 2
        i = 1
        'Comunicazione
        With DatiStampaInizioReport(i)
            .Nome = "Comunicazione"
            .Testo = Testo01
            .Font = Font14BI
            .PosiX = x1
            .PosiY = yy
            ' The title box is 1.1 times the height of the bold italic 14 font. Because AltezzaF
            ' is non-zero, Dimensioni uses Altezza, and the ratio 2 set below does not change the
            ' size.
            .Altezza = CType(Font14BI.Height * 1.1, Integer)
            .AltezzaF = CType(Font14BI.Height * 1.1, Integer)
            .LarghezzaF = FoglioStampa.BaseAreaStampa
            .Larghezza = FoglioStampa.BaseAreaStampa()
            .DisegnaRettangolo = True
            .ColoraRettangolo = True
            .ColoreRettangolo = Brushes.Bisque
            .Coloretesto = Brushes.Black
            .AllineamentoF = StringAlignment.Far
            .RapportoAltezzaRiga = 2
        End With
        'Spiegazioni
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiSpiegazione"
            .Testo = Testo02
            .PosiX = x1
            .PosiY = yy
            .LarghezzaF = FoglioStampa.BaseAreaStampa
            .Larghezza = FoglioStampa.BaseAreaStampa()
            .Font = Font9I
            .AllineamentoF = StringAlignment.Center
            .DisegnaRettangolo = False
        End With
        'Data Richiesta
        i = i + 1
        ' NumeroRiga picks RigaPagina entries: row 1 for the print date, 3 for name, sex and birth
        ' date, 5 for qualification, and 7 for role and entry dates.
        NumeroRiga = 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiDataRichiesta"
            .Testo = "Data Stampa"
            .PosiX = x2
            .PosiY = RigaPagina(NumeroRiga)
            .DisegnaRettangolo = False
            .LarghezzaF = CType(TrasformainCentPollici(25), Integer)
            .Larghezza = CType(TrasformainCentPollici(25), Integer)
        End With
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "DataStampa"
            .Testo = Date.Now.ToShortDateString
            ' The date value box starts TrasformainCentPollici(5) to the right of x3 and keeps the
            ' default width.
            .PosiX = CType(x3 + TrasformainCentPollici(5), Integer)
            .PosiY = RigaPagina(NumeroRiga)
            .DisegnaRettangolo = True
            .AllineamentoF = StringAlignment.Center
        End With
        'Cognome e Nome
        i = i + 1
        NumeroRiga = NumeroRiga + 2
        With DatiStampaInizioReport(i)
            .Nome = "EtiCognomeNome"
            .Testo = "Nome"
            .PosiX = x2
            .PosiY = RigaPagina(NumeroRiga)
            .DisegnaRettangolo = False
            .AllineamentoF = StringAlignment.Near
        End With
        'EtiSesso
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiSesso"
            .Testo = "Sesso"
            ' The label starts TrasformainCentPollici(12) to the left of x7, where the sex value
            ' begins.
            .PosiX = CType(x7 - TrasformainCentPollici(12), Integer)
            .PosiY = RigaPagina(NumeroRiga)
            .DisegnaRettangolo = False
            .LarghezzaF = CType(TrasformainCentPollici(11), Integer)
            .Larghezza = CType(TrasformainCentPollici(11), Integer)
            .AllineamentoF = StringAlignment.Far
        End With
        'EtiNatoil
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiNatoil"
            .Testo = "Nato il"
            .PosiX = CType(x9 - TrasformainCentPollici(21), Integer)
            .PosiY = RigaPagina(NumeroRiga)
            .DisegnaRettangolo = False
            .AllineamentoF = StringAlignment.Far
        End With
        'CognomeNome
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "CognomeNome"
            .Testo = VbAvvioCarriera.C_Anagrafe.Cognome + "  " + VbAvvioCarriera.C_Anagrafe.Nome
            .PosiX = x3
            .PosiY = RigaPagina(NumeroRiga)
            .DisegnaRettangolo = True
            .LarghezzaF = CType(TrasformainCentPollici(86), Integer)
            .Larghezza = CType(TrasformainCentPollici(86), Integer)
        End With
        'Sesso
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "Sesso"
            .Testo = VbAvvioCarriera.C_Anagrafe.Sesso
            .PosiX = x7
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(11), Integer)
            .Larghezza = CType(TrasformainCentPollici(11), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'NatoIl 
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "NatoIl"
            .Testo = CStr(VbAvvioCarriera.C_Anagrafe.DataNascita)
            .PosiX = x9
            .PosiY = RigaPagina(NumeroRiga)
            .AllineamentoF = StringAlignment.Center
        End With
        'EtiQualifica
        i = i + 1
        NumeroRiga = NumeroRiga + 2
        With DatiStampaInizioReport(i)
            .Nome = "EtiQualifica"
            .Testo = "Qualifica"
            .PosiX = x2
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(15), Integer)
            .Larghezza = CType(TrasformainCentPollici(15), Integer)
            .DisegnaRettangolo = False
        End With
        'Qualifica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "Qualifica"
            ' The qualification text comes from TrovaNomeMansione, given the career's
            ' CodiceMansione_Ricostruzione and 0.
            .Testo = VbLeggeDatiMansioneNominaMotivazione.TrovaNomeMansione(VbAvvioCarriera.C_Anagrafe.Carriera.CodiceMansione_Ricostruzione, 0)
            .PosiX = x3
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(73), Integer)
            .Larghezza = CType(TrasformainCentPollici(73), Integer)
            .DisegnaRettangolo = True
        End With
        'EtiRuolo
        i = i + 1
        NumeroRiga = NumeroRiga + 2
        With DatiStampaInizioReport(i)
            .Nome = "EtiRuolo"
            .Testo = "Ruolo "
            .PosiX = x2
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(15), Integer)
            .Larghezza = CType(TrasformainCentPollici(15), Integer)
            .DisegnaRettangolo = False
        End With
        'Ruolo
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "Ruolo"
            .Testo = VbAvvioCarriera.C_Anagrafe.Carriera.TipoRuolo
            .PosiX = x3
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(73), Integer)
            .Larghezza = CType(TrasformainCentPollici(73), Integer)
            .DisegnaRettangolo = True
        End With
        'EtiImmGiuridica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiImmGiuridica"
            .Testo = "Imm Giuridica"
            .PosiX = CType(x7 - TrasformainCentPollici(28), Integer)
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(27), Integer)
            .Larghezza = CType(TrasformainCentPollici(27), Integer)
            .AllineamentoF = StringAlignment.Far
            .DisegnaRettangolo = False
        End With
        'ImmGiuridica
        i = i + 1
        ' ImmGiuridica and ImmEconomica get no Testo here, so they keep whatever text the array
        ' element held before the call.
        With DatiStampaInizioReport(i)
            .Nome = "ImmGiuridica"
            .PosiX = x7
            .PosiY = RigaPagina(NumeroRiga)
            .AllineamentoF = StringAlignment.Center
        End With
        'EtiImmEconomica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiImmEconomica"
            .Testo = "Imm. Economica"
            .PosiX = CType(x9 - TrasformainCentPollici(28), Integer)
            .PosiY = RigaPagina(NumeroRiga)
            .LarghezzaF = CType(TrasformainCentPollici(27), Integer)
            .Larghezza = CType(TrasformainCentPollici(27), Integer)
            .AllineamentoF = StringAlignment.Far
            .DisegnaRettangolo = False
        End With
        'ImmEconomica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "ImmEconomica"
            .PosiX = x9
            .PosiY = RigaPagina(NumeroRiga)
            .AllineamentoF = StringAlignment.Center
        End With
        Return True
    End Function
    ''' <summary>
    ''' Draws the first-page header at once with one reused TipoDatiStampa: the frame, a bisque
    ''' title bar, an explanation line, then label and value boxes on rows 1, 3, 5 and 7. Fields set
    ''' for one box carry over to the next unless reset, so each step changes only what differs.
    ''' Returns False after a drawing error is reported.
    ''' </summary>
    Friend Function EldazaStampaInizioReportPagina1(ByVal Testo01 As String, ByVal Testo02 As String, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim MyDatiStampa As TipoDatiStampa
        Try
            Dim aPosiXin As Integer = FoglioStampa.BaseAreaStampa
            Dim aPosiXFin As Integer = FoglioStampa.AltezzaAreaStampa
            Dim MargineXsinistro As Integer = FoglioStampa.PosiXIn
            Dim MargineXDestro As Integer = FoglioStampa.PosiXFIn
            Dim aPosiYin As Integer = FoglioStampa.MargineSuperiore
            Dim aPosiYFin As Integer = FoglioStampa.LimiteStampaInferiore
            Dim PosiYin As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
            Dim NumeroTabulatori As Integer = 6
            Dim NumeroDiRighe As Integer = 18
            Dim N_RighePagina As Integer = NumeroDiRighe - NumeroTabulatori
            Dim RigaPagina(N_RighePagina) As Integer
            Dim AltezzaRiga As Integer = Altezza9
            Dim i As Integer
            For i = 1 To N_RighePagina
                ' Uses 0.6 of a row as offset, not 0.5 as the other header routines do. With
                ' Altezza9 14, row 1 is 84 + 8.4, rounded to 92.
                RigaPagina(i) = CType((NumeroTabulatori + i - 1) * AltezzaRiga + AltezzaRiga * 0.6, Integer)
            Next
            'FINE INIZIALIZZAZIONI
            Dim NumeroSuddivisioniGrigia As Integer = aPosiXin \ 10
            Dim MultipliX As Single = CType(aPosiXin / NumeroSuddivisioniGrigia, Single)
            Dim MultipliY As Single = CType(aPosiXFin / NumeroSuddivisioniGrigia, Single)
            ''''''''''''''''''''''' FINE SCHEMA STAMPA 
            Dim NumeroRiga As Integer = 1
            Dim x1 As Integer = MargineXsinistro
            Dim x2 As Integer = CType(x1 + TrasformainCentPollici(2), Integer)
            Dim x3 As Integer = CType(x1 + TrasformainCentPollici(20), Integer)
            Dim x4 As Integer = CType(x1 + TrasformainCentPollici(70), Integer)
            Dim x5 As Integer = CType(x1 + TrasformainCentPollici(100), Integer)
            Dim x6 As Integer = CType(x1 + TrasformainCentPollici(110), Integer)
            Dim x7 As Integer = CType(x1 + TrasformainCentPollici(120), Integer)
            Dim x8 As Integer = CType(x1 + TrasformainCentPollici(150), Integer)
            Dim x9 As Integer = CType(x1 + TrasformainCentPollici(170), Integer)
            Dim PosiCor1 As New Point(FoglioStampa.PosiXIn(), FoglioStampa.PosiYIn() + AltezzaRiga * 4)
            Dim LarghezzaMaxpossibile As Integer = aPosiXin
            ' This frame is 8.5 rows high, half a row taller than StampaInizioReport's: 14 * 8.5 =
            ' 119.
            Dim AltezzaMaxPossibile As Integer = CType(AltezzaRiga * 8.5, Integer)
            Dim Dimen1 As New Size(LarghezzaMaxpossibile, AltezzaMaxPossibile)
            Dim RectangleDaStampare1 As New Rectangle(PosiCor1, Dimen1)

            e.Graphics.DrawRectangle(PennaCor, RectangleDaStampare1)
            Try
                Dim yy As Integer = CType(PosiYin.Y + Altezza9 * 2, Integer)
                MyDatiStampa.Nome = "Comunicazione"
                MyDatiStampa.Testo = Testo01
                MyDatiStampa.Font = Font14BI
                MyDatiStampa.PosiX = x1
                MyDatiStampa.PosiY = yy
                ' The pens are set before the first call, because the title's outline flag is on
                ' and DrawRectangle needs a pen.
                MyDatiStampa.PennaRettangolo = PennaCor
                MyDatiStampa.PennaTesto = PennaCor
                MyDatiStampa.Altezza = CType(Font14BI.Height * 1.1, Integer)
                MyDatiStampa.AltezzaF = CType(Font14BI.Height * 1.1, Integer)
                MyDatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
                MyDatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
                MyDatiStampa.DisegnaRettangolo = True
                MyDatiStampa.ColoraRettangolo = True
                MyDatiStampa.ColoreRettangolo = Brushes.Bisque
                MyDatiStampa.Coloretesto = Brushes.Black
                MyDatiStampa.AllineamentoCor = StringAlignment.Far
                MyDatiStampa.RapportoAltezzaRiga = 2
                StampaTestoCor(MyDatiStampa, e)
                ' The explanation sits 1.3 rows below the title's Y.
                yy = CType(yy + 1.3 * AltezzaRiga, Integer)
                MyDatiStampa.Nome = "EtiSpiegazione"
                MyDatiStampa.Testo = Testo02
                MyDatiStampa.PosiX = x1
                MyDatiStampa.PosiY = yy
                MyDatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
                MyDatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
                MyDatiStampa.Font = Font9I
                MyDatiStampa.AllineamentoCor = StringAlignment.Center
                ' Fill and ratio are reset here; otherwise the title's bisque fill and ratio 2
                ' would carry over. Height stays the title's until the row labels set it below.
                MyDatiStampa.ColoraRettangolo = False
                MyDatiStampa.DisegnaRettangolo = False
                MyDatiStampa.RapportoAltezzaRiga = 1
                StampaTestoCor(MyDatiStampa, e)
                i = 1 'riga 1 intendendo quella che non e colorata
                ' yy moves down again, but the boxes below take their Y from RigaPagina instead.
                yy = CType(yy + 1.3 * AltezzaRiga, Integer)
                MyDatiStampa.Nome = "EtiDataRichiesta"
                MyDatiStampa.Testo = "Data Stampa"
                MyDatiStampa.PosiX = x2
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.DisegnaRettangolo = False
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(25), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(25), Integer)
                ' From here each box is 1.1 times the height of the bold 9 font. The text still
                ' uses the italic 9 font set for the explanation, because no later step changes
                ' Font.
                MyDatiStampa.Altezza = CType(Font9B.Height * 1.1, Integer)
                MyDatiStampa.AltezzaF = CType(Font9B.Height * 1.1, Integer)
                StampaTestoCor(MyDatiStampa, e)
                MyDatiStampa.Nome = "DataStampa"
                MyDatiStampa.Testo = Date.Now.ToShortDateString
                MyDatiStampa.PosiX = CType(x3 + TrasformainCentPollici(5), Integer)
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.DisegnaRettangolo = True
                ' StampaTestoCor reads AllineamentoCor, which is still Center from the
                ' explanation, so the date is centred.
                MyDatiStampa.AllineamentoF = StringAlignment.Center
                StampaTestoCor(MyDatiStampa, e)
                i = i + 2
                MyDatiStampa.Nome = "EtiCognomeNome"
                MyDatiStampa.Testo = "Nome"
                MyDatiStampa.PosiX = x2
                ' Row 3 Y is set once here; the sex and birth labels that follow keep it because
                ' they do not set PosiY.
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.DisegnaRettangolo = False
                MyDatiStampa.AllineamentoCor = StringAlignment.Near
                StampaTestoCor(MyDatiStampa, e)
                MyDatiStampa.Nome = "EtiSesso"
                MyDatiStampa.Testo = "Sesso"
                MyDatiStampa.PosiX = CType(x7 - TrasformainCentPollici(12), Integer)
                MyDatiStampa.DisegnaRettangolo = False
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(11), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(11), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Far
                StampaTestoCor(MyDatiStampa, e)
                'EtiNatoil
                MyDatiStampa.Nome = "EtiNatoil"
                MyDatiStampa.Testo = "Nato il"
                MyDatiStampa.PosiX = CType(x9 - TrasformainCentPollici(17), Integer)
                MyDatiStampa.DisegnaRettangolo = False
                MyDatiStampa.AllineamentoCor = StringAlignment.Far
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(16), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(16), Integer)
                StampaTestoCor(MyDatiStampa, e)
                'cognomenome
                MyDatiStampa.Nome = "CognomeNome"
                ' Name, sex and birth date come from DatiAnagrafe, read when the module
                ' initialised. Qualification, role and the entry dates below come from
                ' VbAvvioCarriera.C_Anagrafe at call time.
                MyDatiStampa.Testo = DatiAnagrafe.Cognome + "  " + DatiAnagrafe.Nome
                MyDatiStampa.PosiX = x3
                MyDatiStampa.DisegnaRettangolo = True
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(86), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(86), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Near
                StampaTestoCor(MyDatiStampa, e)
                'Sesso
                MyDatiStampa.Nome = "Sesso"
                MyDatiStampa.Testo = DatiAnagrafe.Sesso
                MyDatiStampa.PosiX = x7
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(6), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(6), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Center
                StampaTestoCor(MyDatiStampa, e)
                'NatoIl 
                MyDatiStampa.Nome = "NatoIl"
                MyDatiStampa.Testo = CStr(DatiAnagrafe.DataNascita)
                MyDatiStampa.PosiX = x9
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(20), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(20), Integer)
                ' AllineamentoCor is still Center from the sex box, so the birth date is centred
                ' too.
                MyDatiStampa.AllineamentoF = StringAlignment.Center
                MyDatiStampa.DisegnaRettangolo = True
                StampaTestoCor(MyDatiStampa, e)
                '================================================       
                ' Qualifica
                '===============================================
                i = i + 2
                MyDatiStampa.Nome = "EtiQualifica"
                MyDatiStampa.Testo = "Qualifica"
                MyDatiStampa.PosiX = x2
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(15), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(15), Integer)
                MyDatiStampa.DisegnaRettangolo = False
                MyDatiStampa.AllineamentoCor = StringAlignment.Near
                StampaTestoCor(MyDatiStampa, e)
                MyDatiStampa.Nome = "Qualifica"
                ' Here the qualification is the career's NomeMansione, not the TrovaNomeMansione
                ' lookup used by StampaInizioReport.
                MyDatiStampa.Testo = VbAvvioCarriera.C_Anagrafe.Carriera.NomeMansione
                MyDatiStampa.PosiX = x3
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(70), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(70), Integer)
                MyDatiStampa.DisegnaRettangolo = True
                StampaTestoCor(MyDatiStampa, e)
                '=====================================
                'RUOlo 
                '========================================
                'EtiRuolo
                i = i + 2
                MyDatiStampa.Nome = "EtiRuolo"
                MyDatiStampa.Testo = "Ruolo "
                MyDatiStampa.PosiX = x2
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(15), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(15), Integer)
                MyDatiStampa.DisegnaRettangolo = False
                StampaTestoCor(MyDatiStampa, e)
                'Ruolo
                MyDatiStampa.Nome = "Ruolo"
                MyDatiStampa.Testo = VbAvvioCarriera.C_Anagrafe.Carriera.TipoRuolo
                MyDatiStampa.PosiX = x3
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(70), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(70), Integer)
                MyDatiStampa.DisegnaRettangolo = True
                StampaTestoCor(MyDatiStampa, e)
                '===============================================
                'EtiImmGiuridica IMMECON 
                '=================================================
                MyDatiStampa.Nome = "EtiImmGiuridica"
                MyDatiStampa.Testo = "Imm Giuridica"
                MyDatiStampa.PosiX = CType(x7 - TrasformainCentPollici(26), Integer)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(25), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(25), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Far
                MyDatiStampa.DisegnaRettangolo = False
                StampaTestoCor(MyDatiStampa, e)
                'ImmGiuridica
                MyDatiStampa.Nome = "ImmGiuridica"
                ' An entry date not later than DataErrata prints an empty box. The outline is
                ' still drawn, but StampaTestoCor skips the empty text.
                If VbAvvioCarriera.C_Anagrafe.DataImmissioneGiuridica > DatiAnagrafe.DataErrata Then
                    MyDatiStampa.Testo = VbAvvioCarriera.C_Anagrafe.DataImmissioneGiuridica.ToShortDateString
                Else
                    MyDatiStampa.Testo = ""
                End If
                MyDatiStampa.PosiX = x7
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(20), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(20), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Center
                MyDatiStampa.DisegnaRettangolo = True
                StampaTestoCor(MyDatiStampa, e)
                'EtiImmEconomica
                MyDatiStampa.Nome = "EtiImmEconomica"
                MyDatiStampa.Testo = "Imm. Economica"
                MyDatiStampa.PosiX = CType(x9 - TrasformainCentPollici(29), Integer)
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(28), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(28), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Far
                MyDatiStampa.DisegnaRettangolo = False
                StampaTestoCor(MyDatiStampa, e)
                'ImmEconomica
                MyDatiStampa.Nome = "ImmEconomica"
                ' Same rule for the economic entry date, compared against
                ' VbAvvioCarriera.C_Anagrafe.DataErrata rather than DatiAnagrafe.DataErrata.
                If VbAvvioCarriera.C_Anagrafe.DataImmissioneEconomica > VbAvvioCarriera.C_Anagrafe.DataErrata Then
                    MyDatiStampa.Testo = VbAvvioCarriera.C_Anagrafe.DataImmissioneEconomica.ToShortDateString
                Else
                    MyDatiStampa.Testo = ""
                End If
                MyDatiStampa.PosiX = x9
                MyDatiStampa.PosiY = RigaPagina(i)
                MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(20), Integer)
                MyDatiStampa.Larghezza = CType(TrasformainCentPollici(20), Integer)
                MyDatiStampa.AllineamentoCor = StringAlignment.Center
                MyDatiStampa.DisegnaRettangolo = True
                StampaTestoCor(MyDatiStampa, e)
            Catch ex As Exception
                ' The stack trace is appended to the caption argument before the error is shown,
                ' and the function then returns False.
                MostraErrore(ex, "Stampa Inizio Pagina 1 " + ex.StackTrace, "")
                Return False
            End Try
        Catch ex As Exception
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Draws the shorter header: a four-row frame, the title bar, the explanation and the name row.
    ''' Testo01 is taken ByRef but only read. Errors are reported through MostraErrore.
    ''' </summary>
    Friend Function ELDAZAStampaInizioReportPagina2(ByRef Testo01 As String,
                                                 ByVal Testo02 As String, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Try
            Dim aPen As New Pen(Color.Black, 0.05!)
            Dim AllineamentoCor As StringAlignment = StringAlignment.Center
            Dim AllineamentoF As StringAlignment = StringAlignment.Near
            Dim aPosiXin As Integer = FoglioStampa.BaseAreaStampa
            Dim aPosiXFin As Integer = FoglioStampa.AltezzaAreaStampa
            Dim MargineXsinistro As Integer = FoglioStampa.PosiXIn
            Dim MargineXDestro As Integer = FoglioStampa.PosiXFIn
            Dim aPosiYin As Integer = FoglioStampa.MargineSuperiore
            Dim aPosiYFin As Integer = FoglioStampa.LimiteStampaInferiore
            Dim PosiYin As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
            Dim NumeroTabulatori As Integer = 6
            Dim NumeroDiRighe As Integer = 18
            Dim N_RighePagina As Integer = NumeroDiRighe - NumeroTabulatori
            Dim RigaPagina(N_RighePagina) As Integer
            '
            Dim i As Integer
            For i = 1 To N_RighePagina
                ' Rows use the 0.5 offset; with Altezza9 14, row 2 is 7 * 14 + 7 = 105.
                RigaPagina(i) = CType(((NumeroTabulatori + i - 1) * Altezza9) + Altezza9 * 0.5, Integer)
            Next
            '
            'FINE INIZIALIZZAZIONI
            Dim NumeroSuddivisioniGrigia As Integer = aPosiXin \ 10
            Dim MultipliX As Single = CType(aPosiXin / NumeroSuddivisioniGrigia, Single)
            Dim MultipliY As Single = CType(aPosiXFin / NumeroSuddivisioniGrigia, Single)
            Dim VetoreTabulatori(NumeroSuddivisioniGrigia) As TipoTabulatore
            Dim StepTabulatori As Integer = 10
            Dim j As Integer
            For j = 0 To NumeroSuddivisioniGrigia - 1
                VetoreTabulatori(j).mill = j * StepTabulatori
            Next
            ''''''''''''''''''''''' FINE SCHEMA STAMPA 
            Dim NumeroRiga As Integer = 1
            Dim x1 As Integer = MargineXsinistro
            Dim x2 As Integer = CType(x1 + TrasformainCentPollici(2), Integer)
            Dim x3 As Integer = CType(x1 + TrasformainCentPollici(20), Integer)
            Dim x4 As Integer = CType(x1 + TrasformainCentPollici(70), Integer)
            Dim x5 As Integer = CType(x1 + TrasformainCentPollici(100), Integer)
            Dim x6 As Integer = CType(x1 + TrasformainCentPollici(110), Integer)
            Dim x7 As Integer = CType(x1 + TrasformainCentPollici(120), Integer)
            Dim x8 As Integer = CType(x1 + TrasformainCentPollici(150), Integer)
            Dim x9 As Integer = CType(x1 + TrasformainCentPollici(170), Integer)
            Dim PosiCor1 As New Point(FoglioStampa.PosiXIn(), FoglioStampa.PosiYIn() + Altezza9 * 4)
            Dim LarghezzaMaxpossibile As Integer = aPosiXin
            ' The frame is four rows high, half the height of the first page's frame, and also
            ' starts four rows below the top of the print area.
            Dim AltezzaMaxPossibile As Integer = Altezza9 * 4
            Dim Dimen1 As New Size(LarghezzaMaxpossibile, AltezzaMaxPossibile)
            Dim RectangleDaStampare1 As New Rectangle(PosiCor1, Dimen1)
            e.Graphics.DrawRectangle(aPen, RectangleDaStampare1)
            Dim MyDatiStampa As New TipoDatiStampa
            MyDatiStampa.Font = Font9
            MyDatiStampa.Coloretesto = Brushes.Black
            MyDatiStampa.PennaRettangolo = aPen
            MyDatiStampa.PennaTesto = aPen
            MyDatiStampa.ColoreRettangolo = Brushes.Black
            MyDatiStampa.ColoraRettangolo = False
            MyDatiStampa.DisegnaRettangolo = True
            ' Defaults for the boxes below, as in the array routines: Font9, black text, outline
            ' on, no fill, ratio 1.
            MyDatiStampa.RapportoAltezzaRiga = 1.0!
            MyDatiStampa.Larghezza = CType(TrasformainCentPollici(20), Integer)
            MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(20), Integer)
            MyDatiStampa.AllineamentoF = StringAlignment.Near
            MyDatiStampa.AllineamentoCor = StringAlignment.Near
            Dim yy As Integer = CType(PosiYin.Y + Altezza9 * 2, Integer)
            'C1 
            i = 1 ' Può assumere un val coerente col num riga
            MyDatiStampa.Nome = "Comunicazione"
            MyDatiStampa.Testo = Testo01
            MyDatiStampa.Font = Font14BI
            MyDatiStampa.PosiX = x1
            MyDatiStampa.PosiY = yy
            MyDatiStampa.Altezza = CType(Font14BI.Height * 1.1, Integer)
            MyDatiStampa.AltezzaF = CType(Font14BI.Height * 1.1, Integer)
            MyDatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
            MyDatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
            MyDatiStampa.DisegnaRettangolo = True
            MyDatiStampa.ColoraRettangolo = True
            MyDatiStampa.ColoreRettangolo = Brushes.Bisque
            MyDatiStampa.Coloretesto = Brushes.Black
            MyDatiStampa.AllineamentoCor = StringAlignment.Far
            MyDatiStampa.RapportoAltezzaRiga = 2
            StampaTestoCor(MyDatiStampa, e)
            'riga testo lunga, 1 riga 
            i = i + 1
            MyDatiStampa.Nome = "EtiSpiegazione"
            MyDatiStampa.Testo = Testo02
            MyDatiStampa.PosiX = x1
            MyDatiStampa.PosiY = yy
            MyDatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
            MyDatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
            MyDatiStampa.Font = Font9I
            MyDatiStampa.AllineamentoF = StringAlignment.Center
            MyDatiStampa.DisegnaRettangolo = False
            ' Fill is switched off so the title's bisque colour does not carry over into the
            ' explanation and the name row.
            MyDatiStampa.ColoraRettangolo = False
            StampaTestoCor(MyDatiStampa, e)
            i = i + 1
            NumeroRiga = 1
            i = i + 1
            ' NumeroRiga ends at 2, so the name label and value use RigaPagina(2).
            NumeroRiga = NumeroRiga + 1
            'Cognome e nome
            MyDatiStampa.Nome = "EtiCognomeNome"
            MyDatiStampa.Testo = "Nome"
            MyDatiStampa.PosiX = x2
            MyDatiStampa.PosiY = RigaPagina(NumeroRiga)
            MyDatiStampa.ColoraRettangolo = False
            MyDatiStampa.DisegnaRettangolo = False
            ' Alignment goes back to Near. Altezza and AltezzaF still hold the title's height of
            ' 1.1 times Font14BI, so these boxes are that tall.
            MyDatiStampa.AllineamentoCor = StringAlignment.Near
            StampaTestoCor(MyDatiStampa, e)
            i = i + 1
            MyDatiStampa.Nome = "CognomeNome"
            MyDatiStampa.Testo = DatiAnagrafe.Cognome + "  " + DatiAnagrafe.Nome
            MyDatiStampa.PosiX = x3
            MyDatiStampa.PosiY = RigaPagina(NumeroRiga)
            MyDatiStampa.DisegnaRettangolo = True
            MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(86), Integer)
            MyDatiStampa.Larghezza = CType(TrasformainCentPollici(86), Integer)
            StampaTestoCor(MyDatiStampa, e)
        Catch EX As Exception
            MostraErrore(EX, "", "Stampa Inizio Report Pagina2")
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns False without drawing anything.
    ''' </summary>
    Public Function StampaFineReport() As Boolean
        StampaFineReport = False
    End Function
    ''' <summary>
    ''' Fills and draws, one at a time, entries 1 to 6 of the caller's array as the closing note
    ''' block: a full-width rule four rows above the bottom of the print area, a note line with the
    ''' label Data and today's date, then two more note lines. The array must reach index 6, and the
    ''' fonts and pen made here stay referenced by those entries. Returns True.
    ''' </summary>
    Public Function StampaNotaBene(ByVal DatiStampaNotaBene() As TipoDatiStampa,
                                    ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        '                  Fonts
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim FontCorsivo As New Font("Arial", 9, FontStyle.Italic)
        Dim aPen As New Pen(Color.Black, 0.02!)
        Dim LunMaxFont As Integer
        Dim ColLarghMaxFont As Integer
        Dim PosiXin As Integer = FoglioStampa.MargineSinistro
        Dim PosiYin As Integer = FoglioStampa.PosiYFin
        Dim Altezza9 As Integer = FontStampa.Height
        'LIMITE y =                            4 righe
        Dim PosiCorY As Integer = CType(PosiYin - 4 * Altezza9, Integer)
        Dim j As Integer = 1
        'linea 
        DatiStampaNotaBene(j).Nome = "Linea"
        DatiStampaNotaBene(j).Testo = ""
        DatiStampaNotaBene(j).PosiX = PosiXin
        DatiStampaNotaBene(j).PosiY = PosiCorY
        DatiStampaNotaBene(j).PennaRettangolo = aPen
        DatiStampaNotaBene(j).ColoreRettangolo = Brushes.Black
        DatiStampaNotaBene(j).LarghezzaF = FoglioStampa.BaseAreaStampa
        DatiStampaNotaBene(j).Larghezza = FoglioStampa.BaseAreaStampa()
        DatiStampaNotaBene(j).DisegnaRettangolo = True
        DatiStampaNotaBene(j).RapportoAltezzaRiga = -1   'linea continua non devo andare avanti 
        DatiStampaNotaBene(j).AllineamentoF = StringAlignment.Center
        ' Ratio -1 with the outline flag on makes StampaTestoCor draw only the rule.
        StampaTestoCor(DatiStampaNotaBene(j), e)
        'vado avanti di mezza riga e faccio una nota 
        PosiCorY = CType(PosiCorY + 0.5 * Altezza9, Integer)
        j = j + 1
        DatiStampaNotaBene(j).Nome = "Testo01"
        DatiStampaNotaBene(j).Testo = "Gli importi sono solo indicativi"
        DatiStampaNotaBene(j).Font = FontCorsivo
        DatiStampaNotaBene(j).PennaRettangolo = aPen
        DatiStampaNotaBene(j).PosiX = PosiXin
        DatiStampaNotaBene(j).PosiY = PosiCorY
        DatiStampaNotaBene(j).LarghezzaF = CType(TrasformainCentPollici(130), Integer)
        DatiStampaNotaBene(j).Larghezza = CType(TrasformainCentPollici(130), Integer)
        DatiStampaNotaBene(j).DisegnaRettangolo = False
        DatiStampaNotaBene(j).ColoraRettangolo = False
        DatiStampaNotaBene(j).ColoreRettangolo = Brushes.Black
        DatiStampaNotaBene(j).Coloretesto = Brushes.Black
        DatiStampaNotaBene(j).AllineamentoF = StringAlignment.Near
        'Dati di stampa
        DatiStampaNotaBene(j).RapportoAltezzaRiga = 1
        StampaTestoCor(DatiStampaNotaBene(j), e)
        j = j + 1
        DatiStampaNotaBene(j).Nome = "Data"
        DatiStampaNotaBene(j).Testo = "Data"
        DatiStampaNotaBene(j).Font = FontStampa
        ' Label and date are placed at TrasformainCentPollici(150) and (165) from the left margin,
        ' on the same Y as the first note line.
        DatiStampaNotaBene(j).PosiX = CType(PosiXin + TrasformainCentPollici(150), Integer)
        DatiStampaNotaBene(j).PosiY = PosiCorY
        DatiStampaNotaBene(j).LarghezzaF = CType(TrasformainCentPollici(15), Integer)
        DatiStampaNotaBene(j).Larghezza = CType(TrasformainCentPollici(15), Integer)
        DatiStampaNotaBene(j).DisegnaRettangolo = False
        DatiStampaNotaBene(j).ColoraRettangolo = False
        DatiStampaNotaBene(j).ColoreRettangolo = Brushes.Black
        DatiStampaNotaBene(j).Coloretesto = Brushes.Black
        DatiStampaNotaBene(j).AllineamentoF = StringAlignment.Center
        DatiStampaNotaBene(j).RapportoAltezzaRiga = 1
        DatiStampaNotaBene(j).PennaRettangolo = aPen
        StampaTestoCor(DatiStampaNotaBene(j), e)
        j = j + 1
        DatiStampaNotaBene(j).Nome = "Data"
        DatiStampaNotaBene(j).Testo = Date.Now.ToShortDateString
        DatiStampaNotaBene(j).Font = FontCorsivo
        DatiStampaNotaBene(j).PosiX = CType(PosiXin + TrasformainCentPollici(165), Integer)
        DatiStampaNotaBene(j).PosiY = PosiCorY
        DatiStampaNotaBene(j).LarghezzaF = CType(TrasformainCentPollici(20), Integer)
        DatiStampaNotaBene(j).Larghezza = CType(TrasformainCentPollici(20), Integer)
        DatiStampaNotaBene(j).DisegnaRettangolo = False
        DatiStampaNotaBene(j).ColoraRettangolo = False
        DatiStampaNotaBene(j).ColoreRettangolo = Brushes.Black
        DatiStampaNotaBene(j).Coloretesto = Brushes.Black
        DatiStampaNotaBene(j).AllineamentoF = StringAlignment.Near
        DatiStampaNotaBene(j).RapportoAltezzaRiga = 1
        StampaTestoCor(DatiStampaNotaBene(j), e)
        '_______RIGA SUCCESSIVA 
        '
        PosiCorY = CType(PosiCorY + Altezza9, Integer)
        j = j + 1
        DatiStampaNotaBene(j).Nome = "Testo02"
        DatiStampaNotaBene(j).Testo = "I calcoli sono stati effettuati con la normativa in vigore a fine 2012"
        DatiStampaNotaBene(j).Font = FontCorsivo
        DatiStampaNotaBene(j).PosiX = PosiXin
        DatiStampaNotaBene(j).PosiY = PosiCorY
        DatiStampaNotaBene(j).LarghezzaF = CType(TrasformainCentPollici(130), Integer)
        DatiStampaNotaBene(j).Larghezza = CType(TrasformainCentPollici(130), Integer)
        DatiStampaNotaBene(j).DisegnaRettangolo = False
        DatiStampaNotaBene(j).ColoraRettangolo = False
        DatiStampaNotaBene(j).ColoreRettangolo = Brushes.Black
        DatiStampaNotaBene(j).Coloretesto = Brushes.Black
        DatiStampaNotaBene(j).AllineamentoF = StringAlignment.Near
        'Dati di stampa
        DatiStampaNotaBene(j).RapportoAltezzaRiga = 1
        StampaTestoCor(DatiStampaNotaBene(j), e)
        '__________________________________________________________________
        PosiCorY = CType(PosiCorY + Altezza9, Integer)
        j = j + 1
        DatiStampaNotaBene(j).Nome = "Testo03"
        DatiStampaNotaBene(j).Testo = "Eventuali variazioni della stessa possono rendere i dati del tutto errati"
        DatiStampaNotaBene(j).Font = FontCorsivo
        DatiStampaNotaBene(j).PosiX = PosiXin
        DatiStampaNotaBene(j).PosiY = PosiCorY
        DatiStampaNotaBene(j).LarghezzaF = CType(TrasformainCentPollici(130), Integer)
        DatiStampaNotaBene(j).Larghezza = CType(TrasformainCentPollici(130), Integer)
        DatiStampaNotaBene(j).DisegnaRettangolo = False
        DatiStampaNotaBene(j).ColoraRettangolo = False
        DatiStampaNotaBene(j).ColoreRettangolo = Brushes.Black
        DatiStampaNotaBene(j).Coloretesto = Brushes.Black
        DatiStampaNotaBene(j).AllineamentoF = StringAlignment.Near
        'Dati di stampa
        DatiStampaNotaBene(j).RapportoAltezzaRiga = 1
        StampaTestoCor(DatiStampaNotaBene(j), e)
        Return True
    End Function
    ''' <summary>
    ''' Fills DatiStampa through ByRef with the full-width line marker at PosiYCor: left margin,
    ''' print-area width, outline on, ratio -1. It draws nothing itself; passing the result to
    ''' StampaTestoCor draws the rule.
    ''' </summary>
    Public Function StampaLinea(ByRef DatiStampa As TipoDatiStampa, ByVal PosiYCor As Integer) As Boolean
        '               FONT STAMPA
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim FontCorsivo As New Font("Arial", 9, FontStyle.Italic)
        '               dichiarazioneVariabili 
        Dim aPen As New Pen(Color.Black, 0.02!)
        Dim LunMaxFont As Integer
        Dim ColLarghMaxFont As Integer
        Dim PosiXin As Integer = FoglioStampa.MargineSinistro
        Dim PosiYin As Integer = FoglioStampa.PosiYFin
        Dim Altezza9 As Integer = FontStampa.Height
        'LINEA 
        DatiStampa.Nome = "Linea"
        DatiStampa.Testo = ""
        DatiStampa.PosiX = PosiXin
        DatiStampa.PosiY = PosiYCor
        DatiStampa.PennaRettangolo = aPen
        DatiStampa.ColoreRettangolo = Brushes.Black
        DatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
        DatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
        DatiStampa.DisegnaRettangolo = True
        DatiStampa.RapportoAltezzaRiga = -1   'linea continua non devo andare avanti 
        DatiStampa.AllineamentoF = StringAlignment.Center
    End Function
    ''' <summary>
    ''' Draws the same closing note block as StampaNotaBene using a local TipoDatiStampa, so no
    ''' caller array is needed. Fonts and pen are disposed after the last box. The first note line
    ''' has its own wording. Returns True.
    ''' </summary>
    Public Function StampaNotaBene_Diretta(ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        '                  Fonts
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim FontCorsivo As New Font("Arial", 9, FontStyle.Italic)
        Dim aPen As New Pen(Color.Black, 0.02!)
        Dim LunMaxFont As Integer
        Dim ColLarghMaxFont As Integer
        Dim PosiXin As Integer = FoglioStampa.MargineSinistro
        Dim PosiYin As Integer = FoglioStampa.PosiYFin
        Dim Altezza9 As Integer = FontStampa.Height
        'LIMITE y =                            4 righe
        Dim PosiCorY As Integer = CType(PosiYin - 4 * Altezza9, Integer)
        Dim j As Integer = 1
        ' The local structure starts with every field zero or Nothing. AltezzaF therefore stays 0,
        ' and each box's height comes from its font through ratio 1.
        Dim MyDatiStampa As TipoDatiStampa
        'linea 
        MyDatiStampa.Nome = "Linea"
        MyDatiStampa.Testo = ""
        MyDatiStampa.PosiX = PosiXin
        MyDatiStampa.PosiY = PosiCorY
        MyDatiStampa.PennaRettangolo = aPen
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
        MyDatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
        MyDatiStampa.DisegnaRettangolo = True
        MyDatiStampa.RapportoAltezzaRiga = -1   'linea continua non devo andare avanti 
        MyDatiStampa.AllineamentoF = StringAlignment.Center
        StampaTestoCor(MyDatiStampa, e)
        'vado avanti di mezza riga e faccio una nota 
        PosiCorY = CType(PosiCorY + 0.5 * Altezza9, Integer)
        j = j + 1
        MyDatiStampa.Nome = "Testo01"
        MyDatiStampa.Testo = "I dati sono solo indicativi"
        MyDatiStampa.Font = FontCorsivo
        MyDatiStampa.PennaRettangolo = aPen
        MyDatiStampa.PosiX = PosiXin
        MyDatiStampa.PosiY = PosiCorY
        MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(130), Integer)
        MyDatiStampa.Larghezza = CType(TrasformainCentPollici(130), Integer)
        MyDatiStampa.DisegnaRettangolo = False
        MyDatiStampa.ColoraRettangolo = False
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.Coloretesto = Brushes.Black
        MyDatiStampa.AllineamentoF = StringAlignment.Near
        'Dati di stampa
        MyDatiStampa.RapportoAltezzaRiga = 1
        StampaTestoCor(MyDatiStampa, e)
        j = j + 1
        MyDatiStampa.Nome = "Data"
        MyDatiStampa.Testo = "Data"
        MyDatiStampa.Font = FontStampa
        MyDatiStampa.PosiX = CType(PosiXin + TrasformainCentPollici(150), Integer)
        MyDatiStampa.PosiY = PosiCorY
        MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(15), Integer)
        MyDatiStampa.Larghezza = CType(TrasformainCentPollici(15), Integer)
        MyDatiStampa.DisegnaRettangolo = False
        MyDatiStampa.ColoraRettangolo = False
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.Coloretesto = Brushes.Black
        MyDatiStampa.AllineamentoF = StringAlignment.Center
        MyDatiStampa.RapportoAltezzaRiga = 1
        MyDatiStampa.PennaRettangolo = aPen
        StampaTestoCor(MyDatiStampa, e)
        j = j + 1
        MyDatiStampa.Nome = "Data"
        MyDatiStampa.Testo = Date.Now.ToShortDateString
        MyDatiStampa.Font = FontCorsivo
        MyDatiStampa.PosiX = CType(PosiXin + TrasformainCentPollici(165), Integer)
        MyDatiStampa.PosiY = PosiCorY
        MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(20), Integer)
        MyDatiStampa.Larghezza = CType(TrasformainCentPollici(20), Integer)
        MyDatiStampa.DisegnaRettangolo = False
        MyDatiStampa.ColoraRettangolo = False
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.Coloretesto = Brushes.Black
        MyDatiStampa.AllineamentoF = StringAlignment.Near
        MyDatiStampa.RapportoAltezzaRiga = 1
        StampaTestoCor(MyDatiStampa, e)
        '_______RIGA SUCCESSIVA 
        '
        PosiCorY = CType(PosiCorY + Altezza9, Integer)
        j = j + 1
        MyDatiStampa.Nome = "Testo02"
        MyDatiStampa.Testo = "I calcoli sono stati effettuati con la normativa in vigore a fine 2012"
        MyDatiStampa.Font = FontCorsivo
        MyDatiStampa.PosiX = PosiXin
        MyDatiStampa.PosiY = PosiCorY
        MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(130), Integer)
        MyDatiStampa.Larghezza = CType(TrasformainCentPollici(130), Integer)
        MyDatiStampa.DisegnaRettangolo = False
        MyDatiStampa.ColoraRettangolo = False
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.Coloretesto = Brushes.Black
        MyDatiStampa.AllineamentoF = StringAlignment.Near
        'Dati di stampa
        MyDatiStampa.RapportoAltezzaRiga = 1
        StampaTestoCor(MyDatiStampa, e)
        '__________________________________________________________________
        PosiCorY = CType(PosiCorY + Altezza9, Integer)
        j = j + 1
        MyDatiStampa.Nome = "Testo03"
        MyDatiStampa.Testo = "Eventuali variazioni della stessa possono rendere i dati del tutto errati"
        MyDatiStampa.Font = FontCorsivo
        MyDatiStampa.PosiX = PosiXin
        MyDatiStampa.PosiY = PosiCorY
        MyDatiStampa.LarghezzaF = CType(TrasformainCentPollici(130), Integer)
        MyDatiStampa.Larghezza = CType(TrasformainCentPollici(130), Integer)
        MyDatiStampa.DisegnaRettangolo = False
        MyDatiStampa.ColoraRettangolo = False
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.Coloretesto = Brushes.Black
        MyDatiStampa.AllineamentoF = StringAlignment.Near
        'Dati di stampa
        MyDatiStampa.RapportoAltezzaRiga = 1
        StampaTestoCor(MyDatiStampa, e)
        FontStampa.Dispose()
        FontCorsivo.Dispose()
        aPen.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Draws one full-width rule at PosiYCor from the left margin, using the -1 line marker of
    ''' StampaTestoCor, then disposes what it created.
    ''' </summary>
    Public Function StampaLinea_Diretta(ByVal PosiYCor As Integer, ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        '               FONT STAMPA
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim FontCorsivo As New Font("Arial", 9, FontStyle.Italic)
        '               dichiarazioneVariabili 
        Dim aPen As New Pen(Color.Black, 0.02!)
        Dim LunMaxFont As Integer
        Dim ColLarghMaxFont As Integer
        Dim PosiXin As Integer = FoglioStampa.MargineSinistro
        Dim PosiYin As Integer = FoglioStampa.PosiYFin
        Dim Altezza9 As Integer = FontStampa.Height
        'LINEA 
        Dim MyDatiStampa As TipoDatiStampa
        MyDatiStampa.Nome = "Linea"
        MyDatiStampa.Testo = ""
        MyDatiStampa.PosiX = PosiXin
        MyDatiStampa.PosiY = PosiYCor
        MyDatiStampa.PennaRettangolo = aPen
        MyDatiStampa.ColoreRettangolo = Brushes.Black
        MyDatiStampa.LarghezzaF = FoglioStampa.BaseAreaStampa
        MyDatiStampa.Larghezza = FoglioStampa.BaseAreaStampa()
        MyDatiStampa.DisegnaRettangolo = True
        MyDatiStampa.RapportoAltezzaRiga = -1   'linea continua non devo andare avanti 
        MyDatiStampa.AllineamentoF = StringAlignment.Center
        StampaTestoCor(MyDatiStampa, e)
        FontStampa.Dispose()
        FontCorsivo.Dispose()
        aPen.Dispose()
    End Function
    ''' <summary>
    ''' Draws a layout test sheet: the print-area frame, a blue grid, and two columns of 100
    ''' numbered boxes, each showing its index and Y value. The first column steps by the 9-point
    ''' row height, the second by the 12-point height. All fonts and the pen are created here and
    ''' disposed at the end.
    ''' </summary>
    Friend Sub StampaGriglia(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '                             Dichiarazioni Per funzione stampagriglia
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim FontCorsivo As New Font("Arial", 9, FontStyle.Italic)
        Dim FontBC As New Font("Arial", 9, FontStyle.Bold Or FontStyle.Italic)
        Dim Font12 As New Font("Arial", 12, FontStyle.Regular)
        Dim Font12B As New Font("Arial", 12, FontStyle.Bold)
        Dim Font12BC As New Font("Arial", 12, FontStyle.Bold Or FontStyle.Italic)
        Dim Font14 As New Font("Arial", 14, FontStyle.Regular)
        Dim Font14I As New Font("Arial", 14, FontStyle.Italic)
        Dim Font14BI As New Font("Arial", 14, FontStyle.Bold Or FontStyle.Italic)
        Dim Altezza9 As Integer = FontStampa.Height
        Dim AltezzaFont2 As Integer = Font12.Height
        Dim aPen As New Pen(Color.Black, 0.05!)
        Dim aPosiXin As Integer = FoglioStampa.BaseAreaStampa
        Dim aPosiXFin As Integer = FoglioStampa.AltezzaAreaStampa
        Dim MargineXsinistro As Integer = FoglioStampa.MargineSinistro
        Dim MargineXDestro As Integer = MargineXsinistro + aPosiXin
        Dim aPosiYin As Integer = FoglioStampa.MargineSuperiore
        Dim aPosiYFin As Integer = FoglioStampa.LimiteStampaInferiore
        Dim PosiYin As New Point(MargineXsinistro, aPosiYin)
        ' Frame from the top-left margin point, as wide as BaseAreaStampa and as high as
        ' AltezzaAreaStampa.
        Dim aRectangle As New Rectangle(PosiYin, New Size(aPosiXin, aPosiXFin))

        '===============================================================================================================================
        ' DefinizioneSchema stampa 
        '=================================================================================================================================
        '                                  Creazione Rettangoli di Stampa 
        Dim NumeroSuddivisioniGrigia As Integer = aPosiXin \ 10
        ' The vertical step is width / count and the horizontal step is height / count, so both
        ' directions get the same number of lines: 70 each for a 709 width.
        Dim MultipliX As Single = CType(aPosiXin / NumeroSuddivisioniGrigia, Single)
        Dim MultipliY As Single = CType(aPosiXFin / NumeroSuddivisioniGrigia, Single)
        ''''''''''''''''''''''' FINE SCHEMA STAMPA 
        e.Graphics.DrawRectangle(Pens.Black, aRectangle)
        'verticale a sx e dx 
        For i As Integer = 0 To NumeroSuddivisioniGrigia - 1
            ' Vertical lines sit at the left margin plus i times MultipliX. Example: i =
            ' 1 gives about 10 units in.
            Dim PosiX01 As Integer = CType(MargineXsinistro + i * MultipliX, Integer)  'SUDDIVISIONI VERTICALI 
            Dim PosiY01 As Integer = aPosiYin
            Dim PosiCor1 As New Point(PosiX01, PosiY01)
            Dim PosiCor2 As New Point(PosiX01, PosiY01 + aPosiXFin)
            e.Graphics.DrawLine(Pens.Blue, PosiCor1, PosiCor2)
        Next
        'Orizzontali all'interno 
        For j As Integer = 0 To NumeroSuddivisioniGrigia - 1
            Dim PosiX11 As Integer = MargineXsinistro 'SUDDIVISIONI ORIZZONTALI 
            ' Horizontal line j sits j * MultipliY below the top margin; with the A4 settings, j =
            ' 1 lands about 15 units down.
            Dim PosiY11 As Integer = CType(aPosiYin + j * MultipliY, Integer)
            Dim PosiCor1 As New Point(PosiX11, PosiY11)
            Dim PosiCor2 As New Point(PosiX11 + aPosiXin, PosiY11)
            e.Graphics.DrawLine(Pens.Blue, PosiCor1, PosiCor2)
        Next
        Dim YRiga As Integer = aPosiYin
        ' RapportoAltezzaRiga and both heights stay 0 in this structure, so Dimensioni and
        ' DimensioniF give 0-high boxes; only the Y step between rows follows the font.
        Dim MyDatiStampa As TipoDatiStampa
        ' With a row height of 14, 100 rows reach 1400 below the top margin, past the 1169 page
        ' height, so the later rows lie off the page.
        For i As Integer = 1 To 100
            With MyDatiStampa
                .Font = FontStampa
                .Coloretesto = Brushes.Black
                .Nome = "TipoServizi"
                .Testo = i.ToString + "  " + YRiga.ToString
                .PosiX = MargineXsinistro
                .PosiY = YRiga
                .Coloretesto = Brushes.Black
                .PennaRettangolo = aPen
                .PennaTesto = aPen
                .ColoreRettangolo = Brushes.Black
                .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
                .Larghezza = CType(TrasformainCentPollici(20), Integer)
                .DisegnaRettangolo = True
                .ColoraRettangolo = False
                .AllineamentoF = StringAlignment.Near
            End With
            StampaTestoCor(MyDatiStampa, e)
            YRiga = CType(YRiga + Altezza9, Integer)
        Next
        YRiga = aPosiYin    'inizializzo il y
        'AltezzaFont2 
        For j As Integer = 1 To 100
            With MyDatiStampa
                .Font = Font12
                .Coloretesto = Brushes.Black
                .Nome = "TipoServizi"
                .Testo = j.ToString + "  " + YRiga.ToString
                ' The second column starts TrasformainCentPollici(30) to the right of the margin
                ' and steps by the 12-point height.
                .PosiX = CInt(MargineXsinistro + TrasformainCentPollici(30))
                .PosiY = YRiga
                .Coloretesto = Brushes.Black
                .PennaRettangolo = aPen
                .PennaTesto = aPen
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .LarghezzaF = CType(TrasformainCentPollici(30), Integer)
                .Larghezza = CType(TrasformainCentPollici(30), Integer)
                .DisegnaRettangolo = True
                .AllineamentoF = StringAlignment.Near
            End With
            StampaTestoCor(MyDatiStampa, e)
            YRiga = CType(YRiga + AltezzaFont2, Integer)
        Next
        FontStampa.Dispose()
        FontCorsivo.Dispose()
        FontBC.Dispose()
        Font12.Dispose()
        Font12B.Dispose()
        Font12BC.Dispose()
        Font14.Dispose()
        Font14I.Dispose()
        Font14BI.Dispose()
        aPen.Dispose()
    End Sub
    ''' <summary>
    ''' Page handler that draws the test grid for each page event. HasMorePages is left false, so
    ''' the document ends after one page.
    ''' </summary>
    Friend Sub DocumentoStampa_StampaPagina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        StampaGriglia(e)
    End Sub

    Friend Sub DocumentoStampa_IniziaStampa()

    End Sub

    ''' <summary>
    ''' Gives DocumentoStampa the printer and page settings built by ImpostaDocumentoCampione. Call
    ''' it after that routine and before previewing or printing.
    ''' </summary>
    Friend Sub DocumentoStampa_SettaPaginaStampa()
        '
        ' associo al documento di stampa da me costruito le impostazioni del documento campione 
        '
        DocumentoStampa.PrinterSettings = DocumentoCampione.PrinterSettings
        DocumentoStampa.DefaultPageSettings = DocumentoCampione.DefaultPageSettings
    End Sub

    Friend Sub DocumentoStampa_FineStampa()
        ' Disposes the shared DocumentoStampa; the module field keeps referring to the same
        ' object.
        DocumentoStampa.Dispose()
    End Sub
    ''' <summary>
    ''' A new PrinterSettings names the system default printer. If reading the name throws, an empty
    ''' string is returned.
    ''' </summary>
    Public Function StampantePredefinita() As String
        Dim pSettings As New System.Drawing.Printing.PrinterSettings
        Try
            StampantePredefinita = pSettings.PrinterName
        Catch ex As Exception
            StampantePredefinita = ""
        Finally
            pSettings = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Copies each DataGridView column into the entry with the same index: data property name,
    ''' header text, width and visibility. The array must reach the highest column index, and unlike
    ''' the header routines index 0 is used. Always returns True.
    ''' </summary>
    Friend Function DatiColonneGriglia(ByRef DatiColonne() As TipoDatiStampa, ByVal DatiGriglia As System.Windows.Forms.DataGridView) As Boolean
        DatiColonneGriglia = True
        Dim col As DataGridViewColumn
        For Each col In DatiGriglia.Columns
            With DatiColonne(col.Index)
                .Nome = col.DataPropertyName
                .Testo = col.HeaderText
                .Larghezza = col.Width
                .LarghezzaF = col.Width
                .AllineamentoF = StringAlignment.Center
                ' Hidden columns are copied too, with Visibile False, so array indices stay
                ' aligned with grid column indices.
                .Visibile = col.Visible
            End With
        Next
    End Function
    ''' <summary>
    ''' Fills entries 1 to 21 of the caller's array with an alternative header layout without
    ''' drawing anything. It covers the title, explanation, name, sex, birth date and place,
    ''' qualification, entry dates, pension type and date, and a closing rule. Y advances by fixed
    ''' fractions of the 9-point height between rows, and columns use anchors x1 to x8. Returns
    ''' True.
    ''' </summary>
    Public Function EldazaRptInizioReport(ByVal DatiStampaInizioReport() As TipoDatiStampa,
                                    ByVal Testo01 As String, ByVal Testo02 As String) As Boolean
        '                  Fonts
        Dim FontStampa As New Font("Arial", 9, FontStyle.Regular)
        Dim FontCorsivo As New Font("Arial", 9, FontStyle.Italic)
        Dim FontCor_Bold As New Font("Arial", 9, FontStyle.Bold Or FontStyle.Italic)
        '
        Dim Font12 As New Font("Arial", 12, FontStyle.Regular)
        Dim Font12B As New Font("Arial", 12, FontStyle.Bold)
        Dim Font12BC As New Font("Arial", 12, FontStyle.Bold Or FontStyle.Italic)
        Dim Font14 As New Font("Arial", 14, FontStyle.Regular)
        Dim Font14I As New Font("Arial", 14, FontStyle.Italic)
        Dim Font14BI As New Font("Arial", 14, FontStyle.Bold Or FontStyle.Italic)
        '
        Dim aPen As New Pen(Color.Black, 0.05!)
        Dim Altezza9 As Integer = FontStampa.Height
        '
        Dim PosiCor1 As New Point     'punto generico 

        'inizio margini
        Dim AllineamentoF As StringAlignment = StringAlignment.Center
        Dim AllineamentoCor As StringAlignment = StringAlignment.Near

        Dim PosIn1 As New Point(FoglioStampa.PosiXIn, FoglioStampa.PosiYIn)
        Dim MargineXsinistro As Integer = FoglioStampa.PosiXIn
        Dim MargineXDestro As Integer = FoglioStampa.PosiXFIn
        'Fine  margini 
        '
        Dim x1 As Integer = MargineXsinistro
        Dim x2 As Integer = CType(x1 + TrasformainCentPollici(16), Integer)
        Dim x3 As Integer = CType(x1 + TrasformainCentPollici(86), Integer)
        Dim x4 As Integer = CType(x1 + TrasformainCentPollici(97), Integer)
        Dim x5 As Integer = CType(x1 + TrasformainCentPollici(117), Integer)
        Dim x6 As Integer = CType(x1 + TrasformainCentPollici(137), Integer)
        Dim x7 As Integer = CType(x1 + TrasformainCentPollici(150), Integer)
        Dim x8 As Integer = CType(x1 + TrasformainCentPollici(175), Integer)

        '
        Dim PosiYC As Integer
        Dim i As Integer
        Dim NumeroColonne As Integer = CType(DatiStampaInizioReport.Count - 1, Integer)
        '                                             'nominativo cor
        For i = 1 To NumeroColonne
            With DatiStampaInizioReport(i)
                .Font = FontStampa
                .Coloretesto = Brushes.Black
                .PennaRettangolo = aPen
                .PennaTesto = aPen
                .ColoreRettangolo = Brushes.Black
                .ColoraRettangolo = False
                .DisegnaRettangolo = True
                .RapportoAltezzaRiga = 1
                .Larghezza = CType(TrasformainCentPollici(20), Integer)
                .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
                .AllineamentoF = StringAlignment.Near
                .AllineamentoCor = StringAlignment.Near
                'vado capo
            End With
        Next
        ' The title starts TrasformainCentPollici(11) below the top of the print area.
        PosiYC = CType(PosIn1.Y + TrasformainCentPollici(11), Integer)
        i = 1 ' Può assumere un val coerente col num riga
        With DatiStampaInizioReport(i)
            .Nome = "Comunicazione"
            .Testo = Testo01
            .Font = Font14BI
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .Altezza = CType(Font14BI.Height * 1.1, Integer)
            .AltezzaF = CType(Font14BI.Height * 1.1, Integer)
            .LarghezzaF = FoglioStampa.BaseAreaStampa
            .Larghezza = FoglioStampa.BaseAreaStampa()
            .DisegnaRettangolo = True
            .ColoraRettangolo = True
            .ColoreRettangolo = Brushes.Bisque
            .Coloretesto = Brushes.Black
            .AllineamentoF = StringAlignment.Far
            .RapportoAltezzaRiga = 2
        End With

        'Spiegazioni pag.
        PosiYC = CType(PosiYC + 1.3 * Font14BI.Height, Integer)
        ' The explanation is 1.3 title-font heights below the title.
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiSpiegazione"
            .Testo = Testo02
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .LarghezzaF = FoglioStampa.BaseAreaStampa
            .Larghezza = FoglioStampa.BaseAreaStampa()
            .Font = FontCorsivo
            .AllineamentoF = StringAlignment.Center
            .DisegnaRettangolo = False
        End With
        ' Labels start two 9-point rows below the explanation.
        PosiYC = PosiYC + 2 * Altezza9
        'vado capo  

        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiCognomeNome"
            .Testo = "Cognome e Nome"
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .DisegnaRettangolo = False
            .LarghezzaF = CType(TrasformainCentPollici(85), Integer)
            .Larghezza = CType(TrasformainCentPollici(85), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'EtiSesso
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiSesso"
            .Testo = "Sesso"
            .PosiX = x3
            .PosiY = PosiYC
            .DisegnaRettangolo = False
            .LarghezzaF = CType(TrasformainCentPollici(11), Integer)
            .Larghezza = CType(TrasformainCentPollici(11), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'EtiNatoil
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiNatoil"
            .Testo = "Nato il"
            .PosiX = x4
            .PosiY = PosiYC
            .DisegnaRettangolo = False
            .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
            .Larghezza = CType(TrasformainCentPollici(20), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'EtiNatA
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiNatoA"
            .Testo = "Nato a"
            .PosiX = CType(x5, Integer)
            .PosiY = PosiYC
            .DisegnaRettangolo = False
            ' MargineXDestro minus MargineXsinistro is the print width, so this width is that
            ' width less TrasformainCentPollici(116). The birthplace value box repeats it, so
            ' label and value line up.
            .LarghezzaF = CType(MargineXDestro - (TrasformainCentPollici(116) + MargineXsinistro), Integer)
            .Larghezza = CType(MargineXDestro - (TrasformainCentPollici(116) + MargineXsinistro), Integer)
            .AllineamentoF = StringAlignment.Center
        End With

        '
        PosiYC = PosiYC + 1.1 * Altezza9
        ''''''''''_________________________________________________________________________________________'''''''
        i = i + 1
        ' Values sit 1.1 rows below their labels, and the Double sum is rounded back to Integer on
        ' assignment. With Altezza9 14 the step is 15.4, so 15.
        With DatiStampaInizioReport(i)
            .Nome = "CognomeNome"
            .Testo = VbAvvioCarriera.C_Anagrafe.Cognome + "  " + VbAvvioCarriera.C_Anagrafe.Nome
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(86), Integer)
            .Larghezza = CType(TrasformainCentPollici(86), Integer)
        End With
        'Sesso
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "Sesso"
            .Testo = VbAvvioCarriera.C_Anagrafe.Sesso
            .PosiX = x3
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(11), Integer)
            .Larghezza = CType(TrasformainCentPollici(11), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'NatoIl 
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "NatoIl"
            .Testo = CStr(VbAvvioCarriera.C_Anagrafe.DataNascita)
            .PosiX = x4
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
            .Larghezza = CType(TrasformainCentPollici(20), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'LuogoNascita
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "NatoA"
            ' The birthplace box prints the CodiceComuneNasc value as stored.
            .Testo = VbAvvioCarriera.C_Anagrafe.CodiceComuneNasc
            .PosiX = x5
            .PosiY = PosiYC
            .LarghezzaF = CType(MargineXDestro - (TrasformainCentPollici(116) + MargineXsinistro), Integer)
            .Larghezza = CType(MargineXDestro - (TrasformainCentPollici(116) + MargineXsinistro), Integer)
            .AllineamentoF = StringAlignment.Center
        End With


        '=================================================================================================
        '       Riga successiva EtiQualifica
        '=================================================================================================
        PosiYC = PosiYC + 1.5 * Altezza9
        ' The qualification row is 1.5 rows below the values: 21 with Altezza9 14.
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiQualifica"
            .Testo = "Qualifica"
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(15), Integer)
            .Larghezza = CType(TrasformainCentPollici(15), Integer)
            .DisegnaRettangolo = False
        End With
        'Qualifica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "Qualifica"
            ' Looked up with C_Anagrafe.CodiceMansioneRicostruzione, where StampaInizioReport uses
            ' the career's CodiceMansione_Ricostruzione.
            .Testo = VbLeggeDatiMansioneNominaMotivazione.TrovaNomeMansione(VbAvvioCarriera.C_Anagrafe.CodiceMansioneRicostruzione, 0)
            .PosiX = x2
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(69), Integer)
            .Larghezza = CType(TrasformainCentPollici(69), Integer)
        End With
        'EtiImmGiuridica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiImmGiuridica"
            .Testo = "Imm Giuridica"
            .PosiX = x3
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(31), Integer)
            .Larghezza = CType(TrasformainCentPollici(31), Integer)
            .AllineamentoF = StringAlignment.Far
            .DisegnaRettangolo = False
        End With
        'ImmGiuridica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "ImmGiuridica"
            ' The entry-date boxes sit TrasformainCentPollici(1) to the right of x5 and at
            ' MargineXDestro minus TrasformainCentPollici(19). Like TipoPensione and DataPensione,
            ' they get no Testo here.
            .PosiX = CType(x5 + TrasformainCentPollici(1), Integer)
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
            .Larghezza = CType(TrasformainCentPollici(20), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        'EtiImmEconomica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiImmEconomica"
            .Testo = "Imm. Economica"
            .PosiX = CType(x6 + TrasformainCentPollici(8), Integer)
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(27), Integer)
            .Larghezza = CType(TrasformainCentPollici(27), Integer)
            .AllineamentoF = StringAlignment.Far
            .DisegnaRettangolo = False
        End With
        'ImmEconomica
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "ImmEconomica"
            .PosiX = CType(MargineXDestro - TrasformainCentPollici(19), Integer)
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(20), Integer)
            .Larghezza = CType(TrasformainCentPollici(20), Integer)
            .AllineamentoF = StringAlignment.Center
        End With
        '
        '=================================================================================================
        '       PENSIONE
        '=================================================================================================
        'RIGA SUCCESSIVA EtiTipoPensione
        PosiYC = CType(PosiYC + 1.5 * Altezza9, Integer)
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiTipoPensione"
            .Testo = "Pensione"
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(15), Integer)
            .Larghezza = CType(TrasformainCentPollici(15), Integer)
            .DisegnaRettangolo = False
        End With
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "TipoPensione"
            .PosiX = x2
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(69), Integer)
            .Larghezza = CType(TrasformainCentPollici(69), Integer)
        End With
        'EtiDataPensione
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "EtiDataPensione"
            .Testo = "Data Pensione"
            .PosiX = x3
            .PosiY = PosiYC
            .LarghezzaF = CType(TrasformainCentPollici(31), Integer)
            .Larghezza = CType(TrasformainCentPollici(31), Integer)
            .AllineamentoF = StringAlignment.Far
            .DisegnaRettangolo = False
        End With
        '
        'DataPensione
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "DataPensione"
            .PosiX = CType(x5 + TrasformainCentPollici(1), Integer)
            .PosiY = PosiYC
            .AllineamentoF = StringAlignment.Center
        End With
        '

        'Linea 
        PosiYC = PosiYC + 3 * Altezza9
        ' Closing rule three rows below the pension row. Ratio -1 with the default outline flag
        ' turns it into a single line when StampaTestoCor draws it.
        i = i + 1
        With DatiStampaInizioReport(i)
            .Nome = "Linea"
            .Testo = ""
            .PosiX = MargineXsinistro
            .PosiY = PosiYC
            .LarghezzaF = FoglioStampa.BaseAreaStampa
            .Larghezza = FoglioStampa.BaseAreaStampa()
            .DisegnaRettangolo = True
            .RapportoAltezzaRiga = -1   'linea continua non devo andare avanti 
            .AllineamentoF = StringAlignment.Center
        End With
        Return True
    End Function
End Module
