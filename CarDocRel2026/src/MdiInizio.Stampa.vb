Partial Class MdiInizio

    ''' <summary>
    ''' Print menu handlers. Each report item checks that the current employee has a code and a
    ''' surname, then calls its Stampa_ routine. The printer item edits DocumentoCampione through a
    ''' print dialog. The sample sheet item prepares the page of DocumentoStampa, attaches its
    ''' PrintPage handler once and prints labels.
    ''' </summary>
    Private Sub MnuStampante_Click(sender As Object, e As EventArgs) Handles MnuStampante.Click
        ' The dialog works on DocumentoCampione's settings, which every report copies.
        StampaDialogoBase.Document = DocumentoCampione
        ' Confirming the dialog writes the chosen printer into the printer settings of
        ' DocumentoCampione.
        StampaDialogoBase.ShowDialog()
    End Sub

    Private Sub MnuStampaServiziPreruoloForniti_Click(sender As Object, e As EventArgs) Handles MnuStampaServiziPreruoloForniti.Click
        ' The check shows its own message box when the code or the surname is empty, so the
        ' handler only has to leave.
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Stampa_ServiziPrestati()
    End Sub

    Private Sub MnuStampaServiziPreruoloRicalcolati_Click(sender As Object, e As EventArgs) Handles MnuStampaServiziPreruoloRicalcolati.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Stampa_ServiziRicalcolati()
    End Sub

    Private Sub MnuStampaInterruzioni_Click(sender As Object, e As EventArgs) Handles MnuStampaInterruzioni.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Stampa_ServiziDetratti()
    End Sub

    Private Sub MnuStampaTotaliPreruolo_Click(sender As Object, e As EventArgs) Handles MnuStampaTotaliPreruolo.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Stampa_TotaliPreruolo()
    End Sub

    Private Sub MnuStampaDatiUtiliForniti_Click(sender As Object, e As EventArgs) Handles MnuStampaDatiUtiliForniti.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Stampa_DatiUtili_Forniti()
    End Sub

    Private Sub MnuStampaDatiUtiliCalcolati_Click(sender As Object, e As EventArgs) Handles MnuStampaDatiUtiliCalcolati.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Stampa_DatiUtili_Calcolati()
    End Sub

    Private Sub FoglioCampioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FoglioCampioneToolStripMenuItem.Click
        ' The page is set up before the handler is attached, so the first page already uses these
        ' settings.
        DocumentoStampa_SettaPaginaStampa()
        ' Joined once: a second AddHandler would draw the grid twice on the page.
        RemoveHandler DocumentoStampa.PrintPage, AddressOf DocumentoStampa_StampaPagina
        AddHandler DocumentoStampa.PrintPage, AddressOf DocumentoStampa_StampaPagina
        ' Labels are printed last, after the page settings and the single PrintPage handler are in
        ' place.
        StampaEtichette()
    End Sub

End Class
