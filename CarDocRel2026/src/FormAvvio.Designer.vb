<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAvvio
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblProgramma = New System.Windows.Forms.Label()
        Me.LblStato = New System.Windows.Forms.Label()
        Me.CmdAvanti = New System.Windows.Forms.Button()
        Me.CmdEsci = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblProgramma
        '
        Me.LblProgramma.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblProgramma.Location = New System.Drawing.Point(12, 15)
        Me.LblProgramma.Name = "LblProgramma"
        Me.LblProgramma.Size = New System.Drawing.Size(400, 30)
        Me.LblProgramma.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStato
        '
        Me.LblStato.Location = New System.Drawing.Point(12, 55)
        Me.LblStato.Name = "LblStato"
        Me.LblStato.Size = New System.Drawing.Size(400, 60)
        Me.LblStato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdAvanti
        '
        Me.CmdAvanti.Location = New System.Drawing.Point(110, 125)
        Me.CmdAvanti.Name = "CmdAvanti"
        Me.CmdAvanti.Size = New System.Drawing.Size(90, 28)
        Me.CmdAvanti.Text = "&Avanti"
        '
        'CmdEsci
        '
        Me.CmdEsci.Location = New System.Drawing.Point(225, 125)
        Me.CmdEsci.Name = "CmdEsci"
        Me.CmdEsci.Size = New System.Drawing.Size(90, 28)
        Me.CmdEsci.Text = "&Esci"
        '
        'FormAvvio
        '
        Me.AcceptButton = Me.CmdAvanti
        Me.ClientSize = New System.Drawing.Size(424, 166)
        Me.Controls.Add(Me.LblProgramma)
        Me.Controls.Add(Me.LblStato)
        Me.Controls.Add(Me.CmdAvanti)
        Me.Controls.Add(Me.CmdEsci)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAvvio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblProgramma As System.Windows.Forms.Label
    Friend WithEvents LblStato As System.Windows.Forms.Label
    Friend WithEvents CmdAvanti As System.Windows.Forms.Button
    Friend WithEvents CmdEsci As System.Windows.Forms.Button
End Class
