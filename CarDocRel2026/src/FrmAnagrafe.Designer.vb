<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnagrafe
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCodice = New System.Windows.Forms.TextBox
        Me.TxtCognome = New System.Windows.Forms.TextBox
        Me.TxtNome = New System.Windows.Forms.TextBox
        Me.CmbSesso = New System.Windows.Forms.ComboBox
        Me.MtxtDataNascita = New System.Windows.Forms.MaskedTextBox
        Me.CmbMansione = New System.Windows.Forms.ComboBox
        Me.EtiDatiMansione = New System.Windows.Forms.Label
        Me.MtxtDataImmissioneGiuridica = New System.Windows.Forms.MaskedTextBox
        Me.MtxtDataImmissioneEconomica = New System.Windows.Forms.MaskedTextBox
        Me.CmdConferma = New System.Windows.Forms.Button
        Me.CmdAnnulla = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Cognome"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nome"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Sesso"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Data di nascita"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Mansione"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Data immissione giuridica"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(20, 303)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Data immissione economica"
        '
        'TxtCodice
        '
        Me.TxtCodice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodice.Location = New System.Drawing.Point(210, 20)
        Me.TxtCodice.Name = "TxtCodice"
        Me.TxtCodice.Size = New System.Drawing.Size(100, 22)
        Me.TxtCodice.TabIndex = 8
        Me.TxtCodice.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodice.MaxLength = 7
        '
        'TxtCognome
        '
        Me.TxtCognome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCognome.Location = New System.Drawing.Point(210, 55)
        Me.TxtCognome.Name = "TxtCognome"
        Me.TxtCognome.Size = New System.Drawing.Size(330, 22)
        Me.TxtCognome.TabIndex = 9
        Me.TxtCognome.MaxLength = 50
        '
        'TxtNome
        '
        Me.TxtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNome.Location = New System.Drawing.Point(210, 90)
        Me.TxtNome.Name = "TxtNome"
        Me.TxtNome.Size = New System.Drawing.Size(330, 22)
        Me.TxtNome.TabIndex = 10
        Me.TxtNome.MaxLength = 50
        '
        'CmbSesso
        '
        Me.CmbSesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSesso.Location = New System.Drawing.Point(210, 125)
        Me.CmbSesso.Name = "CmbSesso"
        Me.CmbSesso.Size = New System.Drawing.Size(60, 22)
        Me.CmbSesso.TabIndex = 11
        Me.CmbSesso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSesso.Items.AddRange(New Object() {"M", "F"})
        '
        'MtxtDataNascita
        '
        Me.MtxtDataNascita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDataNascita.Location = New System.Drawing.Point(210, 160)
        Me.MtxtDataNascita.Name = "MtxtDataNascita"
        Me.MtxtDataNascita.Size = New System.Drawing.Size(100, 22)
        Me.MtxtDataNascita.TabIndex = 12
        Me.MtxtDataNascita.Mask = "00/00/0000"
        Me.MtxtDataNascita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtDataNascita.ValidatingType = GetType(Date)
        '
        'CmbMansione
        '
        Me.CmbMansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMansione.Location = New System.Drawing.Point(210, 195)
        Me.CmbMansione.Name = "CmbMansione"
        Me.CmbMansione.Size = New System.Drawing.Size(330, 22)
        Me.CmbMansione.TabIndex = 13
        Me.CmbMansione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'EtiDatiMansione
        '
        Me.EtiDatiMansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDatiMansione.Location = New System.Drawing.Point(210, 228)
        Me.EtiDatiMansione.Name = "EtiDatiMansione"
        Me.EtiDatiMansione.Size = New System.Drawing.Size(330, 20)
        Me.EtiDatiMansione.TabIndex = 14
        Me.EtiDatiMansione.ForeColor = System.Drawing.Color.Blue
        '
        'MtxtDataImmissioneGiuridica
        '
        Me.MtxtDataImmissioneGiuridica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDataImmissioneGiuridica.Location = New System.Drawing.Point(210, 265)
        Me.MtxtDataImmissioneGiuridica.Name = "MtxtDataImmissioneGiuridica"
        Me.MtxtDataImmissioneGiuridica.Size = New System.Drawing.Size(100, 22)
        Me.MtxtDataImmissioneGiuridica.TabIndex = 15
        Me.MtxtDataImmissioneGiuridica.Mask = "00/00/0000"
        Me.MtxtDataImmissioneGiuridica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtDataImmissioneGiuridica.ValidatingType = GetType(Date)
        '
        'MtxtDataImmissioneEconomica
        '
        Me.MtxtDataImmissioneEconomica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDataImmissioneEconomica.Location = New System.Drawing.Point(210, 300)
        Me.MtxtDataImmissioneEconomica.Name = "MtxtDataImmissioneEconomica"
        Me.MtxtDataImmissioneEconomica.Size = New System.Drawing.Size(100, 22)
        Me.MtxtDataImmissioneEconomica.TabIndex = 16
        Me.MtxtDataImmissioneEconomica.Mask = "00/00/0000"
        Me.MtxtDataImmissioneEconomica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtDataImmissioneEconomica.ValidatingType = GetType(Date)
        '
        'CmdConferma
        '
        Me.CmdConferma.BackColor = System.Drawing.SystemColors.Control
        Me.CmdConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConferma.Location = New System.Drawing.Point(300, 345)
        Me.CmdConferma.Name = "CmdConferma"
        Me.CmdConferma.Size = New System.Drawing.Size(110, 30)
        Me.CmdConferma.TabIndex = 17
        Me.CmdConferma.Text = "&Conferma"
        Me.CmdConferma.UseVisualStyleBackColor = False
        '
        'CmdAnnulla
        '
        Me.CmdAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.CmdAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAnnulla.Location = New System.Drawing.Point(430, 345)
        Me.CmdAnnulla.Name = "CmdAnnulla"
        Me.CmdAnnulla.Size = New System.Drawing.Size(110, 30)
        Me.CmdAnnulla.TabIndex = 18
        Me.CmdAnnulla.Text = "&Annulla"
        Me.CmdAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAnnulla.UseVisualStyleBackColor = False
        '
        'FrmAnagrafe
        '
        Me.AcceptButton = Me.CmdConferma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.CmdAnnulla
        Me.ClientSize = New System.Drawing.Size(570, 395)
        Me.Controls.Add(Me.CmdAnnulla)
        Me.Controls.Add(Me.CmdConferma)
        Me.Controls.Add(Me.MtxtDataImmissioneEconomica)
        Me.Controls.Add(Me.MtxtDataImmissioneGiuridica)
        Me.Controls.Add(Me.EtiDatiMansione)
        Me.Controls.Add(Me.CmbMansione)
        Me.Controls.Add(Me.MtxtDataNascita)
        Me.Controls.Add(Me.CmbSesso)
        Me.Controls.Add(Me.TxtNome)
        Me.Controls.Add(Me.TxtCognome)
        Me.Controls.Add(Me.TxtCodice)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAnagrafe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Anagrafe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCodice As System.Windows.Forms.TextBox
    Friend WithEvents TxtCognome As System.Windows.Forms.TextBox
    Friend WithEvents TxtNome As System.Windows.Forms.TextBox
    Friend WithEvents CmbSesso As System.Windows.Forms.ComboBox
    Friend WithEvents MtxtDataNascita As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CmbMansione As System.Windows.Forms.ComboBox
    Friend WithEvents EtiDatiMansione As System.Windows.Forms.Label
    Friend WithEvents MtxtDataImmissioneGiuridica As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MtxtDataImmissioneEconomica As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CmdConferma As System.Windows.Forms.Button
    Friend WithEvents CmdAnnulla As System.Windows.Forms.Button
End Class
