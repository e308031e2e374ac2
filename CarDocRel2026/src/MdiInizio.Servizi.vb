Partial Class MdiInizio

    ''' <summary>
    ''' Opens Servizi Prestati for the current employee; afterwards his calculation follows what
    ''' is in the archive.
    ''' </summary>
    Private Sub MnuServiziPreruolo_Click(sender As Object, e As EventArgs) Handles MnuServiziPreruolo.Click, CmdServiziPreruolo.Click
        If Not ControllaPresenzaCognome_Codice() Then Exit Sub
        Using Frm As New FrmServiziPrestati
            Frm.ShowDialog(Me)
        End Using
        If Not VbAvvioCarriera.C_Servizi_Prestati.Calcola(1900) Then MsgBar(VbAvvioCarriera.C_Servizi_Prestati.DatoErrore, 0)
    End Sub

End Class
