''' <summary>
''' Closes this form when CmdAvanti is clicked, doing nothing else.
''' </summary>
Public Class FrmSceltaCalcolo

    Private Sub CmdAvanti_Click(sender As Object, e As EventArgs) Handles CmdAvanti.Click
        Me.Close()
    End Sub
End Class
