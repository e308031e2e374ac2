Partial Class MdiInizio

    ' ---------------------------------------------------------------------------------------------
    ' Calcoli and Quadri: each job checks the employee, runs the program's calculation and shows
    ' its result in a tab of FrmResoconti.
    ' ---------------------------------------------------------------------------------------------

    Private Sub MnuCalcola_Click(sender As Object, e As EventArgs) Handles MnuCalcola.Click, CmdRicalcola.Click
        EseguiCalcolaStipendi("SchedaStipendio")
    End Sub

    Private Sub CmdCarrieraConEmolumenti_Click(sender As Object, e As EventArgs) Handles CmdCarrieraConEmolumenti.Click
        EseguiCalcolaStipendi("SchedaRiepilogoStipendi")
    End Sub

    Private Sub MnuRicostruzioneCarriera_Click(sender As Object, e As EventArgs) Handles MnuRicostruzioneCarriera.Click, CmdRicostruzioneCarriera.Click
        EseguiRicostruzioneCarriera()
    End Sub

    Private Sub MnuScattiStipendiPreruolo_Click(sender As Object, e As EventArgs) Handles MnuScattiStipendiPreruolo.Click, CmdScattiStipendiPreruolo.Click
        EseguiScattiStipendiPreruolo()
    End Sub

    Private Sub MnuCarrieraCompletaSenzaRuolo_Click(sender As Object, e As EventArgs) Handles MnuCarrieraCompletaSenzaRuolo.Click, CmdCarrieraCompletaSenzaRuolo.Click
        EseguiCarrieraCompleta()
    End Sub

    Private Sub MnuRiepilogoStipendi_Click(sender As Object, e As EventArgs) Handles MnuRiepilogoStipendi.Click
        EseguiRiepilogoStipendi()
    End Sub

    Private Sub MnuRiepilogoServiziPreruolo_Click(sender As Object, e As EventArgs) Handles MnuRiepilogoServiziPreruolo.Click, CmdRiepilogoServiziPreruolo.Click
        EseguiRiepilogoServizi()
    End Sub

    ''' <summary>
    ''' The employee must have a code, a surname and dati utili.
    ''' </summary>
    Private Function ControllaDipendeCalcoli() As Boolean
        If Not ControllaPresenzaCognome_Codice() Then Return False
        If Not ControllaPresenzaDatiUtili(VbAvvioCarriera.C_Anagrafe.CodiceDipende) Then
            MsgBox("ERRORE: Dati Utili non presenti, impossibile continuare il calcolo", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Career, pay summary and the month's pay (CalcolaStipendiCarriera, which checks the dati utili).
    ''' </summary>
    Friend Function EseguiCalcolaStipendi(Scheda As String) As Boolean
        If Not ControllaPresenzaCognome_Codice() Then Return False
        CalcolaStipendiCarriera()
        ' The progress bar is full only when the calculation went through to the month's pay.
        If ProgressCalcola.Value <> ProgressCalcola.Maximum Then Return False
        MostraResoconti(Scheda)
        Return True
    End Function

    ''' <summary>
    ''' Career reconstruction under the rules chosen on the form: ClsCarriera_Calcolo (old rules)
    ''' or ClsCarrieraCalcolo_2023 ("Normativa 2023"). Both write into the career table shown by
    ''' the Carriera tab.
    ''' </summary>
    Friend Function EseguiRicostruzioneCarriera() As Boolean
        If Not ControllaDipendeCalcoli() Then Return False
        Dim Carriera As ClsCarriera_Calcolo = VbAvvioCarriera.C_Anagrafe.Carriera
        Dim Esito As Boolean
        If CkCalcoloNuovaNorma.Checked Then
            Dim Carriera2023 As New ClsCarrieraCalcolo_2023
            With Carriera2023
                .CodiceDipende = VbAvvioCarriera.C_Anagrafe.CodiceDipende
                .DatiPreruolo = VbAvvioCarriera.C_Anagrafe.DatiPreruolo
                .DataCalcolo_Ricostruzione = Carriera.DataCalcolo_Ricostruzione
                .CodiceMansione_Ricostruzione = Carriera.CodiceMansione_Ricostruzione
                .DataRichiestaRicostruzioneCarriera = Carriera.DataRichiestaRicostruzioneCarriera
                .DataInizioPossessoTitoloElementare = Carriera.DataInizioPossessoTitoloElementare
                .DataInizioPossessoTitoloSuperiore = Carriera.DataInizioPossessoTitoloSuperiore
                .Flagcarriera = False
                Esito = .CalcolaCarriera(Carriera.TabCarrieraCompleta)
                Carriera.DatoErrore = .DatoErrore
            End With
        Else
            Carriera.Flagcarriera = False
            Esito = Carriera.CalcolaCarriera(Carriera.TabCarrieraCompleta)
        End If
        If Not Esito Or Carriera.TabCarrieraCompleta.Rows.Count = 0 Then
            MsgBox("La Carriera non è stata aggiornata, nessun calcolo effettuato" & vbCrLf & Carriera.DatoErrore, MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        MostraResoconti("SchedaCarriera")
        Return True
    End Function

    ''' <summary>
    ''' Pay steps of the years before the reconstruction date (TabCarrieraScatti).
    ''' </summary>
    Friend Function EseguiScattiStipendiPreruolo() As Boolean
        If Not ControllaDipendeCalcoli() Then Return False
        Dim Carriera As ClsCarriera_Calcolo = VbAvvioCarriera.C_Anagrafe.Carriera
        Carriera.TabCarrieraScatti.Clear()
        If Not Carriera.CalcolaCarrieraPerScatti(Carriera.TabCarrieraScatti, Carriera.DataCalcolo_Ricostruzione) Then
            MsgBox("Scatti non calcolati" & vbCrLf & Carriera.DatoErrore, MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        MostraResoconti("SchedaCarriera", Carriera.TabCarrieraScatti)
        Return True
    End Function

    ''' <summary>
    ''' Career over the fixed-term services (the first block of CalcolaStipendiCarriera).
    ''' </summary>
    Friend Function EseguiCarrieraCompleta() As Boolean
        If Not ControllaDipendeCalcoli() Then Return False
        If Not CalcolaCarrieraCompleta() Then Return False
        MostraResoconti("SchedaCarriera")
        Return True
    End Function

    Private Function CalcolaCarrieraCompleta() As Boolean
        Dim Carriera As ClsCarriera_Calcolo = VbAvvioCarriera.C_Anagrafe.Carriera
        Carriera.Flagcarriera = True
        VbAvvioCarriera.DsCalcoliRuolo.Carriera_Incaricati.Clear()
        If Not Carriera.CalcolaCarriera(Carriera.TabCarrieraCompleta, "") Then
            MsgBar(Carriera.DatoErrore, 0)
            MsgBox("La Carriera non è stata aggiornata, nessun calcolo effettuato", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Pay summary over the career in memory; the career is computed first when there is none.
    ''' </summary>
    Friend Function EseguiRiepilogoStipendi() As Boolean
        If Not ControllaDipendeCalcoli() Then Return False
        Dim Carriera As ClsCarriera_Calcolo = VbAvvioCarriera.C_Anagrafe.Carriera
        If Carriera.TabCarrieraCompleta.Rows.Count = 0 AndAlso Not CalcolaCarrieraCompleta() Then Return False
        MsgBar("Calcolo il riepilogo degli stipendi", 1)
        If Not CalcolaRiepilogoStipendi(VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera, Carriera.TabCarrieraCompleta) Then
            MsgBox("Gli stipendi non sono stati aggiornati, nessun calcolo effettuato", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        MsgBar("", 0)
        MostraResoconti("SchedaRiepilogoStipendi")
        Return True
    End Function

    ''' <summary>
    ''' Services recalculated year by year, with their totals (Resoconto tab).
    ''' </summary>
    Friend Function EseguiRiepilogoServizi() As Boolean
        If Not ControllaDipendeCalcoli() Then Return False
        VbAvvioCarriera.C_Servizi_Prestati.CodiceDipende = VbAvvioCarriera.C_Anagrafe.CodiceDipende
        If Not VbAvvioCarriera.C_Servizi_Prestati.Calcola(1900) Then
            MsgBox(VbAvvioCarriera.C_Servizi_Prestati.DatoErrore, MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        MostraResoconti("SchedaResoconto")
        Return True
    End Function

    ''' <summary>
    ''' Opens FrmResoconti on the given tab, made afresh so that it binds to the current employee.
    ''' TabellaCarriera is the table the Carriera tab shows (the complete career by default).
    ''' </summary>
    Private Sub MostraResoconti(Scheda As String, Optional TabellaCarriera As DataTable = Nothing)
        For Each Figlio As Form In Me.MdiChildren
            If TypeOf Figlio Is FrmResoconti Then Figlio.Close()
        Next
        Dim Resoconti As New FrmResoconti
        Resoconti.TabellaCarriera = TabellaCarriera
        Resoconti.MdiParent = Me
        Resoconti.Show()
        Resoconti.TabSchede.SelectedTab = Resoconti.TabSchede.TabPages(Scheda)
    End Sub

End Class
