<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSceltaCalcolo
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
        CmdAvanti = New System.Windows.Forms.Button()
        OpzDocenti = New System.Windows.Forms.RadioButton()
        OPzATA = New System.Windows.Forms.RadioButton()
        OPzReligione = New System.Windows.Forms.RadioButton()
        SuspendLayout()
        ' 
        ' CmdAvanti
        ' 
        CmdAvanti.BackColor = System.Drawing.SystemColors.Control
        CmdAvanti.Cursor = System.Windows.Forms.Cursors.Default
        CmdAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CmdAvanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        CmdAvanti.ForeColor = System.Drawing.SystemColors.ControlText
        CmdAvanti.Location = New System.Drawing.Point(394, 210)
        CmdAvanti.Margin = New System.Windows.Forms.Padding(5)
        CmdAvanti.Name = "CmdAvanti"
        CmdAvanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        CmdAvanti.Size = New System.Drawing.Size(150, 37)
        CmdAvanti.TabIndex = 7
        CmdAvanti.Text = "&Avanti"
        CmdAvanti.UseVisualStyleBackColor = False
        ' 
        ' OpzDocenti
        ' 
        OpzDocenti.Appearance = System.Windows.Forms.Appearance.Button
        OpzDocenti.Checked = True
        OpzDocenti.FlatAppearance.CheckedBackColor = System.Drawing.Color.Cyan
        OpzDocenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        OpzDocenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        OpzDocenti.Location = New System.Drawing.Point(121, 30)
        OpzDocenti.Name = "OpzDocenti"
        OpzDocenti.Size = New System.Drawing.Size(189, 47)
        OpzDocenti.TabIndex = 8
        OpzDocenti.TabStop = True
        OpzDocenti.Text = "Docenti"
        OpzDocenti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        OpzDocenti.UseVisualStyleBackColor = True
        ' 
        ' OPzATA
        ' 
        OPzATA.Appearance = System.Windows.Forms.Appearance.Button
        OPzATA.FlatAppearance.CheckedBackColor = System.Drawing.Color.Cyan
        OPzATA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        OPzATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        OPzATA.Location = New System.Drawing.Point(121, 94)
        OPzATA.Name = "OPzATA"
        OPzATA.Size = New System.Drawing.Size(189, 47)
        OPzATA.TabIndex = 9
        OPzATA.Text = "ATA"
        OPzATA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        OPzATA.UseVisualStyleBackColor = True
        ' 
        ' OPzReligione
        ' 
        OPzReligione.Appearance = System.Windows.Forms.Appearance.Button
        OPzReligione.FlatAppearance.CheckedBackColor = System.Drawing.Color.Cyan
        OPzReligione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        OPzReligione.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        OPzReligione.Location = New System.Drawing.Point(121, 158)
        OPzReligione.Name = "OPzReligione"
        OPzReligione.Size = New System.Drawing.Size(189, 47)
        OPzReligione.TabIndex = 10
        OPzReligione.Text = "Docenti Religione"
        OPzReligione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        OPzReligione.UseVisualStyleBackColor = True
        ' 
        ' FrmSceltaCalcolo
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(8F, 16F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(584, 261)
        Controls.Add(OPzReligione)
        Controls.Add(OPzATA)
        Controls.Add(OpzDocenti)
        Controls.Add(CmdAvanti)
        Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Margin = New System.Windows.Forms.Padding(4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmSceltaCalcolo"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Scelta Tipo Calcolo"
        ResumeLayout(False)
    End Sub

    Public WithEvents CmdAvanti As Button
    Friend WithEvents OpzDocenti As RadioButton
    Friend WithEvents OPzATA As RadioButton
    Friend WithEvents OPzReligione As RadioButton
End Class
