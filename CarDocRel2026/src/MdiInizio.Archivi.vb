Partial Class MdiInizio

    ' Esporta Archivi: the whole archive (every employee); the name of the backup is asked for
    ' by CreaNomeArchivio.
    Private Sub MnuEsporta_In_XLS_Click(sender As Object, e As EventArgs) Handles MnuEsporta_In_XLS.Click
        VbGestioneArchivi.EffettuaBackupArchivi("", "", "XLS")
    End Sub

    Private Sub MnuEsporta_In_XML_Click(sender As Object, e As EventArgs) Handles MnuEsporta_In_XML.Click
        VbGestioneArchivi.EffettuaBackupArchivi("", "", "XML")
    End Sub

    Private Sub MnuRipristinaArchivi_Click(sender As Object, e As EventArgs) Handles MnuRipristinaArchivi.Click
        VbGestioneArchivi.LeggeBackupArchivi(VbAvvioCarriera.C_Anagrafe.CodiceDipende)
    End Sub

    Private Sub MnuAzzeraArchivi_Click(sender As Object, e As EventArgs) Handles MnuAzzeraArchivi.Click
        ' AzzeraArchivi receives the click's sender and arguments; when it gives False, the
        ' employee in memory and the status bar are left as they were.
        If Not VbGestioneArchivi.AzzeraArchivi(sender, e) Then Exit Sub
        ' The employee in memory is gone with the archives.
        AzzeraDipendeInMemoria()
        ' The status bar's third panel (index 2) is emptied together with the employee.
        BarraStato.Panels(2).Text = ""
    End Sub

    Private Sub MnuTabelle_Click(sender As Object, e As EventArgs) Handles MnuTabelle.Click
        With VbAvvioCarriera.DsArchivi
            ' Six DsArchivi tables, each shown on its own tab in this order.
            MostraTabelle("Tabelle", .TabMansione, .TipoNomina, .TipoScuola, .TipoOrdineScuola, .AnniScolastici, .DatiMesi)
        End With
    End Sub

    Private Sub MnuMotivazioni_Click(sender As Object, e As EventArgs) Handles MnuMotivazioni.Click
        ' A single table, so the window has just one tab.
        MostraTabelle("Motivazioni", VbAvvioCarriera.DsArchivi.TabMotivazione)
    End Sub

    ' A window with one read-only grid per table, on tabs as in FrmResoconti.
    Private Sub MostraTabelle(Titolo As String, ParamArray Tabelle() As DataTable)
        Dim Finestra As New Form With {.Text = Titolo, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False}
        Dim Schede As New TabControl With {.Dock = DockStyle.Fill}
        For Each Tabella As DataTable In Tabelle
            ' The grid shows the live table but cannot change it; the user can neither add nor
            ' delete rows.
            Dim Griglia As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                                 .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .DataSource = Tabella}
            ' The tab takes the table's TableName as its title.
            Dim Scheda As New TabPage(Tabella.TableName)
            Scheda.Controls.Add(Griglia)
            Schede.TabPages.Add(Scheda)
        Next
        Dim Chiudi As New Button With {.Text = "&Chiudi", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}
        Finestra.Controls.Add(Schede)
        Finestra.Controls.Add(Chiudi)
        ' Esc presses Chiudi, and its Cancel DialogResult ends ShowDialog.
        Finestra.CancelButton = Chiudi
        ' The window is modal and owned by the main form.
        Finestra.ShowDialog(Me)
        ' A form closed after ShowDialog is not disposed automatically, so it and its grids are
        ' released here.
        Finestra.Dispose()
    End Sub
End Class
