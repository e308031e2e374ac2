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
        Do Until Directory.Exists(Path.Combine(Cartella.FullName, "001_CarDocRel2026"))
            Cartella = Cartella.Parent
        Loop
        Return Path.Combine(Cartella.FullName, "001_CarDocRel2026", "src")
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
                        Testi.Add(String.Join(" ", From Campo In Finestra.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                                                   Where Campo.FieldType Is GetType(String)
                                                   Select CStr(Campo.GetValue(Finestra))))
                        Finestra.DialogResult = Risposta
                    Next
                End Sub
            Orologio.Start()
            Azione()
        End Using
        Return Testi
    End Function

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
