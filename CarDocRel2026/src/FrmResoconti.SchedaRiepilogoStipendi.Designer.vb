Partial Class FrmResoconti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle93.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        AnniEconomici.DefaultCellStyle = DataGridViewCellStyle93
        AnniEconomici.HeaderText = "Anni Solo Econ"
        AnniEconomici.Name = "AnniEconomici"
        AnniEconomici.ReadOnly = True
        AnniEconomici.Width = 45
        MesiEconomici.DataPropertyName = "MesiEconomici"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle94.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        MesiEconomici.DefaultCellStyle = DataGridViewCellStyle94
        MesiEconomici.HeaderText = "Mesi Solo Econ"
        MesiEconomici.Name = "MesiEconomici"
        MesiEconomici.ReadOnly = True
        MesiEconomici.Width = 45
        ADpersonam.DataPropertyName = "IMportoAdPersonam"
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle95.Format = "N0"
        DataGridViewCellStyle95.NullValue = Nothing
        DataGridViewCellStyle95.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        ADpersonam.DefaultCellStyle = DataGridViewCellStyle95
        ADpersonam.HeaderText = "Ad Personam"
        ADpersonam.Name = "ADpersonam"
        ADpersonam.ReadOnly = True
        ADpersonam.Width = 71
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Label3.ForeColor = System.Drawing.Color.White
        Label3.Location = New System.Drawing.Point(60, 9)
        Label3.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(775, 22)
        Label3.TabIndex = 5
        Label3.Text = "Carriera"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        SchedaRiepilogoStipendi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        SchedaRiepilogoStipendi.Controls.Add(Label30)
        SchedaRiepilogoStipendi.Controls.Add(GrdRiepilogoStipendi)
        SchedaRiepilogoStipendi.Location = New System.Drawing.Point(4, 25)
        SchedaRiepilogoStipendi.Name = "SchedaRiepilogoStipendi"
        SchedaRiepilogoStipendi.Padding = New System.Windows.Forms.Padding(3)
        SchedaRiepilogoStipendi.Size = New System.Drawing.Size(892, 327)
        SchedaRiepilogoStipendi.TabIndex = 6
        SchedaRiepilogoStipendi.Text = "Riepilogo Stipendi"
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Label30.ForeColor = System.Drawing.Color.White
        Label30.Location = New System.Drawing.Point(15, 10)
        Label30.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(862, 22)
        Label30.TabIndex = 6
        Label30.Text = "Riepilogo stipendi"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GrdRiepilogoStipendi.AllowUserToAddRows = False
        GrdRiepilogoStipendi.AllowUserToDeleteRows = False
        GrdRiepilogoStipendi.AllowUserToResizeColumns = False
        GrdRiepilogoStipendi.AllowUserToResizeRows = False
        DataGridViewCellStyle96.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        GrdRiepilogoStipendi.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle96
        GrdRiepilogoStipendi.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle97.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle97.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle97.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle97.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle97.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GrdRiepilogoStipendi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle97
        GrdRiepilogoStipendi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GrdRiepilogoStipendi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {CodiceMotivazioneDataGridViewTextBoxColumn, DataCorrenteDataGridViewTextBoxColumn, MansioneDataGridViewTextBoxColumn, NomeCLasseStip, PosizioneStipendioDataGridViewTextBoxColumn, OreFatteDataGridViewTextBoxColumn, TotaleDataGridViewTextBoxColumn, StipendioDataGridViewTextBoxColumn, ContingenzaDataGridViewTextBoxColumn, FunzioneDataGridViewTextBoxColumn, ImportoFissoDataGridViewTextBoxColumn, VacanzaDataGridViewTextBoxColumn, AdPersonamDataGridViewTextBoxColumn, AumentoDataGridViewTextBoxColumn, ImportoAggiuntivoPensioneDataGridViewTextBoxColumn, ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn, VariaDataGridViewTextBoxColumn, RapportoOreDataGridViewTextBoxColumn, OreContrattoDataGridViewTextBoxColumn, TipoMotivazioneDataGridViewTextBoxColumn, ImportoScatti, CompensoOreInpiu, CompensoOreAggiuntiveDataGridViewTextBoxColumn, OreAggiuntive, BakTotale})
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle98.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle98.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle98.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle98.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle98.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        GrdRiepilogoStipendi.DefaultCellStyle = DataGridViewCellStyle98
        GrdRiepilogoStipendi.Dock = System.Windows.Forms.DockStyle.Bottom
        GrdRiepilogoStipendi.Location = New System.Drawing.Point(3, 35)
        GrdRiepilogoStipendi.Name = "GrdRiepilogoStipendi"
        GrdRiepilogoStipendi.RowHeadersVisible = False
        GrdRiepilogoStipendi.Size = New System.Drawing.Size(886, 289)
        GrdRiepilogoStipendi.TabIndex = 4
        CodiceMotivazioneDataGridViewTextBoxColumn.DataPropertyName = "CodiceMotivazione"
        DataGridViewCellStyle99.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle99.Format = "N0"
        DataGridViewCellStyle99.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        CodiceMotivazioneDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle99
        CodiceMotivazioneDataGridViewTextBoxColumn.HeaderText = "Mot"
        CodiceMotivazioneDataGridViewTextBoxColumn.Name = "CodiceMotivazioneDataGridViewTextBoxColumn"
        CodiceMotivazioneDataGridViewTextBoxColumn.ToolTipText = "Codice Motivazione"
        CodiceMotivazioneDataGridViewTextBoxColumn.Width = 30
        DataCorrenteDataGridViewTextBoxColumn.DataPropertyName = "DataCorrente"
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataCorrenteDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle100
        DataCorrenteDataGridViewTextBoxColumn.FillWeight = 60.0!
        DataCorrenteDataGridViewTextBoxColumn.HeaderText = "Data"
        DataCorrenteDataGridViewTextBoxColumn.Name = "DataCorrenteDataGridViewTextBoxColumn"
        DataCorrenteDataGridViewTextBoxColumn.ToolTipText = "Data Corrente "
        DataCorrenteDataGridViewTextBoxColumn.Width = 75
        MansioneDataGridViewTextBoxColumn.DataPropertyName = "C_MansioneStipendio"
        MansioneDataGridViewTextBoxColumn.HeaderText = "Mansione"
        MansioneDataGridViewTextBoxColumn.Name = "MansioneDataGridViewTextBoxColumn"
        MansioneDataGridViewTextBoxColumn.Visible = False
        MansioneDataGridViewTextBoxColumn.Width = 90
        NomeCLasseStip.DataPropertyName = "NomeClasseStip"
        NomeCLasseStip.HeaderText = "Cla."
        NomeCLasseStip.Name = "NomeCLasseStip"
        NomeCLasseStip.ToolTipText = "Classe stipendio"
        NomeCLasseStip.Width = 40
        PosizioneStipendioDataGridViewTextBoxColumn.DataPropertyName = "PosizioneStipendio"
        DataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle101.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        PosizioneStipendioDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle101
        PosizioneStipendioDataGridViewTextBoxColumn.HeaderText = "Sc."
        PosizioneStipendioDataGridViewTextBoxColumn.Name = "PosizioneStipendioDataGridViewTextBoxColumn"
        PosizioneStipendioDataGridViewTextBoxColumn.ToolTipText = "Scatti Stipendio ( prima 1995)"
        PosizioneStipendioDataGridViewTextBoxColumn.Width = 30
        OreFatteDataGridViewTextBoxColumn.DataPropertyName = "OreFatte"
        OreFatteDataGridViewTextBoxColumn.HeaderText = "Ore"
        OreFatteDataGridViewTextBoxColumn.Name = "OreFatteDataGridViewTextBoxColumn"
        OreFatteDataGridViewTextBoxColumn.ToolTipText = "Ore di lavoro fatte "
        OreFatteDataGridViewTextBoxColumn.Width = 30
        TotaleDataGridViewTextBoxColumn.DataPropertyName = "Totale"
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle102.Format = "N0"
        DataGridViewCellStyle102.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        TotaleDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle102
        TotaleDataGridViewTextBoxColumn.HeaderText = "Totale"
        TotaleDataGridViewTextBoxColumn.Name = "TotaleDataGridViewTextBoxColumn"
        TotaleDataGridViewTextBoxColumn.Width = 85
        StipendioDataGridViewTextBoxColumn.DataPropertyName = "Stipendio"
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle103.Format = "N0"
        DataGridViewCellStyle103.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        StipendioDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle103
        StipendioDataGridViewTextBoxColumn.HeaderText = "Stipendio"
        StipendioDataGridViewTextBoxColumn.Name = "StipendioDataGridViewTextBoxColumn"
        StipendioDataGridViewTextBoxColumn.Width = 72
        ContingenzaDataGridViewTextBoxColumn.DataPropertyName = "Contingenza"
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle104.Format = "N0"
        DataGridViewCellStyle104.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        ContingenzaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle104
        ContingenzaDataGridViewTextBoxColumn.HeaderText = "Conting."
        ContingenzaDataGridViewTextBoxColumn.Name = "ContingenzaDataGridViewTextBoxColumn"
        ContingenzaDataGridViewTextBoxColumn.Width = 72
        FunzioneDataGridViewTextBoxColumn.DataPropertyName = "Funzione_CompAcc_Ret_Doc"
        DataGridViewCellStyle105.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle105.Format = "N0"
        DataGridViewCellStyle105.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        FunzioneDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle105
        FunzioneDataGridViewTextBoxColumn.HeaderText = "Funzione   Retribuz.  Profess."
        FunzioneDataGridViewTextBoxColumn.Name = "FunzioneDataGridViewTextBoxColumn"
        FunzioneDataGridViewTextBoxColumn.Width = 72
        ImportoFissoDataGridViewTextBoxColumn.DataPropertyName = "ImportoFisso"
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle106.Format = "N0"
        DataGridViewCellStyle106.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        ImportoFissoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle106
        ImportoFissoDataGridViewTextBoxColumn.HeaderText = "Importo Fisso"
        ImportoFissoDataGridViewTextBoxColumn.Name = "ImportoFissoDataGridViewTextBoxColumn"
        ImportoFissoDataGridViewTextBoxColumn.Width = 72
        VacanzaDataGridViewTextBoxColumn.DataPropertyName = "Vacanza"
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle107.Format = "N0"
        DataGridViewCellStyle107.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        VacanzaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle107
        VacanzaDataGridViewTextBoxColumn.HeaderText = "Vacanza"
        VacanzaDataGridViewTextBoxColumn.Name = "VacanzaDataGridViewTextBoxColumn"
        VacanzaDataGridViewTextBoxColumn.Width = 72
        AdPersonamDataGridViewTextBoxColumn.DataPropertyName = "AdPersonam"
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle108.Format = "N0"
        DataGridViewCellStyle108.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        AdPersonamDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle108
        AdPersonamDataGridViewTextBoxColumn.HeaderText = "Ad Personam"
        AdPersonamDataGridViewTextBoxColumn.Name = "AdPersonamDataGridViewTextBoxColumn"
        AdPersonamDataGridViewTextBoxColumn.Width = 72
        AumentoDataGridViewTextBoxColumn.DataPropertyName = "Aumento"
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle109.Format = "N0"
        DataGridViewCellStyle109.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        AumentoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle109
        AumentoDataGridViewTextBoxColumn.HeaderText = "Aumento"
        AumentoDataGridViewTextBoxColumn.Name = "AumentoDataGridViewTextBoxColumn"
        AumentoDataGridViewTextBoxColumn.Width = 72
        ImportoAggiuntivoPensioneDataGridViewTextBoxColumn.DataPropertyName = "ImportoAggiuntivoPensione"
        ImportoAggiuntivoPensioneDataGridViewTextBoxColumn.HeaderText = "ImportoAggiuntivoPensione"
        ImportoAggiuntivoPensioneDataGridViewTextBoxColumn.Name = "ImportoAggiuntivoPensioneDataGridViewTextBoxColumn"
        ImportoAggiuntivoPensioneDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        ImportoAggiuntivoPensioneDataGridViewTextBoxColumn.Visible = False
        ImportoAggiuntivoPensioneDataGridViewTextBoxColumn.Width = 72
        ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn.DataPropertyName = "ImportoAggiuntivoBuonuscita"
        ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn.HeaderText = "ImportoAggiuntivoBuonuscita"
        ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn.Name = "ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn"
        ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn.Visible = False
        ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn.Width = 72
        VariaDataGridViewTextBoxColumn.DataPropertyName = "Varia"
        VariaDataGridViewTextBoxColumn.HeaderText = "Varia"
        VariaDataGridViewTextBoxColumn.Name = "VariaDataGridViewTextBoxColumn"
        VariaDataGridViewTextBoxColumn.Visible = False
        RapportoOreDataGridViewTextBoxColumn.DataPropertyName = "RapportoOre"
        RapportoOreDataGridViewTextBoxColumn.HeaderText = "RapportoOre"
        RapportoOreDataGridViewTextBoxColumn.Name = "RapportoOreDataGridViewTextBoxColumn"
        RapportoOreDataGridViewTextBoxColumn.Visible = False
        OreContrattoDataGridViewTextBoxColumn.DataPropertyName = "OreContratto"
        OreContrattoDataGridViewTextBoxColumn.HeaderText = "OreContratto"
        OreContrattoDataGridViewTextBoxColumn.Name = "OreContrattoDataGridViewTextBoxColumn"
        OreContrattoDataGridViewTextBoxColumn.Visible = False
        TipoMotivazioneDataGridViewTextBoxColumn.DataPropertyName = "TipoMotivazione"
        TipoMotivazioneDataGridViewTextBoxColumn.HeaderText = "TipoMotivazione"
        TipoMotivazioneDataGridViewTextBoxColumn.Name = "TipoMotivazioneDataGridViewTextBoxColumn"
        TipoMotivazioneDataGridViewTextBoxColumn.Visible = False
        ImportoScatti.DataPropertyName = "Scatti_Stipendio"
        ImportoScatti.HeaderText = "Scatti  Stip"
        ImportoScatti.Name = "ImportoScatti"
        ImportoScatti.Width = 70
        CompensoOreInpiu.DataPropertyName = "CompensoOreinPiu"
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle110.Format = "N0"
        DataGridViewCellStyle110.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        CompensoOreInpiu.DefaultCellStyle = DataGridViewCellStyle110
        CompensoOreInpiu.HeaderText = "Compenso ore in piu"
        CompensoOreInpiu.Name = "CompensoOreInpiu"
        CompensoOreInpiu.Visible = False
        CompensoOreInpiu.Width = 75
        CompensoOreAggiuntiveDataGridViewTextBoxColumn.DataPropertyName = "CompensoOreAggiuntive"
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle111.Format = "N0"
        DataGridViewCellStyle111.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        CompensoOreAggiuntiveDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle111
        CompensoOreAggiuntiveDataGridViewTextBoxColumn.HeaderText = "Compenso Ore Aggiuntive"
        CompensoOreAggiuntiveDataGridViewTextBoxColumn.Name = "CompensoOreAggiuntiveDataGridViewTextBoxColumn"
        CompensoOreAggiuntiveDataGridViewTextBoxColumn.Visible = False
        CompensoOreAggiuntiveDataGridViewTextBoxColumn.Width = 75
        OreAggiuntive.DataPropertyName = "OreAggiuntive"
        OreAggiuntive.HeaderText = "Ore Ag."
        OreAggiuntive.Name = "OreAggiuntive"
        OreAggiuntive.ToolTipText = "Ore Aggiuntive alle ore fatte"
        OreAggiuntive.Visible = False
        OreAggiuntive.Width = 25
        BakTotale.DataPropertyName = "BAKTotale"
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle116.Format = "N0"
        DataGridViewCellStyle116.NullValue = Nothing
        BakTotale.DefaultCellStyle = DataGridViewCellStyle116
        BakTotale.HeaderText = "Tot"
        BakTotale.Name = "BakTotale"
        BakTotale.Visible = False
        BakTotale.Width = 75
        SchedaStipendio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        SchedaStipendio.Controls.Add(EtiAnnoCalcoloStipendio)
        SchedaStipendio.Controls.Add(Label4)
        SchedaStipendio.Controls.Add(Panel1)
        SchedaStipendio.Location = New System.Drawing.Point(4, 25)
        SchedaStipendio.Name = "SchedaStipendio"
        SchedaStipendio.Padding = New System.Windows.Forms.Padding(3)
        SchedaStipendio.Size = New System.Drawing.Size(892, 327)
        SchedaStipendio.TabIndex = 4
        SchedaStipendio.Text = "Stipendio"
        EtiAnnoCalcoloStipendio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiAnnoCalcoloStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiAnnoCalcoloStipendio.ForeColor = System.Drawing.Color.Black
        EtiAnnoCalcoloStipendio.Location = New System.Drawing.Point(633, 12)
        EtiAnnoCalcoloStipendio.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiAnnoCalcoloStipendio.Name = "EtiAnnoCalcoloStipendio"
        EtiAnnoCalcoloStipendio.Size = New System.Drawing.Size(203, 24)
        EtiAnnoCalcoloStipendio.TabIndex = 37
        EtiAnnoCalcoloStipendio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Label4.ForeColor = System.Drawing.Color.Black
        Label4.Location = New System.Drawing.Point(50, 12)
        Label4.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(533, 24)
        Label4.TabIndex = 35
        Label4.Text = "Stipendio Mensile"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label4.UseWaitCursor = True
        Panel1.BackColor = System.Drawing.Color.DarkTurquoise
        Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel1.Controls.Add(EtiSipendioNetto)
        Panel1.Controls.Add(GroupBox3)
        Panel1.Controls.Add(GroupBox2)
        Panel1.Controls.Add(GroupBox1)
        Panel1.Controls.Add(Label101)
        Panel1.Location = New System.Drawing.Point(50, 51)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(786, 270)
        Panel1.TabIndex = 34
        EtiSipendioNetto.BackColor = System.Drawing.Color.Red
        EtiSipendioNetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSipendioNetto.ForeColor = System.Drawing.Color.Yellow
        EtiSipendioNetto.Location = New System.Drawing.Point(671, 225)
        EtiSipendioNetto.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiSipendioNetto.Name = "EtiSipendioNetto"
        EtiSipendioNetto.Size = New System.Drawing.Size(102, 22)
        EtiSipendioNetto.TabIndex = 22
        EtiSipendioNetto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        GroupBox3.Controls.Add(EtiStipIrpefRegionale)
        GroupBox3.Controls.Add(EtiIrpefSuStip)
        GroupBox3.Controls.Add(EtiStipDetFigli)
        GroupBox3.Controls.Add(EtiStipDetAltri)
        GroupBox3.Controls.Add(EtiStipDetLavDip)
        GroupBox3.Controls.Add(EtiStipDetConiuge)
        GroupBox3.Controls.Add(EtiStipImponibileIrpef)
        GroupBox3.Controls.Add(EtiDeduzioneBase)
        GroupBox3.Controls.Add(EtiDeduzioniFamiliari)
        GroupBox3.Controls.Add(Label99)
        GroupBox3.Controls.Add(Label100)
        GroupBox3.Controls.Add(Label97)
        GroupBox3.Controls.Add(Label98)
        GroupBox3.Controls.Add(Label95)
        GroupBox3.Controls.Add(Label96)
        GroupBox3.Controls.Add(Label94)
        GroupBox3.Controls.Add(Label92)
        GroupBox3.Controls.Add(Label93)
        GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.Location = New System.Drawing.Point(539, 8)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(237, 209)
        GroupBox3.TabIndex = 2
        GroupBox3.TabStop = False
        GroupBox3.Text = "Irpef"
        EtiStipIrpefRegionale.BackColor = System.Drawing.Color.Fuchsia
        EtiStipIrpefRegionale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiStipIrpefRegionale.ForeColor = System.Drawing.Color.Yellow
        EtiStipIrpefRegionale.Location = New System.Drawing.Point(153, 165)
        EtiStipIrpefRegionale.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiStipIrpefRegionale.Name = "EtiStipIrpefRegionale"
        EtiStipIrpefRegionale.Size = New System.Drawing.Size(80, 18)
        EtiStipIrpefRegionale.TabIndex = 19
        EtiStipIrpefRegionale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiIrpefSuStip.BackColor = System.Drawing.Color.Fuchsia
        EtiIrpefSuStip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiIrpefSuStip.ForeColor = System.Drawing.Color.Yellow
        EtiIrpefSuStip.Location = New System.Drawing.Point(153, 183)
        EtiIrpefSuStip.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiIrpefSuStip.Name = "EtiIrpefSuStip"
        EtiIrpefSuStip.Size = New System.Drawing.Size(80, 18)
        EtiIrpefSuStip.TabIndex = 20
        EtiIrpefSuStip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiStipDetFigli.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiStipDetFigli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiStipDetFigli.ForeColor = System.Drawing.Color.Black
        EtiStipDetFigli.Location = New System.Drawing.Point(153, 129)
        EtiStipDetFigli.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiStipDetFigli.Name = "EtiStipDetFigli"
        EtiStipDetFigli.Size = New System.Drawing.Size(80, 18)
        EtiStipDetFigli.TabIndex = 17
        EtiStipDetFigli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiStipDetAltri.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiStipDetAltri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiStipDetAltri.ForeColor = System.Drawing.Color.Black
        EtiStipDetAltri.Location = New System.Drawing.Point(153, 147)
        EtiStipDetAltri.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiStipDetAltri.Name = "EtiStipDetAltri"
        EtiStipDetAltri.Size = New System.Drawing.Size(80, 18)
        EtiStipDetAltri.TabIndex = 18
        EtiStipDetAltri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiStipDetLavDip.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiStipDetLavDip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiStipDetLavDip.ForeColor = System.Drawing.Color.Black
        EtiStipDetLavDip.Location = New System.Drawing.Point(153, 93)
        EtiStipDetLavDip.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiStipDetLavDip.Name = "EtiStipDetLavDip"
        EtiStipDetLavDip.Size = New System.Drawing.Size(80, 18)
        EtiStipDetLavDip.TabIndex = 15
        EtiStipDetLavDip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiStipDetConiuge.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiStipDetConiuge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiStipDetConiuge.ForeColor = System.Drawing.Color.Black
        EtiStipDetConiuge.Location = New System.Drawing.Point(153, 111)
        EtiStipDetConiuge.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiStipDetConiuge.Name = "EtiStipDetConiuge"
        EtiStipDetConiuge.Size = New System.Drawing.Size(80, 18)
        EtiStipDetConiuge.TabIndex = 16
        EtiStipDetConiuge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiStipImponibileIrpef.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiStipImponibileIrpef.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiStipImponibileIrpef.ForeColor = System.Drawing.Color.Black
        EtiStipImponibileIrpef.Location = New System.Drawing.Point(153, 75)
        EtiStipImponibileIrpef.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiStipImponibileIrpef.Name = "EtiStipImponibileIrpef"
        EtiStipImponibileIrpef.Size = New System.Drawing.Size(80, 18)
        EtiStipImponibileIrpef.TabIndex = 14
        EtiStipImponibileIrpef.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiDeduzioneBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiDeduzioneBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiDeduzioneBase.ForeColor = System.Drawing.Color.Black
        EtiDeduzioneBase.Location = New System.Drawing.Point(153, 21)
        EtiDeduzioneBase.Name = "EtiDeduzioneBase"
        EtiDeduzioneBase.Size = New System.Drawing.Size(80, 18)
        EtiDeduzioneBase.TabIndex = 11
        EtiDeduzioneBase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        EtiDeduzioniFamiliari.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiDeduzioniFamiliari.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiDeduzioniFamiliari.ForeColor = System.Drawing.Color.Black
        EtiDeduzioniFamiliari.Location = New System.Drawing.Point(153, 39)
        EtiDeduzioniFamiliari.Name = "EtiDeduzioniFamiliari"
        EtiDeduzioniFamiliari.Size = New System.Drawing.Size(80, 18)
        EtiDeduzioniFamiliari.TabIndex = 12
        EtiDeduzioniFamiliari.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label99.BackColor = System.Drawing.Color.Fuchsia
        Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label99.ForeColor = System.Drawing.Color.Yellow
        Label99.Location = New System.Drawing.Point(6, 165)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(145, 18)
        Label99.TabIndex = 9
        Label99.Text = "IRPEF Regionale"
        Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label100.BackColor = System.Drawing.Color.Fuchsia
        Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label100.ForeColor = System.Drawing.Color.Yellow
        Label100.Location = New System.Drawing.Point(6, 183)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(145, 18)
        Label100.TabIndex = 10
        Label100.Text = "IRPEF"
        Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label97.ForeColor = System.Drawing.Color.Black
        Label97.Location = New System.Drawing.Point(6, 129)
        Label97.Name = "Label97"
        Label97.Size = New System.Drawing.Size(145, 18)
        Label97.TabIndex = 7
        Label97.Text = "Ded. Figli"
        Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label98.ForeColor = System.Drawing.Color.Black
        Label98.Location = New System.Drawing.Point(6, 147)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(145, 18)
        Label98.TabIndex = 8
        Label98.Text = "Ded. Altri"
        Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label95.ForeColor = System.Drawing.Color.Black
        Label95.Location = New System.Drawing.Point(6, 93)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(145, 18)
        Label95.TabIndex = 5
        Label95.Text = "Ded. Lav. Dipendente"
        Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label96.ForeColor = System.Drawing.Color.Black
        Label96.Location = New System.Drawing.Point(6, 111)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(145, 18)
        Label96.TabIndex = 6
        Label96.Text = "Ded. Coniuge"
        Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label94.ForeColor = System.Drawing.Color.Black
        Label94.Location = New System.Drawing.Point(6, 75)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(145, 18)
        Label94.TabIndex = 4
        Label94.Text = "ImponibileIrpef"
        Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label92.ForeColor = System.Drawing.Color.Black
        Label92.Location = New System.Drawing.Point(6, 21)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(145, 18)
        Label92.TabIndex = 1
        Label92.Text = "Deduzione Base"
        Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label93.ForeColor = System.Drawing.Color.Black
        Label93.Location = New System.Drawing.Point(6, 39)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(145, 18)
        Label93.TabIndex = 2
        Label93.Text = "Deduzioni familiari"
        Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        GroupBox2.Controls.Add(EtiTotRitStip)
        GroupBox2.Controls.Add(EtiImpRiduzioni09)
        GroupBox2.Controls.Add(EtiImpRiduzioni10)
        GroupBox2.Controls.Add(EtiImpRiduzioni07)
        GroupBox2.Controls.Add(EtiImpRiduzioni08)
        GroupBox2.Controls.Add(EtiImpRiduzioni05)
        GroupBox2.Controls.Add(EtiImpRiduzioni06)
        GroupBox2.Controls.Add(EtiImpRiduzioni03)
        GroupBox2.Controls.Add(EtiImpRiduzioni04)
        GroupBox2.Controls.Add(EtiImpRiduzioni01)
        GroupBox2.Controls.Add(EtiImpRiduzioni02)
        GroupBox2.Controls.Add(EtiSuRiduzioni09)
        GroupBox2.Controls.Add(EtiSuRiduzioni10)
        GroupBox2.Controls.Add(EtiSuRiduzioni07)
        GroupBox2.Controls.Add(EtiSuRiduzioni08)
        GroupBox2.Controls.Add(EtiSuRiduzioni05)
        GroupBox2.Controls.Add(EtiSuRiduzioni06)
        GroupBox2.Controls.Add(EtiSuRiduzioni03)
        GroupBox2.Controls.Add(EtiSuRiduzioni04)
        GroupBox2.Controls.Add(EtiSuRiduzioni01)
        GroupBox2.Controls.Add(EtiSuRiduzioni02)
        GroupBox2.Controls.Add(Label44)
        GroupBox2.Controls.Add(Label45)
        GroupBox2.Controls.Add(Label46)
        GroupBox2.Controls.Add(Label47)
        GroupBox2.Controls.Add(Label48)
        GroupBox2.Controls.Add(Label49)
        GroupBox2.Controls.Add(Label50)
        GroupBox2.Controls.Add(Label51)
        GroupBox2.Controls.Add(Label52)
        GroupBox2.Controls.Add(Label53)
        GroupBox2.Controls.Add(EtiDiRiduzioni09)
        GroupBox2.Controls.Add(EtiDiRiduzioni10)
        GroupBox2.Controls.Add(EtiDiRiduzioni07)
        GroupBox2.Controls.Add(EtiDiRiduzioni08)
        GroupBox2.Controls.Add(EtiDiRiduzioni05)
        GroupBox2.Controls.Add(EtiDiRiduzioni06)
        GroupBox2.Controls.Add(EtiDiRiduzioni03)
        GroupBox2.Controls.Add(EtiDiRiduzioni04)
        GroupBox2.Controls.Add(EtiDiRiduzioni01)
        GroupBox2.Controls.Add(EtiDiRiduzioni02)
        GroupBox2.Controls.Add(EtiTipoRiduzioni09)
        GroupBox2.Controls.Add(EtiTipoRiduzioni10)
        GroupBox2.Controls.Add(EtiTipoRiduzioni07)
        GroupBox2.Controls.Add(EtiTipoRiduzioni08)
        GroupBox2.Controls.Add(EtiTipoRiduzioni05)
        GroupBox2.Controls.Add(EtiTipoRiduzioni06)
        GroupBox2.Controls.Add(EtiTipoRiduzioni03)
        GroupBox2.Controls.Add(EtiTipoRiduzioni04)
        GroupBox2.Controls.Add(EtiTipoRiduzioni01)
        GroupBox2.Controls.Add(EtiTipoRiduzioni02)
        GroupBox2.Controls.Add(Label43)
        GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.Location = New System.Drawing.Point(210, 8)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(327, 243)
        GroupBox2.TabIndex = 1
        GroupBox2.TabStop = False
        GroupBox2.Text = "Ritenute previdenziali"
        EtiTotRitStip.BackColor = System.Drawing.Color.Fuchsia
        EtiTotRitStip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiTotRitStip.ForeColor = System.Drawing.Color.Yellow
        EtiTotRitStip.Location = New System.Drawing.Point(223, 205)
        EtiTotRitStip.Name = "EtiTotRitStip"
        EtiTotRitStip.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiTotRitStip.Size = New System.Drawing.Size(97, 20)
        EtiTotRitStip.TabIndex = 51
        EtiTotRitStip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni09.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiImpRiduzioni09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni09.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni09.Location = New System.Drawing.Point(262, 165)
        EtiImpRiduzioni09.Name = "EtiImpRiduzioni09"
        EtiImpRiduzioni09.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni09.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni09.TabIndex = 44
        EtiImpRiduzioni09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiImpRiduzioni10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni10.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni10.Location = New System.Drawing.Point(262, 183)
        EtiImpRiduzioni10.Name = "EtiImpRiduzioni10"
        EtiImpRiduzioni10.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni10.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni10.TabIndex = 49
        EtiImpRiduzioni10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni07.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiImpRiduzioni07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni07.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni07.Location = New System.Drawing.Point(262, 129)
        EtiImpRiduzioni07.Name = "EtiImpRiduzioni07"
        EtiImpRiduzioni07.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni07.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni07.TabIndex = 34
        EtiImpRiduzioni07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni08.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiImpRiduzioni08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni08.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni08.Location = New System.Drawing.Point(262, 147)
        EtiImpRiduzioni08.Name = "EtiImpRiduzioni08"
        EtiImpRiduzioni08.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni08.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni08.TabIndex = 39
        EtiImpRiduzioni08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni05.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiImpRiduzioni05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni05.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni05.Location = New System.Drawing.Point(262, 93)
        EtiImpRiduzioni05.Name = "EtiImpRiduzioni05"
        EtiImpRiduzioni05.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni05.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni05.TabIndex = 24
        EtiImpRiduzioni05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni06.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiImpRiduzioni06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni06.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni06.Location = New System.Drawing.Point(262, 111)
        EtiImpRiduzioni06.Name = "EtiImpRiduzioni06"
        EtiImpRiduzioni06.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni06.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni06.TabIndex = 29
        EtiImpRiduzioni06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiImpRiduzioni03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni03.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni03.Location = New System.Drawing.Point(262, 57)
        EtiImpRiduzioni03.Name = "EtiImpRiduzioni03"
        EtiImpRiduzioni03.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni03.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni03.TabIndex = 14
        EtiImpRiduzioni03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiImpRiduzioni04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni04.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni04.Location = New System.Drawing.Point(262, 75)
        EtiImpRiduzioni04.Name = "EtiImpRiduzioni04"
        EtiImpRiduzioni04.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni04.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni04.TabIndex = 19
        EtiImpRiduzioni04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiImpRiduzioni01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni01.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni01.Location = New System.Drawing.Point(262, 21)
        EtiImpRiduzioni01.Name = "EtiImpRiduzioni01"
        EtiImpRiduzioni01.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni01.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni01.TabIndex = 4
        EtiImpRiduzioni01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiImpRiduzioni02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiImpRiduzioni02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiImpRiduzioni02.ForeColor = System.Drawing.Color.Black
        EtiImpRiduzioni02.Location = New System.Drawing.Point(262, 39)
        EtiImpRiduzioni02.Name = "EtiImpRiduzioni02"
        EtiImpRiduzioni02.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        EtiImpRiduzioni02.Size = New System.Drawing.Size(60, 18)
        EtiImpRiduzioni02.TabIndex = 9
        EtiImpRiduzioni02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiSuRiduzioni09.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiSuRiduzioni09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni09.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni09.Location = New System.Drawing.Point(224, 165)
        EtiSuRiduzioni09.Name = "EtiSuRiduzioni09"
        EtiSuRiduzioni09.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni09.TabIndex = 43
        EtiSuRiduzioni09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiSuRiduzioni10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni10.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni10.Location = New System.Drawing.Point(224, 183)
        EtiSuRiduzioni10.Name = "EtiSuRiduzioni10"
        EtiSuRiduzioni10.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni10.TabIndex = 48
        EtiSuRiduzioni10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni07.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiSuRiduzioni07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni07.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni07.Location = New System.Drawing.Point(224, 129)
        EtiSuRiduzioni07.Name = "EtiSuRiduzioni07"
        EtiSuRiduzioni07.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni07.TabIndex = 33
        EtiSuRiduzioni07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni08.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiSuRiduzioni08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni08.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni08.Location = New System.Drawing.Point(224, 147)
        EtiSuRiduzioni08.Name = "EtiSuRiduzioni08"
        EtiSuRiduzioni08.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni08.TabIndex = 38
        EtiSuRiduzioni08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni05.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiSuRiduzioni05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni05.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni05.Location = New System.Drawing.Point(224, 93)
        EtiSuRiduzioni05.Name = "EtiSuRiduzioni05"
        EtiSuRiduzioni05.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni05.TabIndex = 23
        EtiSuRiduzioni05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni06.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiSuRiduzioni06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni06.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni06.Location = New System.Drawing.Point(224, 111)
        EtiSuRiduzioni06.Name = "EtiSuRiduzioni06"
        EtiSuRiduzioni06.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni06.TabIndex = 28
        EtiSuRiduzioni06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiSuRiduzioni03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni03.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni03.Location = New System.Drawing.Point(224, 57)
        EtiSuRiduzioni03.Name = "EtiSuRiduzioni03"
        EtiSuRiduzioni03.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni03.TabIndex = 13
        EtiSuRiduzioni03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiSuRiduzioni04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni04.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni04.Location = New System.Drawing.Point(224, 75)
        EtiSuRiduzioni04.Name = "EtiSuRiduzioni04"
        EtiSuRiduzioni04.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni04.TabIndex = 18
        EtiSuRiduzioni04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiSuRiduzioni01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni01.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni01.Location = New System.Drawing.Point(224, 21)
        EtiSuRiduzioni01.Name = "EtiSuRiduzioni01"
        EtiSuRiduzioni01.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni01.TabIndex = 3
        EtiSuRiduzioni01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiSuRiduzioni02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiSuRiduzioni02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiSuRiduzioni02.ForeColor = System.Drawing.Color.Black
        EtiSuRiduzioni02.Location = New System.Drawing.Point(224, 39)
        EtiSuRiduzioni02.Name = "EtiSuRiduzioni02"
        EtiSuRiduzioni02.Size = New System.Drawing.Size(35, 18)
        EtiSuRiduzioni02.TabIndex = 8
        EtiSuRiduzioni02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label44.ForeColor = System.Drawing.Color.Black
        Label44.Location = New System.Drawing.Point(195, 165)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(27, 18)
        Label44.TabIndex = 42
        Label44.Text = "Su"
        Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub

End Class
