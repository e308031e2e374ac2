Partial Public Class FrmResoconti

    ''' <summary>
    ''' Binds a label to a column of a view; empty cells show as blank.
    ''' </summary>
    Private Sub LegaEtichetta(Etichetta As Control, Vista As Object, Colonna As String, Optional Proprieta As String = "Text", Optional Formato As String = "")
        ' Clearing first lets this method run again on the same control: adding a second binding
        ' to an already bound property would throw ArgumentException.
        Etichetta.DataBindings.Clear()
        ' With formatting enabled, Formato is applied to the value. With
        ' DataSourceUpdateMode.Never, nothing typed into the control is written back. A DBNull
        ' cell shows as False for a Checked binding and as an empty string otherwise, so a missing
        ' total leaves the label blank instead of failing.
        Etichetta.DataBindings.Add(Proprieta, Vista, Colonna, True, DataSourceUpdateMode.Never, If(Proprieta = "Checked", CObj(False), CObj("")), Formato)
    End Sub

    ''' <summary>
    ''' The "Resoconto" tab: the totals of the chosen school year (TabAnno_Scolastico_Resoconto) and
    ''' the recalculated dati utili of that year (TabDatiUtili_Calcolati).
    ''' </summary>
    Private Sub AnnoPreruoloBinding()
        ' The table is set before the bindings below, so each column name is resolved against it.
        ' FiltraAnno later narrows this view to the chosen year.
        DvAnno_Scolastico_Calcolo.Table = VbAvvioCarriera.C_Servizi_Prestati.TabAnno_Scolastico_Resoconto

        ' The members are set before DataSource, so the combo fills once with the right display
        ' text and value.
        CmbAnnoScolastico.DisplayMember = "Annoscolastico"
        CmbAnnoScolastico.ValueMember = "CodiceAnno"
        CmbAnnoScolastico.DataSource = VbAvvioCarriera.C_Servizi_Prestati.TabAnniScolastici_Servizio

        ' All of these labels bind to the same view, so they share one CurrencyManager from the
        ' form's BindingContext. They always show the same row, and move together when the filter
        ' changes.
        LegaEtichetta(EtiMesi_SiTitolo_Scuola, DvAnno_Scolastico_Calcolo, "Mesi_SiTitolo_SiScuola")
        LegaEtichetta(EtiGiorni_SiTitolo_Scuola, DvAnno_Scolastico_Calcolo, "Giorni_SiTitolo_SiScuola")
        LegaEtichetta(EtiGiorniTotali_SiTitolo_Scuola, DvAnno_Scolastico_Calcolo, "GiorniTotali_SiTitolo_SiScuola")
        LegaEtichetta(EtiMesiNOTitolo_NoScuola, DvAnno_Scolastico_Calcolo, "MesiNOTitolo_NoScuola")
        LegaEtichetta(EtiGiorniNOTitolo_NoScuola, DvAnno_Scolastico_Calcolo, "GiorniNOTitolo_NoScuola")
        LegaEtichetta(EtiGiorniTotaliNOTitolo_NoScuola, DvAnno_Scolastico_Calcolo, "GiorniTotaliNOTitolo_NoScuola")
        LegaEtichetta(EtiGiorniTotaliNOTitolo, DvAnno_Scolastico_Calcolo, "GiorniTotaliNoTitolo")
        LegaEtichetta(EtiGiorniTotaliNoScuola, DvAnno_Scolastico_Calcolo, "GiorniTotaliNoScuola")
        LegaEtichetta(EtiMesiTotali, DvAnno_Scolastico_Calcolo, "MesiTotali")
        LegaEtichetta(EtiGiorniTotali, DvAnno_Scolastico_Calcolo, "GiorniTotali")
        LegaEtichetta(EtiGiorniTotaliAnno, DvAnno_Scolastico_Calcolo, "GiorniTotaliAnno")
        LegaEtichetta(EtiMesiDetratti, DvAnno_Scolastico_Calcolo, "Mesidetratti")
        LegaEtichetta(EtiGiorniDetratti, DvAnno_Scolastico_Calcolo, "GiorniDetratti")
        LegaEtichetta(EtiGiorniTotaliDetratti, DvAnno_Scolastico_Calcolo, "GiorniTotaliDetratti")
        LegaEtichetta(EtiMesiValidi, DvAnno_Scolastico_Calcolo, "MesiValidi")
        LegaEtichetta(EtiGiorniValidi, DvAnno_Scolastico_Calcolo, "GiorniValidi")
        LegaEtichetta(EtiGiorniTotaliValidi, DvAnno_Scolastico_Calcolo, "GiorniTotaliValidi")

        ' Binding to Text shows the column value in the combo's text rather than selecting an item
        ' from a list.
        LegaEtichetta(CmbMansione, DvDatiUtiliCalcolati, "C_mansione")
        ' A DBNull flag leaves the box unchecked, because of the False null value chosen in
        ' LegaEtichetta.
        LegaEtichetta(CKAnnoValido_Calcolato, DvDatiUtiliCalcolati, "AnnoValido_Carriera", "Checked")
        LegaEtichetta(CkNumeroGiorniMaggiori180, DvDatiUtiliCalcolati, "NUmeroGiorniMaggiori180", "Checked")
        LegaEtichetta(CkServizioDaInizioFebbraio, DvDatiUtiliCalcolati, "ServizioDaInizioFebbraio", "Checked")
        LegaEtichetta(EtiGiorniValidi_DatiUtili, DvDatiUtiliCalcolati, "GiorniComplessivi")
        LegaEtichetta(EtiMotivazione_DatiUtiliRicalcolati, DvDatiUtiliCalcolati, "C_Motivazione")
    End Sub

    ''' <summary>
    ''' The "Stipendio" tab: the month's salary computed by VbCarriera.CalcolaStipendio.
    ''' </summary>
    Private Sub StipendioBinding()
        ' The row shown is the current one in this view of StipendioMese.
        DvMesiStipendio.Table = VbAvvioCarriera.DsCalcoliRuolo.StipendioMese

        ' With "N2", amounts get two decimals and the current culture's separators; for example,
        ' 1234.5 appears with ",50" or ".50" depending on that culture.
        LegaEtichetta(EtiStipendioBase, DvMesiStipendio, "StipendioBase", , "N2")
        LegaEtichetta(EtiContingenzaBase, DvMesiStipendio, "ContingenzaBase", , "N2")
        LegaEtichetta(EtiRetribuzioneProfessionale, DvMesiStipendio, "RetribuzioneProfessionale", , "N2")
        LegaEtichetta(EtiVacanzaContratto, DvMesiStipendio, "VacanzaContratto", , "N2")
        LegaEtichetta(EtiAumentoContratto, DvMesiStipendio, "AumentoContratto", , "N2")
        LegaEtichetta(EtiOreAggiuntive, DvMesiStipendio, "OreAggiuntive", , "N2")
        LegaEtichetta(EtiAdpersonam, DvMesiStipendio, "Adpersonam", , "N2")
        ' The EtiImp06 column is shown unformatted as the caption of the amount beside it. Imp06
        ' then shows that amount.
        LegaEtichetta(EtiImp06, DvMesiStipendio, "EtiImp06")
        LegaEtichetta(Imp06, DvMesiStipendio, "Imp06", , "N2")
        LegaEtichetta(EtiImp07, DvMesiStipendio, "EtiImp07")
        LegaEtichetta(Imp07, DvMesiStipendio, "Imp07", , "N2")
        LegaEtichetta(EtiStipImpTredicesima, DvMesiStipendio, "ImpTredicesima", , "N2")
        LegaEtichetta(EtiTotaleImpStipendio, DvMesiStipendio, "TotaleImpStipendio", , "N2")

        ' Position i in each of the four arrays is the same deduction line. The labels must stay
        ' in the 01 to 04 order that the loop suffixes assume.
        Dim Riduzioni() As Label = {EtiTipoRiduzioni01, EtiTipoRiduzioni02, EtiTipoRiduzioni03, EtiTipoRiduzioni04}
        Dim DiRiduzioni() As Label = {EtiDiRiduzioni01, EtiDiRiduzioni02, EtiDiRiduzioni03, EtiDiRiduzioni04}
        Dim SuRiduzioni() As Label = {EtiSuRiduzioni01, EtiSuRiduzioni02, EtiSuRiduzioni03, EtiSuRiduzioni04}
        Dim ImpRiduzioni() As Label = {EtiImpRiduzioni01, EtiImpRiduzioni02, EtiImpRiduzioni03, EtiImpRiduzioni04}
        For i = 0 To 3
            ' For example, i = 0 gives "01", which binds EtiRiduz01, EtiDiRiduz01, EtiSuRiduz01
            ' and ImpRiduz01, while i = 3 gives "04". A fifth line needs a label in every array
            ' and the loop bound raised to 4.
            Dim Nr As String = (i + 1).ToString("00")
            LegaEtichetta(Riduzioni(i), DvMesiStipendio, "EtiRiduz" & Nr)
            LegaEtichetta(DiRiduzioni(i), DvMesiStipendio, "EtiDiRiduz" & Nr)
            LegaEtichetta(SuRiduzioni(i), DvMesiStipendio, "EtiSuRiduz" & Nr)
            ' Only the amount is formatted; the three text columns before it are shown as stored.
            LegaEtichetta(ImpRiduzioni(i), DvMesiStipendio, "ImpRiduz" & Nr, , "N2")
        Next
        LegaEtichetta(EtiTotRitStip, DvMesiStipendio, "TotaleRitenute", , "N2")
        LegaEtichetta(EtiDeduzioneBase, DvMesiStipendio, "DeduzBase", , "N2")
        LegaEtichetta(EtiDeduzioniFamiliari, DvMesiStipendio, "DeduzFam", , "N2")
        LegaEtichetta(EtiStipImponibileIrpef, DvMesiStipendio, "ImponibileIrpef", , "N2")
        LegaEtichetta(EtiStipDetLavDip, DvMesiStipendio, "DetLavDip", , "N2")
        LegaEtichetta(EtiStipDetConiuge, DvMesiStipendio, "DEtConiuge", , "N2")
        LegaEtichetta(EtiStipDetFigli, DvMesiStipendio, "DetFigli", , "N2")
        LegaEtichetta(EtiStipDetAltri, DvMesiStipendio, "DetAltriFamiliari", , "N2")
        LegaEtichetta(EtiIrpefSuStip, DvMesiStipendio, "Irpef", , "N2")
        LegaEtichetta(EtiStipIrpefRegionale, DvMesiStipendio, "IrpefRegionale", , "N2")
        LegaEtichetta(EtiSipendioNetto, DvMesiStipendio, "StipendioNetto", , "N2")
        ' "d" shows the date of the calculation in the current culture's short date pattern.
        LegaEtichetta(EtiAnnoCalcoloStipendio, DvMesiStipendio, "DataCalcolo", , "d")
    End Sub
End Class
