Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Module VbSceltaArchivi

    'Sono nella solita cartella e devo trovare l'archivio giusto
    Function AggiornaSettaggio(ByRef StringaDatabaseIniziale As String, ByVal NomeDatabaseIniziale As String, ByRef CartellaDataBase As String, ByVal StringaSettaggio As String) As Boolean
        ' funzione che cerca l'archivio dove è contenuto il settaggio
        '
        'Argomenti della funzione
        'StringaDatabaseIniziale: ritorno della funzione ed è la stringa del database con il path completo. 
        '   Nel caso in cui la funzione ritorni FALSE la stringa resta invariata
        'NomeDatabaseIniziale: equivale al nome del database solo come nome e senza directory. Si intende il database di Stipendi
        'CartellaDatabase: punta alla cartella che contiene tutti i database. Nel caso questo argomento sia vuoto, di default viene assegnato 
        '   il path della cartella Archivi dell'applicazione
        'StringaSettaggio: alla funzione viene passata una riga di stringa che serve per ricomporre il path del settaggio 
        '   completo dell'App. Questo valore non può essere vuoto. 

        Dim TmpNomeDatabase, TmpPath, TmpChiave, TmpStringaDatabaseIniziale As String
        ' appoggio dei vari valori
        Dim ControlloDatabase As String ' serve a verificare il nome del database trovato
        Dim Msg As String ' serve solo come messaggio di transito per errore di trovato archivio
        Dim TestDatabase As String

        'controllo che il setting sia valorizzato
        If StringaSettaggio = "" Then
            ' Exit Function here returns False, the Boolean default, and leaves
            ' StringaDatabaseIniziale unchanged.
            MsgBox("Impossibile aggiornare il settatto", CType(MsgBoxStyle.Critical, MsgBoxStyle), "Errore")
            Exit Function
        End If

        'Controllo del db di default. Di solito è Arcst??.mdb
        TmpNomeDatabase = NomeDatabaseIniziale 'nome del database x lo stipendio - dipende anche dalla versione

        'Nome EXE
        TmpPath = System.Windows.Forms.Application.ExecutablePath
        'Nome prodotto
        TmpChiave = System.Windows.Forms.Application.ProductName

        Msg = ""
        ' Controllo che la variabile StringaDatabaseIniziale non sia una stringa vuota e carico il nome del database
        TmpStringaDatabaseIniziale = StringaDatabaseIniziale
        ControlloDatabase = ""
        If StringaDatabaseIniziale > "" Then ControlloDatabase = Dir(StringaDatabaseIniziale, FileAttribute.Normal)

        TestDatabase = "(*.mdb)|*.mdb"

        If CartellaDataBase = "" Then
            ' Ricerca della cartella dove sono posizionati i database
            ' normalmente questa routine potrebbe gia dover vedere l'esistenza della base
            ' in quanto questa routine dovrebbe essere lanciata solo per un aggiornamento del setttaggio
            ' Comunque se i DB. non esistono, la routine verifica poi l'esistenza dell'archivio partendo da li.
            CartellaDataBase = System.Windows.Forms.Application.StartupPath
            ' Removing the trailing separator avoids a double backslash when the startup path is a
            ' drive root.
            CartellaDataBase = CartellaDataBase.TrimEnd("\")
            ' vado avanti di 1 livello per trovare la cartella dei db.
            CartellaDataBase = CartellaDataBase & "\Archivi"
        End If
        ' The trim also applies to a folder passed in by the caller.
        CartellaDataBase = CartellaDataBase.Trim

        If (TmpStringaDatabaseIniziale = "" Or UCase(ControlloDatabase) <> UCase(TmpNomeDatabase)) Then ' caso: nn trovato o non coincidente, va cercato e confrontato
            ControlloDatabase = ""
            'carico le stringhe che mi servono
            TmpPath = CartellaDataBase.TrimEnd("\")
            TmpStringaDatabaseIniziale = TmpPath & "\" & TmpNomeDatabase
        End If

        ' Dir returns only the file name, or an empty string when no normal file matches, so it is
        ' compared with the bare database name.
        ControlloDatabase = Dir(TmpStringaDatabaseIniziale, FileAttribute.Normal)
        If (TmpStringaDatabaseIniziale = "" Or UCase(ControlloDatabase) <> UCase(TmpNomeDatabase)) Then 'Non trovato nella cartella degli archivi
            'Vado a vedere dove si trova archivio e cartella Archivi
            If (TrovaArchivi(CartellaDataBase, TmpNomeDatabase, TestDatabase, TmpStringaDatabaseIniziale) = True) Then
                ' è stato trovato passando il ref di cartella e database.
                If (NomeDatabaseIniziale > "") Then 'individuato nome dopo archivio 
                    'ho confermato che l'archivio stipendi non è più li
                Else ' nome del database assegnato dalla ricerca
                End If
            End If
        Else 'trovato nella cartella degli archivi
        End If

        ' Read the name again, because TrovaArchivi may have replaced TmpStringaDatabaseIniziale
        ' through its ByRef argument with the file picked by the user.
        ControlloDatabase = Dir(TmpStringaDatabaseIniziale, FileAttribute.Normal)

        If (TmpStringaDatabaseIniziale = "" Or UCase(ControlloDatabase) <> UCase(TmpNomeDatabase)) Then 'Archivio non individuato ne trovato
            Msg = MsgBox("Posizione archivio " & TmpNomeDatabase & " sconosciuta", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Attenzione")
            AggiornaSettaggio = False
        Else 'individuata la posizione salvo l'informazione
            ' The caller's string is overwritten only on success; CartellaDataBase may already
            ' have been changed by the default above or by TrovaArchivi.
            StringaDatabaseIniziale = TmpStringaDatabaseIniziale

            AggiornaSettaggio = True
        End If

    End Function


    ''' <summary>
    ''' On success it sets Database to the full path and CartellaDatabase to its folder, and it
    ''' fills Archivio only when it came in empty. Cancelling the dialog returns False and changes
    ''' nothing.
    ''' </summary>
    Function TrovaArchivi(ByRef CartellaDatabase As String, ByRef Archivio As String, ByVal TipoArchivio As String, ByRef Database As String) As Boolean
        'routine che cerca la posizione dell'archivio da associare ad activedoc
        ' Se viene passato a vuoto l'archivio. viene utiizzato di default quello di Stipendi
        ' Se CartellaDatabase è vuoto viene assegnato di default quello di app.path

        Dim Filtro As String
        Dim Titolo As String
        Dim TmpApriDocumento As System.Windows.Forms.OpenFileDialog
        Dim DATABASE_SEARCH As String
        Dim TmpArchivio As String
        Dim NomeFileScelto As String
        Dim AppoggioPosizione As Short

        If Archivio = "" Then
            DATABASE_SEARCH = "ArcStip.mdb" 'caricamento della variabile di ricerca
            TmpArchivio = DATABASE_SEARCH
        Else
            TmpArchivio = Archivio
        End If

        If CartellaDatabase = "" Then 'carica cartella di default in caso di vuoto
            CartellaDatabase = System.Windows.Forms.Application.StartupPath
        End If

        TmpApriDocumento = New System.Windows.Forms.OpenFileDialog()
        Filtro = TipoArchivio
        Titolo = "Fornire la posizione del file " & TmpArchivio
        Try

            With TmpApriDocumento
                .Title = Titolo
                .Filter = Filtro
                .InitialDirectory = CartellaDatabase
                .FileName = TmpArchivio
                .Multiselect = False
                ' Default False: The dialog box return ONE Single file
                .ShowReadOnly = True
                'User can check Reaonly box: 3rd returned paramenter is TRUE
                .DefaultExt = TipoArchivio ' Default Extension
                ' Cancel or an empty file name both count as no choice.
                If (.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or .FileName = "") Then 'non ha impostato niente
                    TrovaArchivi = False
                    Exit Function
                End If
                ' verifica che il file sia quello giusto
                If VB.Right(UCase(.FileName), Len(TmpArchivio)) = UCase(TmpArchivio) Then ' dovrebbe essere giusto
                    Database = .FileName
                    NomeFileScelto = .SafeFileName
                    AppoggioPosizione = InStrRev(Database, "\") 'Cerco ultimo separatore
                    ' The folder keeps everything before the last backslash, uppercased and
                    ' without a trailing separator, e.g. "C:\Dati\ArcStip.mdb" gives position 8
                    ' and "C:\DATI".
                    CartellaDatabase = Left(UCase(.FileName), AppoggioPosizione - 1)
                    ' A name passed in by the caller is kept as it was.
                    If Archivio = "" Then ' lo valorizzo per la cartella superiore
                        Archivio = .SafeFileName
                    End If
                Else ' file non corrispondente
                    TrovaArchivi = False
                    Exit Function
                End If
            End With
            TrovaArchivi = True
        Catch ex As Exception
            ' Any exception from the dialog is shown to the user and reported as False.
            MsgBox(ex.Message, CType(MsgBoxStyle.Critical, MsgBoxStyle), "Ricerca Archivi")
            TrovaArchivi = False

        Finally
            TmpApriDocumento.Dispose()
        End Try
    End Function

    Sub ImpostaStringaPerConnessione(ByVal TipoArchivio As String, ByVal Archivio As String, ByRef StringaConnessione As String, ByVal MiaPassword As String)
        'carica stringa di connessione in base al tipo di archivio.
        'solo i tre tipi d'archivio sotto
        Dim TmpFile As String
        TmpFile = Archivio
        If UCase(TipoArchivio) = "MDB" Then
            ' The password goes between single quotes. Any type other than the three below leaves
            ' StringaConnessione untouched.
            StringaConnessione = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & TmpFile & "; Jet OLEDB:Database Password= '" & MiaPassword & "';Persist Security Info=False;"
        ElseIf UCase(TipoArchivio) = "DBF" Then
            StringaConnessione = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & TmpFile & ";Extended Properties=dBASE IV;User ID=Admin;Password=;"
        ElseIf UCase(TipoArchivio) = "XLS" Then
            StringaConnessione = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & TmpFile & ";Extended Properties= Excel 5.0;"
        End If
    End Sub
    Sub StringaConnessioneBackup(ByVal TipoArchivio As String, ByVal Archivio As String, ByRef StringaConnessione As String, ByVal MiaPassword As String)
        'carica stringa di connessione in base al tipo di archivio.
        'solo i tre tipi d'archivio sotto
        Dim TmpFile As String
        TmpFile = Archivio
        If UCase(TipoArchivio) = "XLS_8" Then
            ' Each prefix ends with a dot so that a table name can be appended directly. An
            ' unknown type leaves StringaConnessione unchanged.
            StringaConnessione = "[Excel 8.0;Database=" & TmpFile & "]."
        ElseIf UCase(TipoArchivio) = "DBF" Then
            StringaConnessione = "[dBase IV;Database=" & TmpFile & "]."
        ElseIf UCase(TipoArchivio) = "PARAD" Then
            StringaConnessione = "[Paradox 4.X;database=" & TmpFile & "]."
        End If
    End Sub

    ''' <summary>
    ''' Reads one row per column of the table. If anything fails, the error is shown and
    ''' SchemaTabella keeps the value it came in with.
    ''' </summary>
    Sub ControllaSchemaTabella(ByVal Connessione As String, ByVal Tabella As String, ByRef SchemaTabella As DataTable)
        'cerco di leggermi la scema della tabella trasmessa

        Dim db As String 'variabili di appoggio
        Dim Query As String
        Dim Conn As OleDbConnection
        Dim odrComando As OleDbCommand
        Dim TmpSchemaTabella As OleDbDataReader

        db = Connessione
        ' The table name is concatenated as given, so a name with spaces or reserved words must
        ' arrive already bracketed.
        Query = "SELECT * FROM " & Tabella

        Conn = New OleDbConnection(db)
        Try
            'Faccio la lettura dei campi - specifco l'esistenza del campo nella tabella
            Conn.Open()
            odrComando = New OleDbCommand(Query, Conn)

            TmpSchemaTabella = odrComando.ExecuteReader()
            SchemaTabella = TmpSchemaTabella.GetSchemaTable()
            ' The reader is closed before the connection is closed in Finally.
            TmpSchemaTabella.Close()
        Catch Ex1 As Exception
            'un errore di questo genere mi ferma il thread
            MsgBox(Ex1.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "General Error")
        Finally 'QUesta viene eseguita sempre
            ' This also runs when Open failed. Closing a connection that never opened raises no
            ' error.
            Conn.Close()
        End Try
    End Sub

End Module
