Partial Class MdiInizio

    ''' <summary>
    ''' Menu handlers for small tools. One is a period calculator: it asks for two dates, checks
    ''' each with IsDate, passes them to ClsDati_PeriodiTra_DataIn_e_DataFin and then shows years,
    ''' months, days and total days. Another launches an external calculator. The rest show message
    ''' boxes with the registration status from ProPro and with the assembly name, version and
    ''' product. The handlers share no state and can run in any order.
    ''' </summary>
    Private Sub MnuPeriodi_Click(sender As Object, e As EventArgs) Handles MnuPeriodi.Click
        Dim Risp As String = InputBox("Data iniziale del periodo (gg/mm/aaaa)", "Periodi")
        ' InputBox returns an empty string on Cancel, so cancelling and leaving the box blank both
        ' end silently.
        If Risp = "" Then Exit Sub
        If IsDate(Risp) = False Then
            MsgBox("La data iniziale non è una data valida", MsgBoxStyle.Critical, "Periodi")
            Exit Sub
        End If
        ' IsDate and CDate both read the text with the current culture, so on a day-first system
        ' 05/03/2026 becomes 5 March.
        Dim DataInizio As Date = CDate(Risp)
        Risp = InputBox("Data finale del periodo (gg/mm/aaaa)", "Periodi")
        If Risp = "" Then Exit Sub
        If IsDate(Risp) = False Then
            MsgBox("La data finale non è una data valida", MsgBoxStyle.Critical, "Periodi")
            Exit Sub
        End If
        Dim Periodo As New ClsDati_PeriodiTra_DataIn_e_DataFin
        Periodo.DataIn(False) = DataInizio
        ' Both dates are set before CalcoloEffettuato and the totals are read from the same
        ' object.
        Periodo.DataFin(True) = CDate(Risp)
        If Periodo.CalcoloEffettuato = False Then
            MsgBox("Impossibile calcolare il periodo" & vbCrLf & Periodo.DatoErrore, MsgBoxStyle.Critical, "Periodi")
            Exit Sub
        End If
        MsgBox("Dal " & Periodo.DataIn.ToShortDateString & " al " & Periodo.DataFin.ToShortDateString & vbCrLf _
               & "Anni: " & Periodo.Anni & vbCrLf _
               & "Mesi: " & Periodo.Mesi & vbCrLf _
               & "Giorni: " & Periodo.Giorni & vbCrLf _
               & "Giorni totali: " & Periodo.GiorniTotali, MsgBoxStyle.Information, "Periodi")
    End Sub

    Private Sub MnuCalcolatrice_Click(sender As Object, e As EventArgs) Handles MnuCalcolatrice.Click
        ' xcalc stands in for Windows' calc.exe (see README, Stand-ins).
        Try
            Process.Start("xcalc")
        Catch ex As Exception
            ' A failure to start the process is shown through MostraErrore and goes no further.
            MostraErrore(ex, "Calcolatrice", "")
        End Try
    End Sub

    Private Sub RegistrazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrazioneToolStripMenuItem.Click
        If ProPro.Registrazione Then
            MsgBox("Programma registrato", MsgBoxStyle.Information, RegApplicazione)
        Else
            MsgBox("Programma non registrato" & vbCrLf & "Scadenza del periodo di prova: " & ProPro.DataScaProva.ToShortDateString, MsgBoxStyle.Information, RegApplicazione)
        End If
    End Sub

    Private Sub MnuInforma_Click(sender As Object, e As EventArgs) Handles MnuInforma.Click
        MsgBox("Programma: " & My.Application.Info.AssemblyName & vbCrLf _
               & "Versione: " & My.Application.Info.Version.ToString & vbCrLf _
               & "Prodotto: " & My.Application.Info.ProductName, MsgBoxStyle.Information, "Informa")
    End Sub
End Class
