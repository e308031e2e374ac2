Option Explicit On 
Option Strict Off
Imports System.Data.SqlClient

Module VbGestione_Archivi_Dipende

	''' <summary>
	''' Holds the database copy of Anagrafe that GetCurrentRowInDB fills during a conflict and
	''' ProcessaLaRisposta merges back.
	''' </summary>
	Private TempAnagrafeDataTable As DtsArchivi.AnagrafeDataTable = New DtsArchivi.AnagrafeDataTable

    ''' <summary>Legge i dati dell'impiegato, se non lo trova ritorna un errore</summary>
    Friend Function LeggeBdsDipende(ByVal _CodiceDipende As String) As Boolean

        'True carica i dati

        'Controlla se  esiste l'errore da gestire
        On Error Resume Next

        'Esamina se il codice lavoratore è dichiarato
        If _CodiceDipende = "" Then
            MsgBox("Errore: Impossibile caricare i dati, codice non fornito", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If

        'Controlla se ci sono dati in memoria
        If DsArchivi.Tables("Anagrafe").Rows.Count = 0 Then
            MsgBar("Errore: Impossibile caricare i dati, nessun dato in memoria 00")
            Return False
        End If


        'Posiziona il cursore al codice immesso
        Dim Posizione As Integer = BdsAnagrafe.Find("CodiceLavoratore", _CodiceDipende)
        If Posizione <= -1 Then
            MsgBar("Errore: Impossibile caricare i dati, codice non presente  01")
            Return False
        End If
        ' Every BdsAnagrafe.Current read below depends on this position. Moving the position
        ' before those reads loads another employee's data.
        BdsAnagrafe.Position = Posizione

        '======================================
        'DATI CARRIERA
        '======================================

        'Questo è il punto cruciale del database.

        'Tutta la gestione di carriera avviene con l'istanza di classe ClsDipende
        ' che viene caricata nel modo seguente, purtroppo in un modo non molto piacevole
        ' ma con il tempo forse sarà possibile rivederla.


        'Cancelliamo l' istanza in memoria

        'Setta il filtro delle tabelle al codice voluto
		Dim stringaFiltro As String =  "CodiceLavoratore = '" & _CodiceDipende & "'" ' codice dipendente tra apici

		'Cancella classe carriera
		C_Anagrafe = Nothing		'in questo modo si dispone un nuovo schema di memoria 

        'cancella i dati
		DsServizi.Clear()
        DsCalcoliRuolo.Clear()
		C_Servizi_Prestati.AzzeraTabelleInterne()

        ' Cancella i dati interni di servizi Prestati
		C_Servizi_Prestati.AzzeraTabelleInterne()

		'crea una nuova CLasse carriera in memoria vuota
		C_Anagrafe = New ClsAnagrafe

		'Filtra le tabelle
		BdsDati_Utili.Filter = Nothing
		' From here on, the bound sources show only this employee's rows.
		BdsDati_Utili.Filter = stringaFiltro
		BdsServiziPreruolo.Filter = Nothing
		BdsServiziPreruolo.Filter = stringaFiltro
		DvResServiziPreruolo.RowFilter = Nothing
		DvResServiziPreruolo.RowFilter = stringaFiltro

		'carica l'anagrafica sulla classe carriera C_Anagrafe
		C_Anagrafe.CodiceDipende = BdsAnagrafe.Current("CodiceLavoratore").ToString
		C_Anagrafe.Cognome = BdsAnagrafe.Current("Cognome").ToString
		C_Anagrafe.Nome = BdsAnagrafe.Current("Nome").ToString
		C_Anagrafe.DataNascitaP(True) = BdsAnagrafe.Current("Datanascita")
		C_Anagrafe.Sesso = BdsAnagrafe.Current("Sesso")

		' With On Error Resume Next in force, an assignment that fails here, for instance on a
		' null column, is skipped and the load goes on. The guarded assignments for the same three
		' fields further down set them again only when the column holds a value.
		C_Anagrafe.Carriera.DatiPreruolo.Anni = BdsAnagrafe.Current("AnniPreruolo")
		C_Anagrafe.Carriera.DatiPreruolo.Mesi = BdsAnagrafe.Current("MesiPreruolo")
		C_Anagrafe.Carriera.DatiPreruolo.Giorni = BdsAnagrafe.Current("GiorniPreruolo")

		If Not BdsAnagrafe.Current.IsNull("CodicecomuneNasc") Then
			C_Anagrafe.CodiceComuneNasc = BdsAnagrafe.Current("CodicecomuneNasc").ToString
		End If


		If Not BdsAnagrafe.Current.IsNull("DataImmissioneGiuridica") Then
			Dim DataImmissioneGiuridica As Date = CDate(BdsAnagrafe.Current.Item("DataImmissioneGiuridica"))
			C_Anagrafe.DataImmissioneGiuridicaP = DataImmissioneGiuridica.ToShortDateString
		End If

		If Not BdsAnagrafe.Current.IsNull("DataImmissioneEconomica") Then
			Dim DataImmissioneEconomica As Date = CDate(BdsAnagrafe.Current("DataImmissioneEconomica"))
			C_Anagrafe.DataImmissioneEconomicaP = DataImmissioneEconomica.ToShortDateString
		End If

		If Not BdsAnagrafe.Current.IsNull("DataConfermaInRuolo") Then
			Dim DataConfermaRuolo As Date = CDate(BdsAnagrafe.Current("DataConfermaInRuolo"))
			C_Anagrafe.DataConfermaInRuoloInseritaP(False) = DataConfermaRuolo.ToShortDateString
		End If

		If Not BdsAnagrafe.Current.IsNull("GiorniPreruolo") Then
			C_Anagrafe.Carriera.DatiPreruolo.Giorni = Str(BdsAnagrafe.Current("GiorniPreruolo").ToString)
		End If

		If Not BdsAnagrafe.Current.IsNull("MesiPreruolo") Then
			C_Anagrafe.Carriera.DatiPreruolo.Mesi = Str(BdsAnagrafe.Current("MesiPreruolo").ToString)
		End If

		If Not BdsAnagrafe.Current.IsNull("AnniPreruolo") Then
			C_Anagrafe.Carriera.DatiPreruolo.Anni = Str(BdsAnagrafe.Current("AnniPreruolo").ToString)
		End If

		If Not BdsAnagrafe.Current.IsNull("CodiceMansioneImmissione") Then
			C_Anagrafe.CodiceMansioneRicostruzione = BdsAnagrafe.Current("CodiceMansioneImmissione").ToString
		End If


		If Not BdsAnagrafe.Current.IsNull("CKOrfanoDiGuerra") Then
			C_Anagrafe.OrfanoGuerra = CBool(BdsAnagrafe.Current("CKOrfanoDiGuerra"))
		End If


		If Not BdsAnagrafe.Current.IsNull("MeseCalcolo") Then
			C_Anagrafe.MeseCalcoloStipendio = BdsAnagrafe.Current("MeseCalcolo")
		End If

		If Not BdsAnagrafe.Current.IsNull("AnnoCalcolo") And BdsAnagrafe.Current("AnnoCalcolo") > 1980 Then
			C_Anagrafe.AnnoCalcoloStipendio = BdsAnagrafe.Current("AnnoCalcolo")
		End If


		'Carica le date di carriera 
		For Each DatiTabella As DataRow In DsArchivi.DateCarriera.Select(stringaFiltro)
			' Only motivation codes 201, 202 and 203 are used, and rows with any other code are
			' ignored. When several rows share a code, the last one returned by Select wins.
			Dim DataCorrenteDb As Date = CDate(DatiTabella("DataCorrente"))

			' Look alla motivazione
			Select Case DatiTabella("Codicemotivazione")

				Case 201
					'Data dell'inizio del possesso titolo elementare
					C_Anagrafe.DataInizioPossessoTitoloElementareP =  DataCorrenteDb.ToShortDateString

				Case 202
					'Data dell'inizio del possesso titolo superiore
					C_Anagrafe.DataInizioPossessoTitoloSuperioreP =  DataCorrenteDb.ToShortDateString


				Case 203

					'Indica la data che ha originato la Ricostruzione carriera preruolo
					C_Anagrafe.CkRicostruzioneCarrieraPreruolo = True
					'Data del calcolo della ricostruzione
					C_Anagrafe.DataCalcoloRicostruzioneCarrieraP = DataCorrenteDb.ToShortDateString
					' CodiceMansioneRicostruzione was already set from CodiceMansioneImmissione. A
					' 203 row replaces it with the row's own CodiceMansione.
					C_Anagrafe.CodiceMansioneRicostruzione = DatiTabella("CodiceMansione")

					'E' una richiesta di calcolo per ricostruzione
					C_Anagrafe.Carriera.CKRichiestaCalcoloRicostruzioneCarriera = True
					'la data di richiesta
					C_Anagrafe.DataRichiestaRicostruzioneCarrieraP(False) = DataCorrenteDb.ToShortDateString

			End Select
		Next

		'INFORMAZIONI: Da qui fino a fine procedura non tocca al caricamento dell la carriera
		'interviene solo se non è possibile ricavare le date caricate dalle tabelle precedenti
		'Operazione che non dovrebbe avvenire in quanto i dati che si trovano sulle tabelle 
		'del database dovrebbero essere già corretti. 

		'Codice di possesso del titolo elementare

		AggiornaPossessoTitolo_Dipende(C_Anagrafe.CodiceDipende)

		' Gestione dei servizi

		' Controlla il codice inserito eliminando le date non corrette
		ControllaDateInserite_Servizi(C_Anagrafe.CodiceDipende)
		' Elimina le date detratte in linea con gli anni di servizio offerti
		ControllaDateDetratte_Servizi(C_Anagrafe.CodiceDipende)

		'Carica i dati per il calcolo del preruolo Operazione che richiede
		' La carriera in memoria caricata con le date del preruolo indicate
		C_Servizi_Prestati.DataPossessoTitoloMedia = C_Anagrafe.Carriera.DataInizioPossessoTitoloSuperiore
		' Calcola uses these title dates, so they are copied only after the DateCarriera loop has
		' set them. The two service checks above also run first, so deducted rows are compared
		' with preruolo rows already cleared of out-of-year periods.
		C_Servizi_Prestati.DataPossessoTitoloElementare = C_Anagrafe.Carriera.DataInizioPossessoTitoloElementare

		'Il Calcolo viene fatto e resituita la data timited che consente
		'il salvataggio True  e delle date non conformi ai limiti è False
		C_Servizi_Prestati.CodiceDipende = C_Anagrafe.CodiceDipende

		' A failed calculation only writes DatoErrore to the message bar; the load still returns
		' True.
		If Not (C_Servizi_Prestati.Calcola(1900)) Then
			MsgBar(C_Servizi_Prestati.DatoErrore)
		End If

		C_DatiUtili.CodiceDipende = C_Anagrafe.CodiceDipende

		C_DatiUtili.CalcolaDatiUtili(1900)


		' Once the code is found, the result is True, even if steps above were skipped under On
		' Error Resume Next or reported errors.
		Return True
End Function

	''' <summary>
	''' Controlla che il codice in input sia presente in tabella
	''' </summary>
	''' <param name="Codice"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Friend Function ControllaMemorizzazioneCodice(ByVal Codice As String) As Boolean
		' An empty code shows a message and returns False, the same result as a code that is not
		' found.
		If Codice = "" Then
			MsgBox("Nessun codice lavoratore, impossibile continuare", vbCritical, "Attenzione")
			Return False
		End If

		'Carica la riga con il codice dipendente
		Dim RigaLavoratore As DataRow = DsArchivi.Tables("Anagrafe").Rows.Find(Codice)
		If RigaLavoratore IsNot Nothing Then
			'Trovata sulla tabella dei dipendenti in memoria
			Return True
		Else
			Return False
		End If

	End Function

	''' <summary>
	''' Salva l'anagrafica, ritorna True  or False
	''' </summary>
	''' <param name="CodiceDaSalvare">Il codice da memorizzare</param>
	''' <returns></returns>
	Friend Function SalvaAnagrafe(ByVal CodiceDaSalvare As String, Optional ByVal CodicePrecedente As String = "", Optional ByRef FlagSovraScrivi As Boolean = True) As Boolean

		Dim DataDiSistema As Date = CDate(Date.Now.ToShortDateString)

		If CodiceDaSalvare = "" Then
			MsgBox("Impossibile salvare senza un codice valido",
				   vbExclamation, "Errore in salvataggio")
			Return False
		End If

		'Il Cognome è fondametale
		If C_Anagrafe.Cognome = "" And CodiceDaSalvare <> "NESSUNO" Then
			MsgBox("E' necessario fornire il Cognome", vbCritical, "Attenzione")
			MsgBar("Dato non memorizzato")
			Return False
		End If

		'Si parte
		MsgBar("Salvataggio dati")

		' Cerca il codice da sovrascrivere
		Try

			' The lookup uses CodicePrecedente, not CodiceDaSalvare. With FlagSovraScrivi True the
			' existing row is loaded under the new code, which renames the record; with False it
			' keeps CodicePrecedente. FlagSovraScrivi is ByRef but is never changed here.
			Dim DR As DataRow = DsArchivi.Tables("Anagrafe").Rows.Find(CodicePrecedente)
			If DR IsNot Nothing Then
				'Campo trovato senza data

				If FlagSovraScrivi = True Then
					'Nel caso vada caricato come codice quello vecchio se lo sovrascrive
					If CaricaDati(DR, CodiceDaSalvare) = False Then
						MsgBar("Errore: Dati non salvati")
						Return False
					End If
				Else
					If CaricaDati(DR, CodicePrecedente) = False Then
						MsgBar("Errore: Dati non salvati")
						Return False
					End If

				End If

			Else
				' Non trovato è tutto nuovo
				Dim Riga As DataRow = DsArchivi.Tables("Anagrafe").NewRow
				CaricaDati(Riga, CodiceDaSalvare)
				DsArchivi.Tables("Anagrafe").Rows.Add(Riga)
			End If

		Catch ex As Exception
			'È saltato fuori un errore, qualunque sia lo segnala
			MostraErrore(ex, "Errore in salvataggio")
			'File non salvato
			Return False
		End Try


		Try
			Try
				' The connection is opened only if closed, but the Finally always closes it, so it
				' ends closed even when it was open on entry.
				If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

				'Deve salvare le tabelle 
				DaAnagrafe.Update(DsArchivi.Anagrafe)

				' AcceptChanges on the whole dataset marks pending edits in every table as
				' unchanged. A later Update of another table will not send those edits.
				DsArchivi.AcceptChanges()		' accetta tutte le modifiche
			Catch Cx As DBConcurrencyException
				Dim rc As System.Windows.Forms.DialogResult

				' CreaMessaggio refills TempAnagrafeDataTable from the database through
				' GetCurrentRowInDB, and ProcessaLaRisposta merges that same table. The message
				' must therefore be built before the answer is processed.
				rc = MessageBox.Show(CreaMessaggio(CType(Cx.Row, DtsArchivi.AnagrafeRow)), _
				"Errore di Concorrenza ", MessageBoxButtons.YesNo)
				ProcessaLaRisposta(rc)
				If rc = System.Windows.Forms.DialogResult.No Then Return False

			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio")
				Return False

			End Try
		Finally
			CnArcDip.Close()
		End Try

		' The in-memory code and status bar panel 2 change only after the update path, which a
		' concurrency conflict answered Yes also reaches.
		C_Anagrafe.CodiceDipende = CodiceDaSalvare '24.3.0
		MdiInizio.BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende

		Return True

	End Function

	''' <summary>
	''' Questa procedura serve per salvare l'annagrafica fare la copia
	''' </summary>
	''' <param name="CodiceDaSalvare"></param>
	''' <param name="CodicePrecedente"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Friend Function Salva_Con_Nome(ByVal CodiceDaSalvare As String, ByVal CodicePrecedente As String) As Boolean

		Dim DataDiSistema As Date = CDate(Date.Now.ToShortDateString)

		'Controllo lunghezza codice
		If CodiceDaSalvare.Length <> 7 Then
			MsgBox("Il nuovo codice è errato:  Impossibile salvare ",
				  vbExclamation, "Errore in salvataggio - Cambio Codice")
			Return False
		End If

		'Controllo lunghezza codice precedente
		If CodicePrecedente.Length <= 0 Then
			MsgBox("Il codice iniziale è errato - Impossibile salvare ",
				   vbExclamation, "Errore in salvataggio  - Cambio Codice")
			Return False
		End If

		'controllo esistenza codice da salvare
		If ControllaMemorizzazioneCodice(CodiceDaSalvare) = True Then
			MsgBox("Il nuovo codice è presente  - Impossibile salvare ",
				   vbExclamation, "Errore in salvataggio  - Cambio Codice")
			Return False
		End If
		'Controllo che il codice precedente sia in archivio
		If ControllaMemorizzazioneCodice(CodicePrecedente) = False Then
			MsgBox("Il codice presedente non è in memoria  - Impossibile salvare ",
				   vbExclamation, "Errore in salvataggio  - Cambio Codice")
			Return False
		End If

		' Cerca i dati da copiare
		Try

			Dim DR As DataRow = DsArchivi.Tables("Anagrafe").Rows.Find(CodicePrecedente)
			' Crea una nuova riga di dati
			Dim Riga As DataRow = DsArchivi.Tables("Anagrafe").NewRow
			' The old Anagrafe row is left in place, so this is a copy, not a rename. The new row
			' is filled by CaricaDati under the new code.
			CaricaDati(Riga, CodiceDaSalvare)
			DsArchivi.Tables("Anagrafe").Rows.Add(Riga)

		Catch ex As Exception
			'È saltato fuori un errore, qualunque sia lo segnala
			MostraErrore(ex, "Errore in salvataggio")
			'File non salvato
			Return False
		End Try


		Try
			Try
				If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

				'Deve salvare le tabelle 
				DaAnagrafe.Update(DsArchivi.Anagrafe)
				DsArchivi.AcceptChanges()		' accetta tutte le modifiche

			Catch Cx As DBConcurrencyException
				Dim rc As System.Windows.Forms.DialogResult

				rc = MessageBox.Show(CreaMessaggio(CType(Cx.Row, DtsArchivi.AnagrafeRow)), _
				"Errore di Concorrenza ", MessageBoxButtons.YesNo)
				ProcessaLaRisposta(rc)
				If rc = System.Windows.Forms.DialogResult.No Then Return False

			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio")
				Return False

			End Try
		Finally
			CnArcDip.Close()
		End Try

		' Adesso deve copiare i dipendenti 
		' Cerca i dati da copiare

		'Setta il filtro
		Dim stringaFiltro As String = "CodiceLavoratore like '" & CodicePrecedente.ToUpper & "'" ' codice dipendente tra apici

		'Aggiunge le tabelle una per una
		Dim ListaTabelle() As String = {"ServiziDetratti", "DateCarriera", "DatiUtili", "ServiziPreruolo"}
		Dim Conta As Integer = ListaTabelle.Count - 1
		For c As Integer = 0 To Conta 'Tabelle
			'Legge il nome della tabella
			Dim NomeTabella As String = ListaTabelle(c)

			' Select returns a fixed array, so the rows added inside the loop are not visited
			' again.
			For Each rigatro As DataRow In DsArchivi.Tables(NomeTabella).Select(stringaFiltro)

				Dim Riga As DataRow = DsArchivi.Tables(NomeTabella).NewRow
				CaricaRiga(DsArchivi.Tables(NomeTabella), rigatro, Riga)
				' CaricaRiga copies the old row first, so the code column is overwritten
				' afterwards.
				Riga.Item("CodiceLavoratore") = CodiceDaSalvare

				DsArchivi.Tables(NomeTabella).Rows.Add(Riga)

			Next 'righe delle tabelle

		Next 'Le tabelle

		'Salva le tabelle
		Try
			Try
				' Open is unconditional and relies on the Finally above having closed the
				' connection; opening an open connection throws.
				CnArcDip.Open()
				DaServiziDetratti.Update(DsArchivi.ServiziDetratti)
				DaServiziPreRuolo.Update(DsArchivi.ServiziPreruolo)
				DaDatiUtili.Update(DsArchivi.DatiUtili)
				DaDateCarriera.Update(DsArchivi.DateCarriera)
				' If one update fails, the tables before it are already in the database, while the
				' rest keep their added rows pending in memory.
				DsArchivi.AcceptChanges()		' accetta tutte le modifiche

			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio")
				'File non salvato
				Return False

			End Try
		Finally
			CnArcDip.Close()
		End Try


		'Carica il nuovo codice in memoria
		C_Anagrafe.CodiceDipende = CodiceDaSalvare '24.3.0
		MdiInizio.BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende

		Return True

	End Function


	''' <summary>
	''' Memorizza in modo definitivo i dati richiesti
	''' </summary>
	''' <returns></returns>
	Private Function AggiornaDataBase() As Boolean

		Try
			Try
				If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

				DaAnagrafe.Update(DsArchivi.Anagrafe)
				DsArchivi.AcceptChanges()

			Catch Cx As DBConcurrencyException
				Dim rc As System.Windows.Forms.DialogResult

				rc = MessageBox.Show(CreaMessaggio(CType(Cx.Row, DtsArchivi.AnagrafeRow)), _
				"Eccezione di concorrenza", MessageBoxButtons.YesNo)
				' This method is itself called from ProcessaLaRisposta. A new conflict here asks
				' the user again, and this repeats until an update goes through, the user answers
				' No, or another error returns False.
				ProcessaLaRisposta(rc)


			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio")
				Return False
			End Try
		Finally
			CnArcDip.Close()
		End Try

		Return True

	End Function

	''' <summary>
	''' ProcessaLaRisposta
	''' </summary>
	''' <param name="Risposta"></param>
	''' <remarks></remarks>
	Private Sub ProcessaLaRisposta(ByVal Risposta As System.Windows.Forms.DialogResult)

		Select Case Risposta
			' Yes: Merge with preserveChanges True keeps the edited current values and takes the
			' database values as the originals. The repeated update then no longer conflicts, and
			' it writes the proposed data.
			Case System.Windows.Forms.DialogResult.Yes
				'User wants Current AnagrafeRow. Scrive la riga dal Database sul file caricato
				DsArchivi.Anagrafe.Merge(TempAnagrafeDataTable, True)
				'poi salva i dati 
				AggiornaDataBase()


			' No: Merge without preserveChanges overwrites the in-memory edits with the database
			' values, for every row in the temporary table and not just the conflicting one.
			' Nothing is written.
			Case System.Windows.Forms.DialogResult.No
				' User wants RowWithProposedChanges. Salva i dati di tempAnagrafe
				DsArchivi.Anagrafe.Merge(TempAnagrafeDataTable)
				MsgBox("Salvataggioi cancellato")
		End Select

	End Sub

	''' <summary>
	''' CreaMessaggio per notificare la concorrenza
	''' </summary>
	''' <param name="cr"></param>
	''' <returns></returns>
	Private Function CreaMessaggio(ByVal cr As DtsArchivi.AnagrafeRow) As String
		'Crea una stringa che permette di confrontare i valori se diversi
		Return "Database: " & GetRowData(GetCurrentRowInDB(cr), _
				DataRowVersion.Default) & vbCrLf & _
			   "Originale: " & GetRowData(cr, _
			   DataRowVersion.Original) & vbCrLf & _
			   "Proposto: " & GetRowData(cr, _
			   DataRowVersion.Current) & vbCrLf & _
			   "Vuoi aggiornare l'archivio con i dati proposti?"

	End Function

	''' <summary>
	''' GetRowData
	''' </summary>
	''' <param name="custRow"></param>
	''' <param name="RowVersion"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Private Function GetRowData(ByVal custRow As DtsArchivi.AnagrafeRow, ByVal RowVersion As DataRowVersion) As String
		Dim buffer As String = ""

		' A NullReferenceException, raised when custRow is Nothing, ends the loop quietly with
		' whatever was collected. Asking for the Original version of a newly added row fails and
		' is reported through MostraErrore.
		Try
			' Dimesione della riga, notare il -1 perche parte dallo zero
			For x As Integer = 0 To custRow.ItemArray.Length - 1
				' Each value is followed by a space. A DBNull prints as an empty string, so two
				' spaces in a row mark a null field.
				buffer = buffer & custRow(x, RowVersion).ToString & " "
			Next

		Catch ex As NullReferenceException
			'Finita la riga
		Catch ex As Exception
			MostraErrore(ex, "Trova riga con errore")
		End Try

		Return buffer

	End Function

	''' <summary>Restituisce la riga con l'errore di concorrenza </summary>
	''' <param name="RowWithError">Il nome della riga</param>
	''' <returns>Il nome della riga nel database</returns>
	Private Function GetCurrentRowInDB(ByVal RowWithError As DtsArchivi.AnagrafeRow) As DtsArchivi.AnagrafeRow

		' Fill does not clear the table first. Because the table has a primary key, rows already
		' present are refreshed by CodiceLavoratore and new ones are added, so repeated conflicts
		' reuse the same table.
		DaAnagrafe.Fill(TempAnagrafeDataTable)
		' If the row has been deleted in the database, this returns Nothing. GetRowData then hits
		' a NullReferenceException and swallows it, leaving the Database line empty.
		Dim cr As DtsArchivi.AnagrafeRow = TempAnagrafeDataTable.FindByCodiceLavoratore(RowWithError.CodiceLavoratore)
		Return cr

	End Function

	''' <summary>
	''' Carica il nome del dipendente memorizzato all'uscita del programma
	''' </summary>
	''' <remarks>I dati devono essere in memoria in quanto li ha presi dalla tabella associata</remarks>
	Friend Sub CaricaDipendeIniziale()

		'' Carica il codice precedente
		If CodiceDipendeSalvatoInUscita = "" Then Exit Sub

		' NESSUNO marks the backup record; any other saved code is simply reloaded.
		If CodiceDipendeSalvatoInUscita.ToUpper <> "NESSUNO" Then
			LeggeBdsDipende(CodiceDipendeSalvatoInUscita)
		Else
			'Controlla che il dipendente sia in memoria
			Dim Dr As DataRow
			Dr = DsArchivi.Tables("Anagrafe").Rows.Find("NESSUNO")
			If Dr IsNot Nothing Then
				'Sembra che sia trovato richiede conferma

				Dim RC As String
				' The answer passes through Integer and String before the comparison with vbYes,
				' and its value survives both conversions.
				RC = CInt(MsgBox("Trovati dati di Backup, li cancello",
				   MsgBoxStyle.YesNo, "Attenzione"))

				If CDbl(RC) = vbYes Then
					' Yes deletes the backup in memory and in the database; No loads it as the
					' current employee. Without a NESSUNO row, nothing is loaded.
					CancellaDipende("NESSUNO")
					DsArchivi.AcceptChanges()
				Else
					LeggeBdsDipende("NESSUNO")
				End If
			End If
			Exit Sub

		End If

	End Sub

	''' <summary>
	''' Cancella il lavoratore con l'indice passato
	''' </summary>
	''' <param name="Codice"></param>
	''' <returns></returns>
	Friend Function CancellaDipende(ByVal Codice As String) As Boolean

		' Cerca il codice da cancellare che deve esistere 
		Dim stringaFiltro = "CodiceLavoratore like '" & Codice.ToUpper & "'" ' codice dipendente tra apici

		' cancella la tabella anagrafe
		Dim RigheDaCancellare() As DataRow = DsArchivi.Tables("Anagrafe").Select(stringaFiltro)
		' Only Anagrafe rows are deleted here; rows with the same code in other tables stay in the
		' dataset.
		If RigheDaCancellare.Length > 0 Then
			For Each RigaDaCancellare As DataRow In RigheDaCancellare
				'cancella la riga 
				RigaDaCancellare.Delete()
			Next

			'Cancella sul database
			Try
				' Open is unconditional, so calling this with the connection already open lands in
				' the general catch and returns False.
				CnArcDip.Open()
				DaAnagrafe.Update(DsArchivi, "Anagrafe")
				DsArchivi.AcceptChanges()
				Return True

			Catch ex As System.Data.DBConcurrencyException
				' After a conflict, the message is shown and the result is False.
				Dim builder As String = "Concurrency violation" & vbCrLf
				builder &= ex.Row(0)

				System.Windows.Forms.MessageBox.Show(builder)
				Return False
			Catch ex As Exception
				MostraErrore(ex, "Errore in cancella")
				Return False
			Finally
				CnArcDip.Close()
			End Try

		End If

		' The result is also True when no row matches the code.
		Return True

	End Function

	''' <summary>
	''' Salva l'anagrafica, ritorna True  or False
	''' </summary>
	''' <param name="CodiceDaSalvare">Il codice da memorizzare</param>
	''' <param name="CodiceDaSovrascrivere">Il codice da sovrascrivere, non usato per adesso che deve essere gestito al momento della richiesta di salvataggio</param>
	Friend Function SalvaDipende_Vecchia_Routine(ByVal CodiceDaSalvare As String, ByVal CodiceDaSovrascrivere As String,
										Optional ByVal FlagSalvaConNome As Integer = 0) As Boolean

		Dim DataDiSistema As Date = CDate(Date.Now.ToShortDateString)

		If CodiceDaSalvare = "" Then
			MsgBox("Impossibile salvare: manca il codice di salvataggio",
				   vbExclamation, "Errore in salvataggio")
			Return False
		End If

		' NESSUNO has seven characters and passes this check.
		If CodiceDaSalvare.Length <> 7 Then
			MsgBox("Impossibile salvare: il codice ha lunghezza errata, deve essere composto da 7 casatteri",
				   vbExclamation, "Errore in salvataggio")
			Return False
		End If

		'E passato il codice, controlla il nome anagrafico
		If C_Anagrafe.Cognome = "" And CodiceDaSalvare <> "NESSUNO" Then
			MsgBox("E' necessario fornire il Cognome", vbCritical, "Attenzione")
			MsgBar("Dato non memorizzato")
			Return False
		End If

		MsgBar("Salvataggio dati")

		' Cerca il codice da sovrascrivere se il codice è nessuno lo carica così com'è
		Dim Codice As String = CodiceDaSalvare
		' When the target is NESSUNO, the backup row is the one found, and its content is saved
		' under CodiceDaSalvare.
		If CodiceDaSovrascrivere = "NESSUNO" Then Codice = CodiceDaSovrascrivere

		Try

			Dim DR As DataRow = DsArchivi.Tables("Anagrafe").Rows.Find(Codice)
			' Both conditions are evaluated. A nonzero FlagSalvaConNome always adds a new row,
			' even when the code exists.
			If DR IsNot Nothing And FlagSalvaConNome = 0 Then
				'Campo trovato senza data

				'Nel caso vada caricato come codice quello vecchio se lo sovrascrive
				If CaricaDati(DR, CodiceDaSalvare) = False Then
					Return False
				End If
			Else
				Dim Riga As DataRow = DsArchivi.Tables("Anagrafe").NewRow
				Riga.Item("CodiceLavoratore") = UCase(Codice)
				CaricaDati(Riga, CodiceDaSalvare)
				DsArchivi.Tables("Anagrafe").Rows.Add(Riga)
			End If

		Catch ex As Exception
			MostraErrore(ex, "Errore in salvataggio")
			Return False
		End Try


		Try
			Try
				If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

				DaAnagrafe.Update(DsArchivi, "Anagrafe")


			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio" & ex.StackTrace)
				Return False
			End Try
		Finally
			CnArcDip.Close()
		End Try

		MsgBar("")

		' The same code, or no code to overwrite, is a plain save.
		If CodiceDaSovrascrivere = CodiceDaSalvare Or CodiceDaSovrascrivere = "" Then
			'Dato salvato
			DsArchivi.AcceptChanges()
			Return True
		Else

			' Esamina Se il codice da sovrascrivere è nessuno
			Dim CodiceDaSovrascriver As String = CodiceDaSovrascrivere
			Dim stringaFiltro = "CodiceLavoratore like '" & CodiceDaSovrascriver & "'" ' codice dipendente tra apici

			' Once its data is saved under the new code, the NESSUNO backup record is deleted.
			If CodiceDaSovrascriver = "NESSUNO" Then
				CancellaDipende("NESSUNO")
				DsArchivi.AcceptChanges()

			Else

				'Aggiunge le righe e poi salva il database
				'-----------------------------------------
				Dim Conta As Integer
				Dim RigheDaCopiare() As DataRow
				Dim NuovaRiga As DataRow


				' servizi di ruolo
				RigheDaCopiare = DsArchivi.Tables("ServiziRuolo").Select(stringaFiltro)
				For Conta = 0 To RigheDaCopiare.Length - 1
					Dim OldRow As DataRow = RigheDaCopiare(Conta)
					NuovaRiga = DsArchivi.Tables("ServiziRuolo").NewRow
					CaricaRiga(DsArchivi.Tables("ServiziRuolo"), OldRow, NuovaRiga)
					NuovaRiga.Item("CodiceLavoratore") = CodiceDaSalvare
					DsArchivi.Tables("ServiziRuolo").Rows.Add(NuovaRiga)
				Next

				RigheDaCopiare = DsArchivi.Tables("ServiziPreRuolo").Select(stringaFiltro)
				For Conta = 0 To RigheDaCopiare.Length - 1
					Dim OldRow As DataRow = RigheDaCopiare(Conta)
					NuovaRiga = DsArchivi.Tables("ServiziPreRuolo").NewRow
					CaricaRiga(DsArchivi.Tables("ServiziPreRuolo"), OldRow, NuovaRiga)
					NuovaRiga.Item("CodiceLavoratore") = CodiceDaSalvare
					DsArchivi.Tables("ServiziPreRuolo").Rows.Add(NuovaRiga)
				Next

				RigheDaCopiare = DsArchivi.Tables("DatiPeriodiPensione").Select(stringaFiltro)
				For Conta = 0 To RigheDaCopiare.Length - 1
					Dim OldRow As DataRow = RigheDaCopiare(Conta)
					NuovaRiga = DsArchivi.Tables("DatiPeriodiPensione").NewRow
					CaricaRiga(DsArchivi.Tables("DatiPeriodiPensione"), OldRow, NuovaRiga)
					NuovaRiga.Item("CodiceLavoratore") = CodiceDaSalvare
					DsArchivi.Tables("DatiPeriodiPensione").Rows.Add(NuovaRiga)
				Next

				For Each RigaCompenso As DataRow In DsArchivi.Tables("CompensiMensiliTotali").Select(stringaFiltro)

					Dim NuovaRigaDati As DataRow = DsArchivi.Tables("CompensiMensiliTotali").NewRow
					CaricaRiga(DsArchivi.Tables("CompensiMensiliTotali"), RigaCompenso, NuovaRigaDati)
					NuovaRigaDati("CodiceLavoratore") = CodiceDaSalvare
					DsArchivi.Tables("CompensiMensiliTotali").Rows.Add(NuovaRigaDati)

				Next

				'voci di stipendio deve essere gestita come per i servizi detratti e per i servizi preruolo
				'ma prima va aggiunta la tabella alla struttura ed alla memoria


				Try
					CnArcDip.Open()
					DaAnagrafe.Update(DsArchivi, "Anagrafe")

					DaServiziRuolo.Update(DsArchivi, "ServiziRuolo")
					DaServiziPreRuolo.Update(DsArchivi, "ServiziPreRuolo")
					DaDatiPeriodiPensione.Update(DsArchivi, "DatiPeriodiPensione")
					DaCompensiMensiliTotali.Update(DsArchivi, "CompensiMensiliTotali")
				Catch ex As Exception
					MostraErrore(ex, "Errore in salvataggio")
					Return False
				Finally
					CnArcDip.Close()
				End Try

			End If

			C_Anagrafe.CodiceDipende = CodiceDaSalvare '24.3.0
			MdiInizio.BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende

			DsArchivi.AcceptChanges()
			Return True
		End If

	End Function


	''' <summary>Aggiorna il flag della possessotitolo del database in memoria dei servizi e dei dati Utili<br/>
	''' La possibilità di farlo sulle tabelle in memori è ancora oggi un mistero ma sembra funzionare<br/>
	''' Se poi questo non funzionasse rimarrebbe comunque aggiornato sulla successiva lettura dei dati dal database
	''' </summary>
	Private Sub AggiornaPossessoTitolo_Dipende(ByVal _Codice As String)

		' Inizializza le variabili
		Dim DataSuperiore As Date = Date.MaxValue
		' Date.MaxValue means no date was found. No start date can reach it, so the flag stays
		' False for that group of mansioni.
		Dim DataInferiore As Date = Date.MaxValue

		Try

			'Controlla il date Titolo di studio media
			Dim Righe() As DataRow = DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '201'")
			If Righe.Length > 0 Then
				' The 201 date is compared with mansioni 25 and 26 below, and the 202 date with
				' mansioni 27 and 28.
				DataSuperiore = CDate(Righe(0)("Datacorrente"))
			End If

			'Controlla il date Titolo di studio media
			Righe = DsArchivi.DateCarriera.Select("CodiceLavoratore ='" & C_Anagrafe.CodiceDipende & "' and CodiceMOtivazione = '202'")
			If Righe.Length > 0 Then
				DataInferiore = CDate(Righe(0)("Datacorrente"))
			End If


		Catch ex As Exception
			MostraErrore(ex, "Errore in  Possesso Titolo Ricerca Date")
		End Try


		Try
			'Carica le date inserite, questo gestisce le copie ed i rinominazioni
			' di nomi
			' Aggiorna lo stato del possesso titolo di studio
			' deve avere come codice carriera 26, 27 non importa la data

			Dim RigheServiziInseriti() As DataRow = DsArchivi.DatiUtili.Select("codicelavoratore = '" & _Codice & "'")
			' The DatiUtili flags changed here stay in memory only; this method writes nothing to
			' the database.
			For Each RigaRuolo As DataRow In RigheServiziInseriti
				'Elemento per elemento
				Try
					' If the start date cannot be read, the row keeps its old flag, the error is
					' shown, and the next row is checked.
					Dim Dataesame As Date = CDate(RigaRuolo("C_dataInizio"))

					'codice mansione di servizio
					RigaRuolo("Possessotitolo") = False
					Select Case RigaRuolo("CodiceMansione")
						Case 26, 25
							'Il possesso su queste mansioni richiede il titolo elementare superiore
							' Controlla le date del possesso del titolo

							If Dataesame >= DataSuperiore Then
								RigaRuolo("Possessotitolo") = True
							End If

						Case 27, 28

							If Dataesame >= DataInferiore Then
								RigaRuolo("Possessotitolo") = True
							End If

					End Select

				Catch ex As Exception
					MostraErrore(ex, "Aggiorna Filtro Anni")
				End Try
			Next

		Catch ex As System.Exception
			Dim MyError As String = ex.ToString
			MsgBar(MyError)
		End Try

		'Adesso aggiorna le tabelle nella memoria
		'---------------------------------------------------------------------


		Try
			'Carica le date inserite, questo gestisce le copie ed i rinominazioni
			' di nomi
			' Aggiorna lo stato del possesso titolo di studio
			' deve avere come codice carriera 26, 27 non importa la data

			Dim RigheServiziInseriti() As DataRow = DsArchivi.ServiziPreruolo.Select("codicelavoratore = '" & _Codice & "'")
			' ServiziPreruolo rows changed here become Modified. The DaServiziPreRuolo.Update in
			' ControllaDateInserite_Servizi, which LeggeBdsDipende runs next, writes these flags
			' as well.
			For Each RigaRuolo As DataRow In RigheServiziInseriti
				'Elemento per elemento
				Try
					Dim Dataesame As Date = CDate(RigaRuolo("DataInizio"))

					'codice mansione di servizio
					RigaRuolo("Possessotitolo") = False
					Select Case RigaRuolo("CodiceMansione")
						Case 26, 25
							'Il possesso su queste mansioni richiede il titolo elementare superiore
							' Controlla le date del possesso del titolo

							If Dataesame >= DataSuperiore Then
								RigaRuolo("Possessotitolo") = True
							End If

						Case 27, 28

							If Dataesame >= DataInferiore Then
								RigaRuolo("Possessotitolo") = True
							End If

					End Select

				Catch ex As Exception
					MostraErrore(ex, "Aggiorna Filtro Anni")
				End Try
			Next

		Catch ex As System.Exception
			Dim MyError As String = ex.ToString
			MsgBar(MyError)
		End Try


	End Sub

	''' <summary>Controlla la congruenza dei sevizi con le date e gli anni di carriera,<br/>
	''' tali date vanno preventivamente fissate al momento dell'inserimento del codice</summary>
	''' <param name="_CodiceLavoratore">Il codice lavoratore da controllare, "" se il dipendente è in memoria</param>
	Friend Sub ControllaCongruenzaServizi(ByRef _CodiceLavoratore As String)

		' Controlla le date inserite che possono essere anche non congruenti con le date inserite
		ControllaDateInserite_Servizi(_CodiceLavoratore)
		' Controlla le date detratte, devono essere date di periodi inseriti, altrimenti si è salvato nel database nullo
		ControllaDateDetratte_Servizi(_CodiceLavoratore)

	End Sub

    ''' <summary>Controlla che le date dei servizi preruolo siano comprese nell'anno indicato.
    ''' In caso contrario cancella la riga dei servizi preruolo</summary>
    Friend Sub ControllaDateInserite_Servizi(Optional ByRef _CodiceLavoratore As String = "")

        Try

			'Metodo del carica date della tabella corrente
			Dim CodiceDipende As String = C_Anagrafe.CodiceDipende
			If _CodiceLavoratore > "" Then CodiceDipende = _CodiceLavoratore

			Dim filtro As String = "CodiceLavoratore like '" & CodiceDipende & "'"

			Try
				Dim Rows() As DataRow = DsArchivi.Tables("ServiziPreruolo").Select(filtro)

				For Each RigaInserita As DataRow In Rows

					Dim DataInizioAnnoDaCercare As Date = Nothing
					Dim DataFineAnnoDaCercare As Date = Nothing
					Dim CodiceAnnoDaCercare As Integer = -1000

					' A null DataInizio or DataFine throws here, and the outer catch ends the loop
					' with the remaining rows unchecked. The save below still runs.
					Dim DataInizioServizio As Date = CDate(RigaInserita("DataInizio"))
					Dim Datafineservizio As Date = CDate(RigaInserita("DataFine"))
					Dim StringaAnnoScolastico As String

					' Only rows without a CodiceAnno get one, derived from their start date
					' together with the AnnoScolastico text.
					If IsDBNull(RigaInserita("CodiceAnno")) Then
						StringaAnnoScolastico = ""
						Dim DataInizioAnnoCorrente As Date = Nothing
						Dim DataFineAnnoCorrente As Date = Nothing
						' On a failed lookup the warning is shown, but the row still receives
						' CodiceAnnoDaCercare, which keeps -1000 unless TrovaAnnoPerData has set
						' it.
						If TrovaAnnoPerData(RigaInserita("DataInizio"), DataInizioAnnoCorrente, DataFineAnnoCorrente, CodiceAnnoDaCercare, StringaAnnoScolastico) = False Then
							MsgBox("Attenzione codice anno non trovato" & DataInizioServizio.ToShortDateString, vbExclamation, "Errore in controlla date")
						End If
						'Carica la descrizione ed il codice anno
						RigaInserita("CodiceAnno") = CodiceAnnoDaCercare
						RigaInserita("AnnoScolastico") = StringaAnnoScolastico
					End If

					' Only rows whose start is on or before their end, with both dates inside the
					' bounds TrovaAnnoPerCodice returns for CodiceAnno, are kept. Example: year
					' 01/09/2019 to 31/08/2020; a service from 15/09/2019 to 30/06/2020 stays, one
					' from 01/07/2020 to 15/09/2020 is deleted.
					CodiceAnnoDaCercare = CType(RigaInserita("CodiceAnno"), Integer)
					TrovaAnnoPerCodice(CodiceAnnoDaCercare, DataInizioAnnoDaCercare, DataFineAnnoDaCercare)
					'Controlla le date
					If DataInizioServizio <= Datafineservizio And
					   DataInizioServizio >= DataInizioAnnoDaCercare And
					   Datafineservizio <= DataFineAnnoDaCercare Then
						'Più facile controllarlo in negativo
					Else
						'Le date non sono ammesse quindi le cancella
						RigaInserita.Delete()
					End If

				Next

			Catch ex As Exception
				MostraErrore(ex, "Controllo Date Inserite")
			End Try

			'Salva il database
			Try
				Try
					If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

					' Deleted rows and any CodiceAnno values filled in above are written together
					' here.
					DaServiziPreRuolo.Update(DsArchivi, "ServiziPreruolo")

				Catch ex As Exception
					MostraErrore(ex, "Salva Servizi Prestati",
									 " Controlla Date")
					Exit Sub
				End Try
			Finally
				CnArcDip.Close()
			End Try
			' This runs only when the update succeeded; on failure the pending changes stay in
			' memory for a later save.
			DsArchivi.Tables("ServiziPreruolo").AcceptChanges()

		Catch ex As Exception
			MostraErrore(ex, "Controllo Date Inserite")
		End Try

	End Sub

	''' <summary>
	''' Controlla che gli anni detratti siano presenti sulla tabella dei dati inseriti
	''' </summary>
	Friend Sub ControllaDateDetratte_Servizi(Optional ByRef _CodiceLavoratore As String = "")

		Dim CodiceDipende As String = C_Anagrafe.CodiceDipende
		If _CodiceLavoratore > "" Then CodiceDipende = _CodiceLavoratore

		'Deve assicurare che le date da cercare siano comprese nella tabella delle date date da detrarre
		ControllaDateInserite(CodiceDipende, DsArchivi.ServiziDetratti)

		' Cancella se non presente anche nelle date inserite in validazione
		Dim Filtro = "CodiceLavoratore like '" & CodiceDipende & "'" ' codice dipendente tra apici
		Dim DvGenerico As New DataView(DsArchivi.ServiziPreruolo)
		DvGenerico.RowFilter = Filtro
		' Find searches the sort key, so the CodiceAnno sort is required. The view shows current
		' rows only, so preruolo rows deleted earlier do not count.
		DvGenerico.Sort = "CodiceAnno  ASC"

		Try
			'cancella la tabella dei servizi detratti se non presente anche in serviziPreruolo
			Dim RigheDetrattii() As DataRow = DsArchivi.ServiziDetratti.Select(Filtro)
			' Select skips the rows that ControllaDateInserite has just deleted, so they are not
			' read again.
			For Each RigaDetratta As DataRow In RigheDetrattii

				Dim CodiceAnnoAttuale As Integer = CType(RigaDetratta("CodiceAnno"), Integer)
				Dim RowIndex As Integer = DvGenerico.Find(CodiceAnnoAttuale)

				' A deducted row stays only if some preruolo row of the same employee has the same
				' CodiceAnno. Example: preruolo year codes 12 and 13 and a deducted code 14 delete
				' the deducted row.
				If RowIndex < 0 Then
					RigaDetratta.Delete()
				End If
			Next

		Catch ex As Exception
			MostraErrore(ex, "Controllo Anno Detratto")
		End Try

		'Salva il database
		Try
			Try
				Try
					If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()
					DaServiziDetratti.Update(DsArchivi, "ServiziDetratti")
				Catch ex As Exception
					MostraErrore(ex, "Salva Servizi Detratti",
									 " Controllo Date")
					MostraErrore(ex, "") 'Possibilità di rivalutare l'errore
					Exit Sub
				End Try
			Finally
				CnArcDip.Close()
			End Try

			' As with preruolo, this runs only if the update succeeded.
			DsArchivi.ServiziDetratti.AcceptChanges()

		Catch ex As Exception
			MostraErrore(ex, "Controllo Date Inserite")
		End Try

	End Sub

	''' <summary>
	''' Controlla che le date della tabella siano comprese nell'anno indicato, altrimenti cancella la riga
	''' </summary>
	''' <param name="CodiceLavoratore"></param>
	''' <param name="Tabella"></param>
	Friend Sub ControllaDateInserite(ByRef CodiceLavoratore As String, ByRef Tabella As DataTable)

		' Rows are only marked Deleted here. The caller saves them, as
		' ControllaDateDetratte_Servizi does with DaServiziDetratti.
		Dim stringaFiltro As String = "CodiceLavoratore like '" & CodiceLavoratore & "'" ' codice dipendente tra apici

		Try

			'Elimina le date dei servizi che fuoriescono dall'anno corrispondente
			'Per fuoriescono si intende che cominciano prima dell'anno o si esauriscano
			' dopo l'anno a cui sono associate.
			' Se le date sono sull'orlo del reato l'anno che prevale è quello di inizio
			Dim Rows1() As DataRow = Tabella.Select(stringaFiltro)

			For Each Row1 As DataRow In Rows1
				' A null CodiceAnno, DataInizio or DataFine throws, and the single catch ends the
				' loop for all later rows.
				Dim CodiceAnnoCorrente As Integer = CType(Row1("CodiceAnno"), Integer)
				Dim InizioAnnoCorrente As Date = Nothing
				Dim FineAnnoCorrente As Date = Nothing

				' A period that crosses the end of its year is deleted, not moved to the next
				' year; both ends must fall inside the year of its own CodiceAnno. Example: year
				' 01/09/2019 to 31/08/2020, period 01/06/2020 to 30/09/2020 is deleted.
				TrovaAnnoPerCodice(CodiceAnnoCorrente, InizioAnnoCorrente, FineAnnoCorrente)
				'Controlla le date
				Dim DataInizio As Date = CType(Row1("DataInizio"), Date)
				Dim DataFine As Date = CType(Row1("DataFine"), Date)

				If DataInizio <= DataFine And
				   DataInizio >= InizioAnnoCorrente And
				   DataFine <= FineAnnoCorrente Then
					'Più facile controllarlo in negativo
				Else
					'Le date non sono ammesse quindi le cancella
					Row1.Delete()
				End If

			Next
		Catch ex As Exception
			MostraErrore(ex, "Controllo Date Inserite")
		End Try

	End Sub

	Friend Function AbakSalvaDipende() As Boolean

		Dim DataDiSistema As Date = CDate(Date.Now.ToShortDateString)

		' This saves the employee in memory under its own code.
		Dim CodiceDaSalvare As String = C_Anagrafe.CodiceDipende

		If CodiceDaSalvare = "" Then
			MsgBox("Impossibile salvare: manca il codice di salvataggio",
				   vbExclamation, "Errore in salvataggio")
			Return False
		End If

		If CodiceDaSalvare.Length <> 7 Then
			MsgBox("Impossibile salvare: il codice ha lunghezza errata, deve essere composto da 7 caratteri",
				   vbExclamation, "Errore in salvataggio")
			Return False
		End If

		'E passato il codice, controlla il nome anagrafico
		If C_Anagrafe.Cognome = "" And CodiceDaSalvare <> "NESSUNO" Then
			MsgBox("E' necessario fornire il Cognome", vbCritical, "Attenzione")
			MsgBar("Dato non memorizzato")
			Return False
		End If

		MsgBar("Salvataggio dati")

		'Cerca il codice da salvare
		Dim Codice As String = CodiceDaSalvare

		Try
			Dim DR As DataRow = DsArchivi.Tables("Anagrafe").Rows.Find(CodiceDaSalvare)
			' An existing row is overwritten; otherwise a new row is added.
			If DR IsNot Nothing Then
				'Campo trovato senza data

				'Nel caso vada caricato come codice quello vecchio se lo sovrascrive
				If CaricaDati(DR, CodiceDaSalvare) = False Then
					Return False
				End If
			Else
				Dim Riga As DataRow = DsArchivi.Tables("Anagrafe").NewRow
				Riga.Item("CodiceLavoratore") = UCase(Codice)
				CaricaDati(Riga, CodiceDaSalvare)
				DsArchivi.Tables("Anagrafe").Rows.Add(Riga)
			End If

		Catch ex As Exception
			MostraErrore(ex, "Errore in salvataggio")
			Return False
		End Try


		Try
			Try
				If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

				DaAnagrafe.Update(DsArchivi, "Anagrafe")


			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio" & ex.StackTrace)
				Return False
			End Try
		Finally
			CnArcDip.Close()
		End Try

		MsgBar("")

		' Esamina Se il codice da salvare è nessuno
		Dim stringaFiltro As String

		If CodiceDaSalvare = "NESSUNO" Then
			DsArchivi.AcceptChanges()

		Else

			'Aggiunge le righe e poi salva il database
			'-----------------------------------------
			Dim Conta As Integer
			Dim RigheDaCopiare() As DataRow
			Dim NuovaRiga As DataRow


			' servizi di ruolo
			RigheDaCopiare = DsArchivi.Tables("ServiziRuolo").Select(stringaFiltro)
			For Conta = 0 To RigheDaCopiare.Length - 1
				Dim OldRow As DataRow = RigheDaCopiare(Conta)
				NuovaRiga = DsArchivi.Tables("ServiziRuolo").NewRow
				CaricaRiga(DsArchivi.Tables("ServiziRuolo"), OldRow, NuovaRiga)
				NuovaRiga.Item("CodiceLavoratore") = CodiceDaSalvare
				DsArchivi.Tables("ServiziRuolo").Rows.Add(NuovaRiga)
			Next

			RigheDaCopiare = DsArchivi.Tables("ServiziPreRuolo").Select(stringaFiltro)
			For Conta = 0 To RigheDaCopiare.Length - 1
				Dim OldRow As DataRow = RigheDaCopiare(Conta)
				NuovaRiga = DsArchivi.Tables("ServiziPreRuolo").NewRow
				CaricaRiga(DsArchivi.Tables("ServiziPreRuolo"), OldRow, NuovaRiga)
				NuovaRiga.Item("CodiceLavoratore") = CodiceDaSalvare
				DsArchivi.Tables("ServiziPreRuolo").Rows.Add(NuovaRiga)
			Next

			RigheDaCopiare = DsArchivi.Tables("DatiPeriodiPensione").Select(stringaFiltro)
			For Conta = 0 To RigheDaCopiare.Length - 1
				Dim OldRow As DataRow = RigheDaCopiare(Conta)
				NuovaRiga = DsArchivi.Tables("DatiPeriodiPensione").NewRow
				CaricaRiga(DsArchivi.Tables("DatiPeriodiPensione"), OldRow, NuovaRiga)
				NuovaRiga.Item("CodiceLavoratore") = CodiceDaSalvare
				DsArchivi.Tables("DatiPeriodiPensione").Rows.Add(NuovaRiga)
			Next

			For Each RigaCompenso As DataRow In DsArchivi.Tables("CompensiMensiliTotali").Select(stringaFiltro)

				Dim NuovaRigaDati As DataRow = DsArchivi.Tables("CompensiMensiliTotali").NewRow
				CaricaRiga(DsArchivi.Tables("CompensiMensiliTotali"), RigaCompenso, NuovaRigaDati)
				NuovaRigaDati("CodiceLavoratore") = CodiceDaSalvare
				DsArchivi.Tables("CompensiMensiliTotali").Rows.Add(NuovaRigaDati)

			Next

			'voci di stipendio deve essere gestita come per i servizi detratti e per i servizi preruolo
			'ma prima va aggiunta la tabella alla struttura ed alla memoria

			Try
				CnArcDip.Open()
				DaAnagrafe.Update(DsArchivi, "Anagrafe")

				DaServiziRuolo.Update(DsArchivi, "ServiziRuolo")
				DaServiziPreRuolo.Update(DsArchivi, "ServiziPreRuolo")
				DaDatiPeriodiPensione.Update(DsArchivi, "DatiPeriodiPensione")
				DaCompensiMensiliTotali.Update(DsArchivi, "CompensiMensiliTotali")
			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio")
				Return False
			Finally
				CnArcDip.Close()
			End Try

		End If

		C_Anagrafe.CodiceDipende = CodiceDaSalvare '24.3.0
		MdiInizio.BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende

		DsArchivi.AcceptChanges()
		Return True

	End Function

	''' <summary>
	''' Analizza i servizi detratti e controlla che ci sia corrispondenza con l'anno
	''' se non c'è l'anno indicato dal servizio detratto viene eliminato
	''' da chiamare in LeggeBdsDipende()
	''' </summary>
	''' <param name="_CodiceLavoratore"></param>
	Friend Sub AbakControlla_ServiziDetratti(Optional ByRef _CodiceLavoratore As String = "")

		Dim CodiceDipende As String = C_Anagrafe.CodiceDipende
		If _CodiceLavoratore > "" Then CodiceDipende = _CodiceLavoratore

		'Deve assicurare che le date da cercare siano comprese nella tabella delle date date da detrarre
		ControllaDateInserite(CodiceDipende, DsArchivi.ServiziDetratti)

		' Cancella se non presente anche nelle date inserite in validazione
		Dim Filtro = "CodiceLavoratore like '" & CodiceDipende & "'" ' codice dipendente tra apici
		' Same steps as ControllaDateDetratte_Servizi: out-of-year rows first, then rows whose
		' year has no preruolo service.
		Dim DvGenerico As New DataView(DsArchivi.ServiziPreruolo)
		DvGenerico.RowFilter = Filtro
		DvGenerico.Sort = "CodiceAnno  ASC"

		Try
			'cancella la tabella dei servizi detratti se non presente anche in serviziPreruolo
			Dim RigheDetrattii() As DataRow = DsArchivi.ServiziDetratti.Select(Filtro)
			For Each RigaDetratta As DataRow In RigheDetrattii

				Dim CodiceAnnoAttuale As Integer = CType(RigaDetratta("CodiceAnno"), Integer)
				Dim RowIndex As Integer = DvGenerico.Find(CodiceAnnoAttuale)

				If RowIndex < 0 Then
					RigaDetratta.Delete()
				End If
			Next


		Catch ex As Exception
			MostraErrore(ex, "Controllo Anno Detratto")
		End Try

		'Salva il database
		Try
			Try
				Try
					If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

					DaServiziDetratti.Update(DsArchivi, "ServiziDetratti")
				Catch ex As Exception
					MostraErrore(ex, "Salva Servizi Detratti",
									 " Controllo Date")
					MostraErrore(ex, "") 'Possibilità di rivalutare l'errore
				End Try
			Finally
				CnArcDip.Close()
			End Try

			DsArchivi.ServiziDetratti.AcceptChanges()

		Catch ex As Exception
			MostraErrore(ex, "Controllo Date Inserite")
		End Try

	End Sub

	''' <summary>
	''' Gestisce i salvataggi in funzione dei diversi obiettivi
	''' </summary>
	''' <param name="CodiceDaSalvare">Il nome del codice da salvare</param>
	''' <param name="CodiceDaSovrascrivere">Il nome del codice  gia presente sulla tabella</param>
	''' <returns></returns>
	Friend Function AbakSalvaAnagrafe_Vecchia_Routine(ByVal CodiceDaSalvare As String, ByVal CodiceDaSovrascrivere As String,
											 Optional ByVal FlagSalvaConNome As Integer = 0) As Boolean


		Dim DataDiSistema As Date = CDate(Date.Now.ToShortDateString)

		If CodiceDaSalvare = "" Then
			MsgBox("Impossibile salvare senza un codice valido",
				   vbExclamation, "Errore in salvataggio")
			Return False
		End If

		'Il Cognome è fondametale
		If C_Anagrafe.Cognome = "" And CodiceDaSalvare <> "NESSUNO" Then
			MsgBox("E' necessario fornire il Cognome", vbCritical, "Attenzione")
			MsgBar("Dato non memorizzato")
			Return False
		End If

		'Si parte
		MsgBar("Salvataggio dati")

		' Cerca il codice da sovrascrivere
		Dim Codice As String = CodiceDaSalvare
		' Unlike the other save routines, NESSUNO is matched here regardless of case.
		If CodiceDaSovrascrivere.ToUpper = "NESSUNO" Then Codice = CodiceDaSovrascrivere.ToUpper
		Try

			Dim DR As DataRow = DsArchivi.Tables("Anagrafe").Rows.Find(Codice)
			If DR IsNot Nothing Then

				' A nonzero FlagSalvaConNome loads the found row under its own code instead of
				' CodiceDaSalvare.
				If FlagSalvaConNome = 0 Then
					'Nel caso vada caricato come codice quello vecchio se lo sovrascrive
					If CaricaDati(DR, CodiceDaSalvare) = False Then
						MsgBar("Errore: Dati non salvati")
						Return False
					End If
				Else
					If CaricaDati(DR, Codice) = False Then
						MsgBar("Errore: Dati non salvati")
						Return False
					End If

				End If

			Else
				' Non trovato è tutto nuovo
				Dim Riga As DataRow = DsArchivi.Tables("Anagrafe").NewRow
				CaricaDati(Riga, CodiceDaSalvare)
				DsArchivi.Tables("Anagrafe").Rows.Add(Riga)
			End If

		Catch ex As Exception
			'È saltato fuori un errore, qualunque sia lo segnala
			MostraErrore(ex, "Errore in salvataggio")
			'File non salvato
			Return False
		End Try


		Try
			Try
				If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()

				'Deve salvare le tabelle 
				DaAnagrafe.Update(DsArchivi.Anagrafe)

				DsArchivi.AcceptChanges()		' accetta tutte le modifiche
			Catch Cx As DBConcurrencyException
				Dim rc As System.Windows.Forms.DialogResult

				rc = MessageBox.Show(CreaMessaggio(CType(Cx.Row, DtsArchivi.AnagrafeRow)), _
				"Errore di Concorrenza ", MessageBoxButtons.YesNo)
				ProcessaLaRisposta(rc)

			Catch ex As Exception
				MostraErrore(ex, "Errore in salvataggio")
				Return False

			End Try
		Finally
			CnArcDip.Close()
		End Try

		C_Anagrafe.CodiceDipende = CodiceDaSalvare '24.3.0
		MdiInizio.BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende

		Return True

	End Function


End Module
