Partial Class MdiInizio

    Private Sub ImpostaMenuFile(sender As Object, e As EventArgs) Handles MyBase.Load
        mnuSalvaInChiusura.Checked = (FlagSalvaAlluscita = "S")
        BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende
    End Sub

    Private Sub mnuNuovo_Click(sender As Object, e As EventArgs) Handles mnuNuovo.Click
        NuovoDipende()
        FrmAnagrafe.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Il codice scritto in anagrafe per il dipendente nuovo, che File > Salva gli dà; vuoto: lo
    ''' propone DefinisciCodiceSalvataggio.
    ''' </summary>
    Friend CodiceNuovoDipende As String = ""

    ''' <summary>
    ''' Dipendente nuovo sotto CodiceDipendePredefinito: azzera i dati in memoria come
    ''' LeggeBdsDipende, poi come CaricaDipendeIniziale (dati di backup NESSUNO da cancellare o
    ''' riprendere, altrimenti una nuova riga anagrafe, salvata come backup: le righe collegate la
    ''' richiedono).
    ''' </summary>
    Friend Sub NuovoDipende()
        ' Una riga nuova lasciata in sospeso e mai salvata non serve più (una salvata resta).
        If BdsAnagrafe.Current IsNot Nothing AndAlso BdsAnagrafe.Current.IsNew Then BdsAnagrafe.CancelEdit()
        AzzeraDipendeInMemoria()
        CodiceNuovoDipende = ""
        CancellaDatoInAnagrafe(CodiceDipendePredefinito, 1)
        If BdsAnagrafe.Find("CodiceLavoratore", CodiceDipendePredefinito) = -1 Then SalvaAnagrafe(CodiceDipendePredefinito)
        C_DatiUtili.CodiceDipende = C_Anagrafe.CodiceDipende
        C_Servizi_Prestati.CodiceDipende = C_Anagrafe.CodiceDipende
        C_Servizi_Prestati.DataPossessoTitoloMedia = C_Anagrafe.DataInizioPossessoTitoloSuperiore
        C_Servizi_Prestati.DataPossessoTitoloElementare = C_Anagrafe.DataInizioPossessoTitoloElementare
        AggiornaFiltri(C_Anagrafe.CodiceDipende)
        BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende
        If TabControl1.Visible Then CollegaGriglie()
    End Sub

    ''' <summary>Toglie dalla memoria il dipendente corrente e i suoi calcoli, come LeggeBdsDipende.</summary>
    Private Sub AzzeraDipendeInMemoria()
        C_Anagrafe = New ClsAnagrafe
        DsServizi.Clear()
        DsCalcoliRuolo.Clear()
        C_Servizi_Prestati.AzzeraTabelleInterne()
    End Sub

    Private Sub mnuScegliDipende_Click(sender As Object, e As EventArgs) Handles mnuScegliDipende.Click
        Dim Elenco As String = ""
        For Each Riga As DataRow In DsArchivi.Anagrafe.Select("", "CodiceLavoratore")
            Elenco &= vbCrLf & Riga("CodiceLavoratore").ToString & "   " & Riga("Cognome").ToString & " " & Riga("Nome").ToString
        Next
        Dim Codice As String = InputBox("Codice del dipendente da leggere:" & Elenco, "Leggi", "")
        If Codice.Trim = "" Then Exit Sub
        LeggeDipende(Codice)
    End Sub

    ''' <summary>Legge il dipendente con LeggeBdsDipende e lo mostra, anche nelle pagine aperte; un codice non in archivio è rifiutato.</summary>
    Friend Function LeggeDipende(ByVal Codice As String) As Boolean
        Codice = Codice.Trim.ToUpper
        If ControllaMemorizzazioneCodice(Codice) = False Then
            MsgBox("Il codice " & Codice & " non è in archivio", MsgBoxStyle.Exclamation, "Leggi")
            Return False
        End If
        If BdsAnagrafe.Current IsNot Nothing AndAlso BdsAnagrafe.Current.IsNew Then BdsAnagrafe.CancelEdit()
        If LeggeBdsDipende(Codice) = False Then Return False
        BarraStato.Panels(2).Text = C_Anagrafe.CodiceDipende
        If TabControl1.Visible Then CollegaGriglie()
        Return True
    End Function

    Private Sub mnuSalvaDipende_Click(sender As Object, e As EventArgs) Handles mnuSalvaDipende.Click
        If SalvaDipende() Then MsgBar("Dipendente " & C_Anagrafe.CodiceDipende & " salvato", 0)
    End Sub

    ''' <summary>
    ''' Salva il dipendente corrente: prima le sue tabelle (servizi, dati utili, date,
    ''' interruzioni), poi l'anagrafe con SalvaAnagrafe. Un dipendente nuovo prende il posto della
    ''' riga NESSUNO, con il codice fornito in anagrafe o con quello di DefinisciCodiceSalvataggio;
    ''' le sue righe lo seguono (Cascade, in DsArchivi e nell'archivio).
    ''' </summary>
    Friend Function SalvaDipende() As Boolean
        If ControllaPresenzaCognome_Codice() = False Then Return False
        Dim CodiceDaSalvare As String = C_Anagrafe.CodiceDipende
        Dim CodicePrecedente As String = CodiceDaSalvare
        If CodiceDaSalvare.ToUpper = CodiceDipendePredefinito Then
            CodiceDaSalvare = CodiceNuovoDipende
            If CodiceDaSalvare = "" AndAlso DefinisciCodiceSalvataggio(CodiceDaSalvare) = False Then
                MsgBox("Impossibile definire un codice per il salvataggio", MsgBoxStyle.Critical, "Attenzione")
                Return False
            End If
            CodicePrecedente = CodiceDipendePredefinito
        ElseIf ControllaMemorizzazioneCodice(CodiceDaSalvare) = False Then
            CodicePrecedente = CodiceDipendePredefinito
        End If
        BdsAnagrafe.EndEdit()

        ' SalvaAnagrafe accetta le modifiche di tutto DsArchivi: le altre tabelle vanno prima.
        Try
            If CnArcDip.State = ConnectionState.Closed Then CnArcDip.Open()
            DaServiziDetratti.Update(DsArchivi.ServiziDetratti)
            DaServiziPreRuolo.Update(DsArchivi.ServiziPreruolo)
            DaDatiUtili.Update(DsArchivi.DatiUtili)
            DaDateCarriera.Update(DsArchivi.DateCarriera)
        Catch ex As Exception
            MostraErrore(ex, "Errore in salvataggio")
            Return False
        Finally
            CnArcDip.Close()
        End Try

        If SalvaAnagrafe(CodiceDaSalvare, CodicePrecedente, True) = False Then Return False
        Return LeggeDipende(CodiceDaSalvare)
    End Function

    Private Sub MnuSalvaConNome_Click(sender As Object, e As EventArgs) Handles MnuSalvaConNome.Click
        If ControllaPresenzaCognome_Codice() = False Then Exit Sub
        Dim CodiceProposto As String = ""
        DefinisciCodiceSalvataggio(CodiceProposto)
        Dim NuovoCodice As String = InputBox("Nuovo codice del dipendente (7 caratteri)", "Salva con nome", CodiceProposto)
        If NuovoCodice.Trim = "" Then Exit Sub
        If SalvaDipendeConNome(NuovoCodice) Then MsgBar("Dipendente salvato come " & C_Anagrafe.CodiceDipende, 0)
    End Sub

    ''' <summary>Copia il dipendente corrente sotto un nuovo codice (Salva_Con_Nome) e lo legge.</summary>
    Friend Function SalvaDipendeConNome(ByVal NuovoCodice As String) As Boolean
        NuovoCodice = NuovoCodice.Trim.ToUpper
        If Salva_Con_Nome(NuovoCodice, C_Anagrafe.CodiceDipende) = False Then Return False
        Return LeggeBdsDipende(NuovoCodice)
    End Function

    Private Sub mnuSalvaInChiusura_Click(sender As Object, e As EventArgs) Handles mnuSalvaInChiusura.Click
        mnuSalvaInChiusura.Checked = Not mnuSalvaInChiusura.Checked
        FlagSalvaAlluscita = If(mnuSalvaInChiusura.Checked, "S", "N")
        ScrivePensSET()
    End Sub

    Private Sub mnuChiudi_Click(sender As Object, e As EventArgs) Handles mnuChiudi.Click, CmdChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In uscita il file dei settaggi tiene il dipendente corrente, che CaricaDipendeIniziale
    ''' rilegge all'avvio, se è attivo Salva quando Chiude.
    ''' </summary>
    Private Sub SalvaSettaggioInUscita(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If FlagSalvaAlluscita = "S" Then
            CodiceDipendeSalvatoInUscita = C_Anagrafe.CodiceDipende
        Else
            CodiceDipendeSalvatoInUscita = ""
        End If
        ScrivePensSET()
    End Sub

End Class
