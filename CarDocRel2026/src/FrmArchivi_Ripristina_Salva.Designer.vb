<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmArchivi_Ripristina_Salva
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Label1 = New System.Windows.Forms.Label()
        LstTabelle = New System.Windows.Forms.CheckedListBox()
        GrdTabella = New System.Windows.Forms.DataGridView()
        CmdRipristina = New System.Windows.Forms.Button()
        CmdChiudi = New System.Windows.Forms.Button()
        CType(GrdTabella, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(200, 16)
        Label1.TabIndex = 0
        Label1.Text = "Tabelle da ripristinare"
        ' 
        ' LstTabelle
        ' 
        LstTabelle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        LstTabelle.IntegralHeight = False
        LstTabelle.Location = New System.Drawing.Point(12, 32)
        LstTabelle.Name = "LstTabelle"
        LstTabelle.Size = New System.Drawing.Size(200, 380)
        LstTabelle.TabIndex = 1
        ' 
        ' GrdTabella
        ' 
        GrdTabella.AllowUserToAddRows = False
        GrdTabella.AllowUserToDeleteRows = False
        GrdTabella.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        GrdTabella.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GrdTabella.Location = New System.Drawing.Point(224, 32)
        GrdTabella.Name = "GrdTabella"
        GrdTabella.ReadOnly = True
        GrdTabella.Size = New System.Drawing.Size(648, 380)
        GrdTabella.TabIndex = 2
        ' 
        ' CmdRipristina
        ' 
        CmdRipristina.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        CmdRipristina.Location = New System.Drawing.Point(616, 424)
        CmdRipristina.Name = "CmdRipristina"
        CmdRipristina.Size = New System.Drawing.Size(120, 30)
        CmdRipristina.TabIndex = 3
        CmdRipristina.Text = "&Ripristina"
        CmdRipristina.UseVisualStyleBackColor = True
        ' 
        ' CmdChiudi
        ' 
        CmdChiudi.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        CmdChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CmdChiudi.Location = New System.Drawing.Point(752, 424)
        CmdChiudi.Name = "CmdChiudi"
        CmdChiudi.Size = New System.Drawing.Size(120, 30)
        CmdChiudi.TabIndex = 4
        CmdChiudi.Text = "&Chiudi"
        CmdChiudi.UseVisualStyleBackColor = True
        ' 
        ' FrmArchivi_Ripristina_Salva
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(8F, 16F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        CancelButton = CmdChiudi
        ClientSize = New System.Drawing.Size(884, 466)
        Controls.Add(CmdChiudi)
        Controls.Add(CmdRipristina)
        Controls.Add(GrdTabella)
        Controls.Add(LstTabelle)
        Controls.Add(Label1)
        Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        MinimizeBox = False
        Name = "FrmArchivi_Ripristina_Salva"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "Ripristina Archivi"
        CType(GrdTabella, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents LstTabelle As CheckedListBox
    Friend WithEvents GrdTabella As DataGridView
    Friend WithEvents CmdRipristina As Button
    Friend WithEvents CmdChiudi As Button
End Class
