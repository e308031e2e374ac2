Partial Class MdiInizio

    ''' <summary>
    ''' The current employee's interruptions (DsArchivi.ServiziDetratti), edited in GrdDateDetratte.
    ''' </summary>
    Private BdsServiziDetratti As New BindingSource

    Private Sub Mnu_Dati_Input_Click(sender As Object, e As EventArgs) Handles Mnu_Dati_Input.Click
        ' What is entered under this menu belongs to the current employee (each job checks again).
        If Not ControllaPresenzaCognome_Codice() Then Mnu_Dati_Input.HideDropDown()
    End Sub

#Region "Dati utili"

    ''' <summary>
    ''' Shows the employee's dati utili (TabPage1) and the ones recalculated from the services
    ''' (TabPage3), after asking the years to add; the grid edits the values.
    ''' </summary>
    Private Sub CmdDatiUtiliPreruolo_Click(sender As Object, e As EventArgs) Handles CmdDatiUtiliPreruolo.Click, MnuDatiUtiliPreruolo.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        If Not MostraPagina(TabPage1) Then Exit Sub
        C_DatiUtili.CodiceDipende = C_Anagrafe.CodiceDipende
        C_DatiUtili.CalcolaDatiUtili(1900)
        Do While AggiungiDatoUtile()
        Loop
    End Sub

    ''' <summary>
    ''' Asks the school year and the mansione of a dato utile to add; False when none is given.
    ''' </summary>
    Private Function AggiungiDatoUtile() As Boolean
        Dim Risp As String = InputBox("Anno scolastico del dato utile da aggiungere" & vbCrLf & "(es. 2016 per il 2016/2017; vuoto per nessuno)", "Dati Utili Carriera")
        If Risp = "" Then Return False
        If Not IsNumeric(Risp) OrElse Not TrovaAnnoPerCodice(CInt(Risp)) Then
            MsgBox("Attenzione codice anno non trovato " & Risp, MsgBoxStyle.Exclamation, "Dati Utili Carriera")
            Return True
        End If
        Dim Mansione As Integer = ChiediMansione("Codice della mansione svolta nell'anno:", "Dati Utili Carriera", C_Anagrafe.CodiceMansioneRicostruzione)
        If Mansione < 0 Then Return True
        InserisciDatoUtile(C_Anagrafe.CodiceDipende, CInt(Risp), Mansione)
        Return True
    End Function

    ''' <summary>
    ''' Adds the employee's dato utile of the year and mansione (the title as its dates give it,
    ''' the other values at their defaults, to be given in the grid) and saves it.
    ''' </summary>
    Friend Sub InserisciDatoUtile(Codice As String, CodiceAnno As Integer, Mansione As Integer)
        If DsArchivi.DatiUtili.Select("CodiceLavoratore = '" & Codice & "' and CodiceAnno = " & CodiceAnno & " and CodiceMansione = " & Mansione).Length > 0 Then
            MsgBox("Dato presente in memoria", MsgBoxStyle.Exclamation, "Dati Utili Carriera")
            Exit Sub
        End If
        Dim Numero As Integer = 0
        AggiungiNumeroRiga(Codice, DsArchivi.DatiUtili, Numero)
        Dim Riga As DataRow = DsArchivi.DatiUtili.NewRow
        Riga("CodiceLavoratore") = Codice
        Riga("Numero_Riga") = Numero
        Riga("NumeroRiga") = Numero
        Riga("CodiceAnno") = CodiceAnno
        Riga("CodiceMansione") = Mansione
        Riga("CodiceTipoScuola") = "ScSta"
        DsArchivi.DatiUtili.Rows.Add(Riga)
        ' The title held from the dates of DateCarriera 201/202, as for the other years.
        Dim DataElementare, DataMedia As Date
        TrovaDatePossessotitolo(Codice, DataElementare, DataMedia)
        AggiornaPossessoTitolo(Codice, DataElementare, DataMedia)
        SalvaDatiUtili()
    End Sub

    Private Sub GrdDatiUtili_Forniti_RowLeave(sender As Object, e As EventArgs) Handles GrdDatiUtili_Forniti.RowLeave, GrdDatiUtili_Forniti.Leave, GrdDatiUtili_Forniti.UserDeletedRow
        ' A row is saved when it is left, once the grid has moved (Mono raises no RowValidated).
        BeginInvoke(New MethodInvoker(AddressOf SalvaDatiUtili))
    End Sub

    Private Sub GrdDatiUtili_Forniti_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles GrdDatiUtili_Forniti.DataError
        MsgBox("Dato non valido: " & e.Exception.Message, MsgBoxStyle.Critical, "Attenzione")
    End Sub

    ''' <summary>
    ''' Recalculates the dati utili of the employee and saves them with AggiornaDatiUtili.
    ''' </summary>
    Friend Sub SalvaDatiUtili()
        BdsDati_Utili.EndEdit()
        If Not TabellaCambiata(DsArchivi.DatiUtili) Then Exit Sub
        Dim Cella As Point = GrdDatiUtili_Forniti.CurrentCellAddress
        C_DatiUtili.CalcolaDatiUtili(1900)
        AggiornaDatiUtili()
        RimettiCella(GrdDatiUtili_Forniti, Cella)
    End Sub

#End Region

#Region "Date carriera"

    Private Sub CmdDataTitoloStudio_Click(sender As Object, e As EventArgs) Handles CmdDataTitoloStudio.Click, MnuDataTitoloStudi.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Dim Codice As String = C_Anagrafe.CodiceDipende
        Dim DataElementare As Date
        Dim DataMedia As Date
        TrovaDatePossessotitolo(Codice, DataElementare, DataMedia)
        If Not ChiediData("Data di inizio del possesso del titolo di studio" & vbCrLf & "per la scuola dell'infanzia e primaria", "Data Titolo Studio", DataElementare) Then Exit Sub
        If Not ChiediData("Data di inizio del possesso del titolo di studio" & vbCrLf & "per la scuola secondaria", "Data Titolo Studio", DataMedia) Then Exit Sub
        SalvaDateTitoloStudio(Codice, DataElementare, DataMedia)
    End Sub

    ''' <summary>
    ''' Writes the title dates as DateCarriera rows 201/202 and applies them to the employee in
    ''' memory as LeggeBdsDipende does on reading; Date.MaxValue means no date.
    ''' </summary>
    Friend Sub SalvaDateTitoloStudio(Codice As String, DataElementare As Date, DataMedia As Date)
        If DataElementare <> Date.MaxValue Then ScriviDataCarriera(Codice, 201, DataElementare)
        If DataMedia <> Date.MaxValue Then ScriviDataCarriera(Codice, 202, DataMedia)
        AggiornaPossessoTitolo(Codice, DataElementare, DataMedia)
        If DataElementare <> Date.MaxValue Then C_Anagrafe.DataInizioPossessoTitoloElementareP = DataElementare.ToShortDateString
        If DataMedia <> Date.MaxValue Then C_Anagrafe.DataInizioPossessoTitoloSuperioreP = DataMedia.ToShortDateString
        C_Servizi_Prestati.DataPossessoTitoloMedia = C_Anagrafe.Carriera.DataInizioPossessoTitoloSuperiore
        C_Servizi_Prestati.DataPossessoTitoloElementare = C_Anagrafe.Carriera.DataInizioPossessoTitoloElementare
        C_Servizi_Prestati.Calcola(1900)
        AggiornaDatiUtili()
    End Sub

    Private Sub CmdDataRicostruzioneCarriera_Click(sender As Object, e As EventArgs) Handles CmdDataRicostruzioneCarriera.Click, MnuDataRicostruzioneCarriera.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Dim Codice As String = C_Anagrafe.CodiceDipende
        Dim DataRicostruzione As Date
        Dim Mansione As Integer = C_Anagrafe.CodiceMansioneRicostruzione
        TrovaDataRicostruzioneCarriera(Codice, DataRicostruzione, Mansione)
        ' The 203 row holds one date: the request, which is also the date of the calculation.
        If Not ChiediData("Data della domanda di ricostruzione della carriera" & vbCrLf & "(è la data del calcolo)", "Date Carriera", DataRicostruzione) Then Exit Sub
        If DataRicostruzione = Date.MaxValue Then Exit Sub
        Mansione = ChiediMansione("Codice della mansione della ricostruzione:", "Date Carriera", Mansione)
        If Mansione < 0 Then Exit Sub
        SalvaDataRicostruzione(Codice, DataRicostruzione, Mansione)
    End Sub

    ''' <summary>
    ''' Writes the DateCarriera row 203 and applies it to the employee in memory as LeggeBdsDipende
    ''' does on reading.
    ''' </summary>
    Friend Sub SalvaDataRicostruzione(Codice As String, DataRicostruzione As Date, Mansione As Integer)
        ScriviDataCarriera(Codice, 203, DataRicostruzione, Mansione)
        C_Anagrafe.CkRicostruzioneCarrieraPreruolo = True
        C_Anagrafe.DataCalcoloRicostruzioneCarrieraP = DataRicostruzione.ToShortDateString
        C_Anagrafe.CodiceMansioneRicostruzione = Mansione
        C_Anagrafe.Carriera.CKRichiestaCalcoloRicostruzioneCarriera = True
        C_Anagrafe.DataRichiestaRicostruzioneCarrieraP(False) = DataRicostruzione.ToShortDateString
    End Sub

    ''' <summary>
    ''' Sets the date (and the mansione) of the employee's DateCarriera row with this motivazione,
    ''' adding it when missing, and saves DateCarriera.
    ''' </summary>
    Private Sub ScriviDataCarriera(Codice As String, Motivazione As Integer, Data As Date, Optional Mansione As Integer = -1)
        Dim Righe() As DataRow = DsArchivi.DateCarriera.Select("CodiceLavoratore = '" & Codice & "' and CodiceMotivazione = " & Motivazione)
        Dim Riga As DataRow
        If Righe.Length > 0 Then
            Riga = Righe(0)
        Else
            Riga = DsArchivi.DateCarriera.NewRow
            Riga("CodiceLavoratore") = Codice
            Riga("CodiceMotivazione") = Motivazione
        End If
        Riga("DataCorrente") = Data
        If Mansione >= 0 Then Riga("CodiceMansione") = Mansione
        If Righe.Length = 0 Then DsArchivi.DateCarriera.Rows.Add(Riga)
        Try
            If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()
            DaDateCarriera.Update(DsArchivi, "DateCarriera")
            DsArchivi.DateCarriera.AcceptChanges()
        Catch ex As Exception
            MostraErrore(ex, "Salva Date Carriera", "")
        Finally
            CnArcDip.Close()
        End Try
    End Sub

#End Region

#Region "Interruzioni servizi"

    ''' <summary>
    ''' Shows the services with their interruptions (TabDateEffettive), after asking the
    ''' interruptions to add; the grid GrdDateDetratte edits them.
    ''' </summary>
    Private Sub CmdServiziDetratti_Click(sender As Object, e As EventArgs) Handles CmdServiziDetratti.Click, InterruzioniServiziDaDetrarreNellaCarrieraToolStripMenuItem.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        If Not MostraPagina(TabDateEffettive) Then Exit Sub
        Do While AggiungiInterruzione()
        Loop
    End Sub

    ''' <summary>
    ''' Asks the dates of an interruption to add; False when none is given.
    ''' </summary>
    Private Function AggiungiInterruzione() As Boolean
        Dim DataInizio As Date = Date.MaxValue
        Dim DataFine As Date = Date.MaxValue
        If Not ChiediData("Data di inizio dell'interruzione da detrarre" & vbCrLf & "(vuoto per nessuna)", "Interruzioni Servizi", DataInizio) Then Return True
        If DataInizio = Date.MaxValue Then Return False
        If Not ChiediData("Data di fine dell'interruzione", "Interruzioni Servizi", DataFine) Then Return True
        If DataFine = Date.MaxValue Then Return False
        InserisciServizioDetratto(C_Anagrafe.CodiceDipende, DataInizio, DataFine)
        Return True
    End Function

    ''' <summary>
    ''' Adds an interruption of the employee and has it checked and saved.
    ''' </summary>
    Friend Sub InserisciServizioDetratto(Codice As String, DataInizio As Date, DataFine As Date)
        Dim Numero As Integer = 0
        AggiungiNumeroRiga(Codice, DsArchivi.ServiziDetratti, Numero)
        Dim Riga As DataRow = DsArchivi.ServiziDetratti.NewRow
        Riga("CodiceLavoratore") = Codice
        Riga("Numero_Riga") = Numero
        Riga("NumeroRiga") = Numero
        Riga("DataInizio") = DataInizio
        Riga("DataFine") = DataFine
        DsArchivi.ServiziDetratti.Rows.Add(Riga)
        SalvaServiziDetratti()
    End Sub

    Private Sub AggiornaDateEffettive()
        GrdDateEffettiveLorde.DataSource = C_Servizi_Prestati.TabDateServiziLordi
        GrdDateEffettiveNette.DataSource = C_Servizi_Prestati.TabDateServiziNetti
    End Sub

    Private Sub GrdDateDetratte_RowLeave(sender As Object, e As EventArgs) Handles GrdDateDetratte.RowLeave, GrdDateDetratte.Leave, GrdDateDetratte.UserDeletedRow
        BeginInvoke(New MethodInvoker(AddressOf SalvaServiziDetratti))
    End Sub

    Private Sub GrdDateDetratte_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles GrdDateDetratte.DataError
        MsgBox("La Data inserita è errata", MsgBoxStyle.Critical, "Attenzione")
    End Sub

    ''' <summary>
    ''' Gives the employee's interruptions their school year and length (AggiornaAnniMesiPreruolo), then has them
    ''' checked: the services calculation refuses a wrong one with its message, and
    ''' ControllaDateDetratte_Servizi deletes it and saves the rest.
    ''' </summary>
    Friend Sub SalvaServiziDetratti()
        BdsServiziDetratti.EndEdit()
        If Not TabellaCambiata(DsArchivi.ServiziDetratti) Then Exit Sub
        Dim Cella As Point = GrdDateDetratte.CurrentCellAddress
        Dim Codice As String = C_Anagrafe.CodiceDipende
        AggiornaAnniMesiPreruolo(Codice)
        C_Servizi_Prestati.CodiceDipende = Codice
        C_Servizi_Prestati.Calcola(1900)
        ControllaDateDetratte_Servizi(Codice)
        C_Servizi_Prestati.Calcola(1900)
        AggiornaDateEffettive()
        RimettiCella(GrdDateDetratte, Cella)
    End Sub

#End Region

    ''' <summary>
    ''' Asks a date, proposing the one given (Date.MaxValue: none). An empty answer keeps it; a
    ''' text that is not a date is refused and gives False.
    ''' </summary>
    Private Function ChiediData(Testo As String, Titolo As String, ByRef Data As Date) As Boolean
        Dim Risp As String = InputBox(Testo & vbCrLf & "(gg/mm/aaaa)", Titolo, If(Data = Date.MaxValue, "", Data.ToShortDateString))
        If Risp = "" Then Return True
        If Not IsDate(Risp) Then
            MsgBox("La Data inserita è errata", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        Data = CDate(Risp)
        Return True
    End Function

    ''' <summary>
    ''' Asks a mansione code among those of the pay tables; -1 when none or a wrong one is given.
    ''' </summary>
    Private Function ChiediMansione(Testo As String, Titolo As String, Predefinita As Integer) As Integer
        Dim Elenco As String = ""
        For Each Riga As DataRow In DsStipendi.Tables("TabMansione").Rows
            Elenco &= vbCrLf & Riga("CodiceMansione") & " " & Riga("NomeMansione")
        Next
        Dim Risp As String = InputBox(Testo & Elenco, Titolo, If(Predefinita > 0, Predefinita.ToString, ""))
        If Risp = "" Then Return -1
        If Not IsNumeric(Risp) OrElse DsStipendi.Tables("TabMansione").Rows.Find(CInt(Risp)) Is Nothing Then
            MsgBox("Errore: Codice mansione non presente", MsgBoxStyle.Critical, "Attenzione")
            Return -1
        End If
        Return CInt(Risp)
    End Function

    ''' <summary>
    ''' Puts the grid back on the cell it was on before a save reloaded its rows.
    ''' </summary>
    Private Sub RimettiCella(Griglia As DataGridView, Cella As Point)
        If Cella.Y >= 0 AndAlso Cella.Y < Griglia.RowCount AndAlso Cella.X >= 0 AndAlso Griglia.Columns(Cella.X).Visible Then
            Griglia.CurrentCell = Griglia(Cella.X, Cella.Y)
        End If
    End Sub

    Private Function TabellaCambiata(Tabella As DataTable) As Boolean
        Return Tabella.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted).Length > 0
    End Function

    ''' <summary>
    ''' Shows TabControl1 on the page after saving what the pages hold; the same job asked again
    ''' closes it and gives False.
    ''' </summary>
    Private Function MostraPagina(Pagina As TabPage) As Boolean
        If TabControl1.Visible Then
            SalvaDatiUtili()
            SalvaServiziDetratti()
            If TabControl1.SelectedTab Is Pagina Then
                TabControl1.Visible = False
                Return False
            End If
        End If
        TabControl1.SelectedTab = Pagina
        TabControl1.Visible = True
        TabControl1.BringToFront()
        CollegaGriglie()
        Return True
    End Function

    ''' <summary>
    ''' Binds the grids of TabControl1 to the current employee: his dati utili and interruptions to
    ''' edit (rows are added by the jobs, as Mono's grid commits its new row before it is filled),
    ''' and the tables the services calculation gives.
    ''' </summary>
    Private Sub CollegaGriglie()
        Dim Codice As String = C_Anagrafe.CodiceDipende
        AggiornaFiltri(Codice)
        GrdDatiUtili_Forniti.AllowUserToAddRows = False
        GrdDatiUtili_Forniti.DataSource = BdsDati_Utili
        GrdDatiUtili_Forniti.Columns("CodiceLavoratore").Visible = False
        BdsServiziDetratti.DataSource = DsArchivi.ServiziDetratti
        BdsServiziDetratti.Filter = "CodiceLavoratore = '" & Codice & "'"
        GrdDateDetratte.AllowUserToAddRows = False
        GrdDateDetratte.DataSource = BdsServiziDetratti
        For Each Colonna As DataGridViewColumn In GrdDateDetratte.Columns
            Colonna.Visible = (Colonna.Name = "DataInizio" Or Colonna.Name = "DataFine")
        Next
        For Each Griglia As DataGridView In {GrdDatiUtili_Ricalcolati, GrdDateEffettiveLorde, GrdDateEffettiveNette}
            Griglia.ReadOnly = True
            Griglia.AllowUserToAddRows = False
        Next
        GrdDatiUtili_Ricalcolati.DataSource = C_Servizi_Prestati.TabDatiUtili_Calcolati
        AggiornaDateEffettive()
    End Sub

End Class
