Partial Public Class FrmResoconti

    ''' <summary>
    ''' The career table the Carriera tab shows; Nothing means the complete career.
    ''' </summary>
    Friend TabellaCarriera As DataTable

    ''' <summary>
    ''' Binds the Carriera tab to TabellaCarriera, selects the first school year and fills the totals.
    ''' </summary>
    Private Sub FrmResoconti_Load(sender As Object, e As EventArgs) Handles Me.Load
        If TabellaCarriera Is Nothing Then TabellaCarriera = VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraCompleta
        BdsCarriera.DataSource = TabellaCarriera

        BdnServizio.BindingSource = BdsServizioPreruoloRicalcolato
        BdnServizio.Visible = True
        BdnAnniScolastici.Visible = True
        BdnCkFiltro.Visible = True
        If BdnAnniScolastici.ComboBox.Items.Count > 0 Then BdnAnniScolastici.ComboBox.SelectedIndex = 0
        FiltraAnno()

        With VbAvvioCarriera.C_Servizi_Prestati
            Dim Anni As Integer, Mesi As Integer, Giorni As Integer
            AggiornaEtichetta(.AnniTot, EtiAnniSomma_TotaliPreruolo, "0")
            AggiornaEtichetta(.MesiTot, EtiMesiSomma_TotaliPreruolo, "0")
            AggiornaEtichetta(.GiorniTot, EtiGiorniSomma_TotaliPreruolo, "0")
            If .GiorniTotDetratti > 0 Then DividiGiorni(.GiorniTotDetratti, Anni, Mesi, Giorni, 0)
            AggiornaEtichetta(Anni, EtiAnniDetratti_TotaliPreruolo, "0")
            AggiornaEtichetta(Mesi, EtiMesiDetratti_TotaliPreruolo, "0")
            AggiornaEtichetta(Giorni, EtiGiorniDetratti_TotaliPreruolo, "0")
            AggiornaEtichetta(.AnniEffettivi, EtiAnniEffettivi_TotaliPreruolo, "0")
            AggiornaEtichetta(.MesiEffettivi, EtiMesiEffettivi_TotaliPreruolo, "0")
            AggiornaEtichetta(.GiorniEffettivi, EtiGiorniEffettivi_TotaliPreruolo, "0")

            Dim AnniValidi As Integer = .TabDatiUtili_Calcolati.Select("AnnoValido_Carriera = True").Length
            AggiornaEtichetta(.TabAnniScolastici_Servizio.Rows.Count, EtiTotaleAnni, "0")
            AggiornaEtichetta(AnniValidi, EtiTotaleAnniValidi, "0")
            AggiornaEtichetta(.TabAnniScolastici_Servizio.Rows.Count - AnniValidi, EtiTotaleAnniNONValidi, "0")
        End With
    End Sub

    ''' <summary>
    ''' Toggles the filter on the school year chosen in the navigator.
    ''' </summary>
    Private Sub BdnCkFiltro_Click(sender As Object, e As EventArgs) Handles BdnCkFiltro.Click
        BdnCkFiltro.Checked = Not BdnCkFiltro.Checked
        FiltraAnno()
    End Sub

    ''' <summary>
    ''' The services and dati utili views are shared with the rest of the program: they go back to
    ''' the employee filter alone.
    ''' </summary>
    Private Sub FrmResoconti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        AggiornaFiltri(VbAvvioCarriera.C_Anagrafe.CodiceDipende)
    End Sub

    ''' <summary>
    ''' Filters the views on the employee and, with the filter on, on the chosen school year.
    ''' </summary>
    Private Sub FiltraAnno()
        Dim Codice As String = VbAvvioCarriera.C_Anagrafe.CodiceDipende.Replace("'", "''")
        Dim FiltroAnno As String = ""
        If BdnCkFiltro.Checked AndAlso BdnAnniScolastici.ComboBox.SelectedValue IsNot Nothing Then
            FiltroAnno = " AND CodiceAnno = " & CInt(BdnAnniScolastici.ComboBox.SelectedValue)
        End If
        BdsServizioPreruoloRicalcolato.Filter = "CodiceLavoratore = '" & Codice & "'" & FiltroAnno
        BdsDatiUtili.Filter = "CodiceLavoratore = '" & Codice & "'" & FiltroAnno
        DvDatiUtiliCalcolati.RowFilter = "CodiceDipende = '" & Codice & "'" & FiltroAnno
        DvAnno_Scolastico_Calcolo.RowFilter = If(FiltroAnno = "", "", FiltroAnno.Substring(5))
    End Sub

End Class
