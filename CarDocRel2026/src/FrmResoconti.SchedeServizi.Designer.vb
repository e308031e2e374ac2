Partial Class FrmResoconti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmResoconti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BdnServizio = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnAnniScolastici = New System.Windows.Forms.ToolStripComboBox()
        Me.BdnCkFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabSchede = New System.Windows.Forms.TabControl()
        Me.ServiziPrestati = New System.Windows.Forms.TabPage()
        Me.GrdServiziPreruolo = New System.Windows.Forms.DataGridView()
        Me.TipoMansione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataInizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrarioSvolto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Nomina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScuolaValido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PossessoTitolo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.RagioniStrutturali = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ValidoCarriera = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Anni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mesi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giorni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Dati_Utili_Preruolo = New System.Windows.Forms.TabPage()
        Me.GrdDatiUtili = New System.Windows.Forms.DataGridView()
        Me.NumeroRiga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnnoScolastico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_Mansione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GiorniScatti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScuolaValida = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.c_ValidoCarriera = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Motivazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MesiUtili = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SchedaResoconto = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.EtiMesiDetratti_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiGiorniDetratti_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiAnniDetratti_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.EtiMesiSomma_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiGiorniSomma_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiAnniSomma_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.EtiMesiEffettivi_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiGiorniEffettivi_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiAnniEffettivi_TotaliPreruolo = New System.Windows.Forms.Label()
        Me.EtiTotaleAnni = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.EtiTotaleAnniValidi = New System.Windows.Forms.Label()
        Me.EtiTotaleAnniNONValidi = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmbMansione = New System.Windows.Forms.ComboBox()
        Me.CKAnnoValido_Calcolato = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CkNumeroGiorniMaggiori180 = New System.Windows.Forms.CheckBox()
        Me.CkServizioDaInizioFebbraio = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.EtiGiorniValidi_DatiUtili = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.EtiMotivazione_DatiUtiliRicalcolati = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.EtiMesiValidi = New System.Windows.Forms.Label()
        Me.EtiGiorniTotaliValidi = New System.Windows.Forms.Label()
        Me.EtiGiorniValidi = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.EtiMesiDetratti = New System.Windows.Forms.Label()
        Me.EtiGiorniTotaliDetratti = New System.Windows.Forms.Label()
        Me.EtiGiorniDetratti = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EtiMesiTotali = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.EtiGiorniTotaliAnno = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.EtiGiorniTotali = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.EtiMesiNoScuola = New System.Windows.Forms.Label()
        Me.EtiMesiNOTitolo_NoScuola = New System.Windows.Forms.Label()
        Me.EtiGiorniTotaliNoScuola = New System.Windows.Forms.Label()
        Me.EtiGiorni_SiTitolo_Scuola = New System.Windows.Forms.Label()
        Me.EtiGiorniNoScuola = New System.Windows.Forms.Label()
        Me.EtiGiorniTotaliNOTitolo_NoScuola = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EtiMesiNOTitolo = New System.Windows.Forms.Label()
        Me.EtiGiorniNOTitolo_NoScuola = New System.Windows.Forms.Label()
        Me.EtiGiorniTotaliNOTitolo = New System.Windows.Forms.Label()
        Me.EtiGiorniNOTitolo = New System.Windows.Forms.Label()
        Me.EtiGiorniTotali_SiTitolo_Scuola = New System.Windows.Forms.Label()
        Me.EtiMesi_SiTitolo_Scuola = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbAnnoScolastico = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SchedaCarriera = New System.Windows.Forms.TabPage()
        Me.Grd_Carriera = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OreMansione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Oresvolte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scatti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mansione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnniGiuridici = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MesiGiuridici = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnniEconomici = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MesiEconomici = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADpersonam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SchedaRiepilogoStipendi = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GrdRiepilogoStipendi = New System.Windows.Forms.DataGridView()
        Me.CodiceMotivazioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataCorrenteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MansioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeCLasseStip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PosizioneStipendioDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OreFatteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StipendioDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContingenzaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunzioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoFissoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VacanzaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdPersonamDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AumentoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoAggiuntivoPensioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoAggiuntivoBuonuscitaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VariaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RapportoOreDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OreContrattoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMotivazioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoScatti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompensoOreInpiu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompensoOreAggiuntiveDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OreAggiuntive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BakTotale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SchedaStipendio = New System.Windows.Forms.TabPage()
        Me.EtiAnnoCalcoloStipendio = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.EtiSipendioNetto = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.EtiStipIrpefRegionale = New System.Windows.Forms.Label()
        Me.EtiIrpefSuStip = New System.Windows.Forms.Label()
        Me.EtiStipDetFigli = New System.Windows.Forms.Label()
        Me.EtiStipDetAltri = New System.Windows.Forms.Label()
        Me.EtiStipDetLavDip = New System.Windows.Forms.Label()
        Me.EtiStipDetConiuge = New System.Windows.Forms.Label()
        Me.EtiStipImponibileIrpef = New System.Windows.Forms.Label()
        Me.EtiDeduzioneBase = New System.Windows.Forms.Label()
        Me.EtiDeduzioniFamiliari = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.EtiTotRitStip = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni09 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni10 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni07 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni08 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni05 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni06 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni03 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni04 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni01 = New System.Windows.Forms.Label()
        Me.EtiImpRiduzioni02 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni09 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni10 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni07 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni08 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni05 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni06 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni03 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni04 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni01 = New System.Windows.Forms.Label()
        Me.EtiSuRiduzioni02 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni09 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni10 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni07 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni08 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni05 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni06 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni03 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni04 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni01 = New System.Windows.Forms.Label()
        Me.EtiDiRiduzioni02 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni09 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni10 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni07 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni08 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni05 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni06 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni03 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni04 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni01 = New System.Windows.Forms.Label()
        Me.EtiTipoRiduzioni02 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.EtiTotaleImpStipendio = New System.Windows.Forms.Label()
        Me.Imp07 = New System.Windows.Forms.Label()
        Me.EtiStipImpTredicesima = New System.Windows.Forms.Label()
        Me.EtiAdpersonam = New System.Windows.Forms.Label()
        Me.Imp06 = New System.Windows.Forms.Label()
        Me.EtiAumentoContratto = New System.Windows.Forms.Label()
        Me.EtiOreAggiuntive = New System.Windows.Forms.Label()
        Me.EtiRetribuzioneProfessionale = New System.Windows.Forms.Label()
        Me.EtiVacanzaContratto = New System.Windows.Forms.Label()
        Me.EtiStipendioBase = New System.Windows.Forms.Label()
        Me.EtiContingenzaBase = New System.Windows.Forms.Label()
        Me.EtiImp07 = New System.Windows.Forms.Label()
        Me.EtiImp08 = New System.Windows.Forms.Label()
        Me.EtiImp05 = New System.Windows.Forms.Label()
        Me.EtiImp06 = New System.Windows.Forms.Label()
        Me.EtiImp03 = New System.Windows.Forms.Label()
        Me.Eti001 = New System.Windows.Forms.Label()
        Me.Label03 = New System.Windows.Forms.Label()
        Me.EtiImp02 = New System.Windows.Forms.Label()
        Me.Label01 = New System.Windows.Forms.Label()
        Me.Label02 = New System.Windows.Forms.Label()
        Me.Label04 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        CType(Me.BdnServizio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnServizio.SuspendLayout()
        Me.TabSchede.SuspendLayout()
        Me.ServiziPrestati.SuspendLayout()
        CType(Me.GrdServiziPreruolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Dati_Utili_Preruolo.SuspendLayout()
        CType(Me.GrdDatiUtili, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SchedaResoconto.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SchedaCarriera.SuspendLayout()
        CType(Me.Grd_Carriera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SchedaRiepilogoStipendi.SuspendLayout()
        CType(Me.GrdRiepilogoStipendi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SchedaStipendio.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BdnServizio
        '
        Me.BdnServizio.AddNewItem = Nothing
        Me.BdnServizio.AutoSize = False
        Me.BdnServizio.CountItem = Me.BindingNavigatorCountItem
        Me.BdnServizio.DeleteItem = Nothing
        Me.BdnServizio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BdnServizio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BdnServizio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.ToolStripSeparator1, Me.BdnAnniScolastici, Me.BdnCkFiltro, Me.ToolStripSeparator2})
        Me.BdnServizio.Location = New System.Drawing.Point(0, 359)
        Me.BdnServizio.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BdnServizio.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BdnServizio.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BdnServizio.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BdnServizio.Name = "BdnServizio"
        Me.BdnServizio.PositionItem = Me.BindingNavigatorPositionItem
        Me.BdnServizio.Size = New System.Drawing.Size(900, 22)
        Me.BdnServizio.TabIndex = 145
        Me.BdnServizio.Text = "BindingNavigator1"
        Me.BdnServizio.Visible = False
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 19)
        Me.BindingNavigatorCountItem.Text = "di {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Numero totale di elementi"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveFirstItem.Text = "Sposta in prima posizione"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMovePreviousItem.Text = "Sposta indietro"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Posizione"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Posizione corrente"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveNextItem.Text = "Sposta avanti"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveLastItem.Text = "Sposta in ultima posizione"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'BdnAnniScolastici
        '
        Me.BdnAnniScolastici.AutoSize = False
        Me.BdnAnniScolastici.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BdnAnniScolastici.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BdnAnniScolastici.Name = "BdnAnniScolastici"
        Me.BdnAnniScolastici.Size = New System.Drawing.Size(100, 23)
        Me.BdnAnniScolastici.Visible = False
        '
        'BdnCkFiltro
        '
        Me.BdnCkFiltro.AutoSize = False
        Me.BdnCkFiltro.BackColor = System.Drawing.SystemColors.Control
        Me.BdnCkFiltro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BdnCkFiltro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BdnCkFiltro.Image = CType(resources.GetObject("BdnCkFiltro.Image"), System.Drawing.Image)
        Me.BdnCkFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnCkFiltro.Name = "BdnCkFiltro"
        Me.BdnCkFiltro.Size = New System.Drawing.Size(50, 22)
        Me.BdnCkFiltro.Text = "Filtro"
        Me.BdnCkFiltro.ToolTipText = "Filtra i dati inseriti per anno scolastico"
        Me.BdnCkFiltro.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 22)
        Me.ToolStripSeparator2.Visible = False
        '
        'TabSchede
        '
        Me.TabSchede.Controls.Add(Me.ServiziPrestati)
        Me.TabSchede.Controls.Add(Me.Dati_Utili_Preruolo)
        Me.TabSchede.Controls.Add(Me.SchedaResoconto)
        Me.TabSchede.Controls.Add(Me.SchedaCarriera)
        Me.TabSchede.Controls.Add(Me.SchedaRiepilogoStipendi)
        Me.TabSchede.Controls.Add(Me.SchedaStipendio)
        Me.TabSchede.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabSchede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSchede.HotTrack = True
        Me.TabSchede.ItemSize = New System.Drawing.Size(100, 21)
        Me.TabSchede.Location = New System.Drawing.Point(0, 0)
        Me.TabSchede.Name = "TabSchede"
        Me.TabSchede.Padding = New System.Drawing.Point(30, 3)
        Me.TabSchede.SelectedIndex = 0
        Me.TabSchede.Size = New System.Drawing.Size(900, 356)
        Me.TabSchede.TabIndex = 144
        '
        'ServiziPrestati
        '
        Me.ServiziPrestati.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ServiziPrestati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServiziPrestati.Controls.Add(Me.GrdServiziPreruolo)
        Me.ServiziPrestati.Controls.Add(Me.Label1)
        Me.ServiziPrestati.Cursor = System.Windows.Forms.Cursors.Default
        Me.ServiziPrestati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServiziPrestati.Location = New System.Drawing.Point(4, 25)
        Me.ServiziPrestati.Name = "ServiziPrestati"
        Me.ServiziPrestati.Padding = New System.Windows.Forms.Padding(3)
        Me.ServiziPrestati.Size = New System.Drawing.Size(892, 327)
        Me.ServiziPrestati.TabIndex = 0
        Me.ServiziPrestati.Text = "Servizi Prestati"
        '
        'GrdServiziPreruolo
        '
        Me.GrdServiziPreruolo.AllowUserToAddRows = False
        Me.GrdServiziPreruolo.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdServiziPreruolo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdServiziPreruolo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrdServiziPreruolo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdServiziPreruolo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GrdServiziPreruolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdServiziPreruolo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoMansione, Me.DataInizio, Me.DataFine, Me.OrarioSvolto, Me.C_Nomina, Me.ScuolaValido, Me.PossessoTitolo, Me.RagioniStrutturali, Me.ValidoCarriera, Me.Anni, Me.Mesi, Me.Giorni})
        Me.GrdServiziPreruolo.Location = New System.Drawing.Point(10, 33)
        Me.GrdServiziPreruolo.MultiSelect = False
        Me.GrdServiziPreruolo.Name = "GrdServiziPreruolo"
        Me.GrdServiziPreruolo.RowHeadersWidth = 15
        Me.GrdServiziPreruolo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdServiziPreruolo.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GrdServiziPreruolo.RowTemplate.Height = 20
        Me.GrdServiziPreruolo.Size = New System.Drawing.Size(878, 286)
        Me.GrdServiziPreruolo.TabIndex = 142
        '
        'TipoMansione
        '
        Me.TipoMansione.DataPropertyName = "C_Mansione"
        Me.TipoMansione.HeaderText = "Tipo Mansione"
        Me.TipoMansione.Name = "TipoMansione"
        Me.TipoMansione.ReadOnly = True
        Me.TipoMansione.Width = 170
        '
        'DataInizio
        '
        Me.DataInizio.DataPropertyName = "DataInizio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataInizio.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataInizio.HeaderText = "Data Inizio"
        Me.DataInizio.MaxInputLength = 15
        Me.DataInizio.Name = "DataInizio"
        Me.DataInizio.ReadOnly = True
        Me.DataInizio.Width = 80
        '
        'DataFine
        '
        Me.DataFine.DataPropertyName = "DataFine"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataFine.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataFine.HeaderText = "Data Finale"
        Me.DataFine.Name = "DataFine"
        Me.DataFine.ReadOnly = True
        Me.DataFine.Width = 80
        '
        'OrarioSvolto
        '
        Me.OrarioSvolto.DataPropertyName = "OrarioSvolto"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OrarioSvolto.DefaultCellStyle = DataGridViewCellStyle6
        Me.OrarioSvolto.HeaderText = "Ore Fatte"
        Me.OrarioSvolto.Name = "OrarioSvolto"
        Me.OrarioSvolto.ReadOnly = True
        Me.OrarioSvolto.Width = 42
        '
        'C_Nomina
        '
        Me.C_Nomina.DataPropertyName = "C_Nomina"
        Me.C_Nomina.HeaderText = "Tipo Nomina"
        Me.C_Nomina.MaxInputLength = 200
        Me.C_Nomina.Name = "C_Nomina"
        Me.C_Nomina.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C_Nomina.Width = 190
        '
        'ScuolaValido
        '
        Me.ScuolaValido.DataPropertyName = "C_ScuolaValida"
        Me.ScuolaValido.HeaderText = "Scuo Val"
        Me.ScuolaValido.Name = "ScuolaValido"
        Me.ScuolaValido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ScuolaValido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ScuolaValido.Width = 43
        '
        'PossessoTitolo
        '
        Me.PossessoTitolo.DataPropertyName = "PossessoTitolo"
        Me.PossessoTitolo.HeaderText = "Poss. Titolo"
        Me.PossessoTitolo.Name = "PossessoTitolo"
        Me.PossessoTitolo.ReadOnly = True
        Me.PossessoTitolo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PossessoTitolo.Width = 43
        '
        'RagioniStrutturali
        '
        Me.RagioniStrutturali.HeaderText = "Rag. Strutt."
        Me.RagioniStrutturali.Name = "RagioniStrutturali"
        Me.RagioniStrutturali.Width = 43
        '
        'ValidoCarriera
        '
        Me.ValidoCarriera.DataPropertyName = "C_ValidoCarriera"
        Me.ValidoCarriera.HeaderText = "Valid Carr."
        Me.ValidoCarriera.Name = "ValidoCarriera"
        Me.ValidoCarriera.ReadOnly = True
        Me.ValidoCarriera.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ValidoCarriera.Width = 43
        '
        'Anni
        '
        Me.Anni.DataPropertyName = "Anni"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Anni.DefaultCellStyle = DataGridViewCellStyle7
        Me.Anni.HeaderText = "Anni"
        Me.Anni.Name = "Anni"
        Me.Anni.ReadOnly = True
        Me.Anni.Width = 35
        '
        'Mesi
        '
        Me.Mesi.DataPropertyName = "Mesi"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Mesi.DefaultCellStyle = DataGridViewCellStyle8
        Me.Mesi.HeaderText = "Mesi"
        Me.Mesi.Name = "Mesi"
        Me.Mesi.ReadOnly = True
        Me.Mesi.Width = 35
        '
        'Giorni
        '
        Me.Giorni.DataPropertyName = "Giorni"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Giorni.DefaultCellStyle = DataGridViewCellStyle9
        Me.Giorni.HeaderText = "Gior."
        Me.Giorni.Name = "Giorni"
        Me.Giorni.ReadOnly = True
        Me.Giorni.Width = 35
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(7, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(726, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Servizi Prestati"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dati_Utili_Preruolo
        '
        Me.Dati_Utili_Preruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Dati_Utili_Preruolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dati_Utili_Preruolo.Controls.Add(Me.GrdDatiUtili)
        Me.Dati_Utili_Preruolo.Controls.Add(Me.Label2)
        Me.Dati_Utili_Preruolo.Location = New System.Drawing.Point(4, 25)
        Me.Dati_Utili_Preruolo.Name = "Dati_Utili_Preruolo"
        Me.Dati_Utili_Preruolo.Padding = New System.Windows.Forms.Padding(3)
        Me.Dati_Utili_Preruolo.Size = New System.Drawing.Size(892, 327)
        Me.Dati_Utili_Preruolo.TabIndex = 1
        Me.Dati_Utili_Preruolo.Text = "Dati Utili "
        '
        'GrdDatiUtili
        '
        Me.GrdDatiUtili.AllowUserToAddRows = False
        Me.GrdDatiUtili.AllowUserToDeleteRows = False
        Me.GrdDatiUtili.AllowUserToOrderColumns = True
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdDatiUtili.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.GrdDatiUtili.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrdDatiUtili.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrdDatiUtili.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrdDatiUtili.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdDatiUtili.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.GrdDatiUtili.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdDatiUtili.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumeroRiga, Me.AnnoScolastico, Me.C_Mansione, Me.DataGridViewTextBoxColumn1, Me.GiorniScatti, Me.Column2, Me.ScuolaValida, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.c_ValidoCarriera, Me.Column1, Me.Motivazione, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.MesiUtili})
        Me.GrdDatiUtili.Location = New System.Drawing.Point(7, 41)
        Me.GrdDatiUtili.MultiSelect = False
        Me.GrdDatiUtili.Name = "GrdDatiUtili"
        Me.GrdDatiUtili.RowHeadersWidth = 15
        Me.GrdDatiUtili.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdDatiUtili.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.GrdDatiUtili.RowTemplate.Height = 20
        Me.GrdDatiUtili.Size = New System.Drawing.Size(877, 278)
        Me.GrdDatiUtili.TabIndex = 170
        '
        'NumeroRiga
        '
        Me.NumeroRiga.DataPropertyName = "NumeroRiga"
        Me.NumeroRiga.HeaderText = "N. R."
        Me.NumeroRiga.Name = "NumeroRiga"
        Me.NumeroRiga.ToolTipText = "Numero Riga"
        Me.NumeroRiga.Width = 30
        '
        'AnnoScolastico
        '
        Me.AnnoScolastico.DataPropertyName = "C_AnnoScolastico"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AnnoScolastico.DefaultCellStyle = DataGridViewCellStyle13
        Me.AnnoScolastico.HeaderText = "Anno Scolastico"
        Me.AnnoScolastico.Name = "AnnoScolastico"
        Me.AnnoScolastico.ReadOnly = True
        Me.AnnoScolastico.Width = 70
        '
        'C_Mansione
        '
        Me.C_Mansione.DataPropertyName = "C_Mansione"
        Me.C_Mansione.HeaderText = "Mansione"
        Me.C_Mansione.Name = "C_Mansione"
        Me.C_Mansione.ReadOnly = True
        Me.C_Mansione.Width = 160
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "GiorniComplessivi"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn1.HeaderText = "Giorni Carr."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Giorni utili alla carriera"
        Me.DataGridViewTextBoxColumn1.Width = 45
        '
        'GiorniScatti
        '
        Me.GiorniScatti.DataPropertyName = "GiorniTotIncarichi"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.GiorniScatti.DefaultCellStyle = DataGridViewCellStyle15
        Me.GiorniScatti.HeaderText = "Giorni Scatti"
        Me.GiorniScatti.Name = "GiorniScatti"
        Me.GiorniScatti.Width = 45
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "OrarioSvolto"
        Me.Column2.HeaderText = "Ore Fatte"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 35
        '
        'ScuolaValida
        '
        Me.ScuolaValida.DataPropertyName = "C_ScuolaValida"
        Me.ScuolaValida.HeaderText = "Scuo Val"
        Me.ScuolaValida.Name = "ScuolaValida"
        Me.ScuolaValida.Width = 42
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "PossessoTitolo"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Poss. Titolo"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.ToolTipText = "Possesso titolo"
        Me.DataGridViewCheckBoxColumn1.Width = 42
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "ValidoCarriera"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Valido Carr."
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.ToolTipText = "Anno Valido Carriera "
        Me.DataGridViewCheckBoxColumn2.Width = 42
        '
        'c_ValidoCarriera
        '
        Me.c_ValidoCarriera.DataPropertyName = "C_ValidoCarriera"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.NullValue = False
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.c_ValidoCarriera.DefaultCellStyle = DataGridViewCellStyle16
        Me.c_ValidoCarriera.HeaderText = "Anno Valido"
        Me.c_ValidoCarriera.Name = "c_ValidoCarriera"
        Me.c_ValidoCarriera.ReadOnly = True
        Me.c_ValidoCarriera.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.c_ValidoCarriera.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.c_ValidoCarriera.Width = 42
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "RagioniStrutturali"
        Me.Column1.HeaderText = "Rag. Strutt."
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1.ToolTipText = "Ragioni Strutturali"
        Me.Column1.Width = 42
        '
        'Motivazione
        '
        Me.Motivazione.DataPropertyName = "C_Motivazione"
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Motivazione.DefaultCellStyle = DataGridViewCellStyle17
        Me.Motivazione.HeaderText = "Motivazione"
        Me.Motivazione.Name = "Motivazione"
        Me.Motivazione.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CodiceMotivazione"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cod Mot"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "C_DataInizio"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn3.HeaderText = "Inizio Anno"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "C_DataFine"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "d"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn4.HeaderText = "Fine Anno"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'MesiUtili
        '
        Me.MesiUtili.DataPropertyName = "MesiUtili"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.MesiUtili.DefaultCellStyle = DataGridViewCellStyle20
        Me.MesiUtili.HeaderText = "Mesi Validi"
        Me.MesiUtili.Name = "MesiUtili"
        Me.MesiUtili.Visible = False
        Me.MesiUtili.Width = 50
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(4, 7)
        Me.Label2.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(729, 22)
        Me.Label2.TabIndex = 143
        Me.Label2.Text = "Dati Utili Preruolo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SchedaResoconto
        '
        Me.SchedaResoconto.BackColor = System.Drawing.SystemColors.Control
        Me.SchedaResoconto.Controls.Add(Me.Panel3)
        Me.SchedaResoconto.Controls.Add(Me.Panel2)
        Me.SchedaResoconto.Controls.Add(Me.Label5)
        Me.SchedaResoconto.Location = New System.Drawing.Point(4, 25)
        Me.SchedaResoconto.Name = "SchedaResoconto"
        Me.SchedaResoconto.Padding = New System.Windows.Forms.Padding(3)
        Me.SchedaResoconto.Size = New System.Drawing.Size(892, 327)
        Me.SchedaResoconto.TabIndex = 5
        Me.SchedaResoconto.Text = "Resoconto"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel3.Controls.Add(Me.GroupBox6)
        Me.Panel3.Location = New System.Drawing.Point(626, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(265, 294)
        Me.Panel3.TabIndex = 184
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.MediumTurquoise
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.EtiMesiDetratti_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiGiorniDetratti_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiAnniDetratti_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.EtiMesiSomma_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiGiorniSomma_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiAnniSomma_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.EtiMesiEffettivi_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiGiorniEffettivi_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiAnniEffettivi_TotaliPreruolo)
        Me.GroupBox6.Controls.Add(Me.EtiTotaleAnni)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.EtiTotaleAnniValidi)
        Me.GroupBox6.Controls.Add(Me.EtiTotaleAnniNONValidi)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 10)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(258, 277)
        Me.GroupBox6.TabIndex = 173
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Complessivo Servizi"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(4, 20)
        Me.Label29.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(121, 22)
        Me.Label29.TabIndex = 190
        Me.Label29.Text = "Totali Effettivi"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(4, 69)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(121, 20)
        Me.Label33.TabIndex = 189
        Me.Label33.Text = "Interruzione Servizi"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiDetratti_TotaliPreruolo
        '
        Me.EtiMesiDetratti_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EtiMesiDetratti_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiDetratti_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        Me.EtiMesiDetratti_TotaliPreruolo.Location = New System.Drawing.Point(171, 69)
        Me.EtiMesiDetratti_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiMesiDetratti_TotaliPreruolo.Name = "EtiMesiDetratti_TotaliPreruolo"
        Me.EtiMesiDetratti_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        Me.EtiMesiDetratti_TotaliPreruolo.TabIndex = 186
        Me.EtiMesiDetratti_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniDetratti_TotaliPreruolo
        '
        Me.EtiGiorniDetratti_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EtiGiorniDetratti_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniDetratti_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        Me.EtiGiorniDetratti_TotaliPreruolo.Location = New System.Drawing.Point(214, 69)
        Me.EtiGiorniDetratti_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiGiorniDetratti_TotaliPreruolo.Name = "EtiGiorniDetratti_TotaliPreruolo"
        Me.EtiGiorniDetratti_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        Me.EtiGiorniDetratti_TotaliPreruolo.TabIndex = 187
        Me.EtiGiorniDetratti_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiAnniDetratti_TotaliPreruolo
        '
        Me.EtiAnniDetratti_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EtiAnniDetratti_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniDetratti_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        Me.EtiAnniDetratti_TotaliPreruolo.Location = New System.Drawing.Point(128, 69)
        Me.EtiAnniDetratti_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiAnniDetratti_TotaliPreruolo.Name = "EtiAnniDetratti_TotaliPreruolo"
        Me.EtiAnniDetratti_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        Me.EtiAnniDetratti_TotaliPreruolo.TabIndex = 188
        Me.EtiAnniDetratti_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(4, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(121, 20)
        Me.Label26.TabIndex = 185
        Me.Label26.Text = "Servizi Fatti"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiSomma_TotaliPreruolo
        '
        Me.EtiMesiSomma_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiSomma_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiSomma_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        Me.EtiMesiSomma_TotaliPreruolo.Location = New System.Drawing.Point(171, 45)
        Me.EtiMesiSomma_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiMesiSomma_TotaliPreruolo.Name = "EtiMesiSomma_TotaliPreruolo"
        Me.EtiMesiSomma_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        Me.EtiMesiSomma_TotaliPreruolo.TabIndex = 182
        Me.EtiMesiSomma_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniSomma_TotaliPreruolo
        '
        Me.EtiGiorniSomma_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniSomma_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniSomma_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        Me.EtiGiorniSomma_TotaliPreruolo.Location = New System.Drawing.Point(214, 45)
        Me.EtiGiorniSomma_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiGiorniSomma_TotaliPreruolo.Name = "EtiGiorniSomma_TotaliPreruolo"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
