''' <summary>
''' Shows the tables of a backup read by LeggeBackupArchivi (one per sheet) and restores the
''' checked ones into DsArchivi through RipristinaTabella, then saves them in the archive.
''' </summary>
Public Class FrmArchivi_Ripristina_Salva

    Private _DsRipristina As DataSet

    ' LeggeBackupArchivi sets it before ShowDialog: the list is filled here, all tables checked.
    Friend Property DsRipristina As DataSet
        Get
            Return _DsRipristina
        End Get
        Set(value As DataSet)
            _DsRipristina = value
            LstTabelle.Items.Clear()
            GrdTabella.DataSource = Nothing
            For Each Tabella As DataTable In value.Tables
                LstTabelle.Items.Add(Tabella.TableName, True)
            Next
            If LstTabelle.Items.Count > 0 Then LstTabelle.SelectedIndex = 0
        End Set
    End Property

    Private Sub LstTabelle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstTabelle.SelectedIndexChanged
        If LstTabelle.SelectedItem Is Nothing Then Exit Sub
        GrdTabella.DataSource = _DsRipristina.Tables(LstTabelle.SelectedItem.ToString)
    End Sub

    Private Sub CmdRipristina_Click(sender As Object, e As EventArgs) Handles CmdRipristina.Click
        If LstTabelle.CheckedItems.Count = 0 Then
            MsgBox("Nessuna tabella scelta", MsgBoxStyle.Exclamation, "Ripristina Archivi")
            Exit Sub
        End If
        Dim Ripristinate As String = ""
        Dim NonRipristinate As String = ""
        ' The sheets come sorted by name, so Anagrafe, which the other tables refer to, goes first.
        For Each Nome As String In LstTabelle.CheckedItems
            If RipristinaTabella(_DsRipristina.Tables(Nome), Nome) Then
                Ripristinate &= Nome & vbCrLf
            Else
                NonRipristinate &= Nome & vbCrLf
            End If
            If DsArchivi.Tables.Contains(Nome) Then SalvaTabella(DsArchivi.Tables(Nome))
        Next
        Dim Testo As String = "Tabelle ripristinate:" & vbCrLf & Ripristinate
        If NonRipristinate <> "" Then Testo &= vbCrLf & "Ripristino interrotto per:" & vbCrLf & NonRipristinate
        MsgBox(Testo, MsgBoxStyle.Information, "Ripristina Archivi")
        Me.Close()
    End Sub

    ' Each table is saved as soon as it is restored: accepting the Anagrafe rows accepts their
    ' ServiziPreruolo rows too (AcceptRejectRule.Cascade), which would then never be written.
    Private Sub SalvaTabella(Tabella As DataTable)
        Dim Da As OleDb.OleDbDataAdapter
        Select Case Tabella.TableName
            Case "Anagrafe" : Da = DaAnagrafe
            Case "ServiziPreruolo" : Da = DaServiziPreRuolo
            Case "DatiUtili" : Da = DaDatiUtili
            Case "DateCarriera" : Da = DaDateCarriera
            Case "ServiziDetratti" : Da = DaServiziDetratti
            Case Else : Exit Sub
        End Select
        Try
            CnArcDip.Open()
            Da.Update(Tabella)
            Tabella.AcceptChanges()
        Catch ex As Exception
            MostraErrore(ex, "Ripristina Archivi", Tabella.TableName)
        Finally
            CnArcDip.Close()
        End Try
    End Sub

    Private Sub CmdChiudi_Click(sender As Object, e As EventArgs) Handles CmdChiudi.Click
        Me.Close()
    End Sub
End Class
