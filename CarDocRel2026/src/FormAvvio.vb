''' <summary>
''' Start form: shows the state of the registration or of the trial, and lets the user go on
''' only when ClsRegistrazione allows it.
''' </summary>
Public Class FormAvvio

    Private Sub FormAvvio_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The first start fixes the end of the trial.
        SalvaSettaggio()
        Me.Text = RegApplicazione
        LblProgramma.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString
        If ProPro.Registrazione Then
            LblStato.Text = "Programma registrato"
        ElseIf ProPro.AvviaProgramma Then
            LblStato.Text = "Versione di prova" & vbCrLf & "Scadenza del periodo di prova: " & ProPro.DataScaProva.ToShortDateString
        Else
            LblStato.Text = "Il periodo di prova è scaduto il " & ProPro.DataScaProva.ToShortDateString & vbCrLf & "Il programma viene terminato"
        End If
        CmdAvanti.Enabled = ProPro.AvviaProgramma
    End Sub

    Private Sub CmdAvanti_Click(sender As Object, e As EventArgs) Handles CmdAvanti.Click
        Me.Close()
    End Sub

    Private Sub CmdEsci_Click(sender As Object, e As EventArgs) Handles CmdEsci.Click
        End
    End Sub
End Class
