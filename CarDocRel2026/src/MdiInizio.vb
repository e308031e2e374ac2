' Part of a form that runs the salary calculation for the employee held in
' VbAvvioCarriera.C_Anagrafe, and sets up the page for DocumentoCampione. CalcolaStipendiCarriera
' runs its steps in a fixed order. It checks CodiceDipende and the useful data, rebuilds the
' career table, and builds the salary summary from that table. It then checks that the pay date is
' covered by the summary and computes the month's salary. Each step reads tables that the step
' before it has just refilled, so the order cannot change. Apart from the last step, any failure
' shows a message and ends the routine.
Partial Public Class MdiInizio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks CodiceDipende before Cognome, so only the first missing value is reported, and
    ''' returns False after the message box.
    ''' </summary>
    Private Function ControllaPresenzaCognome_Codice() As Boolean
        If VbAvvioCarriera.C_Anagrafe.CodiceDipende = "" Then
            MsgBox("Manca il codice dipende impossibile continuare", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        If VbAvvioCarriera.C_Anagrafe.Cognome = "" Then
            MsgBox("Manca il Cognome impossibile continuare", MsgBoxStyle.Critical, "Attenzione")
            Return False
        End If
        Return True
    End Function


    Friend Sub CalcolaStipendiCarriera()
        Dim DataLocale As Date
        Dim rRowStipendio() As DataRow
        Dim FiltroLocale As String
        On Error GoTo localerror


        MsgBar("Controllo presenza codice dipende", 1)


        If VbAvvioCarriera.C_Anagrafe.CodiceDipende = "" Then
            MsgBox("Errore: manca il codice dipende, impossibile fare i calcoli", MsgBoxStyle.Critical, "Attenzione")
            Exit Sub
        End If

        ' The bar starts at 1 and gains one step for each completed stage, so four increments take
        ' it to the maximum of 5.
        ProgressCalcola.Maximum = 5
        ProgressCalcola.Minimum = 1
        ProgressCalcola.Value = ProgressCalcola.Minimum
        MsgBar("Controlla Presenza dati utili", 0)

        If Not ControllaPresenzaDatiUtili(VbAvvioCarriera.C_Anagrafe.CodiceDipende) Then
            MsgBox("ERRORE: Dati Utili non presenti, impossibile continuare il calcolo", MsgBoxStyle.Critical, "Attenzione")
            MsgBar("", 0)
            Exit Sub
        End If

        ProgressCalcola.Value += 1

        ' Carriera_Incaricati is emptied before CalcolaCarriera runs on TabCarrieraCompleta. On
        ' failure, the career object's DatoErrore text is shown in the bar before the message box.
        VbAvvioCarriera.C_Anagrafe.Carriera.Flagcarriera = True
        VbAvvioCarriera.DsCalcoliRuolo.Carriera_Incaricati.Clear()
        If Not VbAvvioCarriera.C_Anagrafe.Carriera.CalcolaCarriera(VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraCompleta, "") Then
            MsgBar(VbAvvioCarriera.C_Anagrafe.Carriera.DatoErrore, 0)
            MsgBox("La Carriera non è stata aggiornata, nessun calcolo effettuato", MsgBoxStyle.Critical, "Attenzione")
            MsgBar("", 0)
            Exit Sub
        End If

        ProgressCalcola.Value += 1


        MsgBar("Calcolo il riepilogo degli stipendi", 1)

        ' The summary is cleared and rebuilt from TabCarrieraCompleta, which the previous step
        ' just recalculated. The pay-date filter below selects from this rebuilt table.
        VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera.Clear()
        If Not CalcolaRiepilogoStipendi(VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera, VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraCompleta) Then
            MsgBox("Gli stipendi non sono stati aggiornati, nessun calcolo effettuato", MsgBoxStyle.Critical, "Attenzione")
            Exit Sub
        End If
        ProgressCalcola.Value += 1


        MsgBar("Calcolo lo stipendio del mese corrente", 1)

        DataLocale = VbAvvioCarriera.C_Anagrafe.DataCalcoloStipendio
        ' DataTable.Select reads a #...# date literal month first, so 5 March 2026 becomes
        ' #03/05/2026#. The summary rows in force at the pay date are those dated on or before it.
        FiltroLocale = "DataCorrente <= #" & DataLocale.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        rRowStipendio = VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera.Select(FiltroLocale)

        ' An empty selection means the pay date falls before the first summary row.
        If rRowStipendio.Length = 0 Then
            MsgBox("La data dello stipendio non è compreso nel periodo della carriera", MsgBoxStyle.Critical, "Attenzione")
            Exit Sub
        End If

        ' Failure of CalcolaStipendio only shows a warning: the progress bar still fills and the
        ' status bar is still cleared.
        If Not CalcolaStipendio() Then
            MsgBox("Stipendio Mensile non calcolato", MsgBoxStyle.Critical, "Attenzione")
        End If

        ProgressCalcola.Value += 1

        ProgressCalcola.Value = ProgressCalcola.Maximum

        MsgBar("", 0)
        Exit Sub

' Error 424 shows the message and leaves the routine. Any other error shows it and leaves the routine,
' so later steps do not run.
localerror:
        Select Case Err.Number
            Case 424
                ShowError()
                Exit Sub
        End Select

        ShowError()
        Exit Sub


    End Sub
    ''' <summary>
    ''' The dialog works directly on DocumentoCampione's page settings. Its result is not checked,
    ''' so Landscape is forced to False even if the user cancels.
    ''' </summary>
    Private Sub EldazaMnuImpostaPagina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuImpostaPagina.Click
        PgImpostaPagina.Document = DocumentoCampione
        PgImpostaPagina.AllowPrinter = True
        PgImpostaPagina.ShowNetwork = True
        PgImpostaPagina.ShowDialog()

        With DocumentoCampione.DefaultPageSettings
            .PaperSize = PgImpostaPagina.Document.DefaultPageSettings.PaperSize
            .Landscape = False
            .Margins.Top = PgImpostaPagina.Document.DefaultPageSettings.Margins.Top
            .Margins.Bottom = PgImpostaPagina.Document.DefaultPageSettings.Margins.Bottom
            .Margins.Left = PgImpostaPagina.Document.DefaultPageSettings.Margins.Left
            .Margins.Right = PgImpostaPagina.Document.DefaultPageSettings.Margins.Right
        End With
    End Sub

End Class
