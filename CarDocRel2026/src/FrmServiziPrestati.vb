Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CnAzienda                'Azienda DataSet
Imports CnAziendaTableAdapters   'Azienda Adapters 
Imports CarDocRel_2026.CNModuloLoadAnni
Imports CarDocRel_2026.Costanti.CarDocRel
Imports CarDocRel_2026.DtsArchivi
Imports CarDocRel_2026.DtsArchiviTableAdapters
Imports CarDocRel_2026.DtsCarDoc
Imports CarDocRel_2026.DtsDocumenti
Imports CarDocRel_2026.DtsDocumentiTableAdapters
Imports CarDocRel_2026.Costanti
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmServiziPrestati
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmdInserisciinDatiUtili As System.Windows.Forms.Button
    Friend WithEvents EtiGiorniComplessiviTraleDueDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EtiAnniCorrenti As System.Windows.Forms.Label

#Region "Variabili a Livello di Modulo"

    ''' <summary>
    ''' Variabile per Visuallizzare  I Dati peer i Filtri Effettuati sull'Anno scolastioc
    ''' </summary>
    Private _DvFiltroAnni As DataView '
    ''' <summary>
    ''' Serve Per Tenere Traccia della data errata
    ''' </summary>
    ''' <remarks></remarks>
    Dim DataErrata As Date 'Variabile di Appogio per visualizzare la data anomala
    ''' <summary>
    ''' Serve per la Stampa dei Dati inseriti precedentemente al contratto  
    ''' </summary>
    Private _StampaDatiPreRuolo As Printing.PrintDocument


#End Region
#Region " Private Variable For Minute Declaration "
    ''' <summary>
    ''' Friend makes this view reachable from any code in the assembly, not only this form, so
    ''' renaming or reassigning it can affect callers outside this class.
    ''' </summary>
    Friend DvServiziRicalcolati As DataView
    ''' <summary>
    ''' Also Friend, so the same rule applies: changes here can reach beyond this form.
    ''' </summary>
    Friend DvDatiUtiliPreruoloCalcolati As DataView
    ''' <summary>
    ''' Private, unlike the two views above, so only this class can read or set it; it stays Nothing
    ''' until assigned.
    ''' </summary>
    Private _Dvmansione As DataView
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string, so a filter built from it before
    ''' assignment receives Nothing.
    ''' </summary>
    Private FiltroLavoratore As String 'Serve per identificare , in base all'anno scolastico ive ogliamo lavorare
    ''' <summary>
    ''' Also Nothing until assigned, for the same reason.
    ''' </summary>
    Private FiltroDipende As String 'Serve per Ciscovredipendente Attivo Inccaricao Supplente , effetuare una ricrca mirata per tipologia di dpendente nella gestioni dei servizio Prestati  
    ''' <summary>
    ''' Until assigned, a Date field holds Date.MinValue, never Nothing, so it cannot be tested as
    ''' unset by itself; a check for a loaded school year has to compare against MinValue.
    ''' </summary>
    Private DataInizioAnnoscolastico As Date 'Data Inizio anno scolastico
    Private DataFineAnnoScolastico As Date 'DataFine anno scolastici
    Private DataFineAnnoCorrente As Date 'data fine anno corrente
    Private DataInizioAnnoCorrente As Date
    ''' <summary>
    ''' Like the other Date fields, this starts at Date.MinValue, so an earlier-than comparison made
    ''' before it is set finds it earlier than every real date.
    ''' </summary>
    Private DataInPossessoTitolo As Date 'data utile acquisizione titolo di studio
    ''' <summary>
    ''' Starts at Date.MinValue until assigned, as above.
    ''' </summary>
    Private _DataPossessoTitoloElementare As Date 'data utile acquisizione titolo di studio
    ''' <summary>
    ''' Starts at Date.MinValue until assigned, as above.
    ''' </summary>
    Private _DataPossessoTitoloMedia As Date 'data utile acquisizione titolo di studio
    ''' <summary>
    ''' Holds a typed DataTable and stays Nothing until an instance is created, so no rows can be
    ''' added before then.
    ''' </summary>
    Private TempServiziPreruoloDataTable As ServiziPreruoloDataTable
    ''' <summary>A value was written on the current row since the panel was last shown.</summary>
    Private Modificata As Boolean = False

#End Region

#Region "Apertura e collegamento ai dati"

    ''' <summary>
    ''' Binds the form to the current employee: his ServiziPreruolo rows through BdsServiziPreruolo
    ''' (filtered on him by AggiornaFiltri, as LeggeBdsDipende leaves it), the lookup tables of the
    ''' combo boxes, the recalculated services and the school years of his services.
    ''' </summary>
    Private Sub FrmServiziPrestati_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            FiltroLavoratore = "CodiceLavoratore like '" & C_Anagrafe.CodiceDipende & "'"
            TTSCodice.Text = C_Anagrafe.CodiceDipende

            ' Title dates used by ControlloPossessoTitolo and by Calcola, as LeggeBdsDipende sets them.
            _DataPossessoTitoloElementare = C_Anagrafe.Carriera.DataInizioPossessoTitoloElementare
            _DataPossessoTitoloMedia = C_Anagrafe.Carriera.DataInizioPossessoTitoloSuperiore
            C_Servizi_Prestati.CodiceDipende = C_Anagrafe.CodiceDipende
            C_Servizi_Prestati.DataPossessoTitoloElementare = _DataPossessoTitoloElementare
            C_Servizi_Prestati.DataPossessoTitoloMedia = _DataPossessoTitoloMedia

            CmbTipoScuola.DisplayMember = "Scuola"
            CmbTipoScuola.ValueMember = "CodiceTipoScuola"
            CmbTipoScuola.DataSource = DsArchivi.TipoScuola
            CmbTipoNomina.DisplayMember = "Nomina"
            CmbTipoNomina.ValueMember = "CodiceTipoNomina"
            CmbTipoNomina.DataSource = DsArchivi.TipoNomina
            _Dvmansione = New DataView(DsArchivi.TabMansione)
            _Dvmansione.Sort = "CodiceMansione ASC"
            Cmb_Mansione.DisplayMember = "NomeMansione"
            Cmb_Mansione.ValueMember = "CodiceMansione"
            Cmb_Mansione.DataSource = _Dvmansione

            _BdsServiziPrestati.DataSource = BdsServiziPreruolo.List
            ' Binding resets the view's RowFilter under Mono: the employee filter comes after it.
            AggiornaFiltri(C_Anagrafe.CodiceDipende)
            GrdServiziPrestati.AutoGenerateColumns = False
            GrdServiziPrestati.DataSource = _BdsServiziPrestati
            ' The navigator's own Add and Delete would skip the row numbering: its Add runs CmdNuovo
            ' (see CmdNuovo_Click), its Delete stays disabled as designed.
            BdnServiziPrestati.AddNewItem = Nothing
            BdnServiziPrestati.DeleteItem = Nothing
            BdnServiziPrestati.BindingSource = _BdsServiziPrestati
            CKRagioniStrutturali.DataBindings.Add("Checked", _BdsServiziPrestati, "RagioniStrutturali", False, DataSourceUpdateMode.OnPropertyChanged)

            DvServiziRicalcolati = New DataView(C_Servizi_Prestati.TabServiziLordi_Ricalcolati)
            GrdServizioFattoRicalcolato.AutoGenerateColumns = False
            GrdServizioFattoRicalcolato.DataSource = DvServiziRicalcolati
            DvDatiUtiliPreruoloCalcolati = New DataView(C_Servizi_Prestati.TabDatiUtili_Calcolati)

            BdnAnniScolastici.ComboBox.DisplayMember = "AnnoScolastico"
            BdnAnniScolastici.ComboBox.ValueMember = "CodiceAnno"
            BdnAnniScolastici.ComboBox.DataSource = C_Servizi_Prestati.TabAnniScolastici_Servizio
        Catch ex As Exception
            MostraErrore(ex, "Apertura Servizi Prestati", "FrmServiziPrestati")
        End Try
        MostraServizio()
    End Sub

    Private Sub _BdsServiziPrestati_CurrentChanged(sender As Object, e As EventArgs) Handles _BdsServiziPrestati.CurrentChanged
        MostraServizio()
    End Sub

    ''' <summary>
    ''' Unsaved changes are saved or dropped on request; the employee filter goes back to the whole
    ''' of his services (BdnCkFiltro may have narrowed it to one year).
    ''' </summary>
    Private Sub FrmServiziPrestati_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Riga As DataRowView = RigaCorrente()
        If DsArchivi.ServiziPreruolo.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted).Length > 0 OrElse (Riga IsNot Nothing AndAlso (Riga.IsNew OrElse Riga.IsEdit)) Then
            Select Case MsgBox("I servizi prestati sono stati modificati, li salvo?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Attenzione")
                Case MsgBoxResult.Yes
                    If Not SalvaServizi() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                    _BdsServiziPrestati.CancelEdit()
                    DsArchivi.ServiziPreruolo.RejectChanges()
                Case Else
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        AggiornaFiltri(C_Anagrafe.CodiceDipende)
    End Sub

#End Region

#Region "Campi del servizio corrente"

    ''' <summary>
    ''' The current service; Nothing with none. Mono's CurrencyManager can keep a position past the
    ''' end of a list that has shrunk, where Current would throw.
    ''' </summary>
    Private Function RigaCorrente() As DataRowView
        If _BdsServiziPrestati.Position < 0 OrElse _BdsServiziPrestati.Position >= _BdsServiziPrestati.Count Then Return Nothing
        Return TryCast(_BdsServiziPrestati.Current, DataRowView)
    End Function

    ''' <summary>Shows the current row in the entry panel, and the totals of its school year.</summary>
    Private Sub MostraServizio()
        Dim Riga As DataRowView = RigaCorrente()
        ' The grid shows the values written on the row in edit.
        If Modificata Then
            Modificata = False
            _BdsServiziPrestati.ResetCurrentItem()
        End If
        If Riga Is Nothing Then
            AzzeraCampi()
            Exit Sub
        End If
        ImpostaCombo(CmbTipoScuola, Riga("CodiceTipoScuola"))
        ImpostaCombo(CmbTipoNomina, Riga("CodiceTipoNomina"))
        ImpostaCombo(Cmb_Mansione, Riga("CodiceMansione"))
        MtxtDataIniziale.Text = TestoData(Riga("DataInizio"))
        MtxtDataFinale.Text = TestoData(Riga("DataFine"))
        MTxtOrarioSvolto.Text = If(IsDBNull(Riga("OrarioSvolto")) OrElse CInt(Riga("OrarioSvolto")) = 0, "", Format(CInt(Riga("OrarioSvolto")), "00"))
        CkPossessoTitoloPerInsegnare.Checked = Not IsDBNull(Riga("PossessoTitolo")) AndAlso CBool(Riga("PossessoTitolo"))
        EtiOrarioMansione.Text = Riga("OrarioMansione").ToString
        EtiCodiceAnno.Text = Riga("CodiceAnno").ToString
        EtiAnnoScolastico_Anno_0.Text = Riga("AnnoScolastico").ToString
        EtiAnniCorrenti.Text = Riga("Anni").ToString
        EtiMesiCorrenti.Text = Riga("Mesi").ToString
        EtiGiorniCorrenti.Text = Riga("Giorni").ToString
        EtiGiorniComplessiviTraleDueDate.Text = Riga("GiorniComplessiviTraleDueDate").ToString
        If IsDBNull(Riga("Anni")) OrElse IsDBNull(Riga("Mesi")) OrElse IsDBNull(Riga("Giorni")) Then
            EtiGiorniTotaliPeriodo.Text = ""
        Else
            EtiGiorniTotaliPeriodo.Text = (CInt(Riga("Anni")) * 360 + CInt(Riga("Mesi")) * 30 + CInt(Riga("Giorni"))).ToString
        End If

        EtiScuolaValida.Text = ""
        If Not IsDBNull(Riga("CodiceTipoScuola")) Then
            Dim Scuola As DataRow = DsArchivi.TipoScuola.Rows.Find(Riga("CodiceTipoScuola"))
            If Scuola IsNot Nothing Then EtiScuolaValida.Text = If(CBool(Scuola("ValidoCarriera")), "SI", "NO")
        End If

        DataInizioAnnoCorrente = Nothing
        DataFineAnnoCorrente = Nothing
        If Not IsDBNull(Riga("CodiceAnno")) Then
            TrovaAnnoPerCodice(CInt(Riga("CodiceAnno")), DataInizioAnnoCorrente, DataFineAnnoCorrente)
        End If
        EtiDataInizioAnnoCorrente.Text = If(DataInizioAnnoCorrente = Nothing, "", DataInizioAnnoCorrente.ToShortDateString)
        EtiDataFineAnnoCorrente.Text = If(DataFineAnnoCorrente = Nothing, "", DataFineAnnoCorrente.ToShortDateString)
        AggiornaComplessiviAnno(Riga)
    End Sub

    ''' <summary>Panel "Complessivi Anno": the useful days Calcola found for the row's year and role, grouped as the calculation stores it.</summary>
    Private Sub AggiornaComplessiviAnno(Riga As DataRowView)
        EtiAnnoScolastico_Anno.Text = ""
        EtiMesi_Anno.Text = ""
        EtiGiorni_Anno.Text = ""
        EtiGiorniTotali_Anno.Text = ""
        EtiValidoCarriera_calcolato.Text = ""
        If DvDatiUtiliPreruoloCalcolati Is Nothing OrElse IsDBNull(Riga("CodiceAnno")) OrElse IsDBNull(Riga("CodiceMansione")) Then Exit Sub
        Try
            DvDatiUtiliPreruoloCalcolati.RowFilter = "CodiceAnno = " & CInt(Riga("CodiceAnno")) & " AND CodiceMansione = " & ClsAggiornaServiziFatti.DefinisciCodiceMansione(CInt(Riga("CodiceMansione")))
            If DvDatiUtiliPreruoloCalcolati.Count = 0 Then Exit Sub
            With DvDatiUtiliPreruoloCalcolati(0)
                EtiAnnoScolastico_Anno.Text = .Item("C_AnnoScolastico").ToString
                EtiMesi_Anno.Text = .Item("MesiUtili_Carriera").ToString
                EtiGiorni_Anno.Text = .Item("GiorniUtili_Carriera").ToString
                EtiGiorniTotali_Anno.Text = .Item("GiorniComplessivi").ToString
                EtiValidoCarriera_calcolato.Text = If(CBool(.Item("AnnoValido_Carriera")), "SI", "NO")
            End With
        Catch ex As Exception
            MostraErrore(ex, "Complessivi Anno", "Servizi Prestati")
        End Try
    End Sub

    Private Sub AzzeraCampi()
        For Each Combo As ComboBox In {CmbTipoScuola, CmbTipoNomina, Cmb_Mansione}
            ImpostaCombo(Combo, DBNull.Value)
        Next
        MtxtDataIniziale.Clear()
        MtxtDataFinale.Clear()
        MTxtOrarioSvolto.Clear()
        CkPossessoTitoloPerInsegnare.Checked = False
        For Each Etichetta As Label In {EtiOrarioMansione, EtiCodiceAnno, EtiAnnoScolastico_Anno_0, EtiAnniCorrenti, EtiMesiCorrenti,
                                        EtiGiorniCorrenti, EtiGiorniTotaliPeriodo, EtiGiorniComplessiviTraleDueDate, EtiScuolaValida,
                                        EtiDataInizioAnnoCorrente, EtiDataFineAnnoCorrente, EtiAnnoScolastico_Anno, EtiMesi_Anno,
                                        EtiGiorni_Anno, EtiGiorniTotali_Anno, EtiValidoCarriera_calcolato}
            Etichetta.Text = ""
        Next
    End Sub

    Private Shared Sub ImpostaCombo(Combo As ComboBox, Valore As Object)
        If IsDBNull(Valore) Then
            ' Once more for a bound combo that keeps its first item (a known WinForms quirk).
            Combo.SelectedIndex = -1
            Combo.SelectedIndex = -1
        Else
            Combo.SelectedValue = Valore
        End If
    End Sub

    Private Shared Function TestoData(Valore As Object) As String
        If IsDBNull(Valore) Then Return ""
        Return CDate(Valore).ToString("dd/MM/yyyy")
    End Function

    ''' <summary>A masked field with nothing typed in it.</summary>
    Private Shared Function CampoVuoto(Campo As MaskedTextBox) As Boolean
        Return Campo.MaskedTextProvider.AssignedEditPositionCount = 0
    End Function

    ''' <summary>
    ''' Writes a value on the current row only when it changes, inside the row's edit, so that
    ''' Annulla can take it back and a field left unchanged does not mark the row as modified.
    ''' </summary>
    Private Sub Scrivi(Riga As DataRowView, Colonna As String, Valore As Object)
        If IsDBNull(Riga(Colonna)) OrElse CStr(Riga(Colonna)) <> CStr(Valore) Then
            Riga.BeginEdit()
            Riga(Colonna) = Valore
            Modificata = True
        End If
    End Sub

    ''' <summary>
    ''' A typed date is refused with the program's messages: not a date (ControllaData alone), or
    ''' outside the given bounds (ControllaData's own message).
    ''' </summary>
    Private Shared Function DataAccettata(Testo As String, Optional DataPrecedente As Date = #1/1/1900#, Optional DataSuccessiva As Date = #1/1/1900#) As Boolean
        If Not ControllaData(Testo) Then
            MsgBox("La data inserita è errata" & vbCrLf & Testo, MsgBoxStyle.Critical, "Controllo Data")
            Return False
        End If
        Return ControllaData(Testo, DataPrecedente, DataSuccessiva)
    End Function

    ''' <summary>
    ''' Checks the dates of the entry panel and writes on the current row the school year of the
    ''' start date (ClsDati_PeriodiTra_DataIn_e_DataFin finds it) and, when the end is given too,
    ''' the years, months and days of the period. The end must fall between the start and the end
    ''' of that school year. A refused date is not written: the field left goes back to the row.
    ''' </summary>
    Friend Function AggiornaPeriodo(Campo As MaskedTextBox) As Boolean
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse CampoVuoto(Campo) Then Return False

        Dim Periodo As New ClsDati_PeriodiTra_DataIn_e_DataFin
        Dim Accettata As Boolean = DataAccettata(Campo.Text)
        If Accettata And Not CampoVuoto(MtxtDataIniziale) Then
            Periodo.DataIn(True) = CDate(MtxtDataIniziale.Text)
            If Not Periodo.EffettuataRicercaAnno Then
                MsgBox("Anno scolastico non trovato per la data " & MtxtDataIniziale.Text, MsgBoxStyle.Critical, "Controllo Data")
                Accettata = False
            ElseIf Not CampoVuoto(MtxtDataFinale) Then
                Accettata = DataAccettata(MtxtDataFinale.Text, Periodo.DataIn, Periodo.DataFineAnnoCorrente)
                If Accettata Then
                    Periodo.DataFin(True) = CDate(MtxtDataFinale.Text)
                    If Not Periodo.CalcoloEffettuato Then
                        MsgBox(Periodo.DatoErrore, MsgBoxStyle.Critical, "Controllo Data")
                        Accettata = False
                    End If
                End If
            End If
        End If
        If Not Accettata Then
            Campo.Text = TestoData(Riga(If(Campo Is MtxtDataIniziale, "DataInizio", "DataFine")))
            Campo.Focus()
            Return False
        End If

        If CampoVuoto(MtxtDataIniziale) Then
            ' Only the end is known: the period is computed once the start is given.
            Scrivi(Riga, "DataFine", CDate(MtxtDataFinale.Text))
            Return True
        End If
        Scrivi(Riga, "DataInizio", Periodo.DataIn)
        Scrivi(Riga, "CodiceAnno", Periodo.CodiceAnnoCorrente)
        Scrivi(Riga, "AnnoScolastico", Periodo.AnnoCorrente)
        If Periodo.CalcoloEffettuato Then
            Scrivi(Riga, "DataFine", Periodo.DataFin)
            Scrivi(Riga, "Anni", Periodo.Anni)
            Scrivi(Riga, "Mesi", Periodo.Mesi)
            Scrivi(Riga, "Giorni", Periodo.Giorni)
            Scrivi(Riga, "GiorniComplessiviTraleDueDate", Periodo.GiorniComplessiviTraledate)
        End If
        AggiornaPossessoTitolo()
        MostraServizio()
        Return True
    End Function

    ''' <summary>The title follows the role and the start date (ControlloPossessoTitolo).</summary>
    Private Sub AggiornaPossessoTitolo()
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse IsDBNull(Riga("CodiceMansione")) OrElse IsDBNull(Riga("DataInizio")) Then Exit Sub
        Scrivi(Riga, "PossessoTitolo", C_Servizi_Prestati.ControlloPossessoTitolo(CInt(Riga("CodiceMansione")), CDate(Riga("DataInizio"))))
        CkPossessoTitoloPerInsegnare.Checked = CBool(Riga("PossessoTitolo"))
    End Sub

    Private Sub MtxtDataIniziale_Leave(sender As Object, e As EventArgs) Handles MtxtDataIniziale.Leave
        AggiornaPeriodo(MtxtDataIniziale)
    End Sub

    Private Sub MtxtDataFinale_Leave(sender As Object, e As EventArgs) Handles MtxtDataFinale.Leave
        AggiornaPeriodo(MtxtDataFinale)
    End Sub

    Private Sub MTxtOrarioSvolto_Leave(sender As Object, e As EventArgs) Handles MTxtOrarioSvolto.Leave
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse CampoVuoto(MTxtOrarioSvolto) Then Exit Sub
        Scrivi(Riga, "OrarioSvolto", CShort(Val(MTxtOrarioSvolto.Text)))
        MostraServizio()
    End Sub

    ''' <summary>The role gives the hours of the role (TrovaNomeMansione) and the title.</summary>
    Private Sub Cmb_Mansione_Leave(sender As Object, e As EventArgs) Handles Cmb_Mansione.Leave
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse Cmb_Mansione.SelectedValue Is Nothing Then Exit Sub
        Dim Codice As Integer = CInt(Cmb_Mansione.SelectedValue)
        Dim OrarioMansione As Integer = 0
        TrovaNomeMansione(Codice, OrarioMansione)
        Scrivi(Riga, "CodiceMansione", Codice)
        Scrivi(Riga, "OrarioMansione", OrarioMansione)
        AggiornaPossessoTitolo()
        MostraServizio()
    End Sub

    Private Sub CmbTipoNomina_Leave(sender As Object, e As EventArgs) Handles CmbTipoNomina.Leave
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse CmbTipoNomina.SelectedValue Is Nothing Then Exit Sub
        Dim Codice As String = CStr(CmbTipoNomina.SelectedValue)
        If TrovaTipoNomina(Codice) = "" Then Exit Sub
        Scrivi(Riga, "CodiceTipoNomina", Codice)
        MostraServizio()
    End Sub

    Private Sub CmbTipoScuola_Leave(sender As Object, e As EventArgs) Handles CmbTipoScuola.Leave
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse CmbTipoScuola.SelectedValue Is Nothing Then Exit Sub
        Scrivi(Riga, "CodiceTipoScuola", CStr(CmbTipoScuola.SelectedValue))
        MostraServizio()
    End Sub

    Private Sub CkPossessoTitoloPerInsegnare_Leave(sender As Object, e As EventArgs) Handles CkPossessoTitoloPerInsegnare.Leave
        AggiornaPossessoTitolo()
        MostraServizio()
    End Sub

    ''' <summary>
    ''' Moving to another service ends the edit of the current one: a new service left incomplete
    ''' is refused and dropped here, before the grid or the navigator moves (the row could not be
    ''' ended there).
    ''' </summary>
    Private Sub GrdServiziPrestati_Enter(sender As Object, e As EventArgs) Handles GrdServiziPrestati.Enter
        If Not ConfermaRiga() Then CmdAnnulla_Click(sender, e)
    End Sub

    Private Sub BdnServiziPrestati_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles BdnServiziPrestati.ItemClicked
        If e.ClickedItem IsNot BdnCkFiltro AndAlso e.ClickedItem IsNot BdnInserisci AndAlso Not ConfermaRiga() Then CmdAnnulla_Click(sender, e)
    End Sub

    ''' <summary>Cells edited in the grid (title, structural reasons) go to the row and the panel.</summary>
    Private Sub GrdServiziPrestati_Leave(sender As Object, e As EventArgs) Handles GrdServiziPrestati.Leave
        GrdServiziPrestati.EndEdit()
        MostraServizio()
    End Sub

#End Region

#Region "Comandi"

    ''' <summary>Ends the edit of the current row; an incomplete row is refused with a message.</summary>
    Private Function ConfermaRiga() As Boolean
        Dim Riga As DataRowView = RigaCorrente()
        Dim Nuova As Boolean = Riga IsNot Nothing AndAlso Riga.IsNew
        Try
            GrdServiziPrestati.EndEdit()
            _BdsServiziPrestati.EndEdit()
            ' Mono's grid keeps a blank line for a new row once it is ended: the list is shown afresh.
            If Nuova Then _BdsServiziPrestati.ResetBindings(False)
        Catch ex As NoNullAllowedException
            MsgBox("Dati incompleti: indicare tipo scuola, nomina, mansione e le date del periodo", MsgBoxStyle.Critical, "Attenzione")
            Return False
        Catch ex As Exception
            MostraErrore(ex, "Conferma servizio", "Servizi Prestati")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' New service of the employee, numbered after his last one (AggiungiNumeroRiga), as a state
    ''' school annual appointment in his role until the user says otherwise.
    ''' </summary>
    Private Sub CmdNuovo_Click(sender As Object, e As EventArgs) Handles CmdNuovo.Click, BindingNavigatorAddNewItem.Click
        NuovoServizio()
        CmbTipoScuola.Focus()
    End Sub

    Friend Sub NuovoServizio()
        If Not ConfermaRiga() Then Exit Sub
        Dim Numero As Integer = 1
        AggiungiNumeroRiga(C_Anagrafe.CodiceDipende, DsArchivi.ServiziPreruolo, Numero)
        Dim Riga As DataRowView = CType(_BdsServiziPrestati.AddNew, DataRowView)
        ' The new row is the last of the view; the position follows it (Mono leaves it where it was).
        _BdsServiziPrestati.MoveLast()
        Riga("CodiceLavoratore") = C_Anagrafe.CodiceDipende
        Riga("Numero_Riga") = Numero
        Riga("NumeroRiga") = Numero
        Riga("CodiceTipoScuola") = "ScSta"
        Riga("CodiceTipoNomina") = "IncAn"
        If DsArchivi.TabMansione.Rows.Find(C_Anagrafe.CodiceMansioneRicostruzione) IsNot Nothing Then
            Riga("CodiceMansione") = C_Anagrafe.CodiceMansioneRicostruzione
            Dim OrarioMansione As Integer = 0
            TrovaNomeMansione(C_Anagrafe.CodiceMansioneRicostruzione, OrarioMansione)
            Riga("OrarioMansione") = OrarioMansione
        End If
        MostraServizio()
    End Sub

    ''' <summary>
    ''' Checks and saves the employee's services: ControllaCongruenzaServizi (school year of each
    ''' row, saved through DaServiziPreRuolo), the row numbers by start date, then the calculation.
    ''' </summary>
    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click
        SalvaServizi()
    End Sub

    Friend Function SalvaServizi() As Boolean
        If Not ConfermaRiga() Then Return False
        Dim Codice As String = C_Anagrafe.CodiceDipende
        If Not ControllaMemorizzazioneCodice(Codice) Then
            If Not SalvaAnagrafe(Codice, "", True) Then Return False
        End If
        ControllaCongruenzaServizi(Codice)
        AggiornaNumeroRigaPreruolo(Codice)
        Ricalcola()
        MsgBar("Servizi prestati salvati", 0)
        Return True
    End Function

    ''' <summary>Deletes the current service, renumbers and saves (AggiornaNumeroRigaPreruolo).</summary>
    Private Sub CmdElimina_Click(sender As Object, e As EventArgs) Handles CmdElimina.Click
        If RigaCorrente() Is Nothing Then Exit Sub
        If MsgBox("Elimino il servizio selezionato?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Attenzione") <> MsgBoxResult.Yes Then Exit Sub
        EliminaServizio()
    End Sub

    Friend Sub EliminaServizio()
        _BdsServiziPrestati.RemoveCurrent()
        AggiornaNumeroRigaPreruolo(C_Anagrafe.CodiceDipende)
        Ricalcola()
    End Sub

    ''' <summary>Takes back the changes of the current row not yet confirmed.</summary>
    Private Sub CmdAnnulla_Click(sender As Object, e As EventArgs) Handles CmdAnnulla.Click
        _BdsServiziPrestati.CancelEdit()
        Modificata = True
        MostraServizio()
    End Sub

    ''' <summary>Clears the entry fields only; the archives are not touched.</summary>
    Private Sub CmdAzzera_Click(sender As Object, e As EventArgs) Handles CmdAzzera.Click
        AzzeraCampi()
    End Sub

    Private Sub CmdChiudi_Click(sender As Object, e As EventArgs) Handles CmdChiudi.Click
        Me.Close()
    End Sub

    Private Sub CmdRicacola_Click(sender As Object, e As EventArgs) Handles CmdRicacola.Click
        If ConfermaRiga() Then Ricalcola()
    End Sub

    ''' <summary>
    ''' C_Servizi_Prestati.Calcola for every school year of the employee, as LeggeBdsDipende runs it:
    ''' fills the recalculated services and the useful days of each year.
    ''' </summary>
    Private Sub Ricalcola()
        If Not C_Servizi_Prestati.Calcola(1900) Then MsgBar(C_Servizi_Prestati.DatoErrore, 0)
        MostraServizio()
    End Sub

    Private Sub CmdStampa_Click(sender As Object, e As EventArgs) Handles CmdStampa.Click
        If ConfermaRiga() Then Stampa_ServiziPrestati()
    End Sub

    ''' <summary>Adds the school year after the current row's one, as an annual appointment.</summary>
    Private Sub CmdAggiungi_Click(sender As Object, e As EventArgs) Handles CmdAggiungi.Click
        If Not ConfermaRiga() Then Exit Sub
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse IsDBNull(Riga("CodiceAnno")) Then
            MsgBox("Selezionare il servizio dell'anno precedente", MsgBoxStyle.Exclamation, "Attenzione")
            Exit Sub
        End If
        Dim InizioAnno As Date
        Dim FineAnno As Date
        If Not TrovaAnnoPerCodice(CInt(Riga("CodiceAnno")) + 1, InizioAnno, FineAnno) Then
            MsgBox("Anno scolastico successivo non trovato", MsgBoxStyle.Critical, "Attenzione")
            Exit Sub
        End If
        AggiungiServizio(Riga.Row, InizioAnno, FineAnno, "IncAn")
    End Sub

    ''' <summary>
    ''' A period over several school years, asked with its dates: it is entered as one service
    ''' per school year, with the school, appointment and role of the current row.
    ''' </summary>
    Private Sub CmdPluriAnni_Click(sender As Object, e As EventArgs) Handles CmdPluriAnni.Click
        Dim Riga As DataRowView = RigaCorrente()
        If Riga Is Nothing OrElse IsDBNull(Riga("CodiceTipoScuola")) OrElse IsDBNull(Riga("CodiceTipoNomina")) OrElse IsDBNull(Riga("CodiceMansione")) Then
            MsgBox("Indicare prima tipo scuola, nomina e mansione del servizio", MsgBoxStyle.Exclamation, "Attenzione")
            Exit Sub
        End If
        Dim TestoInizio As String = InputBox("Data iniziale del periodo (gg/mm/aaaa)", "Servizio su più anni scolastici", If(CampoVuoto(MtxtDataIniziale), "", MtxtDataIniziale.Text))
        If TestoInizio = "" OrElse Not DataAccettata(TestoInizio) Then Exit Sub
        Dim TestoFine As String = InputBox("Data finale del periodo (gg/mm/aaaa)", "Servizio su più anni scolastici")
        If TestoFine = "" OrElse Not DataAccettata(TestoFine, CDate(TestoInizio)) Then Exit Sub
        ServizioPluriAnni(CDate(TestoInizio), CDate(TestoFine))
    End Sub

    Friend Sub ServizioPluriAnni(DataIniziale As Date, DataFinale As Date)
        Dim Riga As DataRowView = RigaCorrente()
        Dim Modello As DataRow = DsArchivi.ServiziPreruolo.NewRow
        For Each Colonna As String In {"CodiceTipoScuola", "CodiceTipoNomina", "CodiceMansione", "OrarioSvolto", "OrarioMansione", "RagioniStrutturali"}
            Modello(Colonna) = Riga(Colonna)
        Next
        ' A new service still without its dates is the one being split: it gives way to the rows.
        If Riga.IsNew AndAlso (IsDBNull(Riga("DataInizio")) OrElse IsDBNull(Riga("DataFine"))) Then
            _BdsServiziPrestati.CancelEdit()
        ElseIf Not ConfermaRiga() Then
            Exit Sub
        End If
        Dim Inizio As Date = DataIniziale
        Do While Inizio <= DataFinale
            Dim InizioAnno As Date
            Dim FineAnno As Date
            If Not TrovaAnnoPerData(Inizio, InizioAnno, FineAnno) Then
                MsgBox("Anno scolastico non trovato per la data " & Inizio.ToShortDateString, MsgBoxStyle.Critical, "Attenzione")
                Exit Do
            End If
            AggiungiServizio(Modello, Inizio, If(FineAnno < DataFinale, FineAnno, DataFinale), CStr(Modello("CodiceTipoNomina")))
            Inizio = FineAnno.AddDays(1)
        Loop
    End Sub

    ''' <summary>
    ''' Adds a service like Modello over the given dates, with its school year, months and days
    ''' (ClsDati_PeriodiTra_DataIn_e_DataFin) and title, and makes it the current row.
    ''' </summary>
    Private Sub AggiungiServizio(Modello As DataRow, DataIniziale As Date, DataFinale As Date, CodiceNomina As String)
        Try
            Dim Periodo As New ClsDati_PeriodiTra_DataIn_e_DataFin
            Periodo.DataIn() = DataIniziale
            Periodo.DataFin(True) = DataFinale
            If Not Periodo.CalcoloEffettuato Then
                MsgBox(Periodo.DatoErrore, MsgBoxStyle.Critical, "Attenzione")
                Exit Sub
            End If
            Dim Numero As Integer = 1
            AggiungiNumeroRiga(C_Anagrafe.CodiceDipende, DsArchivi.ServiziPreruolo, Numero)
            Dim Nuova As DataRow = DsArchivi.ServiziPreruolo.NewRow
            For Each Colonna As String In {"CodiceTipoScuola", "CodiceMansione", "OrarioSvolto", "OrarioMansione", "RagioniStrutturali"}
                Nuova(Colonna) = Modello(Colonna)
            Next
            Nuova("CodiceLavoratore") = C_Anagrafe.CodiceDipende
            Nuova("Numero_Riga") = Numero
            Nuova("NumeroRiga") = Numero
            Nuova("CodiceTipoNomina") = CodiceNomina
            Nuova("DataInizio") = DataIniziale
            Nuova("DataFine") = DataFinale
            Nuova("CodiceAnno") = Periodo.CodiceAnnoCorrente
            Nuova("AnnoScolastico") = Periodo.AnnoCorrente
            Nuova("Anni") = Periodo.Anni
            Nuova("Mesi") = Periodo.Mesi
            Nuova("Giorni") = Periodo.Giorni
            Nuova("GiorniComplessiviTraleDueDate") = Periodo.GiorniComplessiviTraledate
            Nuova("PossessoTitolo") = C_Servizi_Prestati.ControlloPossessoTitolo(CInt(Nuova("CodiceMansione")), DataIniziale)
            DsArchivi.ServiziPreruolo.Rows.Add(Nuova)
            _BdsServiziPrestati.Position = _BdsServiziPrestati.Find("Numero_Riga", Numero)
        Catch ex As Exception
            MostraErrore(ex, "Aggiungi servizio", "Servizi Prestati")
        End Try
    End Sub

    ''' <summary>Copies the useful years calculated into the employee's Dati Utili.</summary>
    Private Sub BdnInserisci_Click(sender As Object, e As EventArgs) Handles BdnInserisci.Click, CmdInserisciinDatiUtili.Click
        If Not ConfermaRiga() Then Exit Sub
        Ricalcola()
        If InserisciInDatiUtili() Then
            C_DatiUtili.CalcolaDatiUtili(1900)
            MsgBar("Dati utili inseriti", 0)
        End If
    End Sub

    ''' <summary>Shows only the services of the school year chosen; a second click shows them all.</summary>
    Private Sub BdnCkFiltro_Click(sender As Object, e As EventArgs) Handles BdnCkFiltro.Click
        If Not ConfermaRiga() Then Exit Sub
        If BdnCkFiltro.Checked Then
            AggiornaFiltri(C_Anagrafe.CodiceDipende)
            _BdsServiziPrestati.ResetBindings(False)
            BdnCkFiltro.Checked = False
            BdnDataInizio.Text = ""
            BdnDataFine.Text = ""
            Exit Sub
        End If
        If BdnAnniScolastici.ComboBox.SelectedValue Is Nothing Then
            MsgBox("Scegliere l'anno scolastico", MsgBoxStyle.Exclamation, "Attenzione")
            Exit Sub
        End If
        Dim CodiceAnno As Integer = CInt(BdnAnniScolastici.ComboBox.SelectedValue)
        TrovaAnnoPerCodice(CodiceAnno, DataInizioAnnoscolastico, DataFineAnnoScolastico)
        ' The view shrinks: the position goes first to a row that stays (see RigaCorrente), then the
        ' grid and the navigator are shown the filtered view.
        _BdsServiziPrestati.Position = 0
        BdsServiziPreruolo.Filter = FiltroLavoratore & " AND CodiceAnno = " & CodiceAnno
        _BdsServiziPrestati.ResetBindings(False)
        BdnDataInizio.Text = DataInizioAnnoscolastico.ToShortDateString
        BdnDataFine.Text = DataFineAnnoScolastico.ToShortDateString
        BdnCkFiltro.Checked = True
    End Sub

#End Region

End Class
