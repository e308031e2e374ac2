''' <summary>
''' The Calcoli and Quadri jobs of MdiInizio, run through the routines their handlers
''' call, on religion teachers made in memory. The figures come from the seeded tables: livello 7
''' (role 27) earns 21500 a year in class 0 from 1/3/2018, 23300 from 1/1/2024 and 27261 in class
''' 9; contingenza 540 and RPD 720/12 a month; a step is 2.5% of the class-0 salary.
''' </summary>
Public Class CalcoliTest
    Implements IDisposable

    Private ReadOnly Dipendenti As New List(Of String)

    ''' <summary>
    ''' The employees a test made leave the archive with it (their rows go with them).
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Codice As String In Dipendenti
            TogliDipendente(Codice)
        Next
    End Sub

    ''' <summary>
    ''' A religion teacher (roles 27 and 28: 18 hours, 26: 24 hours) with one appointment a year from
    ''' 1 September of AnnoInizio: the first AnniBrevi years last 100 days, the others the whole
    ''' year. Dati utili of those years, the title date and the reconstruction date 1/9/2023 (role
    ''' DateCarriera 203); saved and read as the program reads an employee.
    ''' </summary>
    Private Sub CreaDipende(Codice As String, Mansione As Integer, AnnoInizio As Integer, NumeroAnni As Integer,
                            Optional AnniBrevi As Integer = 0, Optional ConDatiUtili As Boolean = True,
                            Optional DataTitolo As Date = #7/1/2010#)
        AvviaDati()
        If DsArchivi.Anagrafe.Rows.Find(Codice) Is Nothing Then
            Dipendenti.Add(Codice)
            Dim Ore As Integer = If(Mansione >= 27, 18, 24)
            Dim Dip As DataRow = DsArchivi.Anagrafe.NewRow
            Dip("CodiceLavoratore") = Codice : Dip("Cognome") = "Prova" : Dip("Nome") = Codice
            Dip("DataNascita") = #5/10/1980# : Dip("Sesso") = "F" : Dip("CodiceMansioneImmissione") = Mansione
            Dip("MeseCalcolo") = 3 : Dip("AnnoCalcolo") = 2026
            DsArchivi.Anagrafe.Rows.Add(Dip)
            ' Saved through the program's adapters, as the archive holds them.
            DaAnagrafe.Update(DsArchivi.Anagrafe)
            For Anno As Integer = AnnoInizio To AnnoInizio + NumeroAnni - 1
                Dim Nr As Integer = Anno - AnnoInizio + 1
                Dim Giorni As Integer = If(Nr <= AnniBrevi, 100, 360)
                Dim Servizio As DataRow = AggiungiServizio(Codice, Nr, "IncAn", Mansione, New Date(Anno, 9, 1),
                                                           If(Giorni = 100, New Date(Anno, 12, 10), New Date(Anno + 1, 8, 31)), Ore)
                Servizio("Anni") = Giorni \ 360 : Servizio("Mesi") = (Giorni Mod 360) \ 30 : Servizio("Giorni") = Giorni Mod 30
                If ConDatiUtili Then AggiungiDatoUtile(Codice, Nr, Anno, Mansione, Giorni, Ore)
            Next
            AggiungiDataCarriera(Codice, If(Mansione <= 26, 201, 202), DataTitolo, Mansione)
            AggiungiDataCarriera(Codice, 203, #9/1/2023#, Mansione)
            SalvaRigheDipendenti()
        End If
        Assert.Empty(Messaggi(Sub() Assert.True(LeggeBdsDipende(Codice))))
    End Sub

    ''' <summary>
    ''' Runs a job of the main window (its default instance, which MsgBar writes to); it must
    ''' succeed without messages and leave FrmResoconti open on the tab given.
    ''' </summary>
    Private Function Esegui(Lavoro As Func(Of MdiInizio, Boolean), Scheda As String) As FrmResoconti
        ' Its MDI children load only once it is on screen, as when the program runs.
        If Not Principale.Visible Then Principale.Show()
        Dim Esito As Boolean
        Assert.Empty(Messaggi(Sub() Esito = Lavoro(Principale)))
        Assert.True(Esito)
        Dim Resoconti As FrmResoconti = Principale.MdiChildren.OfType(Of FrmResoconti).Single
        Assert.Equal(Scheda, Resoconti.TabSchede.SelectedTab.Name)
        Return Resoconti
    End Function

    Private Function Riga(Tabella As DataTable, Data As Date, Optional Motivazione As Integer = 0) As DataRow
        Return Tabella.Select("DataCorrente = #" & Data.ToString("MM/dd/yyyy") & "#" & If(Motivazione = 0, "", " AND CodiceMotivazione = " & Motivazione)).Single
    End Function

    <Fact>
    Public Sub RiepilogoServiziMostraITotali()
        CreaDipende("TCASER1", 27, 2015, 8, 1)
        Dim Resoconti As FrmResoconti = Esegui(Function(M) M.EseguiRiepilogoServizi(), "SchedaResoconto")
        ' 100 days in 2015, a whole year in each of the next seven.
        With C_Servizi_Prestati
            Assert.Equal(7 * 360 + 100, .GiorniTotValidi)
            Assert.Equal({7, 3, 10}, {.AnniEffettivi, .MesiEffettivi, .GiorniEffettivi})
        End With
        Assert.Equal("7", Resoconti.EtiAnniEffettivi_TotaliPreruolo.Text)
        Assert.Equal("8", Resoconti.EtiTotaleAnni.Text)
        ' The first school year is shown; the filter keeps the services of the year chosen.
        Assert.Equal("100", Resoconti.EtiGiorniTotaliAnno.Text)
        Resoconti.BdnAnniScolastici.ComboBox.SelectedIndex = 2
        Resoconti.BdnCkFiltro.PerformClick()
        Assert.Equal(1, Resoconti.BdnServizio.BindingSource.Count)
        Assert.Equal("360", Resoconti.EtiGiorniTotaliAnno.Text)
        Resoconti.BdnCkFiltro.PerformClick()
        Assert.Equal(8, Resoconti.BdnServizio.BindingSource.Count)
    End Sub

    ''' <summary>
    ''' The reconstruction grades at 1/9/2023 only with 1440 days (4 years) of pre-role
    ''' service. Five whole years are 1800 days: 1440 + 2/3 of 360 legal, 120 economic; the 60
    ''' months give class 0-8, and the next class (9 years) comes 52 months later. With two of
    ''' the five years under 180 days, 1080 days: no grading, only the yearly rows. Role 28 (upper
    ''' secondary) recovers its economic days after 16 years, as role 27. 22 years from 2001 (2013
    ''' not counted) graded with 15 years 4 months legal reach those 16 years on 1/5/2024, before
    ''' the next class, in one 107 row only.
    ''' </summary>
    <Fact>
    Public Sub RicostruzioneCarrieraSopraESottoLaSoglia()
        For Each Norma As String In {"Vecchia", "2023"}
            Dim Nuova As Boolean = Norma = "2023"
            CreaDipende("TCARIC1", 28, 2018, 5)
            Principale.CkCalcoloNuovaNorma.Checked = Nuova
            Principale.CkCalcoloVecchiaNorma.Checked = Not Nuova
            Dim Resoconti As FrmResoconti = Esegui(Function(M) M.EseguiRicostruzioneCarriera(), "SchedaCarriera")
            Dim Carriera As DataTable = C_Anagrafe.Carriera.TabCarrieraCompleta
            Assert.Same(Carriera, Resoconti.TabellaCarriera)
            Dim Inquadramento As DataRow = Riga(Carriera, #9/1/2023#, 105)
            Assert.Equal("0-8", Inquadramento("NomeClasseStip"))
            Assert.Equal({1680, 120}, {CInt(Inquadramento("GiorniTot_Giuridici")), CInt(Inquadramento("GiorniTot_Economici"))})
            Assert.Equal("9-14", Riga(Carriera, #1/1/2028#, 137)("NomeClasseStip"))
            ' The old rules run on the employee's own career object, the 2023 rules on their own.
            Assert.Equal(Not Nuova, C_Anagrafe.Carriera.C_Inquadramento.InquadramentoInizialeEffettuato)

            CreaDipende("TCAREC1", 27, 2001, 22, DataTitolo:=#7/1/2001#)
            Esegui(Function(M) M.EseguiRicostruzioneCarriera(), "SchedaCarriera")
            Dim Recupero As DataRow = Riga(C_Anagrafe.Carriera.TabCarrieraCompleta, #5/1/2024#, 107)
            Assert.Equal({7800, 0}, {CInt(Recupero("GiorniTot_Giuridici")), CInt(Recupero("GiorniTot_Economici"))})
            Assert.Single(C_Anagrafe.Carriera.TabCarrieraCompleta.Select("CodiceMotivazione = 107"))
            Assert.Empty(C_Anagrafe.Carriera.TabCarrieraCompleta.Select("DataCorrente < #1/1/2001#"))

            CreaDipende("TCARIC2", 27, 2018, 5, 2)
            Esegui(Function(M) M.EseguiRicostruzioneCarriera(), "SchedaCarriera")
            Assert.Equal(5, C_Anagrafe.Carriera.TabCarrieraCompleta.Rows.Count)
            Assert.Empty(C_Anagrafe.Carriera.TabCarrieraCompleta.Select("CodiceMotivazione = 105"))

        Next
        ' Without the grading there is no pay to compute.
        Dim Esito As Boolean = True
        Assert.Equal({"La Carriera non è stata aggiornata, nessun calcolo effettuato"}, Messaggi(Sub() Esito = Principale.EseguiCalcolaStipendi("SchedaStipendio")))
        Assert.False(Esito)
    End Sub

    ''' <summary>
    ''' A step every 24 useful months, counted at the start of the following year.
    ''' </summary>
    <Fact>
    Public Sub ScattiStipendiPreruolo()
        CreaDipende("TCASCA1", 27, 2015, 8)
        Dim Resoconti As FrmResoconti = Esegui(Function(M) M.EseguiScattiStipendiPreruolo(), "SchedaCarriera")
        Dim Scatti As DataTable = C_Anagrafe.Carriera.TabCarrieraScatti
        Assert.Same(Scatti, Resoconti.TabellaCarriera)
        Assert.Equal(8, Resoconti.Grd_Carriera.Rows.Count)
        Assert.Equal({0, 0, 1, 1, 2, 2, 3, 3}, Scatti.Select("", "DataCorrente").Select(Function(R) CInt(R("ScattoStip"))).ToArray)
        Assert.Equal(3, Scatti.Select("CodiceMotivazione = 231").Length)
    End Sub

    ''' <summary>
    ''' Eight whole years (2880 days) graded at 1/9/2023: class 0-8 with the three steps of the
    ''' years before kept as ad personam (3 x 2.5% of 21500); class 9-14 from 1/1/2026.
    ''' </summary>
    <Fact>
    Public Sub CarrieraCompletaSenzaRuolo()
        CreaDipende("TCACAR1", 27, 2015, 8)
        Esegui(Function(M) M.EseguiCarrieraCompleta(), "SchedaCarriera")
        Dim Carriera As DataTable = C_Anagrafe.Carriera.TabCarrieraCompleta
        Dim Inquadramento As DataRow = Riga(Carriera, #9/1/2023#, 105)
        Assert.Equal("0-8", Inquadramento("NomeClasseStip"))
        Assert.Equal(1612.5D, CDec(Inquadramento("ImportoAdPersonam")))
        Assert.Equal(9, CInt(Riga(Carriera, #1/1/2026#, 137)("AnnoClasseStip")))
    End Sub

    <Fact>
    Public Sub RiepilogoStipendiDallaCarriera()
        CreaDipende("TCARIE1", 27, 2015, 8)
        Esegui(Function(M) M.EseguiRiepilogoStipendi(), "SchedaRiepilogoStipendi")
        Dim Riepilogo As DataTable = DsCalcoliRuolo.RiepilogoStipendi_Carriera
        ' The 2024 table, class 0 and the ad personam of the grading.
        Dim Riga2024 As DataRow = Riga(Riepilogo, #1/1/2024#)
        Assert.Equal({23300D, 6480D, 720D, 1612.5D}, {CDec(Riga2024("Stipendio")), CDec(Riga2024("Contingenza")), CDec(Riga2024("Funzione_CompAcc_Ret_Doc")), CDec(Riga2024("AdPersonam"))})
        ' A step year before the grading: one step on the 2008 table (19900).
        Assert.Equal(497.5D, CDec(Riga(Riepilogo, #9/1/2017#)("Scatti_Stipendio")))
        Assert.Equal(27261D, CDec(Riga(Riepilogo, #1/1/2026#)("Stipendio")))
    End Sub

    ''' <summary>
    ''' March 2026, class 9-14: 27261/12 + 540 + 60 = 2871.75 gross; withholdings INP 8.8% of
    ''' 2871.75, OPR 2.5% of 80% of 2811.75, FCR 0.35% of 2871.75 = 319.00; IRPEF on
    ''' 12 x 2871.75 + 2811.75 - (12 x 319.00 + 313.51 of the 13th month) = 33131.24 is 6440 +
    ''' 35% of 5131.24, less the work deduction (1910 x 16868.76 / 22000) and none for the spouse
    ''' (DatoConiuge 1), spread over 13 months: 520.88; net (2871.75 - 319.00) - 520.88.
    ''' </summary>
    <Fact>
    Public Sub CalcolaStipendioDelMese()
        CreaDipende("TCASTI1", 27, 2015, 8)
        Dim Resoconti As FrmResoconti = Esegui(Function(M) M.EseguiCalcolaStipendi("SchedaStipendio"), "SchedaStipendio")
        Dim Mese As DataRow = DsCalcoliRuolo.StipendioMese.Rows(0)
        Assert.Equal(#3/1/2026#, Mese("DataCalcolo"))
        Assert.Equal(2271.75D, CDec(Mese("StipendioBase")))
        Assert.Equal(2871.75D, CDec(Mese("TotaleImpStipendio")))
        Assert.Equal(319D, Math.Round(CDec(Mese("TotaleRitenute")), 2))
        Assert.Equal(520.88D, Math.Round(CDec(Mese("Irpef")), 2))
        Assert.Equal(2031.87D, Math.Round(CDec(Mese("StipendioNetto")), 2))
        Assert.Equal(2871.75D.ToString("N2"), Resoconti.EtiTotaleImpStipendio.Text)
        Assert.Equal(2031.87D.ToString("N2"), Resoconti.EtiSipendioNetto.Text)

        ' October 2005 reads the row of 1/9/2005 (2002 table, 17400 a year): 2050 gross. That year
        ' has no detrazioni, so the IRPEF withheld is the whole gross tax, 394.70 of 13 payments.
        CreaDipende("TCASTI2", 27, 2000, 8, DataTitolo:=#7/1/1999#)
        C_Anagrafe.AnnoCalcoloStipendio = 2005
        C_Anagrafe.MeseCalcoloStipendio = 10
        Esegui(Function(M) M.EseguiCalcolaStipendi("SchedaStipendio"), "SchedaStipendio")
        Mese = DsCalcoliRuolo.StipendioMese.Rows(0)
        Assert.Equal(2050D, CDec(Mese("TotaleImpStipendio")))
        Assert.Equal(CDec(Mese("IrpefLordo")), CDec(Mese("Irpef")))
        Assert.Equal(394.7D, Math.Round(CDec(Mese("Irpef")), 2))
        Assert.Equal(1427.92D, Math.Round(CDec(Mese("StipendioNetto")), 2))
    End Sub

    <Fact>
    Public Sub CarrieraConEmolumenti()
        CreaDipende("TCAEMO1", 27, 2015, 8)
        Esegui(Function(M) M.EseguiCalcolaStipendi("SchedaRiepilogoStipendi"), "SchedaRiepilogoStipendi")
        ' The month's pay (March 2026) comes from the summary row in force, that of 1/1/2026.
        Dim InVigore As DataRow = Riga(DsCalcoliRuolo.RiepilogoStipendi_Carriera, #1/1/2026#)
        Assert.Equal(CDec(InVigore("Stipendio")) / 12, CDec(DsCalcoliRuolo.StipendioMese.Rows(0)("StipendioBase")))
    End Sub

    <Fact>
    Public Sub SenzaCodiceODatiUtiliNessunCalcolo()
        CreaDipende("TCANODU", 27, 2015, 5, 0, False)
        Dim Esito As Boolean = True
        Assert.Equal({"ERRORE: Dati Utili non presenti, impossibile continuare il calcolo"}, Messaggi(Sub() Esito = Principale.EseguiRicostruzioneCarriera()))
        Assert.False(Esito)
        C_Anagrafe.CodiceDipende = ""
        Assert.Equal({"Manca il codice dipende impossibile continuare"}, Messaggi(Sub() Esito = Principale.EseguiCalcolaStipendi("SchedaStipendio")))
        Assert.False(Esito)
    End Sub

    ''' <summary>
    ''' Livello 7, class 9 on 1/6/2020 reads the 2018 table (21500 x 1.17) and on
    ''' 1/2/2024 the 2024 one (23300 x 1.17); contingenza 540 and RPD 720 a year are added.
    ''' </summary>
    <Fact>
    Public Sub ImportiStipendiDallaTabella()
        AvviaDati()
        Dim Importi As New CNPensSt_26.ClsImporti_Stipendi With {.Ds_Stipendi = DsStipendi}
        For Each Caso In {(#6/1/2020#, 25155D), (#2/1/2024#, 27261D)}
            Importi.AzzeraValori()
            Importi.DataCorrente = Caso.Item1
            Importi.AnnoClasse = 9
            Importi.CodiceMansione(True) = 27
            Assert.Equal(Caso.Item2, Importi.StipendioBase)
            Assert.Equal(6480D, Importi.Contingenza)
            Assert.Equal(Caso.Item2 + 6480D + 720D, Importi.Totale)
        Next
    End Sub

End Class
