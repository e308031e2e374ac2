Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' The Stampa menus of MdiInizio, clicked as the user clicks them: each print opens
''' ClsPrintPreviewDialogSelectPrinter, whose document is rendered here with a
''' PreviewPrintController; the table rows on its pages are counted from their rules.
''' </summary>
Public Class StampaTest

    ''' <summary>
    ''' A religion teacher (role 27, 18 hours, state school) with his services (start/end pairs),
    ''' interruptions, title date and one dato utile for each school year, saved through the
    ''' program's adapters and read as the program reads an employee.
    ''' </summary>
    Private Sub CreaDipende(Codice As String, Servizi As Date(), Detratti As Date())
        AvviaDati()
        ImpostaDocumentoCampione()
        If DsArchivi.Anagrafe.Rows.Find(Codice) Is Nothing Then
            Dim Dip As DataRow = DsArchivi.Anagrafe.NewRow
            Dip("CodiceLavoratore") = Codice : Dip("Cognome") = "Prova" : Dip("Nome") = Codice
            Dip("DataNascita") = #3/15/1980# : Dip("Sesso") = "M" : Dip("CodiceMansioneImmissione") = 27
            DsArchivi.Anagrafe.Rows.Add(Dip)
            ' Saved first: accepting the employee's row accepts his rows too (AcceptRejectRule).
            DaAnagrafe.Update(DsArchivi.Anagrafe)
            For I As Integer = 0 To Servizi.Length - 1 Step 2
                Dim Servizio As DataRow = AggiungiServizio(Codice, I \ 2 + 1, "SupTe", 27, Servizi(I), Servizi(I + 1), 18)
                Servizio("Anni") = 0 : Servizio("Mesi") = 0 : Servizio("Giorni") = 0 : Servizio("GiorniComplessiviTraleDueDate") = 0
                Dim Anno As Integer = CInt(Servizio("CodiceAnno"))
                If DsArchivi.DatiUtili.Select("CodiceLavoratore = '" & Codice & "' AND CodiceAnno = " & Anno).Length = 0 Then
                    AggiungiDatoUtile(Codice, I \ 2 + 1, Anno, 27, 180, 18)
                End If
            Next
            AggiungiDataCarriera(Codice, 202, #7/1/2010#, 27)
            For I As Integer = 0 To Detratti.Length - 1 Step 2
                Dim Anno As Integer = If(Detratti(I).Month >= 9, Detratti(I).Year, Detratti(I).Year - 1)
                Dim Detratto As DataRow = DsArchivi.ServiziDetratti.NewRow
                Detratto("CodiceLavoratore") = Codice : Detratto("Numero_Riga") = I \ 2 + 1 : Detratto("NumeroRiga") = I \ 2 + 1
                Detratto("DataInizio") = Detratti(I) : Detratto("DataFine") = Detratti(I + 1)
                Detratto("CodiceMotivazione") = 350 : Detratto("CodiceAnno") = Anno : Detratto("AnnoScolastico") = Anno & "/" & (Anno + 1)
                Detratto("Anni") = 0 : Detratto("Mesi") = 0 : Detratto("Giorni") = 0 : Detratto("GiorniComplessiviTraleDueDate") = 0
                DsArchivi.ServiziDetratti.Rows.Add(Detratto)
            Next
            SalvaRigheDipendenti()
        End If
        Dim Letto As Boolean
        Dim Messaggi As List(Of String) = Avvio.Messaggi(Sub() Letto = LeggeBdsDipende(Codice))
        Assert.True(Letto)
        Assert.Equal("", String.Join("|", Messaggi))
    End Sub

    ''' <summary>
    ''' Runs a job; each preview it opens is rendered with a PreviewPrintController (with the
    ''' preview's own page settings) and closed.
    ''' </summary>
    Private Function Anteprime(Lavoro As Action) As List(Of PreviewPageInfo())
        Dim Pagine As New List(Of PreviewPageInfo())
        Using Orologio As New Timer With {.Interval = 50}
            AddHandler Orologio.Tick,
                Sub()
                    For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToList
                        If TypeOf Finestra Is ClsPrintPreviewDialogSelectPrinter AndAlso Finestra.Visible Then
                            Dim Documento As PrintDocument = CType(Finestra, ClsPrintPreviewDialogSelectPrinter).Document
                            Dim Controllore As New PreviewPrintController
                            Dim Precedente As PrintController = Documento.PrintController
                            Documento.PrintController = Controllore
                            Documento.Print()
                            Documento.PrintController = Precedente
                            Pagine.Add(Controllore.GetPreviewPageInfo)
                            Finestra.Close()
                        End If
                    Next
                End Sub
            Orologio.Start()
            Lavoro()
        End Using
        Return Pagine
    End Function

    ''' <summary>The one page of the one preview a menu item opens.</summary>
    Private Function Pagina(Voce As ToolStripMenuItem) As PreviewPageInfo
        Dim Pagine As List(Of PreviewPageInfo()) = Nothing
        Dim Messaggi As List(Of String) = Avvio.Messaggi(Sub() Pagine = Anteprime(Sub() Voce.PerformClick()))
        Assert.Empty(Messaggi)
        Return Assert.Single(Assert.Single(Pagine))
    End Function

    ''' <summary>
    ''' The y of the horizontal rules running across a third of the page or more: the frames of
    ''' the header and of the table, one more for each table row.
    ''' </summary>
    Private Function Righe(Pagina As PreviewPageInfo) As List(Of Integer)
        Dim Immagine As Bitmap = CType(Pagina.Image, Bitmap)
        Dim Linee As New List(Of Integer)
        Dim Precedente As Boolean = False
        For Y As Integer = 0 To Immagine.Height - 1
            Dim Scuri As Integer = 0
            For X As Integer = 0 To Immagine.Width - 1 Step 2
                If Immagine.GetPixel(X, Y).GetBrightness < 0.6 Then Scuri += 1
            Next
            Dim Linea As Boolean = Scuri * 2 > Immagine.Width / 3
            If Linea AndAlso Not Precedente Then Linee.Add(Y)
            Precedente = Linea
        Next
        Return Linee
    End Function

    ''' <summary>
    ''' The same prints for two employees: the rows each page shows are his own (four services
    ''' in three school years, one overlapping; two interruptions) against one service and one
    ''' interruption; the dati utili pages are landscape, the others portrait.
    ''' </summary>
    <Fact>
    Public Sub StampeDalleRigheDelDipendente()
        Dim Stampe As ToolStripMenuItem() = {Principale.MnuStampaServiziPreruoloForniti, Principale.MnuStampaServiziPreruoloRicalcolati,
            Principale.MnuStampaInterruzioni, Principale.MnuStampaDatiUtiliForniti, Principale.MnuStampaDatiUtiliCalcolati}
        Dim Pagine As New Dictionary(Of String, PreviewPageInfo())
        CreaDipende("TSTUNO", {#10/1/2016#, #6/30/2017#}, {#1/10/2017#, #2/20/2017#})
        Pagine("TSTUNO") = Stampe.Select(Function(Voce) Pagina(Voce)).ToArray
        CreaDipende("TSTTRE", {#9/15/2015#, #6/30/2016#, #10/1/2016#, #12/22/2016#, #12/1/2016#, #6/10/2017#, #9/12/2017#, #6/30/2018#},
                    {#1/10/2016#, #2/20/2016#, #2/1/2018#, #3/15/2018#})
        Pagine("TSTTRE") = Stampe.Select(Function(Voce) Pagina(Voce)).ToArray

        CancellaDipende("TSTUNO")
        CancellaDipende("TSTTRE")
        Dim RigheInPiu As Integer() = Enumerable.Range(0, Stampe.Length).Select(
            Function(I) Righe(Pagine("TSTTRE")(I)).Count - Righe(Pagine("TSTUNO")(I)).Count).ToArray
        ' Forniti: 4 services against 1; Ricalcolati: 5 periods (the overlap is one of its own)
        ' against 1; Interruzioni: 2 against 1; dati utili forniti and calcolati: 3 school years
        ' against 1.
        Assert.Equal({3, 4, 1, 2, 2}, RigheInPiu)
        For I As Integer = 0 To Stampe.Length - 1
            Dim Orizzontale As Boolean = Stampe(I).OwnerItem Is Principale.MnuStampaDatiUtiliPreruolo
            Assert.Equal(Orizzontale, Pagine("TSTTRE")(I).Image.Width > Pagine("TSTTRE")(I).Image.Height)
        Next
    End Sub

    ''' <summary>
    ''' The totals page; the margins set on DocumentoCampione (Imposta Pagina) move the next
    ''' print; the sample sheet of the hidden Stampa menu prints its grid.
    ''' </summary>
    <Fact>
    Public Sub TotaliMarginiEFoglioCampione()
        CreaDipende("TSTTOT", {#9/1/2012#, #6/30/2013#, #9/1/2013#, #6/30/2014#}, {})
        Dim Totali As List(Of Integer) = Righe(Pagina(Principale.MnuStampaTotaliPreruolo))
        Assert.True(Totali.Count >= 6)
        ' The totals it prints: of the 600 valid days (two school years of 10 months), those of
        ' the calendar year 2013 (January-June and September-December, 6 + 4 months) are the
        ' blocked period, taken off in the Totale column.
        Assert.Equal(600, C_Servizi_Prestati.GiorniTotValidi)
        Assert.Equal(300, C_Servizi_Prestati.GiorniTotDaDetrarre2013)

        Dim Prima As Integer = Righe(Pagina(Principale.MnuStampaInterruzioni))(0)
        DocumentoCampione.DefaultPageSettings.Margins.Top += 100
        Try
            Assert.Equal(Prima + 100, Righe(Pagina(Principale.MnuStampaInterruzioni))(0))
        Finally
            DocumentoCampione.DefaultPageSettings.Margins.Top -= 100
        End Try

        Assert.True(Righe(Pagina(Principale.FoglioCampioneToolStripMenuItem)).Count > 20)
        CancellaDipende("TSTTOT")
    End Sub
End Class
