' Starts the application and holds the state that the rest of the program shares: archive paths,
' three OLE DB connections, typed data sets, adapters, binding sources and boundary dates. Main
' runs a fixed sequence. It reads saved settings and registration, takes a named mutex so a second
' instance stops, and shows the start dialog. It then locates the three .mdb archives, from the
' settings file or by searching, builds and tests their connection strings, binds views to
' DsArchivi tables, loads data and shows the main form. Archive locations persist as a
' line-per-value text file in the startup folder, written by ScrivePensSET and read back by
' LeggePensSET in the same line order. Each step relies on fields filled by the earlier ones.
Option Explicit On

Imports CarDocRel_2026.VBGenerali
Imports ElmeTia
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading

Module VbAvvioCarriera
    ''' <summary>
    ''' Registry section and application key used by GetSetting in LeggeSettaggio; RegApplicazione
    ''' also names the single-instance mutex in Main, so it must be set before that mutex is
    ''' created.
    ''' </summary>
    Friend RegSezione As String = ""
    Friend RegApplicazione As String = ""
    Friend RegApplicazioneSicurezza As String
    ''' <summary>
    ''' Folder holding the archives; SettaggioInizialePosizioneArchivi sets it to the folder where
    ''' ArcStip.mdb was found, and it is the first line of the settings file.
    ''' </summary>
    Friend CartellaArchivi As String = ""
    Friend DatabaseArcDip As String = ""
    Friend DatabaseIrpef As String = ""
    Friend DatabaseStipendi As String = ""
    Friend StringaConArcDip As String = ""
    Friend StringaConStipendi As String = ""
    Friend StringaConIrpef As String = ""
    Friend FlagImportiInEuro As Integer
    Friend Sep As Integer
    Friend SepC As Integer
    Friend FoglioStampante As TipoFoglioStampa
    ''' <summary>
    ''' Shared connections created with an empty ConnectionString; Main treats an empty string as
    ''' "not configured", and ApreTutteLeConnessioni empties it again when an open fails.
    ''' </summary>
    Friend CnArcDip As New OleDbConnection
    Friend CnArcIrpef As New OleDbConnection
    Friend CnArcStip As New OleDbConnection

    Friend DsArchivi As New DtsArchivi
    Friend DsStipendi As New DtsStipendi
    Friend DsInquadramenti As New DtsInquadramenti
    Friend DsCalcoliRuolo As New DtsCalcoliCarriera_Ruolo
    Friend DsServizi As New DtsCalcoliServizi
    Friend Const AnnoIniziale As Integer = 2000
    Friend Const AltriAnniDopoIndice As Integer = 10
    ''' <summary>
    ''' LeggeSettaggio treats a stored trial-expiry date equal to DataErrataP as not yet set.
    ''' </summary>
    Friend Const ValoreErratoP As Integer = -1000
    ''' <summary>
    ''' Placeholder employee code; CaricaDipendeIniziale compares against it case-insensitively and
    ''' creates an anagrafe row with this code when none exists.
    ''' </summary>
    Friend Const CodiceDipendePredefinito As String = "NESSUNO"

    Friend DataScaProva As Date
    Friend DataSca As Date

    Friend DaAnagrafe As New OleDbDataAdapter
    Friend DaDatiUtili As New OleDbDataAdapter
    Friend DaDateCarriera As New OleDbDataAdapter
    Friend DaServiziDetratti As New OleDbDataAdapter
    Friend DaDatiPeriodiPensione As New OleDbDataAdapter
    Friend DaStipendiMensili As New OleDbDataAdapter
    Friend DaQueServiziRuolo As New OleDbDataAdapter
    Friend DaServiziPreRuolo As New OleDbDataAdapter
    Friend DaServiziRuolo As New OleDbDataAdapter
    Friend DaCompensiMensiliTotali As New OleDbDataAdapter
    Friend DaStipendi As New OleDbDataAdapter
    Friend DaVacaAumenti As New OleDbDataAdapter
    Friend DaFasceStipendio As New OleDbDataAdapter
    Friend TabDatiCarriera As New DataTable

    Friend BdsAnagrafe As New BindingSource
    Friend BdsServiziPreruolo As New BindingSource
    Friend BdsDati_Utili As New BindingSource
    Friend DvResServiziPreruolo As New DataView
    Friend DvDateCarriera As New DataView
    Friend DvMansione As New DataView

    Friend CAV_InquadramentoIniziale As New ClsInquadamentoInizialeReligione
    Friend C_Anagrafe As New ClsAnagrafe
    Friend C_Servizi_Prestati As New ClsServizi_Prestati
    Friend C_DatiUtili As New ClsServizi_DatiUtili
    ''' <summary>
    ''' Settings file read by LeggePensSET and written by ScrivePensSET; LeggePosArc and
    ''' ScrivePosArc open a file of the same name in the startup folder, each with their own line
    ''' layout.
    ''' </summary>
    Friend FileSettaggio As String = "PosArc.Dat"
    Friend FileLicenza As String = "CNProgLic.dat"
    Friend TabelleIRPEF As New ClsTabelleIRPEF
    Friend FlagCalcolaCarriera As Integer = 0
    Friend FlagCalcolaStipendio As Integer = 0
    Friend AltriAnni As Integer = 0
    Friend DatoFormat As String = ""
    ''' <summary>
    ''' "S" keeps the current employee code when settings are saved on exit; ScrivePosArc and
    ''' A_ScrivePensSET blank the code for any other value.
    ''' </summary>
    Friend FlagSalvaAlluscita As String = "S"
    ''' <summary>
    ''' Employee code restored at startup; filled by LeggePensSET and consumed by
    ''' CaricaDipendeIniziale.
    ''' </summary>
    Friend CodiceDipendeSalvatoInUscita As String = ""
    Friend FlagProva As Boolean = False
    Friend FlagProva_Mio As Boolean = False
    Friend FlagStampa As Boolean = False
    Friend ProPro As New ClsRegistrazione
    Friend CodiceRegione As String = ""
    ''' <summary>
    ''' Fixed cut-off dates for period calculations; DataCambioLireEuro and DataFine2001 hold the
    ''' same day.
    ''' </summary>
    Friend Const DataCambioLireEuro As Date = #12/31/2001#
    Friend Const DataFine92 As Date = #12/31/1992#
    Friend Const DataFine95 As Date = #12/31/1995#
    Friend Const DataInizio95 As Date = #1/1/1995#
    Friend Const DataInizio96 As Date = #1/1/1996#
    Friend Const DataLuglio96 As Date = #7/1/1996#
    Friend Const DataGennaio97 As Date = #1/1/1997#
    Friend Const DataFine2000 As Date = #12/31/2000#
    Friend Const DataInizio2001 As Date = #1/1/2001#
    Friend Const DataFine2001 As Date = #12/31/2001#
    Friend Const DataInizio2002 As Date = #1/1/2002#
    Friend Const DataLuglio2003 As Date = #7/1/2003#
    Friend Const DataFine2006 As Date = #12/31/2006#
    Friend Const DataInizio2007 As Date = #1/1/2007#
    Friend Const DataFine2010 As Date = #12/31/2010#
    Friend Const DataFine2011 As Date = #12/31/2011#
    Friend Const DataErrataP As Date = #1/1/1900#
    Friend Const DataErrataTitoloP As Date = #1/1/3000#


    ' SUB MAIN VER 15/10/2007
    <STAThread()>
    Sub Main()
        FlagStampa = False

        Try
            ' AltriAnni starts at 0 in its declaration and is raised to 20 here before anything
            ' else reads it.
            AltriAnni = 20
            ' If the settings file is missing or unreadable, user settings go back to their
            ' defaults before the expiry dates are read from them.
            If LeggePensSET() = False Then
                My.Settings.Reset()
            End If
            DataSca = My.Settings.DataScadenza
            DataScaProva = My.Settings.Data_ScadenzaProva
            RegSezione = "ProgrammiNapCarNET"
            RegApplicazione = My.Application.Info.ProductName.ToString
            RegApplicazioneSicurezza = My.Application.Info.ProductName.ToString & "\Sicurezza"
            ' The licence file is read first; ControllaRegistrazione runs only when that read
            ' reports success.
            ProPro.LeggeDataScadenzaProva()
            ProPro.UtenteRegistrato = My.Settings.Registrazione
            If ProPro.LeggeFileLic = True Then
                ProPro.ControllaRegistrazione()
            End If
        Catch ex As Exception
            MostraErrore(ex, "Errore in Avvio il programma viene terminato", "")
            End
        End Try
        ' The mutex is named after the product and requested as initially owned; if another
        ' process already holds it, this process does not get ownership and the 1 ms WaitOne
        ' returns False, ending the second instance. Static keeps the object referenced for the
        ' life of the process.
        Static LockAvvio As New Mutex(True, RegApplicazione)
        If LockAvvio.WaitOne(1, False) = False Then
            MsgBox("ATTENZIONE" & vbCrLf & "Il programma risulta già in esecuzione!" & vbCrLf & "Impossibile continuare", MsgBoxStyle.OkOnly, RegApplicazione)
            End
        End If


        Try
            ' The start dialog is modal; ProPro.AvviaProgramma, read after it closes, decides
            ' whether startup continues.
            FormAvvio.ShowDialog()
            If ProPro.AvviaProgramma = False Then
                End
            End If


        Catch ex As Exception
            MostraErrore(ex, "Errore in Avvio il programma viene terminato", "")
            End
        End Try


        ' The settings file is checked again; when it is absent the archives are located
        ' interactively, and that search also writes the file through ScrivePensSET.
        If LeggePensSET() = False Then
            If SettaggioInizialePosizioneArchivi() = False Then
                MsgBox("Impossibile Trovare gli archivi il programma  viene terminato", 16, "Attenzione ")
                End
            End If
        End If


        ' aggiornamento stringa connessione
        Try
            ' Connection strings are assigned in this module only by
            ' AggiornaStringaConnessioneDatabase, so a connection with an empty string has not yet
            ' been configured here and the loop below runs.
            If CnArcIrpef.ConnectionString = "" Or
                CnArcStip.ConnectionString = "" Or
                CnArcDip.ConnectionString = "" Then
' This repeats until all three connections open, searching the archives again after each failure.
' The program ends when the user declines to retry or the search fails.
LabelCercaArchivi:
                If AggiornaStringaConnessioneDatabase() = False Then
                    ' Style 4 is a Yes/No box; answering No, or a failed new search, ends the
                    ' program, while Yes after a successful search rebuilds the strings from the
                    ' new paths.
                    If MsgBox("Archivi non accessibili, riprovo?", 4, "Attenzione") <> MsgBoxResult.Yes OrElse
                        SettaggioInizialePosizioneArchivi() = False Then
                        MsgBox("Impossibile Trovare gli archivi il programma  viene terminato", 16, "Attenzione ")
                        End
                    End If
                    GoTo LabelCercaArchivi
                End If
            End If
        Catch exc As Exception
            MostraErrore(exc, "Errore in Avvio il programma potrebbe non funzionare correttamente", "")
            End
        End Try

        Try
            ' Views and binding sources are attached to the DsArchivi tables before any data is
            ' loaded; a failure here is reported and startup continues.
            BdsAnagrafe.DataSource = DsArchivi.Anagrafe
            BdsServiziPreruolo.DataSource = DsArchivi.ServiziPreruolo
            BdsDati_Utili.DataSource = DsArchivi.DatiUtili
            DvResServiziPreruolo.Table = DsArchivi.Tables("ServiziPreruolo")
            DvMansione.Table = DsArchivi.TabMansione
            DvDateCarriera.Table = DsArchivi.DateCarriera
            C_DatiUtili.TabDatiUtili = DsArchivi.DatiUtili
            C_DatiUtili.BdsDatiUtili.DataSource = DsArchivi.DatiUtili
        Catch ex As Exception
            MostraErrore(ex, "Collega Tabella dati", "")
        End Try
        Try
            ' The table of career choices and the decimal separator are prepared before the
            ' loaders run. CaricaDipendeIniziale must pick the current employee before
            ' AggiornaFiltri filters by that code. An exception stops the remaining loaders, but
            ' the main form is still shown.
            ImpostaDocumentoCampione()
            CreaTabelladatiCarriera()
            Separatore_Decimale()
            CaricaDatiTabelle()
            CaricaDsStipendi()
            CaricaDsArchivi()
            AggiornaDatiUtili()
            CaricaDipendeIniziale()
            AggiornaFiltri(C_Anagrafe.CodiceDipende)
        Catch ex As Exception
            MostraErrore(ex, "Carica Dati Iniziali", "")
        End Try
        Try
            If ProPro.DataScaProva > Today Then
                FlagStampa = False
            End If
            ' The main form is modal, so Main returns, and the application ends, when it closes.
            MdiInizio.ShowDialog()
        Catch ex As Exception
            MostraErrore(ex, "Errore Iniziale il programma viene terminato", "")
            End
        End Try

    End Sub

    ''' <summary>
    ''' Searches for ArcStip.mdb first: in the startup folder, then its Archivi subfolder, then
    ''' through TrovaArchivi. The folder where it was found is then searched first for ArcIrpef.mdb
    ''' and ArcDip.mdb. Declining a retry only shows a warning and the search moves on. Every path
    ''' that reaches the end saves the paths and returns True.
    ''' </summary>
    Friend Function SettaggioInizialePosizioneArchivi() As Boolean
        Dim Filtro As String = "(*.mdb)|*.mdb"

        SettaggioInizialePosizioneArchivi = False
        CartellaArchivi = Application.StartupPath & "\"
TrovaStipendi:
        If My.Computer.FileSystem.FileExists(
            Application.StartupPath & "\ArcStip.mdb") Then
            DatabaseStipendi = Application.StartupPath & "\ArcStip.mdb"
            CartellaArchivi = Application.StartupPath
        ElseIf My.Computer.FileSystem.FileExists(
            Application.StartupPath & "\Archivi\ArcStip.mdb") Then
            DatabaseStipendi = Application.StartupPath & "\Archivi\ArcStip.mdb"
            CartellaArchivi = Application.StartupPath & "\Archivi"
        ElseIf TrovaArchivi(CartellaArchivi, "ArcStip.mdb", Filtro, DatabaseStipendi) = False Then
            If MsgBox("File non trovato , riprovo?", 4, "Attenzione") = MsgBoxResult.Yes Then
                GoTo TrovaStipendi
            Else
                MsgBox("Archivio Stipendi non Impostato", 48, "Attenzione")
            End If
        End If

        ' Captured after the Stipendi search; for example, with the program in C:\App and the file
        ' at C:\App\Archivi\ArcStip.mdb, C:\App\Archivi\ArcIrpef.mdb is tried before
        ' C:\App\ArcIrpef.mdb.
        Dim CartellaTrovata As String = CartellaArchivi
StartIrpef:
        If My.Computer.FileSystem.FileExists(CartellaTrovata + "\ArcIrpef.mdb") Then
            DatabaseIrpef = CartellaTrovata + "\ArcIrpef.mdb"
        ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\ArcIrpef.mdb") Then
            DatabaseIrpef = Application.StartupPath & "\ArcIrpef.mdb"
        ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\Archivi\ArcIrpef.mdb") Then
            DatabaseIrpef = Application.StartupPath & "\Archivi\ArcIrpef.mdb"
        ElseIf TrovaArchivi(CartellaArchivi, "ArcIrpef.mdb", Filtro, DatabaseIrpef) = False Then
            If MsgBox("File non trovato , riprovo?", 4, "Attenzione") = MsgBoxResult.Yes Then
                GoTo StartIrpef
            Else
                MsgBox("Archivio IRPEF non impostato", 48, "Attenzione")
            End If
        End If

Label1:
        If My.Computer.FileSystem.FileExists(CartellaTrovata + "\ArcDip.mdb") Then
            DatabaseArcDip = CartellaTrovata & "\ArcDip.mdb"
        ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\Arcdip.mdb") Then
            DatabaseArcDip = Application.StartupPath & "\ArcDip.mdb"
        ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\Archivi\ArcDip.mdb") Then
            DatabaseArcDip = Application.StartupPath & "\Archivi\ArcDip.mdb"
        ElseIf TrovaArchivi(CartellaArchivi, "ArcDip.mdb", Filtro, DatabaseArcDip) = False Then
            If MsgBox("File non trovato , riprovo?", 4, "Attenzione") = MsgBoxResult.Yes Then
                GoTo Label1
            Else
                MsgBox("Archivio ArcDip non impostato", 48, "Attenzione")
            End If
        End If

        ' Persists the paths found so that the next start reads them through LeggePensSET instead
        ' of searching again.
        ScrivePensSET()
        Return True
    End Function

    Friend Function CancellaPensSET() As Boolean
        ' Removes PensSET.dat from the startup folder; any error is ignored and the result is True
        ' in every case.
        Try
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "PensSET.dat") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & "PensSET.dat")
            End If
        Catch ex As Exception
        End Try
        Return True
    End Function


#Region "GESTIONE DEI SETTAGGI"

    Public Sub SalvaSettaggio()
        ' First save of the trial period: an unset date (Date.MinValue) becomes today plus 30
        ' days, for example 1 March becomes 31 March, and is saved at once.
        If ProPro.DataScaProva = Date.MinValue Then
            ProPro.DataScaProva = Date.Today.AddDays(30)
            My.Settings.Data_ScadenzaProva = ProPro.DataScaProva
            My.Settings.Save()
        End If
    End Sub

    Public Sub LeggeSettaggio()
        Dim ChiaveSmart As String = ""
        Dim ChiaveSmart2 As String = ""
        Dim NumProgrammi As Integer
        Dim CodiceCliente As String = ""
        Dim ProgrammaFunzionante As String = ""
        Dim LimiteProgrammi As String = ""
        Dim Reg As String = ""
        Dim Chiave As String = ""

        Try
            ' A stored trial expiry equal to DataErrataP is replaced with today plus 30 days and
            ' saved; errors in this block are shown in a message box and not rethrown.
            Dim MAda As Date = My.Settings.Data_ScadenzaProva
            If MAda = DataErrataP Then
                My.Settings.Data_ScadenzaProva = Today.AddDays(30)
                My.Settings.Save()

            End If
            ' definizioen della finestra di scelta archivi che esce fuori
            ' in mancanza delle stringe su dati utili
            CartellaArchivi = GetSetting(RegSezione, RegApplicazione, "CartellaArchivi", "")

        Catch ex As Exception
            MsgBox(ex.Message, 16, "General Error")
        End Try
        ' aggiunto nella versione 06
        ' assegnazione  automatica del programma anno mese
        If ProPro.Registrazione = True Then
        End If
    End Sub
#End Region

    Private Function LeggePensSET() As Boolean
        ' A missing file returns False, which makes Main reset settings and start the archive
        ' search.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & FileSettaggio) = False Then
            Return False
        End If
        Try
            ' Reads six lines in exactly the order ScrivePensSET writes them. At end of file
            ' ReadLine returns Nothing, so a shorter file leaves the later fields as Nothing and
            ' the result is still True.
            Dim SettRead As New StreamReader(Application.StartupPath & "\" & FileSettaggio)
            CartellaArchivi = SettRead.ReadLine()
            DatabaseIrpef = SettRead.ReadLine()
            DatabaseStipendi = SettRead.ReadLine()
            DatabaseArcDip = SettRead.ReadLine()
            CodiceDipendeSalvatoInUscita = SettRead.ReadLine()
            FlagSalvaAlluscita = SettRead.ReadLine()
            SettRead.Close()
            Return True
        Catch EX1 As Exception
            Return False
        End Try
    End Function


    Friend Function ScrivePensSET() As Boolean

        Try
            ' DeleteFile throws when the file is absent, so this status message also appears on
            ' the first save, when there is nothing to delete.
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & FileSettaggio)
        Catch ex2 As Exception
            Dim MsgX2 As String = "Impossibile eliminare PosArc.Dat "
            MsgBar(MsgX2, 0)
        End Try
        ' This second delete is outside any Try, so an error here goes to the caller.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & FileSettaggio) = True Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & FileSettaggio)
        End If
        ' apre il file dati  
        Try
            ' The file has just been removed, so append mode writes a new file; the six lines must
            ' stay in the order LeggePensSET reads them.
            Using SettWr As New StreamWriter(Application.StartupPath & "\" & FileSettaggio, True)
                SettWr.WriteLine(CartellaArchivi)
                SettWr.WriteLine(DatabaseIrpef)
                SettWr.WriteLine(DatabaseStipendi)
                SettWr.WriteLine(DatabaseArcDip)
                SettWr.WriteLine(CodiceDipendeSalvatoInUscita)
                SettWr.WriteLine(FlagSalvaAlluscita)
                SettWr.Close()
            End Using
        Catch exs As Exception
            ' A partly written file is removed so LeggePensSET will not read incomplete paths;
            ' users without administrator rights are told why writing to the program folder may
            ' have failed.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & FileSettaggio) Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & FileSettaggio)
            End If
            If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) = False Then

                MessageBox.Show("Per il salvataggio in uscita è necessario eseguire  il programma come amministratore", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return False
        End Try
        Return True
    End Function

    Friend Sub CreaClassi()
        ' Builds the monthly salary table: hour and day counts are Int16, the hours ratio is
        ' Single, and money amounts are Decimal so sums keep exact cents.
        Dim Tabl As New DataTable("TabellaStipendiMensile")
        Try

            ' aggiunta della colonna anno
            Dim ColA As New DataColumn("Anno")
            ColA.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColA)

            ' aggiunta della colonna mese
            Dim ColM As New DataColumn("Mese")
            ColM.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColM)

            ' aggiunta della colonna codice mansione
            Dim ColCoM As New DataColumn("CodiceMansione")
            ColCoM.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColCoM)

            ' aggiunta della colonna Ore lavorate 
            Dim ColOF As New DataColumn("OreFatte")
            ColOF.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColOF)

            ' aggiunta della colonna Ore da fare
            Dim ColODF As New DataColumn("OreDaFare")
            ColODF.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColODF)

            ' aggiunta della colonna rapporto ore effeuate /ore lavorate
            Dim ColRO As New DataColumn("RapportoOre")
            ColRO.DataType = System.Type.GetType("System.Single")
            Tabl.Columns.Add(ColRO)

            ' aggiunta della colonna Ore Assenza 
            Dim ColOA As New DataColumn("OreAssenza")
            ColOA.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColOA)

            ' aggiunta della colonna Giorni 
            Dim ColGA As New DataColumn("GiorniAssenza")
            ColGA.DataType = System.Type.GetType("System.Int16")
            Tabl.Columns.Add(ColGA)


            ' aggiunta della colonna stipendio (senza contingenza)
            Dim ColS As New DataColumn("Stipendio")
            ColS.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColS)

            ' aggiunta della colonna contingenza 
            Dim ColC As New DataColumn("Contingenza")
            ColC.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColC)

            ' aggiunta della colonna totale
            Dim ColT As New DataColumn("Totale")
            ColT.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColT)

            ' aggiunta della colonna Imponibile
            Dim ColI As New DataColumn("Imponibile")
            ColI.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColI)

            ' aggiunta della colonna Contingenza da detrarre
            Dim ColCD As New DataColumn("ContingeDetratta")
            ColCD.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColCD)

            ' aggiunta della colonna totale Netto
            Dim ColNe As New DataColumn("StipendioNetto")
            ColNe.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColNe)

            ' aggiunta della colonna Tfr
            Dim ColTfr As New DataColumn("TfrBase")
            ColTfr.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColTfr)

            ' aggiunta della colonna Aliquota IIS
            Dim ColIIS As New DataColumn("AliquotaIIS")
            ColIIS.DataType = System.Type.GetType("System.Decimal")
            Tabl.Columns.Add(ColIIS)


        Catch ex As Exception
            MostraErrore(ex, "Crea Classe", "")
        End Try
    End Sub
#Region "Lavorazione Stringhe connessione e verifica connessioni"

    Public Function ApplicaStringaConnessioneDatabase() As Boolean
        Try
            ' When all three open, each connection's DataSource, the database file for these OLE
            ' DB strings, is copied back into the path fields, the connections are closed, and the
            ' paths are saved.
            If ApreTutteLeConnessioni() = True Then
                DatabaseIrpef = CnArcIrpef.DataSource
                DatabaseStipendi = CnArcStip.DataSource
                DatabaseArcDip = CnArcDip.DataSource
                ChiudeTutteLeConnessioni()
                ScrivePensSET()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostraErrore(ex, "Aggiorna stringa connessione ArcPensDip", "")
            Return False
        End Try
    End Function

    Public Function ChiudeTutteLeConnessioni() As Boolean
        ' Each Close is attempted even if an earlier one fails; closing an already closed
        ' connection is allowed.
        On Error Resume Next
        CnArcIrpef.Close()
        CnArcStip.Close()
        CnArcDip.Close()
    End Function

    Public Function ApreTutteLeConnessioni() As Boolean
        ' Each connection is tried on its own so that every failing one is found. A failing one
        ' gets an empty string, which makes Main's check search again. Connections that did open
        ' are left open.
        Dim FlagCorretto As Boolean = True
        Try
            CnArcDip.Open()
        Catch ex As Exception
            CnArcDip.ConnectionString = ""
            FlagCorretto = False
        End Try
        Try
            CnArcIrpef.Open()
        Catch ex As Exception
            CnArcIrpef.ConnectionString = ""
            FlagCorretto = False
        End Try
        Try
            CnArcStip.Open()
        Catch ex As Exception
            CnArcStip.ConnectionString = ""
            FlagCorretto = False
        End Try
        Return FlagCorretto
    End Function

    Public Function AggiornaStringaConnessioneDatabase() As Boolean
        ' prima di tutto chiude le connessioni
        ChiudeTutteLeConnessioni()
        Dim Pass As String = "<PASSWORD_ARCHIVIO_IRPEF>"
        ' Each archive has its own password; the builder fills StringaConIrpef, which is then
        ' assigned to the connection.
        ImpostaStringaPerConnessione("Mdb", DatabaseIrpef, StringaConIrpef, Pass)
        CnArcIrpef.ConnectionString = StringaConIrpef
        Try
            ' Only IRPEF is left open after a successful test; Stipendi and ArcDip are closed at
            ' once. The first failure returns False and leaves the later connections with their
            ' previous strings.
            CnArcIrpef.Open()
        Catch exce As InvalidOperationException
            MostraErrore(exce, "Apertura connessione  IRPEF", "")
            Return False
        Catch ex As Exception
            MostraErrore(ex, "Apertura connessione  IRPEF", "")
            Return False
        End Try

        Pass = "<PASSWORD_ARCHIVIO_STIPENDI>"
        ImpostaStringaPerConnessione("Mdb", DatabaseStipendi, StringaConStipendi, Pass)
        CnArcStip.ConnectionString = StringaConStipendi
        Try
            CnArcStip.Open()
            CnArcStip.Close()
        Catch exce As InvalidOperationException
            MostraErrore(exce, "Apertura connessione  Stipendi", "")
            Return False
        Catch ex As Exception
            MostraErrore(ex, "Apertura connessione  Stipendi", "")
            Return False
        End Try

        Pass = "<PASSWORD_ARCHIVIO_ARCDIP>"
        ImpostaStringaPerConnessione("Mdb", DatabaseArcDip, StringaConArcDip, Pass)
        CnArcDip.ConnectionString = StringaConArcDip
        Try
            CnArcDip.Open()
            CnArcDip.Close()
        Catch exce As InvalidOperationException
            MostraErrore(exce, "Apertura connessione  ArcDip", "")
            Return False
        Catch ex As Exception
            MostraErrore(ex, "Apertura connessione  ArcDip", "")
            Return False
        End Try

        Return True
    End Function

#End Region

#Region "Rivalutazione"


    Friend Function RivalutaIstat() As Boolean
        Dim Ds As New DataSet
        Dim Sql As String
        Dim Comm As OleDbCommand
        Dim DaIstat As OleDbDataAdapter
        Dim rowNew As DataRow
        Dim ComClas As OleDbCommand
        Dim DaClas As OleDbDataAdapter
        Dim AnnoBase As Integer
        Dim Anno As Integer
        Dim Espressione As String
        Dim RigheDaAgg() As DataRow
        Dim AnnoIni As Integer
        Dim annoF As Integer
        Dim CoeffCalc As Single
        Sql = "SELECT * FROM IndiciIstat"
        ' Both tables come from the IRPEF archive into a local DataSet.
        Comm = New OleDbCommand(Sql, CnArcIrpef)
        DaIstat = New OleDbDataAdapter(Comm)
        DaIstat.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Sql = "SELECT  *  From  CoefficienteRaccordo"
        ComClas = New OleDbCommand(Sql, CnArcIrpef)
        DaClas = New OleDbDataAdapter(ComClas)
        ' Remembers whether IRPEF was already open, as AggiornaStringaConnessioneDatabase leaves
        ' it; Finally then closes it only if this method opened it, so the caller's connection
        ' stays usable.
        Dim IrpefGiaAperta As Boolean = (CnArcIrpef.State = ConnectionState.Open)
        Try
            ' On any load failure the connection is closed in Finally unless it was already open,
            ' and the function returns False before changing any data.
            If Not IrpefGiaAperta Then CnArcIrpef.Open()
            DaIstat.Fill(Ds, "IndiciIstat")
            DaClas.Fill(Ds, "CoefficienteRaccordo")
        Catch ex As Exception
            Return False
        Finally
            If Not IrpefGiaAperta Then CnArcIrpef.Close()
        End Try
        AnnoBase = 1980
        Anno = AnnoBase
        Espressione = "AnnoBase = " & AnnoBase & ""
        ' Only raccordo rows whose base year is 1980 are used, through the filter "AnnoBase =
        ' 1980".
        RigheDaAgg = Ds.Tables("CoefficienteRaccordo").Select(Espressione)
        Try
            For i As Integer = 0 To RigheDaAgg.Length - 1
                AnnoIni = RigheDaAgg(i)("AnnoInizio")
                annoF = RigheDaAgg(i)("AnnoFine")
                CoeffCalc = RigheDaAgg(i)("Coefficiente")
                ' For example, a row with AnnoInizio 1980, AnnoFine 1985 and Coefficiente 1.2
                ' gives "Anno >= 1980 And Anno <=1985", and every index row for those six years
                ' gets CoeffRaccordo 1.2.
                Espressione = "Anno >= " & AnnoIni & " And Anno <=" & annoF & ""
                Dim Righe() As DataRow
                ' The rows updated belong to the IndiciIstat table in DsStipendi, not the local
                ' copy filled above.
                Righe = DsStipendi.Tables("IndiciIstat").Select(Espressione)
                For Each row As DataRow In Righe
                    Dim Media As Single = 0
                    ' A null monthly average counts as 0.
                    If IsDBNull(row("Media")) = False Then
                        Media = row("Media")
                    End If
                    Dim MediaRival As Single = CoeffCalc * Media
                    If rowNew IsNot Nothing Then
                        rowNew("Anno") = Anno
                        rowNew("MediaIstat") = Media
                        rowNew("MediaRivalutata") = MediaRival
                    End If
                    ' Only the in-memory row changes; this method sends nothing back to the
                    ' database. Errors in the loop are shown and the result is still True.
                    row("CoeffRaccordo") = CoeffCalc
                Next
            Next
        Catch ex As Exception
            MostraErrore(ex, "", "")
        End Try
        Return True
    End Function
#End Region

    Private Sub CaricaDipendeIniziale()

        ' A code saved on exit is restored unless it is empty or the placeholder; in VB string
        ' comparison Nothing equals "", so a code missing from the settings file also takes the
        ' placeholder branch.
        If CodiceDipendeSalvatoInUscita > "" AndAlso CodiceDipendeSalvatoInUscita.ToUpper <> CodiceDipendePredefinito Then
            LeggeBdsDipende(CodiceDipendeSalvatoInUscita)
        Else
            Dim Posizione As Integer = BdsAnagrafe.Find("CodiceLavoratore", CodiceDipendePredefinito)
            If Posizione > -1 Then
                ' A placeholder row already present is treated as backup data; MsgBox returns 6
                ' for Yes, so Yes deletes it and No loads it as the current employee.
                Dim Risp As String = MsgBox("Trovati dati di Backup, li cancello", vbYesNo, "Attenzione")
                If Risp <> 6 Then
                    LeggeBdsDipende(CodiceDipendePredefinito)
                Else
                    CancellaDipende(CodiceDipendePredefinito)
                End If
            Else
                ' No placeholder row exists, so a new anagrafe row is created carrying the
                ' placeholder code.
                C_Anagrafe.CodiceDipende = CodiceDipendePredefinito
                BdsAnagrafe.AddNew()
                ' Mono's BindingSource.AddNew stays on the current row; Current must be the new one.
                BdsAnagrafe.Position = BdsAnagrafe.Count - 1
                BdsAnagrafe.Current("CodiceLavoratore") = CodiceDipendePredefinito
            End If
            ' The other classes take the same employee code and the two title-possession dates, so
            ' they all work on the current anagrafe row.
            C_DatiUtili.CodiceDipende = C_Anagrafe.CodiceDipende
            C_Servizi_Prestati.CodiceDipende = C_Anagrafe.CodiceDipende
            C_Servizi_Prestati.DataPossessoTitoloMedia = C_Anagrafe.DataInizioPossessoTitoloSuperiore
            C_Servizi_Prestati.DataPossessoTitoloElementare = C_Anagrafe.DataInizioPossessoTitoloElementare

        End If
    End Sub

    Private Function LeggePosArc() As Boolean
        Try
            ' Reads four lines in the order folder, ArcDip, IRPEF, Stipendi, the order
            ' ScrivePosArc writes. A read error is shown but still returns True; only failing to
            ' open the file returns False.
            Dim PosizLet As New StreamReader(Application.StartupPath & "\PosArc.dat")
            Try

                CartellaArchivi = PosizLet.ReadLine()
                DatabaseArcDip = PosizLet.ReadLine()
                DatabaseIrpef = PosizLet.ReadLine()
                DatabaseStipendi = PosizLet.ReadLine()

            Catch ex2 As Exception
                ShowError()
            Finally
                PosizLet.Close()
            End Try
        Catch ex3 As Exception
            Return False
        End Try
        Return True
    End Function

#Region "Lettura Scrittura Settaggio archivi in Uscita"
    ' 23/02/06
    Friend Function CancellaPosArc() As Boolean
        ' Deletes PosArc.dat in the startup folder, ignoring any error, and returns True in every
        ' case.
        Try
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\PosArc.dat") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PosArc.dat")
            End If
        Catch ex As Exception
        End Try
        Return True
    End Function


    Friend Function ScrivePosArc() As Boolean
        Try
            ' Removes the old file first, ignoring errors, so the append-mode writer below starts
            ' from an empty file.
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PosArc.dat")
        Catch ex2 As Exception
        End Try
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\PosArc.dat") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PosArc.dat")
        End If

        Dim CodiceDipende As String = C_Anagrafe.CodiceDipende

        If FlagSalvaAlluscita <> "S" Then
            CodiceDipende = ""
        End If

        '         apre il file dati  
        Try
            ' The line order folder, ArcDip, IRPEF, Stipendi must match LeggePosArc.
            Using PosizWr As New StreamWriter(Application.StartupPath & "\PosArc.dat", True)
                PosizWr.WriteLine(CartellaArchivi)
                PosizWr.WriteLine(DatabaseArcDip)
                PosizWr.WriteLine(DatabaseIrpef)
                PosizWr.WriteLine(DatabaseStipendi)
                PosizWr.Close()
            End Using
        Catch ex As Exception
            ' A failed write removes the file so a partial one is not read later; users without
            ' administrator rights get a hint about writing to the program folder.
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PosArc.dat")
            If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) = False Then
                MessageBox.Show("Per il salvataggio in uscita è necessario eseguire  il programma come amministratore", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return False
        End Try
        Return True
    End Function

#End Region
    Private Function A_LeggePensSET() As Boolean
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\PensSET.dat") = False Then
            Return False
        End If
        Try
            ' Reads three lines: save-on-exit flag, employee code and region code. Any read or
            ' open error is shown and returns False.
            Dim PosizLet As New StreamReader(Application.StartupPath & "\PensSET.dat")
            Try

                FlagSalvaAlluscita = PosizLet.ReadLine()
                CodiceDipendeSalvatoInUscita = PosizLet.ReadLine()
                CodiceRegione = PosizLet.ReadLine()
            Catch ex2 As Exception
                MostraErrore(ex2, "Legge PensSET", "")
                Return False
            Finally
                PosizLet.Close()
            End Try
        Catch ex3 As Exception
            MostraErrore(ex3, "LeggePensSET", "")
            Return False
        End Try
        Return True
    End Function


    Friend Function A_ScrivePensSET() As Boolean

        Try
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PensSET.dat")
        Catch ex2 As Exception
        End Try
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\PensSET.dat") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PensSET.dat")
        End If

        Dim CodiceDipende As String = C_Anagrafe.CodiceDipende

        ' When the flag is anything but "S", for example "N", the second line is written empty, so
        ' A_LeggePensSET reads back an empty employee code.
        If FlagSalvaAlluscita <> "S" Then
            CodiceDipende = ""
        End If

        Try
            ' Line order flag, code, region must match A_LeggePensSET.
            Using PosizWr As New StreamWriter(Application.StartupPath & "\PensSET.dat", True)
                PosizWr.WriteLine(FlagSalvaAlluscita)
                PosizWr.WriteLine(CodiceDipende)
                PosizWr.WriteLine(CodiceRegione)
                PosizWr.Close()
            End Using
        Catch ex As Exception
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\PensSET.dat")
            If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) = False Then
                MessageBox.Show("Per il salvataggio in uscita è necessario eseguire  il programma come amministratore", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return False
        End Try
        Return True
    End Function


    ' Creazione Tabella per la scelta dati in carriera  VER 06 DEL 12/05/06
    Friend Sub CreaTabelladatiCarriera()
        ' A new table instance is assigned on each call, so anything still holding the earlier
        ' table keeps the old one. Codice allows at most 3 characters and Dato 50; a longer value
        ' is rejected when set.
        TabDatiCarriera = New DataTable("TabDatiCarriera")
        Try
            Dim ColCodice As New DataColumn("Codice")
            ColCodice.DataType = System.Type.GetType("System.String")
            ColCodice.MaxLength = 3
            TabDatiCarriera.Columns.Add(ColCodice)

            Dim ColDato As New DataColumn("Dato")
            ColDato.DataType = System.Type.GetType("System.String")
            ColDato.MaxLength = 50
            TabDatiCarriera.Columns.Add(ColDato)
        Catch ex As Exception
            MostraErrore(ex, "Crea Tabella", "")
        End Try
        ' fissazione dei valori della tabella
        Dim CodCarr As String() = {"RIC", "TEM", "TIE", "TIM"}
        ' Codes and labels are paired by index, so both arrays must keep the same length and
        ' order; for example index 1 gives the row "TEM" / "Temporizzazione".
        Dim DatCarr As String() = {"Ricostruzione Carriera", "Temporizzazione", "Possessotitolo Elemetare", "Possesso titolo media Superiore"}
        For i As Integer = 0 To CodCarr.Length - 1
            Dim newrowA As DataRow
            newrowA = TabDatiCarriera.NewRow
            With newrowA
                .Item("Codice") = CodCarr(i)
                .Item("Dato") = DatCarr(i)
            End With
            TabDatiCarriera.Rows.Add(newrowA)
        Next
    End Sub
End Module
