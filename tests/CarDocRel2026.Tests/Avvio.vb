Imports Mono.Data.Sqlite
Imports System.Reflection

' The tests share the program's module state, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's data as Sub Main does (connections, bindings, loads), on archives made
''' afresh from Archivi/*.sql in a temporary folder.
''' </summary>
Friend Module Avvio
    Private Avviato As Boolean = False
    Friend CartellaProva As String

    Friend Function CartellaSorgenti() As String
        Dim Cartella As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(Cartella.FullName, "CarDocRel2026"))
            Cartella = Cartella.Parent
        Loop
        Return Path.Combine(Cartella.FullName, "CarDocRel2026", "src")
    End Function

    Friend Function CreaArchivio(Nome As String) As String
        Dim FileArchivio As String = Path.Combine(CartellaProva, Nome & ".mdb")
        Using Cn As New SqliteConnection("Data Source=" & FileArchivio)
            Cn.Open()
            Using Cmd As New SqliteCommand(File.ReadAllText(Path.Combine(CartellaSorgenti(), "Archivi", Nome & ".sql")), Cn)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Return FileArchivio
    End Function

    ''' <summary>
    ''' Runs Azione answering every message box it shows with Risposta; gives back their texts.
    ''' </summary>
    Friend Function Messaggi(Azione As Action, Optional Risposta As DialogResult = DialogResult.OK) As List(Of String)
        Dim Testi As New List(Of String)
        Using Orologio As New Timer With {.Interval = 100}
            AddHandler Orologio.Tick,
                Sub()
                    For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If Finestra.GetType.Name <> "MessageBoxForm" Then Continue For
                        Testi.Add(CStr(Finestra.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Finestra)))
                        Finestra.DialogResult = Risposta
                    Next
                End Sub
            Orologio.Start()
            Azione()
        End Using
        Return Testi
    End Function

    ''' <summary>The main window: its default instance, which the program's modules write to.</summary>
    Friend Function Principale() As MdiInizio
        Return CarDocRel_2026.My.MyProject.Forms.MdiInizio
    End Function

    ''' <summary>
    ''' Adds a service in a state school, with the title, to the school year its start falls in.
    ''' </summary>
    Friend Function AggiungiServizio(Codice As String, Nr As Integer, Nomina As String, Mansione As Integer, Inizio As Date, Fine As Date, Ore As Integer) As DataRow
        Dim Anno As Integer = If(Inizio.Month >= 9, Inizio.Year, Inizio.Year - 1)
        Dim Servizio As DataRow = DsArchivi.ServiziPreruolo.NewRow
        Servizio("CodiceLavoratore") = Codice : Servizio("Numero_Riga") = Nr : Servizio("NumeroRiga") = Nr
        Servizio("CodiceTipoNomina") = Nomina : Servizio("CodiceMansione") = Mansione
        Servizio("DataInizio") = Inizio : Servizio("DataFine") = Fine
        Servizio("OrarioSvolto") = Ore : Servizio("OrarioMansione") = Ore : Servizio("CodiceTipoScuola") = "ScSta"
        Servizio("PossessoTitolo") = True : Servizio("RagioniStrutturali") = False
        Servizio("CodiceAnno") = Anno : Servizio("AnnoScolastico") = Anno & "/" & (Anno + 1)
        DsArchivi.ServiziPreruolo.Rows.Add(Servizio)
        Return Servizio
    End Function

    ''' <summary>Adds the dati utili of a school year in a state school, with the title.</summary>
    Friend Sub AggiungiDatoUtile(Codice As String, Nr As Integer, Anno As Integer, Mansione As Integer, Giorni As Integer, Ore As Integer)
        Dim Dato As DataRow = DsArchivi.DatiUtili.NewRow
        Dato("CodiceLavoratore") = Codice : Dato("Numero_Riga") = Nr : Dato("NumeroRiga") = Nr
        Dato("CodiceAnno") = Anno : Dato("CodiceMansione") = Mansione : Dato("CodiceMotivazione") = 100
        Dato("GiorniComplessivi") = Giorni : Dato("GiorniTotIncarichi") = Giorni : Dato("OrarioSvolto") = Ore
        Dato("ScuolaStatale") = True : Dato("PossessoTitolo") = True : Dato("CodiceTipoScuola") = "ScSta"
        DsArchivi.DatiUtili.Rows.Add(Dato)
    End Sub

    Friend Sub AggiungiDataCarriera(Codice As String, Motivazione As Integer, Data As Date, Mansione As Integer)
        Dim Riga As DataRow = DsArchivi.DateCarriera.NewRow
        Riga("CodiceLavoratore") = Codice : Riga("CodiceMotivazione") = Motivazione
        Riga("DataCorrente") = Data : Riga("CodiceMansione") = Mansione
        DsArchivi.DateCarriera.Rows.Add(Riga)
    End Sub

    ''' <summary>
    ''' Saves the employees' rows through the program's adapters. The employees are saved before
    ''' their services are added: accepting an employee's row accepts his services (AcceptRejectRule).
    ''' </summary>
    Friend Sub SalvaRigheDipendenti()
        DaServiziPreRuolo.Update(DsArchivi.ServiziPreruolo)
        DaServiziDetratti.Update(DsArchivi.ServiziDetratti)
        DaDatiUtili.Update(DsArchivi, "DatiUtili")
        DaDateCarriera.Update(DsArchivi.DateCarriera)
    End Sub

    ''' <summary>Takes an employee and his rows (the relations cascade) out of memory and of the archive.</summary>
    Friend Sub TogliDipendente(Codice As String)
        DsArchivi.Anagrafe.FindByCodiceLavoratore(Codice).Delete()
        SalvaRigheDipendenti()
        DaAnagrafe.Update(DsArchivi.Anagrafe)
    End Sub

    Friend Sub AvviaDati()
        If Avviato Then Return
        CartellaProva = Path.Combine(Path.GetTempPath(), "CarDocRel2026_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(CartellaProva)
        RegApplicazione = "CarDocRel2026"
        DatabaseArcDip = CreaArchivio("ArcDip")
        DatabaseStipendi = CreaArchivio("ArcStip")
        DatabaseIrpef = CreaArchivio("ArcIrpef")
        Assert.True(AggiornaStringaConnessioneDatabase())

        BdsAnagrafe.DataSource = DsArchivi.Anagrafe
        BdsServiziPreruolo.DataSource = DsArchivi.ServiziPreruolo
        BdsDati_Utili.DataSource = DsArchivi.DatiUtili
        DvResServiziPreruolo.Table = DsArchivi.Tables("ServiziPreruolo")
        DvMansione.Table = DsArchivi.TabMansione
        DvDateCarriera.Table = DsArchivi.DateCarriera
        C_DatiUtili.TabDatiUtili = DsArchivi.DatiUtili
        C_DatiUtili.BdsDatiUtili.DataSource = DsArchivi.DatiUtili

        CreaTabelladatiCarriera()
        Separatore_Decimale()
        CaricaDatiTabelle()
        CaricaDsStipendi()
        CaricaDsArchivi()
        AggiornaDatiUtili()
        Avviato = True
    End Sub
End Module
