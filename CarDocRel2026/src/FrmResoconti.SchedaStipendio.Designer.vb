Partial Class FrmResoconti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Label45.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Label45.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label45.ForeColor = Color.Black
        Label45.Location = New Point(195, 183)
        Label45.Name = "Label45"
        Label45.Size = New Size(27, 18)
        Label45.TabIndex = 47
        Label45.Text = "Su"
        Label45.TextAlign = ContentAlignment.MiddleLeft
        Label46.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Label46.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label46.ForeColor = Color.Black
        Label46.Location = New Point(195, 129)
        Label46.Name = "Label46"
        Label46.Size = New Size(27, 18)
        Label46.TabIndex = 32
        Label46.Text = "Su"
        Label46.TextAlign = ContentAlignment.MiddleLeft
        Label47.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Label47.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label47.ForeColor = Color.Black
        Label47.Location = New Point(195, 147)
        Label47.Name = "Label47"
        Label47.Size = New Size(27, 18)
        Label47.TabIndex = 37
        Label47.Text = "Su"
        Label47.TextAlign = ContentAlignment.MiddleLeft
        Label48.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Label48.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label48.ForeColor = Color.Black
        Label48.Location = New Point(195, 93)
        Label48.Name = "Label48"
        Label48.Size = New Size(27, 18)
        Label48.TabIndex = 22
        Label48.Text = "Su"
        Label48.TextAlign = ContentAlignment.MiddleLeft
        Label49.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Label49.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label49.ForeColor = Color.Black
        Label49.Location = New Point(195, 111)
        Label49.Name = "Label49"
        Label49.Size = New Size(27, 18)
        Label49.TabIndex = 27
        Label49.Text = "Su"
        Label49.TextAlign = ContentAlignment.MiddleLeft
        Label50.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Label50.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label50.ForeColor = Color.Black
        Label50.Location = New Point(195, 57)
        Label50.Name = "Label50"
        Label50.Size = New Size(27, 18)
        Label50.TabIndex = 12
        Label50.Text = "Su"
        Label50.TextAlign = ContentAlignment.MiddleLeft
        Label51.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Label51.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label51.ForeColor = Color.Black
        Label51.Location = New Point(195, 75)
        Label51.Name = "Label51"
        Label51.Size = New Size(27, 18)
        Label51.TabIndex = 17
        Label51.Text = "Su"
        Label51.TextAlign = ContentAlignment.MiddleLeft
        Label52.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Label52.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label52.ForeColor = Color.Black
        Label52.Location = New Point(195, 21)
        Label52.Name = "Label52"
        Label52.Size = New Size(27, 18)
        Label52.TabIndex = 2
        Label52.Text = "Su"
        Label52.TextAlign = ContentAlignment.MiddleLeft
        Label53.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Label53.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label53.ForeColor = Color.Black
        Label53.Location = New Point(195, 39)
        Label53.Name = "Label53"
        Label53.Size = New Size(27, 18)
        Label53.TabIndex = 7
        Label53.Text = "Su"
        Label53.TextAlign = ContentAlignment.MiddleLeft
        EtiDiRiduzioni09.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiDiRiduzioni09.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni09.ForeColor = Color.Black
        EtiDiRiduzioni09.Location = New Point(157, 165)
        EtiDiRiduzioni09.Name = "EtiDiRiduzioni09"
        EtiDiRiduzioni09.Size = New Size(35, 18)
        EtiDiRiduzioni09.TabIndex = 41
        EtiDiRiduzioni09.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni10.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiDiRiduzioni10.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni10.ForeColor = Color.Black
        EtiDiRiduzioni10.Location = New Point(157, 183)
        EtiDiRiduzioni10.Name = "EtiDiRiduzioni10"
        EtiDiRiduzioni10.Size = New Size(35, 18)
        EtiDiRiduzioni10.TabIndex = 46
        EtiDiRiduzioni10.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni07.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiDiRiduzioni07.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni07.ForeColor = Color.Black
        EtiDiRiduzioni07.Location = New Point(157, 129)
        EtiDiRiduzioni07.Name = "EtiDiRiduzioni07"
        EtiDiRiduzioni07.Size = New Size(35, 18)
        EtiDiRiduzioni07.TabIndex = 31
        EtiDiRiduzioni07.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni08.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiDiRiduzioni08.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni08.ForeColor = Color.Black
        EtiDiRiduzioni08.Location = New Point(157, 147)
        EtiDiRiduzioni08.Name = "EtiDiRiduzioni08"
        EtiDiRiduzioni08.Size = New Size(35, 18)
        EtiDiRiduzioni08.TabIndex = 36
        EtiDiRiduzioni08.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni05.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiDiRiduzioni05.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni05.ForeColor = Color.Black
        EtiDiRiduzioni05.Location = New Point(157, 93)
        EtiDiRiduzioni05.Name = "EtiDiRiduzioni05"
        EtiDiRiduzioni05.Size = New Size(35, 18)
        EtiDiRiduzioni05.TabIndex = 21
        EtiDiRiduzioni05.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni06.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiDiRiduzioni06.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni06.ForeColor = Color.Black
        EtiDiRiduzioni06.Location = New Point(157, 111)
        EtiDiRiduzioni06.Name = "EtiDiRiduzioni06"
        EtiDiRiduzioni06.Size = New Size(35, 18)
        EtiDiRiduzioni06.TabIndex = 26
        EtiDiRiduzioni06.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni03.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiDiRiduzioni03.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni03.ForeColor = Color.Black
        EtiDiRiduzioni03.Location = New Point(157, 57)
        EtiDiRiduzioni03.Name = "EtiDiRiduzioni03"
        EtiDiRiduzioni03.Size = New Size(35, 18)
        EtiDiRiduzioni03.TabIndex = 11
        EtiDiRiduzioni03.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni04.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiDiRiduzioni04.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni04.ForeColor = Color.Black
        EtiDiRiduzioni04.Location = New Point(157, 75)
        EtiDiRiduzioni04.Name = "EtiDiRiduzioni04"
        EtiDiRiduzioni04.Size = New Size(35, 18)
        EtiDiRiduzioni04.TabIndex = 16
        EtiDiRiduzioni04.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni01.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiDiRiduzioni01.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni01.ForeColor = Color.Black
        EtiDiRiduzioni01.Location = New Point(157, 21)
        EtiDiRiduzioni01.Name = "EtiDiRiduzioni01"
        EtiDiRiduzioni01.Size = New Size(35, 18)
        EtiDiRiduzioni01.TabIndex = 1
        EtiDiRiduzioni01.TextAlign = ContentAlignment.MiddleCenter
        EtiDiRiduzioni02.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiDiRiduzioni02.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiDiRiduzioni02.ForeColor = Color.Black
        EtiDiRiduzioni02.Location = New Point(157, 39)
        EtiDiRiduzioni02.Name = "EtiDiRiduzioni02"
        EtiDiRiduzioni02.Size = New Size(35, 18)
        EtiDiRiduzioni02.TabIndex = 6
        EtiDiRiduzioni02.TextAlign = ContentAlignment.MiddleCenter
        EtiTipoRiduzioni09.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiTipoRiduzioni09.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni09.ForeColor = Color.Black
        EtiTipoRiduzioni09.Location = New Point(6, 165)
        EtiTipoRiduzioni09.Name = "EtiTipoRiduzioni09"
        EtiTipoRiduzioni09.Size = New Size(148, 18)
        EtiTipoRiduzioni09.TabIndex = 40
        EtiTipoRiduzioni09.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni10.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiTipoRiduzioni10.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni10.ForeColor = Color.Black
        EtiTipoRiduzioni10.Location = New Point(6, 183)
        EtiTipoRiduzioni10.Name = "EtiTipoRiduzioni10"
        EtiTipoRiduzioni10.Size = New Size(148, 18)
        EtiTipoRiduzioni10.TabIndex = 45
        EtiTipoRiduzioni10.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni07.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiTipoRiduzioni07.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni07.ForeColor = Color.Black
        EtiTipoRiduzioni07.Location = New Point(6, 129)
        EtiTipoRiduzioni07.Name = "EtiTipoRiduzioni07"
        EtiTipoRiduzioni07.Size = New Size(148, 18)
        EtiTipoRiduzioni07.TabIndex = 30
        EtiTipoRiduzioni07.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni08.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiTipoRiduzioni08.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni08.ForeColor = Color.Black
        EtiTipoRiduzioni08.Location = New Point(6, 147)
        EtiTipoRiduzioni08.Name = "EtiTipoRiduzioni08"
        EtiTipoRiduzioni08.Size = New Size(148, 18)
        EtiTipoRiduzioni08.TabIndex = 35
        EtiTipoRiduzioni08.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni05.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiTipoRiduzioni05.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni05.ForeColor = Color.Black
        EtiTipoRiduzioni05.Location = New Point(6, 93)
        EtiTipoRiduzioni05.Name = "EtiTipoRiduzioni05"
        EtiTipoRiduzioni05.Size = New Size(148, 18)
        EtiTipoRiduzioni05.TabIndex = 20
        EtiTipoRiduzioni05.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni06.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiTipoRiduzioni06.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni06.ForeColor = Color.Black
        EtiTipoRiduzioni06.Location = New Point(6, 111)
        EtiTipoRiduzioni06.Name = "EtiTipoRiduzioni06"
        EtiTipoRiduzioni06.Size = New Size(148, 18)
        EtiTipoRiduzioni06.TabIndex = 25
        EtiTipoRiduzioni06.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni03.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiTipoRiduzioni03.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni03.ForeColor = Color.Black
        EtiTipoRiduzioni03.Location = New Point(6, 57)
        EtiTipoRiduzioni03.Name = "EtiTipoRiduzioni03"
        EtiTipoRiduzioni03.Size = New Size(148, 18)
        EtiTipoRiduzioni03.TabIndex = 10
        EtiTipoRiduzioni03.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni04.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiTipoRiduzioni04.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni04.ForeColor = Color.Black
        EtiTipoRiduzioni04.Location = New Point(6, 75)
        EtiTipoRiduzioni04.Name = "EtiTipoRiduzioni04"
        EtiTipoRiduzioni04.Size = New Size(148, 18)
        EtiTipoRiduzioni04.TabIndex = 15
        EtiTipoRiduzioni04.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni01.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiTipoRiduzioni01.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni01.ForeColor = Color.Black
        EtiTipoRiduzioni01.Location = New Point(6, 21)
        EtiTipoRiduzioni01.Name = "EtiTipoRiduzioni01"
        EtiTipoRiduzioni01.Size = New Size(148, 18)
        EtiTipoRiduzioni01.TabIndex = 0
        EtiTipoRiduzioni01.TextAlign = ContentAlignment.MiddleLeft
        EtiTipoRiduzioni02.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiTipoRiduzioni02.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTipoRiduzioni02.ForeColor = Color.Black
        EtiTipoRiduzioni02.Location = New Point(6, 39)
        EtiTipoRiduzioni02.Name = "EtiTipoRiduzioni02"
        EtiTipoRiduzioni02.Size = New Size(148, 18)
        EtiTipoRiduzioni02.TabIndex = 5
        EtiTipoRiduzioni02.TextAlign = ContentAlignment.MiddleLeft
        Label43.BackColor = Color.Fuchsia
        Label43.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label43.ForeColor = Color.Yellow
        Label43.Location = New Point(4, 205)
        Label43.Name = "Label43"
        Label43.Size = New Size(148, 20)
        Label43.TabIndex = 50
        Label43.Text = "Totale"
        Label43.TextAlign = ContentAlignment.MiddleCenter
        GroupBox1.BackColor = Color.FromArgb(CByte(0), CByte(192), CByte(192))
        GroupBox1.Controls.Add(EtiTotaleImpStipendio)
        GroupBox1.Controls.Add(Imp07)
        GroupBox1.Controls.Add(EtiStipImpTredicesima)
        GroupBox1.Controls.Add(EtiAdpersonam)
        GroupBox1.Controls.Add(Imp06)
        GroupBox1.Controls.Add(EtiAumentoContratto)
        GroupBox1.Controls.Add(EtiOreAggiuntive)
        GroupBox1.Controls.Add(EtiRetribuzioneProfessionale)
        GroupBox1.Controls.Add(EtiVacanzaContratto)
        GroupBox1.Controls.Add(EtiStipendioBase)
        GroupBox1.Controls.Add(EtiContingenzaBase)
        GroupBox1.Controls.Add(EtiImp07)
        GroupBox1.Controls.Add(EtiImp08)
        GroupBox1.Controls.Add(EtiImp05)
        GroupBox1.Controls.Add(EtiImp06)
        GroupBox1.Controls.Add(EtiImp03)
        GroupBox1.Controls.Add(Eti001)
        GroupBox1.Controls.Add(Label03)
        GroupBox1.Controls.Add(EtiImp02)
        GroupBox1.Controls.Add(Label01)
        GroupBox1.Controls.Add(Label02)
        GroupBox1.Controls.Add(Label04)
        GroupBox1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox1.Location = New Point(3, 8)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(206, 243)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        GroupBox1.Text = "Importi"
        EtiTotaleImpStipendio.BackColor = Color.Fuchsia
        EtiTotaleImpStipendio.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiTotaleImpStipendio.ForeColor = Color.Yellow
        EtiTotaleImpStipendio.Location = New Point(133, 205)
        EtiTotaleImpStipendio.Margin = New Padding(3, 0, 5, 0)
        EtiTotaleImpStipendio.Name = "EtiTotaleImpStipendio"
        EtiTotaleImpStipendio.Size = New Size(70, 20)
        EtiTotaleImpStipendio.TabIndex = 21
        EtiTotaleImpStipendio.TextAlign = ContentAlignment.MiddleRight
        Imp07.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Imp07.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Imp07.ForeColor = Color.Black
        Imp07.Location = New Point(133, 165)
        Imp07.Margin = New Padding(3, 0, 5, 0)
        Imp07.Name = "Imp07"
        Imp07.Size = New Size(70, 18)
        Imp07.TabIndex = 19
        Imp07.TextAlign = ContentAlignment.MiddleRight
        EtiStipImpTredicesima.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiStipImpTredicesima.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiStipImpTredicesima.ForeColor = Color.Black
        EtiStipImpTredicesima.Location = New Point(133, 183)
        EtiStipImpTredicesima.Margin = New Padding(3, 0, 5, 0)
        EtiStipImpTredicesima.Name = "EtiStipImpTredicesima"
        EtiStipImpTredicesima.Size = New Size(70, 18)
        EtiStipImpTredicesima.TabIndex = 20
        EtiStipImpTredicesima.TextAlign = ContentAlignment.MiddleRight
        EtiAdpersonam.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiAdpersonam.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiAdpersonam.ForeColor = Color.Black
        EtiAdpersonam.Location = New Point(133, 129)
        EtiAdpersonam.Margin = New Padding(3, 0, 5, 0)
        EtiAdpersonam.Name = "EtiAdpersonam"
        EtiAdpersonam.Size = New Size(70, 18)
        EtiAdpersonam.TabIndex = 17
        EtiAdpersonam.TextAlign = ContentAlignment.MiddleRight
        Imp06.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Imp06.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Imp06.ForeColor = Color.Black
        Imp06.Location = New Point(133, 147)
        Imp06.Margin = New Padding(3, 0, 5, 0)
        Imp06.Name = "Imp06"
        Imp06.Size = New Size(70, 18)
        Imp06.TabIndex = 18
        Imp06.TextAlign = ContentAlignment.MiddleRight
        EtiAumentoContratto.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiAumentoContratto.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiAumentoContratto.ForeColor = Color.Black
        EtiAumentoContratto.Location = New Point(133, 93)
        EtiAumentoContratto.Margin = New Padding(3, 0, 5, 0)
        EtiAumentoContratto.Name = "EtiAumentoContratto"
        EtiAumentoContratto.Size = New Size(70, 18)
        EtiAumentoContratto.TabIndex = 15
        EtiAumentoContratto.TextAlign = ContentAlignment.MiddleRight
        EtiOreAggiuntive.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiOreAggiuntive.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiOreAggiuntive.ForeColor = Color.Black
        EtiOreAggiuntive.Location = New Point(133, 111)
        EtiOreAggiuntive.Margin = New Padding(3, 0, 5, 0)
        EtiOreAggiuntive.Name = "EtiOreAggiuntive"
        EtiOreAggiuntive.Size = New Size(70, 18)
        EtiOreAggiuntive.TabIndex = 16
        EtiOreAggiuntive.TextAlign = ContentAlignment.MiddleRight
        EtiRetribuzioneProfessionale.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiRetribuzioneProfessionale.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiRetribuzioneProfessionale.ForeColor = Color.Black
        EtiRetribuzioneProfessionale.Location = New Point(133, 57)
        EtiRetribuzioneProfessionale.Margin = New Padding(3, 0, 5, 0)
        EtiRetribuzioneProfessionale.Name = "EtiRetribuzioneProfessionale"
        EtiRetribuzioneProfessionale.Size = New Size(70, 18)
        EtiRetribuzioneProfessionale.TabIndex = 13
        EtiRetribuzioneProfessionale.TextAlign = ContentAlignment.MiddleRight
        EtiVacanzaContratto.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiVacanzaContratto.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiVacanzaContratto.ForeColor = Color.Black
        EtiVacanzaContratto.Location = New Point(133, 75)
        EtiVacanzaContratto.Margin = New Padding(3, 0, 5, 0)
        EtiVacanzaContratto.Name = "EtiVacanzaContratto"
        EtiVacanzaContratto.Size = New Size(70, 18)
        EtiVacanzaContratto.TabIndex = 14
        EtiVacanzaContratto.TextAlign = ContentAlignment.MiddleRight
        EtiStipendioBase.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiStipendioBase.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiStipendioBase.ForeColor = Color.Black
        EtiStipendioBase.Location = New Point(133, 21)
        EtiStipendioBase.Margin = New Padding(3, 0, 5, 0)
        EtiStipendioBase.Name = "EtiStipendioBase"
        EtiStipendioBase.Size = New Size(70, 18)
        EtiStipendioBase.TabIndex = 11
        EtiStipendioBase.TextAlign = ContentAlignment.MiddleRight
        EtiContingenzaBase.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiContingenzaBase.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiContingenzaBase.ForeColor = Color.Black
        EtiContingenzaBase.Location = New Point(133, 39)
        EtiContingenzaBase.Margin = New Padding(3, 0, 5, 0)
        EtiContingenzaBase.Name = "EtiContingenzaBase"
        EtiContingenzaBase.Size = New Size(70, 18)
        EtiContingenzaBase.TabIndex = 12
        EtiContingenzaBase.TextAlign = ContentAlignment.MiddleRight
        EtiImp07.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiImp07.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiImp07.ForeColor = Color.Black
        EtiImp07.Location = New Point(6, 165)
        EtiImp07.Name = "EtiImp07"
        EtiImp07.Size = New Size(125, 18)
        EtiImp07.TabIndex = 9
        EtiImp07.TextAlign = ContentAlignment.MiddleLeft
        EtiImp08.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiImp08.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiImp08.ForeColor = Color.Black
        EtiImp08.Location = New Point(6, 183)
        EtiImp08.Name = "EtiImp08"
        EtiImp08.Size = New Size(125, 18)
        EtiImp08.TabIndex = 10
        EtiImp08.Text = "Tredicesima"
        EtiImp08.TextAlign = ContentAlignment.MiddleLeft
        EtiImp05.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiImp05.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiImp05.ForeColor = Color.Black
        EtiImp05.Location = New Point(6, 129)
        EtiImp05.Name = "EtiImp05"
        EtiImp05.Size = New Size(125, 18)
        EtiImp05.TabIndex = 7
        EtiImp05.Text = "Adpersonam"
        EtiImp05.TextAlign = ContentAlignment.MiddleLeft
        EtiImp06.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiImp06.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiImp06.ForeColor = Color.Black
        EtiImp06.Location = New Point(6, 147)
        EtiImp06.Name = "EtiImp06"
        EtiImp06.Size = New Size(125, 18)
        EtiImp06.TabIndex = 8
        EtiImp06.TextAlign = ContentAlignment.MiddleLeft
        EtiImp03.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        EtiImp03.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiImp03.ForeColor = Color.Black
        EtiImp03.Location = New Point(6, 93)
        EtiImp03.Margin = New Padding(3, 0, 0, 0)
        EtiImp03.Name = "EtiImp03"
        EtiImp03.Size = New Size(125, 18)
        EtiImp03.TabIndex = 5
        EtiImp03.Text = "Aumento"
        EtiImp03.TextAlign = ContentAlignment.MiddleLeft
        Eti001.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Eti001.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Eti001.ForeColor = Color.Black
        Eti001.Location = New Point(6, 111)
        Eti001.Margin = New Padding(3, 0, 0, 0)
        Eti001.Name = "Eti001"
        Eti001.Size = New Size(125, 18)
        Eti001.TabIndex = 6
        Eti001.Text = "Ore Aggiuntive"
        Eti001.TextAlign = ContentAlignment.MiddleLeft
        Label03.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Label03.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label03.ForeColor = Color.Black
        Label03.Location = New Point(6, 57)
        Label03.Margin = New Padding(3, 0, 0, 0)
        Label03.Name = "Label03"
        Label03.Size = New Size(125, 18)
        Label03.TabIndex = 3
        Label03.Text = "Comp. Profess."
        Label03.TextAlign = ContentAlignment.MiddleLeft
        EtiImp02.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        EtiImp02.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        EtiImp02.ForeColor = Color.Black
        EtiImp02.Location = New Point(6, 75)
        EtiImp02.Margin = New Padding(3, 0, 0, 0)
        EtiImp02.Name = "EtiImp02"
        EtiImp02.Size = New Size(125, 18)
        EtiImp02.TabIndex = 4
        EtiImp02.Text = "Vacanza Contratt."
        EtiImp02.TextAlign = ContentAlignment.MiddleLeft
        Label01.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        Label01.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label01.ForeColor = Color.Black
        Label01.Location = New Point(6, 21)
        Label01.Name = "Label01"
        Label01.Size = New Size(125, 18)
        Label01.TabIndex = 1
        Label01.Text = "Stipendio"
        Label01.TextAlign = ContentAlignment.MiddleLeft
        Label02.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        Label02.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label02.ForeColor = Color.Black
        Label02.Location = New Point(6, 39)
        Label02.Name = "Label02"
        Label02.Size = New Size(125, 18)
        Label02.TabIndex = 2
        Label02.Text = "Contingenza"
        Label02.TextAlign = ContentAlignment.MiddleLeft
        Label04.BackColor = Color.Fuchsia
        Label04.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label04.ForeColor = Color.Yellow
        Label04.Location = New Point(4, 205)
        Label04.Name = "Label04"
        Label04.Size = New Size(125, 20)
        Label04.TabIndex = 3
        Label04.Text = "Totale"
        Label04.TextAlign = ContentAlignment.MiddleCenter
        Label101.BackColor = Color.Red
        Label101.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label101.ForeColor = Color.Yellow
        Label101.Location = New Point(543, 225)
        Label101.Name = "Label101"
        Label101.Size = New Size(119, 22)
        Label101.TabIndex = 3
        Label101.Text = "Stipendio netto"
        Label101.TextAlign = ContentAlignment.MiddleCenter
        AutoScaleDimensions = New SizeF(96.0!, 96.0!)
        AutoScaleMode = AutoScaleMode.Dpi
        ClientSize = New Size(900, 381)
        Me.Controls.Add(BdnServizio)
        Me.Controls.Add(TabSchede)
        Font = New Font("Microsoft Sans Serif", 9.75!)
        FormBorderStyle = FormBorderStyle.None
        Location = New Point(0, 215)
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmResoconti"
        StartPosition = FormStartPosition.Manual
        Text = "Resoconti"
        CType(BdnServizio, ComponentModel.ISupportInitialize).EndInit()
        BdnServizio.ResumeLayout(False)
        BdnServizio.PerformLayout()
        TabSchede.ResumeLayout(False)
        ServiziPrestati.ResumeLayout(False)
        CType(GrdServiziPreruolo, ComponentModel.ISupportInitialize).EndInit()
        Dati_Utili_Preruolo.ResumeLayout(False)
        CType(GrdDatiUtili, ComponentModel.ISupportInitialize).EndInit()
        SchedaResoconto.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        GroupBox6.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        GroupBox5.ResumeLayout(False)
        GroupBox4.ResumeLayout(False)
        SchedaCarriera.ResumeLayout(False)
        CType(Grd_Carriera, ComponentModel.ISupportInitialize).EndInit()
        SchedaRiepilogoStipendi.ResumeLayout(False)
        CType(GrdRiepilogoStipendi, ComponentModel.ISupportInitialize).EndInit()
        SchedaStipendio.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        ResumeLayout(False)

    End Sub


End Class
