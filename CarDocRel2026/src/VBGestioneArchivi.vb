''' <summary>
''' Manages the worker archive held in VbAvvioCarriera's DsArchivi dataset and in the database
''' reached through CnArcDip. It builds a seven-character save code from C_Anagrafe's surname, name
''' and today's OLE date serial, copies C_Anagrafe into a DataRow, and looks up school years, career
''' dates and municipalities in the dataset. Backup routines ask for a folder, then either write XML
''' or run Jet "SELECT * INTO [Excel 8.0;Database=…].[Sheet]" commands that put one worksheet per
''' source table into an .XLS file. LeggeBackupArchivi reads such a workbook's sheets back into a
''' DataSet for FrmArchivi_Ripristina_Salva. Routines that write to the database open CnArcDip, run
''' an adapter Update or a command, call AcceptChanges and close the connection in Finally.
''' </summary>
Module VbGestioneArchivi

    ''' <summary>
    ''' The code is the surname initial, then the name initial, then the digits of today's OLE date
    ''' serial, upper-cased and cut to 7 characters. When the serial has five digits, "D'Amico" and
    ''' "Luca" give "DL" plus those five digits, exactly seven characters. If that code is already
    ''' stored, the second letter is replaced with B through Z in turn. The result goes to
    ''' _CodiceTrovato with True, or the function returns False when every candidate is taken.
    ''' </summary>
    Friend Function DefinisciCodiceSalvataggio(ByRef _CodiceTrovato As String, Optional ByVal _CodicePresente As String = "") As Boolean
        Dim CodInt As String
        Dim CodAlfanum As String
        Dim TestoNum As String
        Dim CodFin As String
        Dim _Cognome, _Nome As String

        _Cognome = EliminaApostrofoDaNome(C_Anagrafe.Cognome)
        _Nome = EliminaApostrofoDaNome(C_Anagrafe.Nome)
        ' Both parts empty after cleaning means there is nothing to build from, so the ByRef code
        ' is cleared and False returned.
        If (_Cognome & _Nome).Length <= 0 Then _CodiceTrovato = "" : Return False
        CodAlfanum = _Cognome.First
        ' The Try lets an empty name leave CodAlfanum with only the surname initial; the loop
        ' below then pads it to two letters.
        Try
            CodAlfanum &= _Nome.First
        Catch ex As Exception
        End Try

        ' ContLetter indexes the surname from its second character onward. For example, "Rossi"
        ' with an empty name gives "R" plus "O", so "RO". Padding happens only when the surname is
        ' longer than two characters.
        Dim ContLetter% = 0
        ' se il codice alfanumerico è = 2
        While CodAlfanum.Length <> 2
            ' se è più lungo ritaglio il primo carattere
            If CodAlfanum.Length > 2 Then
                CodAlfanum = CodAlfanum.Substring(1)
            ElseIf CodAlfanum.Length < 2 Then
                If _Cognome.Length > 2 Then
                    ContLetter += 1
                    CodAlfanum &= _Cognome.Substring(ContLetter, 1)
                End If
            End If
        End While

        Dim ContLettere As Char
        ' Ogg fixes today's date so every later candidate uses the same serial digits as the first
        ' one.
        Dim Ogg As Date = Today
        ' Today has no time part, so its OLE date is a whole number and the text holds only
        ' digits.
        TestoNum = Today.ToOADate.ToString
        ' Substring(0, 7) needs the combined text to be at least seven characters long.
        CodFin = (UCase(CodAlfanum & TestoNum)).Substring(0, 7)
        ' A False answer from ControllaMemorizzazioneCodice is treated as "code free", and the
        ' candidate is returned at once.
        If Not ControllaMemorizzazioneCodice(CodFin) Then
            _CodiceTrovato = CodFin
            Return True
        End If

        ' se ho trovato il codice reimposto l'ultima lettera del cognome
        CodInt = CodAlfanum.Substring(0, 1)
        ContLettere = CodAlfanum.Substring(1, 1)
        ' aumento la seconda lettera UNA Vlta per trovare il primo posto libero
        Dim Valore% = AscW("A")
        While True
            If Not ControllaMemorizzazioneCodice(CodFin) Then
                _CodiceTrovato = CodFin
                Return True
            End If
            ' aumento il cod intero unendo una lettera
            If Valore < AscW("Z") Then
                Valore += 1
                ContLettere = Chr(Valore)
                ' The candidate is rebuilt from the fixed initial, the new letter and the same day
                ' serial, then cut to seven characters again.
                CodFin = (UCase(CodInt & ContLettere & Ogg.ToOADate.ToString)).Substring(0, 7)
            ElseIf Valore >= AscW("Z") Then
                Exit While
            End If
        End While
        Return False
    End Function

    ' metodo che elimina apostrofi, punti e spazio da nome passato, ritorna il nome senza errori
    Private Function EliminaApostrofoDaNome(ByVal _DatoCorrente As String) As String
        Dim _Nome = _DatoCorrente
        ' If a Replace fails, for instance on a Nothing value, the error is shown and an empty
        ' string is returned. DefinisciCodiceSalvataggio treats that as a missing surname or name.
        Try
            _DatoCorrente = _DatoCorrente.Replace(" ", "")
            _DatoCorrente = _DatoCorrente.Replace("'", "")
            _DatoCorrente = _DatoCorrente.Replace(".", "")
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Elimina Apostrofo", "")
            Return ""
        End Try

        Return _DatoCorrente
    End Function
    ''' <summary>
    ''' Writes the current C_Anagrafe into NuovaRiga. CodiceLavoratore is set to CodiceDaSalvare
    ''' whether the column was null or held another code. The optional fields are written only when
    ''' they carry a value, so an existing value in the row is kept otherwise. Any exception is
    ''' shown and False returned, and fields assigned before the failure stay in the row.
    ''' </summary>
    Friend Function CaricaDati(ByVal NuovaRiga As DataRow, ByRef CodiceDaSalvare As String) As Boolean

        Try
            If IsDBNull(NuovaRiga("CodiceLavoratore")) Then
                NuovaRiga("CodiceLavoratore") = CodiceDaSalvare
            ElseIf NuovaRiga("CodiceLavoratore") <> CodiceDaSalvare Then
                NuovaRiga("CodiceLavoratore") = CodiceDaSalvare
            End If
            NuovaRiga("Cognome") = C_Anagrafe.Cognome
            NuovaRiga("Nome") = C_Anagrafe.Nome
            NuovaRiga("AnniPreruolo") = C_Anagrafe.DatiPreruolo.Anni
            NuovaRiga("MesiPreruolo") = C_Anagrafe.DatiPreruolo.Mesi
            NuovaRiga("GiorniPreruolo") = C_Anagrafe.DatiPreruolo.Giorni
            ' In VB a string compared with > "" is true only when it is non-empty; Nothing
            ' compares as "" and is skipped.
            If C_Anagrafe.CodiceComuneNasc > "" Then NuovaRiga("Codicecomunenasc") = C_Anagrafe.CodiceComuneNasc
            ' And does not short-circuit, so both tests run. Only dates after DateSerial(1900, 1,
            ' 1) are stored.
            If IsDate(C_Anagrafe.DataNascita) And C_Anagrafe.DataNascita > DateSerial(1900, 1, 1) Then NuovaRiga("DataNascita") = C_Anagrafe.DataNascita
            If C_Anagrafe.Sesso > "" Then NuovaRiga("Sesso") = C_Anagrafe.Sesso
            If C_Anagrafe.Domicilio > "" Then NuovaRiga("Domicilio") = C_Anagrafe.Domicilio
            If C_Anagrafe.CodiceFiscale > "" Then NuovaRiga("CodiceFiscale") = C_Anagrafe.CodiceFiscale
            If C_Anagrafe.CodiceComuneRes > "" Then NuovaRiga("Codicecomuneres") = C_Anagrafe.CodiceComuneRes
            ' DataErrata serves as the "not set" marker for both entry dates, and such dates leave
            ' the column untouched.
            If C_Anagrafe.DataImmissioneGiuridica <> C_Anagrafe.DataErrata Then NuovaRiga("DataImmissioneGiuridica") = C_Anagrafe.DataImmissioneGiuridica
            If C_Anagrafe.DataImmissioneEconomica <> C_Anagrafe.DataErrata Then NuovaRiga("DataImmissioneEconomica") = C_Anagrafe.DataImmissioneEconomica
            ' Only a positive job code is stored; zero leaves the column unchanged.
            If C_Anagrafe.CodiceMansioneRicostruzione > 0 Then NuovaRiga("CodiceMansioneImmissione") = C_Anagrafe.CodiceMansioneRicostruzione
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Salvataggio ", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' An empty code shows a critical message and returns False. Otherwise the result is True when
    ''' at least one DatiUtili row in DsArchivi has exactly this CodiceLavoratore.
    ''' </summary>
    Friend Function ControllaPresenzaDatiUtili(ByVal Codice As String) As Boolean
        Dim DvDati As DataRow()
        If Codice = "" Then
            MsgBox("Nessun codice lavoratore, impossibile continuare", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        DvDati = DsArchivi.Tables("DatiUtili").Select("CodiceLavoratore = '" & Codice & "'")
        If DvDati.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Picks a file name, then asks for a folder. If TipoFile is "XML", it writes the whole
    ''' DsArchivi there. Otherwise it exports five database tables to worksheets of one .XLS
    ''' workbook, each filtered by Codice when one is given.
    ''' </summary>
    Friend Sub EffettuaBackupArchivi(ByVal Codice As String, ByVal _Nome As String, Optional ByVal TipoFile As String = "XLS")
        Dim Cartella As String
        ' Assigning the short date string back to a Date leaves a value with no time, so ToOADate
        ' gives a whole-day serial.
        Dim Data As Date = Today.ToShortDateString
        Dim NomeFile As String = "CarDocRel_" & Data.ToOADate.ToString
        Dim Nomear As String = ""
        Dim NomeDaDarePerless As String
        NomeDaDarePerless = _Nome
        ' CreaNomeArchivio decides first, and Nomear is used only when it returns True. Otherwise
        ' the name becomes _Nome or Codice followed by "_" and the serial. When both are empty,
        ' the default "CarDocRel_" plus serial set above remains.
        If CreaNomeArchivio(NomeDaDarePerless, Nomear, True) Then NomeFile = Nomear Else If _Nome <> "" Then NomeFile = _Nome & "_" & Data.ToOADate.ToString _
            Else If Codice <> "" Then NomeFile = Codice & "_" & Data.ToOADate.ToString

        Dim Tabella As String = "Anagrafe"
        Dim CartellaMemorizzazione As String = VbAvvioCarriera.CartellaArchivi
        Dim Criterio As String = ""
        ' OleDb parameters are positional, so each command's single ? receives the value added
        ' later whatever its name. LIKE with no wildcard in the value acts as an equality test.
        If Codice <> "" Then
            Criterio = " where CodiceLavoratore like ?"
        End If

        Dim ff As New FolderBrowserDialog
        ff.Description = "Scegliere la cartella di memorizzazione, file: " & NomeFile
        ff.SelectedPath = VbAvvioCarriera.CartellaArchivi
        ' Closing the folder dialog without OK ends the backup with a message and writes nothing.
        If ff.ShowDialog = DialogResult.OK Then
            CartellaMemorizzazione = ff.SelectedPath
        Else
            MsgBox("Salvataggio NON effettuato")
            Return
        End If

        ' In XML mode the whole DsArchivi is written, not only this worker's rows. The file is
        ' named NomeFile with no extension added.
        If TipoFile = "XML" Then
            Try
                Dim NomeXML As String = CartellaMemorizzazione & "\" & NomeFile
                VbAvvioCarriera.DsArchivi.WriteXml(NomeXML)
            Catch ex As Exception
                VBGenerali.MostraErrore(ex, "Salva in XML", "")
            End Try
            Return
        End If

        ' salvare in XML o XLS
        Dim Ds As New DataSet
        Dim CnN As New OleDb.OleDbConnection
        ' creare il datset del backup
        ' crea la tabella di lavoro
        ' verifica l'esistenza del file, se già presente lo cancella
        ' clcola il nome del file
        Dim NomeFileXls As String = CartellaMemorizzazione & "\" & NomeFile & ".XLS"
        ' Yes deletes the existing workbook and No aborts. Cancel keeps the file and appends "0"
        ' to NomeFile; the DestXls strings below are built from NomeFile, so they pick up the
        ' changed name.
        If System.IO.File.Exists(NomeFileXls) Then
            Dim RispCanc As MsgBoxResult = MsgBox("File presente, lo cancello?", MsgBoxStyle.YesNoCancel, "Attenzione")
            If RispCanc = MsgBoxResult.No Then
                MsgBox("Salvataggio NON effettuato")
                Exit Sub
            ElseIf RispCanc = MsgBoxResult.Cancel Then
                NomeFile = NomeFile & "0"
            Else
                System.IO.File.Delete(NomeFileXls)
            End If
        End If
        CnN.ConnectionString = VbAvvioCarriera.StringaConArcDip
        '   genera Anagrafe tabella
        Dim OleDbSelect As String
        Dim DestXls As String
        Dim OleDbCreaArchivio As String
        Dim Dac As OleDb.OleDbCommand

        Tabella = "Anagrafe"
        ' Jet's SELECT INTO with an "[Excel 8.0;Database=…]" target creates the workbook if needed
        ' and a sheet named after Tabella. The result reads like "select *  into [Excel
        ' 8.0;Database=<folder>\<NomeFile>.XLS].[Anagrafe]  from Anagrafe where CodiceLavoratore
        ' like ?".
        OleDbSelect = "select * " & _
                        " into "
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & Tabella & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect &= OleDbCreaArchivio

        OleDbSelect &= " from Anagrafe" & Criterio
        Dac = New OleDb.OleDbCommand(OleDbSelect, CnN)
        ' The parameter is added only when Criterio contains the ? placeholder; adding it without
        ' one would not match the statement.
        If Codice <> "" Then Dac.Parameters.AddWithValue("@CodiceLavoratore", Codice)
        ' primo foglio, Anagrafe
        Tabella = "ServiziPreRuolo"
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & Tabella & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect = "Select * into "
        OleDbSelect &= OleDbCreaArchivio
        OleDbSelect &= " from ServiziPreRuolo" & Criterio
        Dim DaS As New OleDb.OleDbCommand(OleDbSelect, CnN)
        If Codice <> "" Then DaS.Parameters.AddWithValue("@CodiceLavoratore", Codice)

        ' This worksheet is named DatiUtili while its rows come from the DatiUtiliPreRuolo table.
        Tabella = "DatiUtili"
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & Tabella & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect = "Select * into "
        OleDbSelect &= OleDbCreaArchivio
        OleDbSelect &= " from DatiUtiliPreRuolo" & Criterio
        Dim DaU As New OleDb.OleDbCommand(OleDbSelect, CnN)
        If Codice <> "" Then DaU.Parameters.AddWithValue("@CodiceLavoratore", Codice)

        Tabella = "DateCarriera"
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & Tabella & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect = "Select * into "
        OleDbSelect &= OleDbCreaArchivio
        OleDbSelect &= " from DateCarriera" & Criterio
        Dim DaDc As New OleDb.OleDbCommand(OleDbSelect, CnN)
        If Codice <> "" Then DaDc.Parameters.AddWithValue("@CodiceLavoratore", Codice)

        Tabella = "ServiziDetratti"
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & Tabella & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect = "Select * into "
        OleDbSelect &= OleDbCreaArchivio
        OleDbSelect &= " from ServiziDetratti" & Criterio
        Dim DaD As New OleDb.OleDbCommand(OleDbSelect, CnN)
        If Codice <> "" Then DaD.Parameters.AddWithValue("@CodiceLavoratore", Codice)

        ' Each export runs in its own Try, so a failing sheet shows a message and the following
        ' ones still run. The outer Try catches a failure to open the connection, and Finally
        ' closes it if it is still open.
        Try
            CnN.Open()
            Try
                Dac.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Anagrafe ")
            End Try
            Try
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Servizi Preruolo Religione ")
            End Try
            Try
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Dati Utili Preruolo Religione ")
            End Try
            Try
                DaS.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Servizi Preruolo Religione ")
            End Try
            Try
                DaU.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Dati Utili Preruolo Religione ")
            End Try
            Try
                DaDc.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva DateCarriera ")
            End Try
            Try
                DaD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva DateCarriera ")
            End Try
            CnN.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore Generale ")
        Finally
            If CnN.State = ConnectionState.Open Then CnN.Close()
        End Try
        MsgBox("Salvataggio effettuato")

    End Sub

    ''' <summary>
    ''' Works like EffettuaBackupArchivi but names the file Nome_NomeTabella_serial and defaults to
    ''' XML. In XML mode only the given DataTable is written. In XLS mode Anagrafe is exported to a
    ''' sheet named NomeTabella, and ServiziPreRuoloReligione is exported to a sheet of its own
    ''' name.
    ''' </summary>
    Friend Sub EffettuaBackupTabellaArchivi(ByVal Nome As String, ByVal Codice As String, ByVal Tabella As DataTable, ByVal NomeTabella As String, _
      Optional ByVal TipoFile As String = "XML")
        Dim Cartella As String
        Dim Data As Date = Today.ToShortDateString
        Dim NomeFile As String = Nome & "_" & NomeTabella & "_" & Data.ToOADate.ToString
        Dim TabellaCorrente As String
        TabellaCorrente = NomeTabella
        Dim CartellaMemorizzazione As String = VbAvvioCarriera.CartellaArchivi
        Dim Criterio As String = ""
        If Codice <> "" Then
            Criterio = " where CodiceLavoratore like ?"
        End If

        Dim ff As New FolderBrowserDialog
        ff.Description = "Scegliere la cartella di memorizzazione, file: " & NomeFile
        ff.SelectedPath = VbAvvioCarriera.CartellaArchivi
        If ff.ShowDialog = DialogResult.OK Then
            CartellaMemorizzazione = ff.SelectedPath
        Else
            MsgBox("Salvataggio NON effettuato")
            Return
        End If

        If TipoFile = "XML" Then
            Try
                Dim NomeXML As String = CartellaMemorizzazione & "\" & NomeFile
                Tabella.WriteXml(NomeXML)
            Catch ex As Exception
                VBGenerali.MostraErrore(ex, "Salva in XML", "")
            End Try
            Return
        End If

        ' salvare in XML o XLS
        Dim Ds As New DataSet
        Dim CnN As New OleDb.OleDbConnection
        ' creare il datset del backup
        ' crea la tabella di lavoro
        ' verifica l'esistenza del file, se già presente lo cancella
        ' clcola il nome del file
        Dim NomeFileXls As String = CartellaMemorizzazione & "\" & NomeFile & ".XLS"
        ' The prompt works as in EffettuaBackupArchivi: Yes deletes, No aborts, and Cancel appends
        ' "0" to the name used by the sheet targets.
        If System.IO.File.Exists(NomeFileXls) Then
            Dim RispCanc As MsgBoxResult = MsgBox("File presente, lo cancello?", MsgBoxStyle.YesNoCancel, "Attenzione")
            If RispCanc = MsgBoxResult.No Then
                MsgBox("Salvataggio NON effettuato")
                Exit Sub
            ElseIf RispCanc = MsgBoxResult.Cancel Then
                NomeFile = NomeFile & "0"
            Else
                System.IO.File.Delete(NomeFileXls)
            End If
        End If
        CnN.ConnectionString = VbAvvioCarriera.StringaConArcDip
        '   genera Anagrafe tabella
        Dim OleDbSelect As String
        Dim DestXls As String
        Dim OleDbCreaArchivio As String
        Dim Dac As OleDb.OleDbCommand

        ' The first sheet takes its name from NomeTabella while its data comes from Anagrafe.
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & TabellaCorrente & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect = "select * " & _
                        " into "
        OleDbSelect &= OleDbCreaArchivio

        OleDbSelect &= " from Anagrafe" & Criterio
        Dac = New OleDb.OleDbCommand(OleDbSelect, CnN)
        If Codice <> "" Then Dac.Parameters.AddWithValue("@CodiceLavoratore", Codice)
        ' primo foglio, Anagrafe
        TabellaCorrente = "ServiziPreRuoloReligione"
        DestXls = CartellaMemorizzazione & "\" & NomeFile & ".XLS].[" & TabellaCorrente & "] "
        OleDbCreaArchivio = "[Excel 8.0;Database=" & DestXls
        OleDbSelect = "Select * into "
        OleDbSelect &= OleDbCreaArchivio
        OleDbSelect &= " from ServiziPreRuoloReligione" & Criterio
        Dim DaS As New OleDb.OleDbCommand(OleDbSelect, CnN)
        If Codice <> "" Then DaS.Parameters.AddWithValue("@CodiceLavoratore", Codice)
        ' Both commands share the one connection and run in their own Try blocks, so the second
        ' still runs if the first fails.
        Try
            CnN.Open()
            Try
                Dac.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Anagrafe ")
            End Try
            Try
                DaS.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Salva Servizi Preruolo Religione ")
            End Try
            CnN.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore Generale ")
        Finally
            If CnN.State = ConnectionState.Open Then CnN.Close()
        End Try
        MsgBox("Salvataggio effettuato")

    End Sub

    ''' <summary>
    ''' A supplied name other than "CarDocRel" (any case) becomes name_serial and returns True
    ''' without asking. Otherwise the user is prompted until the answer is 7 to 10 characters long
    ''' or empty. _FlagSovrascrivere is only ever reset to False.
    ''' </summary>
    Friend Function CreaNomeArchivio(ByVal _NomeFornito As String, ByRef _NuovoNome As String, ByRef _FlagSovrascrivere As Boolean) As Boolean
        _FlagSovrascrivere = False
        Dim Data As Date = Today.ToShortDateString
        If _NomeFornito <> "" And _NomeFornito.ToUpper <> "CARDOCREL" Then
            _NuovoNome = _NomeFornito & "_" & Data.ToOADate.ToString
            Return True
        End If
        Dim TestoPredef As String = ""
        Dim Testo As String = "Immettere nome archivio," & vbCrLf & "può essere lungo tra  7  e 10 caratteri"
        Dim TitoloDialog As String = "Immissione Nome"
        Dim Risp As String
        Dim Istruzioni As String
        TestoPredef = "CarDocRel"
        Dim TestoRichiesta As String = Testo

' InputBox returns "" on Cancel, which jumps to F2 and ends in the default name with False.
F1:     Risp = InputBox(TestoRichiesta, TitoloDialog, TestoPredef)
        If Risp = "" Then GoTo F2
        ' A too-long answer is cut to its first 7 characters and offered again as the default. For
        ' example, "ArchivioGenerale" comes back as "Archivi". The error text is added to the
        ' prompt and also sent to MsgBar.
        If Len(Risp) > 10 Then
            TestoRichiesta = Testo & vbCrLf & vbCrLf & "ERRORE: Codice troppo lungo"
            Istruzioni = "ERRORE: Codice troppo lungo"
            MsgBar(Istruzioni, 0)
            Risp = Risp.Substring(0, 7)
            TestoPredef = Risp
            GoTo F1
        ElseIf Len(Risp) < 7 Then
            TestoRichiesta = Testo & vbCrLf & vbCrLf & "ERRORE: Codice troppo corto"
            Istruzioni = "ERRORE: Codice troppo corto"
            MsgBar(Istruzioni, 0)
            TestoPredef = Risp
            GoTo F1
        End If
' A non-empty Risp arrives here only after passing both length checks, and it becomes
' answer_serial with True.
F2:     If Risp > "" And (Len(Risp) > 6 Or Len(Risp) < 11) Then
            _NuovoNome = Risp & "_" & Data.ToOADate.ToString
            Return True
        End If

        ' This fallback has no underscore before the serial. EffettuaBackupArchivi ignores it
        ' because the return value is False.
        _NuovoNome = "CarDocRel" & Data.ToOADate.ToString
        Return False
    End Function

    ''' <summary>
    ''' Lets the user pick an .xls workbook and checks that it has an "Anagrafe$" sheet. It then
    ''' loads every sheet into a DataSet named by sheet and opens FrmArchivi_Ripristina_Salva on
    ''' that DataSet.
    ''' </summary>
    Friend Sub LeggeBackupArchivi(ByVal CodiceCor As String)
        Dim Filtro As String = "*.xls"
        Dim Criterio As String = ""
        ' Both cases: the export writes ".XLS", and Mono's dialog matches the pattern case-sensitively.
        Dim FiltroApertura As String = "(*.xls)|*.xls;*.XLS"
        Dim CartellaPartenza As String = Application.StartupPath

        Dim OfLb As New OpenFileDialog
        Dim NomeCompleto As String
        Dim NomeFile As String
        Dim EstFile As String
        Dim NomeFileImm As String = ""
        Dim Cn As New OleDb.OleDbConnection
        Dim StrConn As String = ""
        ' per prendere tabelle
        Dim Schm As DataTable
        Dim riga As Integer
        Try
            With OfLb
                .Title = "Fornire la posizione del file " & Filtro
                .Filter = FiltroApertura
                .InitialDirectory = CartellaPartenza
                .FileName = Filtro
                .Multiselect = False
                .ShowReadOnly = True
                .DefaultExt = FiltroApertura
                ' Cancel leaves FileName at the "*.xls" set above, so the answer itself is checked.
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
                If .FileName = "" Then Exit Sub
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Ricerca Archivi")
            Exit Sub
        End Try
        NomeCompleto = OfLb.FileName
        ' Dir returns only the file name, and EstFile takes its last three characters, "xls" or
        ' "XLS", to choose the connection settings.
        NomeFile = FileSystem.Dir(OfLb.FileName, FileAttribute.Normal)
        EstFile = Right(NomeFile, 3)

        Dim ArchiviPresenti As New DataView
        Try
            ' imposta stringa di connessione (full path: the dialog need not change the current folder)
            VbSceltaArchivi.ImpostaStringaPerConnessione(EstFile, NomeCompleto, StrConn, Criterio)
            ' prepara apertura archivio
            Cn.ConnectionString = StrConn
            Cn.Open()
            ' GetSchema("Tables") lists the workbook's sheets and named ranges. The view keeps
            ' rows whose Table_Type is TABLE or LINK.
            Schm = Cn.GetSchema("Tables")
            ArchiviPresenti.Table = Schm
            ArchiviPresenti.RowFilter = "Table_Type = 'Table' or Table_Type = 'LINK' "
            Cn.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            Cn.Close()
            Exit Sub
        End Try
        ' visualizza le tabelle disponibili
        ArchiviPresenti.Sort = "Table_Name"
        ' Find needs the Sort set just above. It returns -1 when no sheet is named "Anagrafe$",
        ' and without that sheet the restore stops.
        riga = ArchiviPresenti.Find("Anagrafe$")
        If riga < 0 Then
            MsgBox("Errore, manca la tebella anagrafe", MsgBoxStyle.Critical, "Attenzione")
            Exit Sub
        End If
        ' legge contenuto della tabella, prendendo l'elenco dei fogli dell'excel
        Dim Ds As New DataSet
        Try
            Cn.Open()
            ' The connection is reopened with the same connection string. Only names ending in
            ' "$", meaning whole sheets, are read.
            For Each RigaVista As DataRowView In ArchiviPresenti
                Dim NomeCorrente As String = RigaVista.Item("Table_Name")
                If NomeCorrente.EndsWith("$") Then
                    Dim Str As String = "Select * From [" & NomeCorrente & "]"
                    Dim DaX As New OleDb.OleDbDataAdapter(Str, Cn)
                    ' The "$" is trimmed so that, for example, sheet "ServiziPreRuolo$" fills the
                    ' DataSet table "ServiziPreRuolo".
                    NomeCorrente = NomeCorrente.TrimEnd("$")
                    DaX.Fill(Ds, NomeCorrente)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore Generale ")
        Finally
            Cn.Close()
        End Try
        ' The DataSet is handed to the form before it is shown modally; if reading failed partway,
        ' the form gets whatever tables were filled.
        FrmArchivi_Ripristina_Salva.DsRipristina = Ds
        FrmArchivi_Ripristina_Salva.ShowDialog()

    End Sub

    ''' <summary>
    ''' Removes ServiziPreruolo and DatiUtili rows whose CodiceLavoratore has no Anagrafe row.
    ''' Anagrafe, the distinct codes of both tables and the full tables are loaded into DsControllo.
    ''' For each code missing from Anagrafe, that worker's rows are deleted and sent back through
    ''' the shared adapters. A concurrency error is shown and the loop goes on; any other error
    ''' returns False.
    ''' </summary>
    Friend Function Controlla_Chiave_Archivi() As Boolean
        ' crea i dataset per controllare gli archivi
        Dim DsControllo As New DataSet
        Dim DaCodAnagrafe As New OleDb.OleDbDataAdapter
        Dim DaCodServiziPreruolo As New OleDb.OleDbDataAdapter
        Dim DaCodDatiUtiliPreruolo As New OleDb.OleDbDataAdapter
        Dim DaCodAnagrafeFormativa As New OleDb.OleDbDataAdapter
        ' crea il select per la primary key
        Dim StrSql As String = ""

        'apre la tabella anagrafe
        StrSql = "SELECT * FROM anagrafe"
        Dim Cm As New OleDb.OleDbCommand(StrSql, VbAvvioCarriera.CnArcDip)
        VbAvvioCarriera.DaAnagrafe.SelectCommand = Cm
        ' AddWithKey brings the primary key into the filled Anagrafe table along with its columns.
        VbAvvioCarriera.DaAnagrafe.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VBGenerali.CreaComandi(VbAvvioCarriera.DaAnagrafe)

        ' legge tutti i codici lavoratore presenti nella tabella ServiziPreruolo
        StrSql = "select distinct CodiceLavoratore from ServiziPreruolo "
        Dim CmCodSp As New OleDb.OleDbCommand(StrSql, VbAvvioCarriera.CnArcDip)
        DaCodServiziPreruolo.SelectCommand = CmCodSp
        DaCodServiziPreruolo.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' legge tutti i codici lavoratore presenti nella tabella Dati Utili
        StrSql = "select distinct CodiceLavoratore  from DatiUtiliPreruolo "
        Dim CmCodDu As New OleDb.OleDbCommand(StrSql, VbAvvioCarriera.CnArcDip)
        DaCodDatiUtiliPreruolo.SelectCommand = CmCodDu
        DaCodDatiUtiliPreruolo.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            ' apre i dataset e i datadapter
            If VbAvvioCarriera.CnArcDip.State = ConnectionState.Closed Then
                VbAvvioCarriera.CnArcDip.Open()
            End If
            Try
                VbAvvioCarriera.DaAnagrafe.Fill(DsControllo, "Anagrafe")
                ' The distinct code lists are also filled into DsArchivi, besides DsControllo
                ' where they drive the checks below.
                DaCodServiziPreruolo.Fill(VbAvvioCarriera.DsArchivi, "CodiciServiziPreruolo")
                DaCodServiziPreruolo.Fill(DsControllo, "CodiciServiziPreruolo")
                VbAvvioCarriera.DaServiziPreRuolo.Fill(DsControllo, "ServiziPreruolo")
                DaCodDatiUtiliPreruolo.Fill(DsControllo, "CodiciDatiUtiliPreruolo")
                DaCodDatiUtiliPreruolo.Fill(VbAvvioCarriera.DsArchivi, "CodiciDatiUtiliPreruolo")
                VbAvvioCarriera.DaDatiUtili.Fill(DsControllo, "DatiUtili")
            Catch ex As Exception
                VBGenerali.MostraErrore(ex, "Apre archivio Anagrafe, ServiziPreruolo, DatiUtiliPreruolo", "")
            End Try
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Apre archivio ARCDIP", "")
        Finally
            ' The connection is closed here after loading. The Update calls below run against it
            ' again, and DataAdapter.Update opens and closes a closed connection by itself.
            VbAvvioCarriera.CnArcDip.Close()
        End Try
        ' legge tutti i servizi preruolo presenti per controllare che ci sia anche il codicelavoratore nella tabella anagrafica
        Dim CodLav As String
        For Each RiSE As DataRow In DsControllo.Tables("CodiciServiziPreruolo").Rows
            CodLav = RiSE("CodiceLavoratore")
            ' The code is upper-cased and used with LIKE without wildcards, so the Select looks
            ' for that single code.
            Dim Criterio2 As String = "CodiceLavoratore like '" & CodLav.ToUpper & "'"
            Dim RisC As Data.DataRow() = DsControllo.Tables("Anagrafe").Select(Criterio2)
            Dim RisC2 As Data.DataRow()
            If RisC.Length = 0 Then
                ' non c'è più nell'anagrafe, cancella le righe in ServiziPeruolo
                ' legge le righe della tabella servizipreruolo
                RisC2 = DsControllo.Tables("ServiziPreruolo").Select(Criterio2)
                ' cancella le righe corrispondenti
                For Each RiC2 As DataRow In RisC2
                    RiC2.Delete()
                Next
                ' effettua update
                Try
                    VbAvvioCarriera.DaServiziPreRuolo.Update(DsControllo, "ServiziPreruolo")
                    ' AcceptChanges after a successful Update drops the deleted rows, so the next
                    ' Update in the loop does not send them again.
                    DsControllo.AcceptChanges()
                Catch DBExcept As DBConcurrencyException
                    Dim MsgErr As String = "Concurrency violation" & vbCrLf
                    ' Row(0) is the first column value of the row that caused the concurrency
                    ' conflict.
                    MsgErr &= DBExcept.Row(0)
                    MessageBox.Show(MsgErr)
                Catch ex As Exception
                    VBGenerali.MostraErrore(ex, "Errore in cancella", "")
                    Return False
                Finally
                    VbAvvioCarriera.CnArcDip.Close()
                End Try

            End If
        Next
        ' legge tutti i dati utili presenti per controllare che ci sia anche il codicelavoratore nella tabella anagrafica
        For Each RiDu As DataRow In DsControllo.Tables("CodiciDatiUtiliPreruolo").Rows
            CodLav = RiDu("CodiceLavoratore")
            Dim Criterio2 As String = "CodiceLavoratore like '" & CodLav.ToUpper & "'"
            Dim RisC As Data.DataRow() = DsControllo.Tables("Anagrafe").Select(Criterio2)
            Dim RisC2 As Data.DataRow()
            If RisC.Length = 0 Then
                ' non c'è più nell'anagrafe, cancella le righe in DatiUtili
                ' legge le righe della tabella DatiUtili
                RisC2 = DsControllo.Tables("DatiUtili").Select(Criterio2)
                ' cancella le righe corrispondenti
                For Each RiC2 As DataRow In RisC2
                    RiC2.Delete()
                Next
                ' effettua update
                Try
                    ' The explicit Open here and the Close in Finally bracket each DatiUtili
                    ' update.
                    VbAvvioCarriera.CnArcDip.Open()
                    VbAvvioCarriera.DaDatiUtili.Update(DsControllo, "DatiUtili")
                    DsControllo.AcceptChanges()
                Catch DBExcept As DBConcurrencyException
                    Dim MsgErr As String = "Concurrency violation" & vbCrLf
                    MsgErr &= DBExcept.Row(0)
                    MessageBox.Show(MsgErr)
                Catch ex As Exception
                    VBGenerali.MostraErrore(ex, "Errore in cancella", "")
                    Return False
                Finally
                    VbAvvioCarriera.CnArcDip.Close()
                End Try
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Finds the AnniScolastici row whose DataInizio to DataFine range contains DataCor. The
    ''' outputs come from the first match. Without a match the method returns False and leaves the
    ''' ByRef values as they were.
    ''' </summary>
    Friend Function TrovaAnnoPerData(ByVal DataCor As Date, Optional ByRef Datainizio As Date = Nothing, Optional ByRef DataFine As Date = Nothing, _
                                     Optional ByRef CodiceAnno As Integer = 0, Optional ByRef AnnoScolastico As String = "") As Boolean
        ' verifica anno corrente
        Dim DvAnno As DataRow()
        ' DataColumn expressions need date literals between # marks in invariant M/dd/yyyy form,
        ' so DataCor is formatted with InvariantCulture instead of the current culture.
        Dim Criterio As String = "DataInizio <= " & "#" & DataCor.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#" _
                                     & " and DataFine >= " & "#" & DataCor.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        DvAnno = VbAvvioCarriera.DsArchivi.Tables("AnniScolastici").Select(Criterio)
        If DvAnno.Length > 0 Then
            CodiceAnno = DvAnno(0)("CodiceAnno")
            Datainizio = DvAnno(0)("Datainizio")
            DataFine = DvAnno(0)("DataFine")
            AnnoScolastico = DvAnno(0)("Annoscolastico")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Looks up the school year by CodiceAnno and returns its dates and label from the first match,
    ''' or False with the ByRef values untouched.
    ''' </summary>
    Friend Function TrovaAnnoPerCodice(ByVal Codice As Integer, Optional ByRef Datainizio As Date = Nothing, Optional ByRef DataFine As Date = Nothing, _
                                       Optional ByRef Annoscolastico As String = "") As Boolean
        ' verifica anno corrente
        Dim DvAnno As DataRow()
        Dim Criterio As String = " Codiceanno = '" & Codice & "'"

        DvAnno = VbAvvioCarriera.DsArchivi.Tables("AnniScolastici").Select(Criterio)
        If DvAnno.Length > 0 Then
            Datainizio = DvAnno(0)("Datainizio")
            DataFine = DvAnno(0)("DataFine")
            Annoscolastico = DvAnno(0)("Annoscolastico")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Both dates start at Date.MaxValue, which is what the caller gets when no row is found. The
    ''' DateCarriera filters use VbAvvioCarriera.C_Anagrafe.CodiceDipende, and each takes
    ''' Datacorrente from the first row with CodiceMOtivazione "201" and "202" respectively.
    ''' </summary>
    Friend Sub TrovaDatePossessotitolo(ByVal _CodiceDipende As String, ByRef _DataEle As Date, ByRef _DataMedia As Date)
        _DataEle = Date.MaxValue
        _DataMedia = Date.MaxValue
        Dim drDataEle As DataRow()
        drDataEle = VbAvvioCarriera.DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '201'")
        If drDataEle.Length > 0 Then
            _DataEle = drDataEle(0)("Datacorrente")
        End If
        Dim drDataMedia As DataRow()
        drDataMedia = VbAvvioCarriera.DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '202'")
        If drDataMedia.Length > 0 Then
            _DataMedia = drDataMedia(0)("Datacorrente")
        End If
    End Sub

    ''' <summary>
    ''' Date.MaxValue means no row with CodiceMOtivazione "203" was found. In that case
    ''' _Codicemansione keeps its incoming value. Any exception, for example a null column that
    ''' cannot be cast, also resets the date to MaxValue.
    ''' </summary>
    Friend Sub TrovaDataRicostruzioneCarriera(ByVal CodiceDipende As String, ByRef _DataRicostruzione As Date, ByRef _Codicemansione As Integer, _
                                              Optional ByVal _DataCorrente As Date = #1/1/3000#)
        Try
            _DataRicostruzione = Date.MaxValue
            Dim drDataEle As DataRow()
            drDataEle = VbAvvioCarriera.DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & VbAvvioCarriera.C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '203'")
            If drDataEle.Length > 0 Then
                _DataRicostruzione = drDataEle(0)("Datacorrente")
                _Codicemansione = drDataEle(0)("CodiceMansione")
            End If
        Catch ex As Exception
            _DataRicostruzione = Date.MaxValue
        End Try
    End Sub

    ''' <summary>
    ''' All outputs are cleared first, so an unknown code leaves empty strings. Rows.Find matches
    ''' _Codice against the Comuni table's primary key and needs one to be defined.
    ''' </summary>
    Friend Sub TrovaDatiComune(ByVal _Codice As String, ByRef _Nome As String, ByRef _Sigla As String, ByVal _CAP As String)
        _Nome = "" : _Sigla = "" : _CAP = ""
        Dim riga As DataRow = VbAvvioCarriera.DsArchivi.Tables("Comuni").Rows.Find(_Codice)    ' cerca NEL DATASET
        If riga Is Nothing Then Exit Sub
        _Nome = riga("Comune")
        ' ToString turns a DBNull Sigla or CAP into an empty string instead of failing.
        _Sigla = riga("Sigla").ToString.ToUpper
        _CAP = riga("CAP").ToString
    End Sub

    ''' <summary>
    ''' Renumbers the worker's rows in ServiziPreruolo and DatiUtili by start date, then saves both
    ''' tables through their adapters. AcceptChanges runs on each table after its update. Return
    ''' inside the outer Try still runs its Finally, so Close runs twice, which is harmless on an
    ''' already closed connection.
    ''' </summary>
    Friend Sub AggiornaNumeroRigaPreruolo(ByVal _Codice As String)
        ' ricostruisce i numeri provvisori di riga, dopo canc di una Riga
        Try
            RiallineaNumeroRiga_DataInizio(_Codice, VbAvvioCarriera.DsArchivi.ServiziPreruolo)
            RiallineaNumeroRiga_DataInizio(_Codice, VbAvvioCarriera.DsArchivi.DatiUtili)
            'ServizioPreruolo
            VbAvvioCarriera.CnArcDip.Open()
            Try
                VbAvvioCarriera.DaServiziPreRuolo.Update(VbAvvioCarriera.DsArchivi, "ServiziPreRuolo")
                VbAvvioCarriera.DsArchivi.Tables("ServiziPreRuolo").AcceptChanges()
                VbAvvioCarriera.DaDatiUtili.Update(VbAvvioCarriera.DsArchivi, "DatiUtili")
                VbAvvioCarriera.DsArchivi.Tables("DatiUtili").AcceptChanges()
            Catch DBExc As ConstraintException
                VBGenerali.MostraErrore(DBExc, "Ricalcola Numero Riga", "")
            Catch ex As Exception
                VBGenerali.ShowError()
            Finally
                VbAvvioCarriera.CnArcDip.Close()
            End Try
            Return
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Ricalcola Numero Riga", "")
        Finally
            VbAvvioCarriera.CnArcDip.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets _Numero to the worker's largest row number plus one, or 1 when the worker has no rows.
    ''' For example, rows numbered 1, 2 and 4 give 5. _FlagCriteri = False matches on CodiceDipende
    ''' instead of CodiceLavoratore.
    ''' </summary>
    Friend Sub AggiungiNumeroRiga(ByVal _Codice As String, ByVal _Tabella As DataTable, ByRef _Numero As Integer, Optional ByVal _FlagCriteri As Boolean = True)
        ' imposta il numero di riga per la nuova riga preruolo
        ' imposta il criterio per cercare il codice nella tabella corrente
        Dim _Criterio = "Codicelavoratore like '" & _Codice & "'"
        If Not _FlagCriteri Then _Criterio = "CodiceDipende like '" & _Codice & "'"
        Try
            ' legge le righe del codice specificato se lo trova
            Dim _Rig7 As DataRow() = _Tabella.Select(_Criterio)
            If _Rig7.Length > 0 Then
                Try
                    ' Compute fails when the column name is wrong for this table, so Numero_Riga
                    ' is tried first and NumeroRiga second. If both fail, the outer handler shows
                    ' the error and _Numero keeps its incoming value.
                    _Numero = CInt(_Tabella.Compute("Max(Numero_Riga)", _Criterio))
                Catch ex As Exception
                    _Numero = CInt(_Tabella.Compute("Max(NumeroRiga)", _Criterio))
                End Try
                _Numero += 1
            Else
                _Numero = 1
            End If
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Aggiungi numero riga", "")
        End Try

    End Sub

    ''' <summary>
    ''' Closes the gap left by deleted rows. Renumbering runs only when the smallest NumeroRiga is
    ''' above 1. Rows are walked in NumeroRiga order, and each number above its position is lowered
    ''' to the position, so 2, 3, 5 becomes 1, 2, 3.
    ''' </summary>
    Friend Sub RiallineaNumeroRiga(ByVal _Codice As String, ByVal _Tabella As DataTable, Optional ByVal _FlagCriteri As Boolean = True)
        ' server a rivealinare i numeri di riga, dopo la cancellazione 
        ' imposta il numero di riga per la nuova riga preruolo
        ' imposta il criterio per cercare il codice nella tabella corrente
        Dim _Criterio = "Codicelavoratore = '" & _Codice & "'"
        If Not _FlagCriteri Then _Criterio = "CodiceDipende = '" & _Codice & "'"
        Try
            ' legge le righe del codice specificato se lo trova
            Dim _Rig7 As DataRow() = _Tabella.Select(_Criterio)
            If _Rig7.Length > 0 Then
                Dim _NumMax As Object = _Tabella.Compute("Max(NumeroRiga)", _Criterio)
                Dim _NumMin As Object = _Tabella.Compute("Min(NumeroRiga)", _Criterio)
                If _NumMin > 1 Then
                    ' qualche riga è stata cancellata, inizio a verificare da premerciare
                    Dim _Dv As DataView = New DataView(_Tabella)
                    _Dv.RowFilter = _Criterio
                    _Dv.Sort = "NumeroRiga ASC"
                    For i = 0 To _Dv.Count - 1
                        ' Lowering a row to i + 1 keeps it ahead of the next row, so the view
                        ' stays in the same order while it is being renumbered.
                        If _Dv(i)("NumeroRiga") > i + 1 Then _Dv(i)("NumeroRiga") = i + 1
                    Next
                End If
            End If
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Riallinea numero Riga", "")
        End Try

    End Sub

    ''' <summary>
    ''' Renumbers a worker's rows 1..n in order of DataInizio then DataFine. If those columns are
    ''' missing, the Sort throws and CodiceAnno order is used. With zero or one row nothing changes.
    ''' </summary>
    Friend Sub RiallineaNumeroRiga_DataInizio(ByVal _Codice As String, ByVal _Tabella As DataTable, Optional ByVal _FlagCriteri As Boolean = True)
        ' serve a ordinare per data inizio e a rivealinare i numeri di riga, dopo l'inserimento è impostato a un numero provvisorio
        ' imposta il numero di riga per la nuova riga preruolo
        ' imposta il criterio per cercare il codice nella tabella corrente
        Dim _Criterio = "Codicelavoratore = '" & _Codice & "'"
        If Not _FlagCriteri Then _Criterio = "CodiceDipende = '" & _Codice & "'"
        Dim _Dv As DataView = New DataView(_Tabella)
        _Dv.RowFilter = _Criterio
        If _Dv.Count <= 1 Then Exit Sub
        Try

            ' legge le righe del codice specificato se lo trova
            Dim _NumMax As Object = _Tabella.Compute("Max(NumeroRiga)", _Criterio)
            Dim _NumMin As Object = _Tabella.Compute("Min(NumeroRiga)", _Criterio)
            Try
                _Dv.Sort = "DataInizio ASC, DataFine ASC"
            Catch ex As Exception
                _Dv.Sort = "CodiceAnno ASC"
            End Try
            ' The first pass moves the next row's number to _NumMax + i + 10, above every existing
            ' number and distinct for each i. The second pass then sets positions. For example,
            ' date order 2, 1, 3 with max 3 becomes 2, 13, 14 and then 1, 2, 3. The view is sorted
            ' by date, so changing numbers does not reorder it.
            For i = 0 To _Dv.Count - 1
                If _Dv(i)("NumeroRiga") <> i + 1 Then
                    If i < (_Dv.Count - 1) Then
                        _Dv(i + 1)("NumeroRiga") = _NumMax + i + 10
                    End If
                End If
            Next
            For i = 0 To _Dv.Count - 1
                If _Dv(i)("NumeroRiga") <> i + 1 Then
                    _Dv(i)("NumeroRiga") = i + 1
                End If
            Next

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Riallinea numero Riga", "")
        End Try

    End Sub

    ''' <summary>
    ''' For each Anagrafe worker with DatiUtili rows, this replaces null day counters with 0 and
    ''' gives rows without Numero_Riga the next free number. It then realigns NumeroRiga and saves
    ''' DatiUtili once at the end.
    ''' </summary>
    Friend Sub AggiornaDatiUtili()
        Dim dvDaUniX As New DataView(VbAvvioCarriera.DsArchivi.DatiUtili)
        dvDaUniX.Sort = "CodiceAnno ASC"
        For Each R As DataRow In VbAvvioCarriera.DsArchivi.Anagrafe
            ' legge le righe della tavella anagrafe
            Dim CodComs As String = R("Codicelavoratore")
            dvDaUniX.RowFilter = Nothing
            dvDaUniX.RowFilter = "CodiceLavoratore = '" & CodComs & "'"
            If dvDaUniX.Count = 0 Then
                ' non ci sono righe corrispondenti,cancellato Anagrafe ignora
                Continue For
            End If

            ' legge le righe corrispondenti in dati utili
            For Each ReU As DataRowView In dvDaUniX
                If IsDBNull(ReU("GiorniTotIncarichi")) Then ReU("GiorniTotIncarichi") = 0
                If IsDBNull(ReU("GiorniTotDetratti")) Then ReU("GiorniTotDetratti") = 0
                If IsDBNull(ReU("GiorniSupplenze")) Then ReU("GiorniSupplenze") = 0
                If IsDBNull(ReU("GiorniComplessivi")) Then ReU("GiorniComplessivi") = 0
                If IsDBNull(ReU("NUmero_Riga")) Then
                    Dim _Nr As Integer = 0
                    ' ToTable is taken afresh for each row, so numbers assigned earlier in this
                    ' loop are counted and each new row gets a higher one.
                    AggiungiNumeroRiga(CodComs, dvDaUniX.ToTable, _Nr)
                    ReU("Numero_Riga") = _Nr
                End If
            Next
            RiallineaNumeroRiga(CodComs, VbAvvioCarriera.DsArchivi.DatiUtili)
        Next
        ' effettua l'update
        Try
            VbAvvioCarriera.CnArcDip.Open()
            VbAvvioCarriera.DaDatiUtili.Update(VbAvvioCarriera.DsArchivi, "DatiUtili")
            VbAvvioCarriera.DsArchivi.DatiUtili.AcceptChanges()
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Salva Dati Utili Preruolo", "")
        Finally
            VbAvvioCarriera.CnArcDip.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Type.GetType needs a full type name such as "System.String"; a name it cannot resolve gives
    ''' Nothing, which DataType does not accept. A Nothing default leaves DefaultValue unchanged.
    ''' </summary>
    Friend Sub ValoriColonna(ByVal Colonna As DataColumn, ByVal _Tipo As String, ByVal _Caption As String, ByVal _Lunghezza As Integer, ByVal _Predefinito As Object)
        With Colonna
            .DataType = Type.GetType(_Tipo)
            .Caption = _Caption
            .MaxLength = _Lunghezza
            If Not IsNothing(_Predefinito) Then .DefaultValue = _Predefinito
        End With
    End Sub

    ''' <summary>
    ''' The filters are cleared before being set, so the grid view and both binding sources all show
    ''' only the given worker's rows.
    ''' </summary>
    Friend Sub AggiornaFiltri(ByRef _Codice As String)
        VbAvvioCarriera.DvResServiziPreruolo.RowFilter = Nothing
        VbAvvioCarriera.DvResServiziPreruolo.RowFilter = "CodiceLavoratore like '" & _Codice & "'"
        VbAvvioCarriera.BdsServiziPreruolo.RemoveFilter()
        VbAvvioCarriera.BdsServiziPreruolo.Filter = "CodiceLavoratore like '" & _Codice & "'"
        VbAvvioCarriera.BdsDati_Utili.RemoveFilter()
        VbAvvioCarriera.BdsDati_Utili.Filter = "CodiceLavoratore like '" & _Codice & "'"

    End Sub

    ''' <summary>
    ''' Continues only for the code "NESSUNO" (any case) that also exists in Anagrafe. With Flag = 1
    ''' the user chooses between CancellaDipende and LeggeBdsDipende. FrmAnagrafe is then refreshed
    ''' and True returned.
    ''' </summary>
    Friend Function CancellaDatoInAnagrafe(ByVal Codice As String, Optional ByRef Flag As Integer = 0) As Boolean
        If Codice.ToUpper <> "NESSUNO" Then Return False
        Dim Riga As DataRow = VbAvvioCarriera.DsArchivi.Tables("Anagrafe").Rows.Find(Codice)
        If Riga Is Nothing Then Return False
        If Flag = 1 And Codice.ToUpper = "NESSUNO" Then
            Dim RisSc As String = MsgBox("Trovati dati di Backup, li cancello", MsgBoxStyle.YesNo, "Attenzione")
            If RisSc = vbYes Then
                VbGestione_Archivi_Dipende.CancellaDipende(Codice)
            Else
                VbGestione_Archivi_Dipende.LeggeBdsDipende(Codice)
            End If
        End If
        FrmAnagrafe.AggiornaControlli()
        FrmAnagrafe.AggiornaEtichette()
        Return True
    End Function

    ''' <summary>
    ''' Copies values by column index up to Tabella's column count. A column that cannot be assigned
    ''' is skipped silently, and the result is True whatever was copied.
    ''' </summary>
    Private Function CaricaRiga(ByVal Tabella As DataTable, ByVal Rigacor As DataRow, ByRef RigaNuova As DataRow) As Boolean
        Dim NumCol As Integer = Tabella.Columns.Count
        For i = 0 To NumCol - 1
            Try
                RigaNuova(i) = (Rigacor(i))
            Catch ex As Exception

            End Try
        Next
        Return True
    End Function
    ''' <summary>
    ''' Needs two confirmations: the InputBox answer "S" in any case, where Cancel gives "" and
    ''' False, and then OK. It clears the five dataset tables with Anagrafe last, then deletes every
    ''' Anagrafe row in the database. Errors are shown, but the function still returns True.
    ''' </summary>
    Friend Function AzzeraArchivi(ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim Risp As String = InputBox("Azzero gli archivi?", "Attenzione", "N")
        If Risp.ToUpper <> "S" Then Return False
        If Risp.ToUpper = "S" Then
            Dim TestoMsg As String = "Azzero gli archivi dipendente" & vbCr & "Si azzerano anche gli archivi connessi" & vbCr & "Impossibile annullare" & vbCr & "Procedo?"
            If MsgBox(TestoMsg, MsgBoxStyle.OkCancel, "Attenzione") <> MsgBoxResult.Ok Then Return False
        End If

        ' azzera gli archivi del documento corrente
        Try
            DsArchivi.ServiziPreruolo.Clear()
            DsArchivi.DatiUtili.Clear()
            DsArchivi.DateCarriera.Clear()
            DsArchivi.ServiziDetratti.Clear()
            DsArchivi.Anagrafe.Clear()
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Cancello Dataset", "")
        End Try
        ' cancella dalle tabelle principali ( è capace che ci siano suoi dati' non presenti nel dataset)
        Try
            ' Jet accepts "DELETE * FROM"; only Anagrafe is emptied in the database, while the
            ' other tables are cleared in the dataset only.
            Dim SelDel As String = "DELETE * From Anagrafe"
            Dim Cou As New OleDb.OleDbCommand(SelDel, CnArcDip)
            Cou.CommandType = CommandType.Text
            CnArcDip.Open()
            Cou.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore Generale ")
        Finally
            CnArcDip.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' In DsArchivi.ServiziPreruolo, rows with a null CodiceTipoScuola are deleted and all others
    ''' get "ScSta". No Update is issued, so the changes stay pending in the dataset until a later
    ''' save. A ConstraintException on a row is ignored.
    ''' </summary>
    Friend Function Sposta_Dati() As Boolean
        ' legge tutte le righe del dataset servizi preruolo
        If VbAvvioCarriera.CnArcDip.State = ConnectionState.Closed Then
            VbAvvioCarriera.CnArcDip.Open()
        End If
        For Each riga As DataRow In VbAvvioCarriera.DsArchivi.ServiziPreruolo.Rows
            ' legge le righe della data base e copia i dati
            If IsDBNull(riga("CodiceTipoScuola")) Then
                riga.Delete()
            Else
                Try
                    riga("CodiceTipoScuola") = "ScSta"
                Catch ex As System.Data.ConstraintException

                Catch ex As Exception
                    VBGenerali.MostraErrore(ex, "ScambiaDati", "")
                End Try
            End If
        Next

        VbAvvioCarriera.CnArcDip.Close()
        Return True

    End Function


End Module
