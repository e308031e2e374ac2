''' <summary>
''' Anagrafica del dipendente corrente (C_Anagrafe): codice, cognome, nome, sesso, data di nascita,
''' mansione (TabMansione) e date di immissione. Conferma riporta i dati su C_Anagrafe; il
''' salvataggio resta a File > Salva (SalvaAnagrafe).
''' </summary>
Public Class FrmAnagrafe

    Public Sub New()
        InitializeComponent()
        CmbMansione.DataSource = DvMansione
        CmbMansione.DisplayMember = "NomeMansione"
        CmbMansione.ValueMember = "CodiceMansione"
    End Sub

    Private Sub FrmAnagrafe_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = False Then Exit Sub
        AggiornaControlli()
        AggiornaEtichette()
        Me.ActiveControl = TxtCodice
    End Sub

    ''' <summary>Mostra nei controlli i dati del dipendente corrente.</summary>
    Friend Sub AggiornaControlli()
        With C_Anagrafe
            ' Il codice provvisorio di un dipendente nuovo non si mostra: si scrive quello voluto
            ' o lo propone il salvataggio. Il codice di un dipendente in archivio non si cambia qui.
            If .CodiceDipende.ToUpper = CodiceDipendePredefinito Then
                TxtCodice.Text = MdiInizio.CodiceNuovoDipende
                TxtCodice.ReadOnly = False
            Else
                TxtCodice.Text = .CodiceDipende
                TxtCodice.ReadOnly = True
            End If
            TxtCognome.Text = .Cognome
            TxtNome.Text = .Nome
            CmbSesso.Text = .Sesso
            MtxtDataNascita.Text = TestoData(.DataNascita, .DataErrata)
            If .CodiceMansioneRicostruzione > 0 Then
                CmbMansione.SelectedValue = CShort(.CodiceMansioneRicostruzione)
            Else
                CmbMansione.SelectedIndex = -1
            End If
            MtxtDataImmissioneGiuridica.Text = TestoData(.DataImmissioneGiuridica, .DataErrata)
            MtxtDataImmissioneEconomica.Text = TestoData(.DataImmissioneEconomica, .DataErrata)
        End With
    End Sub

    Private Function TestoData(ByVal Data As Date, ByVal DataErrata As Date) As String
        If Data <= DataErrata Then Return ""
        Return Data.ToString("dd/MM/yyyy")
    End Function

    ''' <summary>Titolo con il codice e dati della mansione scelta.</summary>
    Friend Sub AggiornaEtichette()
        If C_Anagrafe.CodiceDipende.ToUpper = CodiceDipendePredefinito Then
            Me.Text = "Anagrafe - nuovo dipendente"
        Else
            Me.Text = "Anagrafe - " & C_Anagrafe.CodiceDipende
        End If
        Dim Mansione As DataRowView = TryCast(CmbMansione.SelectedItem, DataRowView)
        If Mansione Is Nothing Then
            EtiDatiMansione.Text = ""
        Else
            EtiDatiMansione.Text = Mansione("TipoMansione").ToString & " - ore settimanali: " & Mansione("OreMansione").ToString
        End If
    End Sub

    Private Sub CmbMansione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbMansione.SelectedIndexChanged
        AggiornaEtichette()
    End Sub

    Private Sub CmdConferma_Click(sender As Object, e As EventArgs) Handles CmdConferma.Click
        If MemorizzaDati() Then Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Riporta i controlli su C_Anagrafe. Un codice nuovo già usato da un altro dipendente è
    ''' rifiutato.
    ''' </summary>
    Friend Function MemorizzaDati() As Boolean
        Dim Codice As String = TxtCodice.Text.Trim.ToUpper
        If Codice > "" AndAlso Codice <> C_Anagrafe.CodiceDipende AndAlso ControllaMemorizzazioneCodice(Codice) Then
            MsgBox("Il codice " & Codice & " è già in archivio, indicarne un altro", MsgBoxStyle.Exclamation, "Attenzione")
            TxtCodice.Focus()
            Return False
        End If
        With C_Anagrafe
            ' Il dipendente nuovo resta sotto CodiceDipendePredefinito fino a File > Salva.
            If .CodiceDipende.ToUpper = CodiceDipendePredefinito Then MdiInizio.CodiceNuovoDipende = Codice
            .Cognome = TxtCognome.Text.Trim
            .Nome = TxtNome.Text.Trim
            If CmbSesso.Text > "" Then .Sesso = CmbSesso.Text
            .DataNascitaP(True) = MtxtDataNascita.Text
            If CmbMansione.SelectedValue IsNot Nothing Then .CodiceMansioneRicostruzione = CmbMansione.SelectedValue
            .DataImmissioneGiuridicaP = MtxtDataImmissioneGiuridica.Text
            .DataImmissioneEconomicaP = MtxtDataImmissioneEconomica.Text
        End With
        Return True
    End Function

End Class
