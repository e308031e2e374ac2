Partial Class FrmResoconti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        EtiGiorniSomma_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        EtiGiorniSomma_TotaliPreruolo.TabIndex = 183
        EtiGiorniSomma_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiAnniSomma_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiAnniSomma_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiAnniSomma_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        EtiAnniSomma_TotaliPreruolo.Location = New System.Drawing.Point(128, 45)
        EtiAnniSomma_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiAnniSomma_TotaliPreruolo.Name = "EtiAnniSomma_TotaliPreruolo"
        EtiAnniSomma_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        EtiAnniSomma_TotaliPreruolo.TabIndex = 184
        EtiAnniSomma_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.ForeColor = System.Drawing.Color.Black
        Label32.Location = New System.Drawing.Point(4, 94)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(121, 20)
        Label32.TabIndex = 181
        Label32.Text = "Servizi Validi"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.Color.Black
        Label21.Location = New System.Drawing.Point(214, 20)
        Label21.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(40, 22)
        Label21.TabIndex = 178
        Label21.Text = "Gior."
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.ForeColor = System.Drawing.Color.Black
        Label25.Location = New System.Drawing.Point(128, 20)
        Label25.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(40, 22)
        Label25.TabIndex = 179
        Label25.Text = "Anni"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.ForeColor = System.Drawing.Color.Black
        Label27.Location = New System.Drawing.Point(171, 20)
        Label27.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(40, 22)
        Label27.TabIndex = 180
        Label27.Text = "Mesi"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiMesiEffettivi_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiMesiEffettivi_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiEffettivi_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        EtiMesiEffettivi_TotaliPreruolo.Location = New System.Drawing.Point(171, 94)
        EtiMesiEffettivi_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiEffettivi_TotaliPreruolo.Name = "EtiMesiEffettivi_TotaliPreruolo"
        EtiMesiEffettivi_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        EtiMesiEffettivi_TotaliPreruolo.TabIndex = 175
        EtiMesiEffettivi_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiGiorniEffettivi_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniEffettivi_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniEffettivi_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        EtiGiorniEffettivi_TotaliPreruolo.Location = New System.Drawing.Point(214, 94)
        EtiGiorniEffettivi_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniEffettivi_TotaliPreruolo.Name = "EtiGiorniEffettivi_TotaliPreruolo"
        EtiGiorniEffettivi_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        EtiGiorniEffettivi_TotaliPreruolo.TabIndex = 176
        EtiGiorniEffettivi_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiAnniEffettivi_TotaliPreruolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiAnniEffettivi_TotaliPreruolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiAnniEffettivi_TotaliPreruolo.ForeColor = System.Drawing.Color.Black
        EtiAnniEffettivi_TotaliPreruolo.Location = New System.Drawing.Point(128, 94)
        EtiAnniEffettivi_TotaliPreruolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiAnniEffettivi_TotaliPreruolo.Name = "EtiAnniEffettivi_TotaliPreruolo"
        EtiAnniEffettivi_TotaliPreruolo.Size = New System.Drawing.Size(40, 20)
        EtiAnniEffettivi_TotaliPreruolo.TabIndex = 177
        EtiAnniEffettivi_TotaliPreruolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiTotaleAnni.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiTotaleAnni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiTotaleAnni.ForeColor = System.Drawing.Color.Black
        EtiTotaleAnni.Location = New System.Drawing.Point(191, 136)
        EtiTotaleAnni.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiTotaleAnni.Name = "EtiTotaleAnni"
        EtiTotaleAnni.Size = New System.Drawing.Size(48, 40)
        EtiTotaleAnni.TabIndex = 174
        EtiTotaleAnni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.Color.Black
        Label20.Location = New System.Drawing.Point(6, 136)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(169, 40)
        Label20.TabIndex = 173
        Label20.Text = "Totale Anni"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.ForeColor = System.Drawing.Color.Black
        Label22.Location = New System.Drawing.Point(6, 228)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(169, 40)
        Label22.TabIndex = 168
        Label22.Text = "Totale Anni Validi"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        EtiTotaleAnniValidi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiTotaleAnniValidi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiTotaleAnniValidi.ForeColor = System.Drawing.Color.Black
        EtiTotaleAnniValidi.Location = New System.Drawing.Point(191, 228)
        EtiTotaleAnniValidi.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiTotaleAnniValidi.Name = "EtiTotaleAnniValidi"
        EtiTotaleAnniValidi.Size = New System.Drawing.Size(48, 40)
        EtiTotaleAnniValidi.TabIndex = 169
        EtiTotaleAnniValidi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        EtiTotaleAnniNONValidi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiTotaleAnniNONValidi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiTotaleAnniNONValidi.ForeColor = System.Drawing.Color.Black
        EtiTotaleAnniNONValidi.Location = New System.Drawing.Point(191, 182)
        EtiTotaleAnniNONValidi.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiTotaleAnniNONValidi.Name = "EtiTotaleAnniNONValidi"
        EtiTotaleAnniNONValidi.Size = New System.Drawing.Size(48, 40)
        EtiTotaleAnniNONValidi.TabIndex = 171
        EtiTotaleAnniNONValidi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.Color.Black
        Label23.Location = New System.Drawing.Point(6, 182)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(169, 40)
        Label23.TabIndex = 170
        Label23.Text = "Totale Anni NON Validi"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Panel2.BackColor = System.Drawing.Color.LightSeaGreen
        Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel2.Controls.Add(GroupBox5)
        Panel2.Controls.Add(Label28)
        Panel2.Controls.Add(GroupBox4)
        Panel2.Controls.Add(CmbAnnoScolastico)
        Panel2.Location = New System.Drawing.Point(8, 28)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(615, 294)
        Panel2.TabIndex = 183
        '
        'GroupBox5
        '
        GroupBox5.BackColor = System.Drawing.Color.MediumTurquoise
        GroupBox5.Controls.Add(CmbMansione)
        GroupBox5.Controls.Add(CKAnnoValido_Calcolato)
        GroupBox5.Controls.Add(Label13)
        GroupBox5.Controls.Add(CkNumeroGiorniMaggiori180)
        GroupBox5.Controls.Add(CkServizioDaInizioFebbraio)
        GroupBox5.Controls.Add(Label19)
        GroupBox5.Controls.Add(Label14)
        GroupBox5.Controls.Add(EtiGiorniValidi_DatiUtili)
        GroupBox5.Controls.Add(Label12)
        GroupBox5.Controls.Add(EtiMotivazione_DatiUtiliRicalcolati)
        GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox5.Location = New System.Drawing.Point(378, 9)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(221, 277)
        GroupBox5.TabIndex = 183
        GroupBox5.TabStop = False
        GroupBox5.Text = "Dati utili per Anno e Mansione"
        '
        'CmbMansione
        '
        CmbMansione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        CmbMansione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllSystemSources
        CmbMansione.BackColor = System.Drawing.Color.Blue
        CmbMansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmbMansione.ForeColor = System.Drawing.Color.White
        CmbMansione.FormattingEnabled = True
        CmbMansione.Location = New System.Drawing.Point(4, 24)
        CmbMansione.Name = "CmbMansione"
        CmbMansione.Size = New System.Drawing.Size(162, 24)
        CmbMansione.TabIndex = 184
        '
        'CKAnnoValido_Calcolato
        '
        CKAnnoValido_Calcolato.Appearance = System.Windows.Forms.Appearance.Button
        CKAnnoValido_Calcolato.BackColor = System.Drawing.Color.Red
        CKAnnoValido_Calcolato.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CKAnnoValido_Calcolato.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        CKAnnoValido_Calcolato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CKAnnoValido_Calcolato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CKAnnoValido_Calcolato.Location = New System.Drawing.Point(172, 175)
        CKAnnoValido_Calcolato.Name = "CKAnnoValido_Calcolato"
        CKAnnoValido_Calcolato.Size = New System.Drawing.Size(42, 27)
        CKAnnoValido_Calcolato.TabIndex = 173
        CKAnnoValido_Calcolato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CKAnnoValido_Calcolato.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.Black
        Label13.Location = New System.Drawing.Point(6, 175)
        Label13.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(160, 27)
        Label13.TabIndex = 172
        Label13.Text = "Anno Valido"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CkNumeroGiorniMaggiori180
        '
        CkNumeroGiorniMaggiori180.Appearance = System.Windows.Forms.Appearance.Button
        CkNumeroGiorniMaggiori180.BackColor = System.Drawing.Color.Red
        CkNumeroGiorniMaggiori180.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CkNumeroGiorniMaggiori180.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        CkNumeroGiorniMaggiori180.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CkNumeroGiorniMaggiori180.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CkNumeroGiorniMaggiori180.Location = New System.Drawing.Point(172, 131)
        CkNumeroGiorniMaggiori180.Name = "CkNumeroGiorniMaggiori180"
        CkNumeroGiorniMaggiori180.Size = New System.Drawing.Size(42, 37)
        CkNumeroGiorniMaggiori180.TabIndex = 171
        CkNumeroGiorniMaggiori180.Text = "NO"
        CkNumeroGiorniMaggiori180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CkNumeroGiorniMaggiori180.UseVisualStyleBackColor = False
        '
        'CkServizioDaInizioFebbraio
        '
        CkServizioDaInizioFebbraio.Appearance = System.Windows.Forms.Appearance.Button
        CkServizioDaInizioFebbraio.BackColor = System.Drawing.Color.Red
        CkServizioDaInizioFebbraio.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CkServizioDaInizioFebbraio.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        CkServizioDaInizioFebbraio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CkServizioDaInizioFebbraio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CkServizioDaInizioFebbraio.Location = New System.Drawing.Point(172, 87)
        CkServizioDaInizioFebbraio.Name = "CkServizioDaInizioFebbraio"
        CkServizioDaInizioFebbraio.Size = New System.Drawing.Size(42, 37)
        CkServizioDaInizioFebbraio.TabIndex = 170
        CkServizioDaInizioFebbraio.Text = "NO"
        CkServizioDaInizioFebbraio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CkServizioDaInizioFebbraio.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.ForeColor = System.Drawing.Color.Black
        Label19.Location = New System.Drawing.Point(5, 131)
        Label19.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(164, 37)
        Label19.TabIndex = 169
        Label19.Text = "Anno Valido per aver superato 180 giorni"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.Black
        Label14.Location = New System.Drawing.Point(5, 87)
        Label14.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(164, 37)
        Label14.TabIndex = 168
        Label14.Text = "Servizio  Svolto da Inizio Febbraio  a fine lezioni"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniValidi_DatiUtili
        '
        EtiGiorniValidi_DatiUtili.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniValidi_DatiUtili.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniValidi_DatiUtili.ForeColor = System.Drawing.Color.Black
        EtiGiorniValidi_DatiUtili.Location = New System.Drawing.Point(172, 60)
        EtiGiorniValidi_DatiUtili.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniValidi_DatiUtili.Name = "EtiGiorniValidi_DatiUtili"
        EtiGiorniValidi_DatiUtili.Size = New System.Drawing.Size(42, 20)
        EtiGiorniValidi_DatiUtili.TabIndex = 167
        EtiGiorniValidi_DatiUtili.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.Black
        Label12.Location = New System.Drawing.Point(6, 60)
        Label12.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(160, 20)
        Label12.TabIndex = 166
        Label12.Text = "Giorni Totali Validi"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMotivazione_DatiUtiliRicalcolati
        '
        EtiMotivazione_DatiUtiliRicalcolati.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiMotivazione_DatiUtiliRicalcolati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMotivazione_DatiUtiliRicalcolati.Location = New System.Drawing.Point(6, 211)
        EtiMotivazione_DatiUtiliRicalcolati.Name = "EtiMotivazione_DatiUtiliRicalcolati"
        EtiMotivazione_DatiUtiliRicalcolati.Size = New System.Drawing.Size(208, 57)
        EtiMotivazione_DatiUtiliRicalcolati.TabIndex = 165
        EtiMotivazione_DatiUtiliRicalcolati.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New System.Drawing.Point(8, 9)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(199, 22)
        Label28.TabIndex = 151
        Label28.Text = "Anno Scolastico"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        GroupBox4.BackColor = System.Drawing.Color.MediumTurquoise
        GroupBox4.Controls.Add(EtiMesiValidi)
        GroupBox4.Controls.Add(EtiGiorniTotaliValidi)
        GroupBox4.Controls.Add(EtiGiorniValidi)
        GroupBox4.Controls.Add(Label17)
        GroupBox4.Controls.Add(EtiMesiDetratti)
        GroupBox4.Controls.Add(EtiGiorniTotaliDetratti)
        GroupBox4.Controls.Add(EtiGiorniDetratti)
        GroupBox4.Controls.Add(Label15)
        GroupBox4.Controls.Add(Label6)
        GroupBox4.Controls.Add(EtiMesiTotali)
        GroupBox4.Controls.Add(Label7)
        GroupBox4.Controls.Add(EtiGiorniTotaliAnno)
        GroupBox4.Controls.Add(Label8)
        GroupBox4.Controls.Add(EtiGiorniTotali)
        GroupBox4.Controls.Add(Label9)
        GroupBox4.Controls.Add(Label24)
        GroupBox4.Controls.Add(Label18)
        GroupBox4.Controls.Add(EtiMesiNoScuola)
        GroupBox4.Controls.Add(EtiMesiNOTitolo_NoScuola)
        GroupBox4.Controls.Add(EtiGiorniTotaliNoScuola)
        GroupBox4.Controls.Add(EtiGiorni_SiTitolo_Scuola)
        GroupBox4.Controls.Add(EtiGiorniNoScuola)
        GroupBox4.Controls.Add(EtiGiorniTotaliNOTitolo_NoScuola)
        GroupBox4.Controls.Add(Label11)
        GroupBox4.Controls.Add(EtiMesiNOTitolo)
        GroupBox4.Controls.Add(EtiGiorniNOTitolo_NoScuola)
        GroupBox4.Controls.Add(EtiGiorniTotaliNOTitolo)
        GroupBox4.Controls.Add(EtiGiorniNOTitolo)
        GroupBox4.Controls.Add(EtiGiorniTotali_SiTitolo_Scuola)
        GroupBox4.Controls.Add(EtiMesi_SiTitolo_Scuola)
        GroupBox4.Controls.Add(Label10)
        GroupBox4.Controls.Add(Label16)
        GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox4.Location = New System.Drawing.Point(8, 40)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(366, 246)
        GroupBox4.TabIndex = 182
        GroupBox4.TabStop = False
        GroupBox4.Text = "Calcoli Servizi Relativi all'ANNO"
        '
        'EtiMesiValidi
        '
        EtiMesiValidi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiMesiValidi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiValidi.ForeColor = System.Drawing.Color.Black
        EtiMesiValidi.Location = New System.Drawing.Point(204, 217)
        EtiMesiValidi.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiValidi.Name = "EtiMesiValidi"
        EtiMesiValidi.Size = New System.Drawing.Size(48, 20)
        EtiMesiValidi.TabIndex = 189
        EtiMesiValidi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotaliValidi
        '
        EtiGiorniTotaliValidi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniTotaliValidi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotaliValidi.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotaliValidi.Location = New System.Drawing.Point(309, 217)
        EtiGiorniTotaliValidi.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotaliValidi.Name = "EtiGiorniTotaliValidi"
        EtiGiorniTotaliValidi.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotaliValidi.TabIndex = 188
        EtiGiorniTotaliValidi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniValidi
        '
        EtiGiorniValidi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniValidi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniValidi.ForeColor = System.Drawing.Color.Black
        EtiGiorniValidi.Location = New System.Drawing.Point(255, 217)
        EtiGiorniValidi.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniValidi.Name = "EtiGiorniValidi"
        EtiGiorniValidi.Size = New System.Drawing.Size(48, 20)
        EtiGiorniValidi.TabIndex = 187
        EtiGiorniValidi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.Black
        Label17.Location = New System.Drawing.Point(6, 217)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(194, 20)
        Label17.TabIndex = 186
        Label17.Text = "Totali Servizi Validi"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiMesiDetratti
        '
        EtiMesiDetratti.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiMesiDetratti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiDetratti.ForeColor = System.Drawing.Color.Black
        EtiMesiDetratti.Location = New System.Drawing.Point(204, 189)
        EtiMesiDetratti.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiDetratti.Name = "EtiMesiDetratti"
        EtiMesiDetratti.Size = New System.Drawing.Size(48, 20)
        EtiMesiDetratti.TabIndex = 185
        EtiMesiDetratti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotaliDetratti
        '
        EtiGiorniTotaliDetratti.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiGiorniTotaliDetratti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotaliDetratti.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotaliDetratti.Location = New System.Drawing.Point(309, 189)
        EtiGiorniTotaliDetratti.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotaliDetratti.Name = "EtiGiorniTotaliDetratti"
        EtiGiorniTotaliDetratti.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotaliDetratti.TabIndex = 184
        EtiGiorniTotaliDetratti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniDetratti
        '
        EtiGiorniDetratti.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiGiorniDetratti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniDetratti.ForeColor = System.Drawing.Color.Black
        EtiGiorniDetratti.Location = New System.Drawing.Point(255, 189)
        EtiGiorniDetratti.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniDetratti.Name = "EtiGiorniDetratti"
        EtiGiorniDetratti.Size = New System.Drawing.Size(48, 20)
        EtiGiorniDetratti.TabIndex = 183
        EtiGiorniDetratti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.Black
        Label15.Location = New System.Drawing.Point(6, 189)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(194, 20)
        Label15.TabIndex = 182
        Label15.Text = "Interruzione Servizi "
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.Black
        Label6.Location = New System.Drawing.Point(6, 33)
        Label6.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(194, 22)
        Label6.TabIndex = 162
        Label6.Text = "Servizi Svolti"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiMesiTotali
        '
        EtiMesiTotali.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiMesiTotali.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiTotali.ForeColor = System.Drawing.Color.Black
        EtiMesiTotali.Location = New System.Drawing.Point(204, 158)
        EtiMesiTotali.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiTotali.Name = "EtiMesiTotali"
        EtiMesiTotali.Size = New System.Drawing.Size(48, 20)
        EtiMesiTotali.TabIndex = 181
        EtiMesiTotali.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.Black
        Label7.Location = New System.Drawing.Point(309, 15)
        Label7.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(48, 40)
        Label7.TabIndex = 163
        Label7.Text = "Giorni Totali"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotaliAnno
        '
        EtiGiorniTotaliAnno.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniTotaliAnno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotaliAnno.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotaliAnno.Location = New System.Drawing.Point(309, 158)
        EtiGiorniTotaliAnno.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotaliAnno.Name = "EtiGiorniTotaliAnno"
        EtiGiorniTotaliAnno.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotaliAnno.TabIndex = 180
        EtiGiorniTotaliAnno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.Black
        Label8.Location = New System.Drawing.Point(204, 33)
        Label8.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(48, 22)
        Label8.TabIndex = 164
        Label8.Text = "Mesi"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotali
        '
        EtiGiorniTotali.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniTotali.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotali.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotali.Location = New System.Drawing.Point(255, 158)
        EtiGiorniTotali.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotali.Name = "EtiGiorniTotali"
        EtiGiorniTotali.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotali.TabIndex = 179
        EtiGiorniTotali.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.Black
        Label9.Location = New System.Drawing.Point(255, 33)
        Label9.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(48, 22)
        Label9.TabIndex = 165
        Label9.Text = "Giorni"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.ForeColor = System.Drawing.Color.Black
        Label24.Location = New System.Drawing.Point(6, 158)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(194, 20)
        Label24.TabIndex = 178
        Label24.Text = "Totali Servizi Fatti"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.Black
        Label18.Location = New System.Drawing.Point(6, 62)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(194, 20)
        Label18.TabIndex = 154
        Label18.Text = "Con Titolo, Scuola Valida"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiNoScuola
        '
        EtiMesiNoScuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiMesiNoScuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiNoScuola.ForeColor = System.Drawing.Color.Black
        EtiMesiNoScuola.Location = New System.Drawing.Point(204, 134)
        EtiMesiNoScuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiNoScuola.Name = "EtiMesiNoScuola"
        EtiMesiNoScuola.Size = New System.Drawing.Size(48, 20)
        EtiMesiNoScuola.TabIndex = 174
        EtiMesiNoScuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiMesiNOTitolo_NoScuola
        '
        EtiMesiNOTitolo_NoScuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiMesiNOTitolo_NoScuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiNOTitolo_NoScuola.ForeColor = System.Drawing.Color.Black
        EtiMesiNOTitolo_NoScuola.Location = New System.Drawing.Point(204, 86)
        EtiMesiNOTitolo_NoScuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiNOTitolo_NoScuola.Name = "EtiMesiNOTitolo_NoScuola"
        EtiMesiNOTitolo_NoScuola.Size = New System.Drawing.Size(48, 20)
        EtiMesiNOTitolo_NoScuola.TabIndex = 177
        EtiMesiNOTitolo_NoScuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotaliNoScuola
        '
        EtiGiorniTotaliNoScuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiGiorniTotaliNoScuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotaliNoScuola.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotaliNoScuola.Location = New System.Drawing.Point(309, 134)
        EtiGiorniTotaliNoScuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotaliNoScuola.Name = "EtiGiorniTotaliNoScuola"
        EtiGiorniTotaliNoScuola.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotaliNoScuola.TabIndex = 173
        EtiGiorniTotaliNoScuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorni_SiTitolo_Scuola
        '
        EtiGiorni_SiTitolo_Scuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorni_SiTitolo_Scuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorni_SiTitolo_Scuola.ForeColor = System.Drawing.Color.Black
        EtiGiorni_SiTitolo_Scuola.Location = New System.Drawing.Point(255, 62)
        EtiGiorni_SiTitolo_Scuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorni_SiTitolo_Scuola.Name = "EtiGiorni_SiTitolo_Scuola"
        EtiGiorni_SiTitolo_Scuola.Size = New System.Drawing.Size(48, 20)
        EtiGiorni_SiTitolo_Scuola.TabIndex = 153
        EtiGiorni_SiTitolo_Scuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniNoScuola
        '
        EtiGiorniNoScuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiGiorniNoScuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniNoScuola.ForeColor = System.Drawing.Color.Black
        EtiGiorniNoScuola.Location = New System.Drawing.Point(255, 134)
        EtiGiorniNoScuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniNoScuola.Name = "EtiGiorniNoScuola"
        EtiGiorniNoScuola.Size = New System.Drawing.Size(48, 20)
        EtiGiorniNoScuola.TabIndex = 172
        EtiGiorniNoScuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotaliNOTitolo_NoScuola
        '
        EtiGiorniTotaliNOTitolo_NoScuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiGiorniTotaliNOTitolo_NoScuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotaliNOTitolo_NoScuola.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotaliNOTitolo_NoScuola.Location = New System.Drawing.Point(309, 86)
        EtiGiorniTotaliNOTitolo_NoScuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotaliNOTitolo_NoScuola.Name = "EtiGiorniTotaliNOTitolo_NoScuola"
        EtiGiorniTotaliNOTitolo_NoScuola.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotaliNOTitolo_NoScuola.TabIndex = 176
        EtiGiorniTotaliNOTitolo_NoScuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.Black
        Label11.Location = New System.Drawing.Point(6, 134)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(194, 20)
        Label11.TabIndex = 167
        Label11.Text = "Con Titolo, Scuola Non valida"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiNOTitolo
        '
        EtiMesiNOTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiMesiNOTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesiNOTitolo.ForeColor = System.Drawing.Color.Black
        EtiMesiNOTitolo.Location = New System.Drawing.Point(204, 110)
        EtiMesiNOTitolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesiNOTitolo.Name = "EtiMesiNOTitolo"
        EtiMesiNOTitolo.Size = New System.Drawing.Size(48, 20)
        EtiMesiNOTitolo.TabIndex = 171
        EtiMesiNOTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniNOTitolo_NoScuola
        '
        EtiGiorniNOTitolo_NoScuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        EtiGiorniNOTitolo_NoScuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniNOTitolo_NoScuola.ForeColor = System.Drawing.Color.Black
        EtiGiorniNOTitolo_NoScuola.Location = New System.Drawing.Point(255, 86)
        EtiGiorniNOTitolo_NoScuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniNOTitolo_NoScuola.Name = "EtiGiorniNOTitolo_NoScuola"
        EtiGiorniNOTitolo_NoScuola.Size = New System.Drawing.Size(48, 20)
        EtiGiorniNOTitolo_NoScuola.TabIndex = 175
        EtiGiorniNOTitolo_NoScuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotaliNOTitolo
        '
        EtiGiorniTotaliNOTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniTotaliNOTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotaliNOTitolo.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotaliNOTitolo.Location = New System.Drawing.Point(309, 110)
        EtiGiorniTotaliNOTitolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotaliNOTitolo.Name = "EtiGiorniTotaliNOTitolo"
        EtiGiorniTotaliNOTitolo.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotaliNOTitolo.TabIndex = 170
        EtiGiorniTotaliNOTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniNOTitolo
        '
        EtiGiorniNOTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniNOTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniNOTitolo.ForeColor = System.Drawing.Color.Black
        EtiGiorniNOTitolo.Location = New System.Drawing.Point(255, 110)
        EtiGiorniNOTitolo.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniNOTitolo.Name = "EtiGiorniNOTitolo"
        EtiGiorniNOTitolo.Size = New System.Drawing.Size(48, 20)
        EtiGiorniNOTitolo.TabIndex = 169
        EtiGiorniNOTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiGiorniTotali_SiTitolo_Scuola
        '
        EtiGiorniTotali_SiTitolo_Scuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiGiorniTotali_SiTitolo_Scuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiGiorniTotali_SiTitolo_Scuola.ForeColor = System.Drawing.Color.Black
        EtiGiorniTotali_SiTitolo_Scuola.Location = New System.Drawing.Point(309, 62)
        EtiGiorniTotali_SiTitolo_Scuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiGiorniTotali_SiTitolo_Scuola.Name = "EtiGiorniTotali_SiTitolo_Scuola"
        EtiGiorniTotali_SiTitolo_Scuola.Size = New System.Drawing.Size(48, 20)
        EtiGiorniTotali_SiTitolo_Scuola.TabIndex = 155
        EtiGiorniTotali_SiTitolo_Scuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiMesi_SiTitolo_Scuola
        '
        EtiMesi_SiTitolo_Scuola.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        EtiMesi_SiTitolo_Scuola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EtiMesi_SiTitolo_Scuola.ForeColor = System.Drawing.Color.Black
        EtiMesi_SiTitolo_Scuola.Location = New System.Drawing.Point(204, 62)
        EtiMesi_SiTitolo_Scuola.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        EtiMesi_SiTitolo_Scuola.Name = "EtiMesi_SiTitolo_Scuola"
        EtiMesi_SiTitolo_Scuola.Size = New System.Drawing.Size(48, 20)
        EtiMesi_SiTitolo_Scuola.TabIndex = 156
        EtiMesi_SiTitolo_Scuola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.Black
        Label10.Location = New System.Drawing.Point(6, 110)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(194, 20)
        Label10.TabIndex = 166
        Label10.Text = "Senza Titolo, Scuola valida  "
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.Black
        Label16.Location = New System.Drawing.Point(6, 86)
        Label16.Margin = New System.Windows.Forms.Padding(0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(194, 20)
        Label16.TabIndex = 152
        Label16.Text = "No Titolo, Scuola Non Valida."
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAnnoScolastico
        '
        CmbAnnoScolastico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        CmbAnnoScolastico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllSystemSources
        CmbAnnoScolastico.BackColor = System.Drawing.Color.Blue
        CmbAnnoScolastico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmbAnnoScolastico.ForeColor = System.Drawing.Color.White
        CmbAnnoScolastico.FormattingEnabled = True
        CmbAnnoScolastico.Location = New System.Drawing.Point(212, 9)
        CmbAnnoScolastico.Name = "CmbAnnoScolastico"
        CmbAnnoScolastico.Size = New System.Drawing.Size(162, 24)
        CmbAnnoScolastico.TabIndex = 150
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Label5.ForeColor = System.Drawing.Color.Black
        Label5.Location = New System.Drawing.Point(10, 3)
        Label5.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(872, 22)
        Label5.TabIndex = 4
        Label5.Text = "Servizi  prestati"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SchedaCarriera
        '
        SchedaCarriera.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        SchedaCarriera.Controls.Add(Grd_Carriera)
        SchedaCarriera.Controls.Add(Label3)
        SchedaCarriera.Location = New System.Drawing.Point(4, 25)
        SchedaCarriera.Name = "SchedaCarriera"
        SchedaCarriera.Size = New System.Drawing.Size(892, 327)
        SchedaCarriera.TabIndex = 3
        SchedaCarriera.Text = "Carriera"
        '
        'Grd_Carriera
        '
        Grd_Carriera.AllowUserToAddRows = False
        Grd_Carriera.AllowUserToDeleteRows = False
        Grd_Carriera.AllowUserToOrderColumns = True
        Grd_Carriera.AllowUserToResizeColumns = False
        Grd_Carriera.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        Grd_Carriera.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Grd_Carriera.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Grd_Carriera.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grd_Carriera.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Grd_Carriera.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grd_Carriera.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn5, DataGridViewTextBoxColumn6, OreMansione, Oresvolte, DataGridViewTextBoxColumn7, Scatti, DataGridViewTextBoxColumn8, Mansione, AnniGiuridici, MesiGiuridici, AnniEconomici, MesiEconomici, ADpersonam})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Grd_Carriera.DefaultCellStyle = DataGridViewCellStyle14
        Grd_Carriera.Location = New System.Drawing.Point(10, 34)
        Grd_Carriera.MultiSelect = False
        Grd_Carriera.Name = "Grd_Carriera"
        Grd_Carriera.ReadOnly = True
        Grd_Carriera.RowHeadersVisible = False
        Grd_Carriera.RowHeadersWidth = 30
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grd_Carriera.RowsDefaultCellStyle = DataGridViewCellStyle15
        Grd_Carriera.Size = New System.Drawing.Size(873, 290)
        Grd_Carriera.TabIndex = 144
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.DataPropertyName = "CodiceMotivazione"
        DataGridViewTextBoxColumn5.FillWeight = 9.390445!
        DataGridViewTextBoxColumn5.HeaderText = "Mot."
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.ReadOnly = True
        DataGridViewTextBoxColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewTextBoxColumn6.DataPropertyName = "DataCorrente"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "d"
        DataGridViewCellStyle16.NullValue = Nothing
        DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        DataGridViewTextBoxColumn6.FillWeight = 37.48186!
        DataGridViewTextBoxColumn6.HeaderText = "Data"
        DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        DataGridViewTextBoxColumn6.ReadOnly = True
        DataGridViewTextBoxColumn6.Width = 70
        '
        'OreMansione
        '
        OreMansione.DataPropertyName = "OreMansione"
        OreMansione.HeaderText = "Ore Mans."
        OreMansione.Name = "OreMansione"
        OreMansione.ReadOnly = True
        OreMansione.Width = 30
        '
        'Oresvolte
        '
        Oresvolte.DataPropertyName = "OreFatte"
        Oresvolte.HeaderText = "Ore Fatte"
        Oresvolte.Name = "Oresvolte"
        Oresvolte.ReadOnly = True
        Oresvolte.Width = 30
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewTextBoxColumn7.DataPropertyName = "NomeClasseStip"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle17
        DataGridViewTextBoxColumn7.FillWeight = 334.6274!
        DataGridViewTextBoxColumn7.HeaderText = "Classe"
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.Width = 49
        '
        'Scatti
        '
        Scatti.DataPropertyName = "ScattoStip"
        Scatti.HeaderText = "Scatti"
        Scatti.Name = "Scatti"
        Scatti.ReadOnly = True
        Scatti.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewTextBoxColumn8.DataPropertyName = "C_Motivazione"
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle18
        DataGridViewTextBoxColumn8.FillWeight = 130.1621!
        DataGridViewTextBoxColumn8.HeaderText = "Motivazione"
        DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        DataGridViewTextBoxColumn8.ReadOnly = True
        DataGridViewTextBoxColumn8.Width = 150
        '
        'Mansione
        '
        Mansione.DataPropertyName = "C_MansioneStipendio"
        Mansione.FillWeight = 57.88138!
        Mansione.HeaderText = "Qualifica"
        Mansione.Name = "Mansione"
        Mansione.ReadOnly = True
        Mansione.Width = 180
        '
        'AnniGiuridici
        '
        AnniGiuridici.DataPropertyName = "AnniGiuridici"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        AnniGiuridici.DefaultCellStyle = DataGridViewCellStyle12
        AnniGiuridici.FillWeight = 30.45686!
        AnniGiuridici.HeaderText = "Anni  Giu e Ec"
        AnniGiuridici.Name = "AnniGiuridici"
        AnniGiuridici.ReadOnly = True
        AnniGiuridici.Width = 45
        '
        'MesiGiuridici
        '
        MesiGiuridici.DataPropertyName = "MesiGiuridici"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        MesiGiuridici.DefaultCellStyle = DataGridViewCellStyle13
        MesiGiuridici.HeaderText = "Mesi Giu e Ec"
        MesiGiuridici.Name = "MesiGiuridici"
        MesiGiuridici.ReadOnly = True
        MesiGiuridici.Width = 45
        '
        'AnniEconomici
        '
        AnniEconomici.DataPropertyName = "AnniEconomici"
    End Sub


End Class
