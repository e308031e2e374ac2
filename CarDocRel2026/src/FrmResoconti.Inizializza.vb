' Binds the report form's controls to data already loaded elsewhere in the program. The
' constructor builds the designer controls first, then runs InizializzaBinding and then the year
' and salary binding steps. InizializzaBinding fills the school-year combo on the navigator and
' routes each grid through its own BindingSource.
Imports System.Data.OleDb
Imports CnAzioni

Partial Public Class FrmResoconti
    Inherits System.Windows.Forms.Form

    Private DvAnno_Scolastico_Calcolo As New DataView
    Private DvMesiStipendio As New DataView

    Private DvDatiUtiliCalcolati As New DataView

    Private BdsDatiUtili As New BindingSource
    Private BdsServizioPreruoloRicalcolato As New BindingSource
    Private BdsCarriera As New BindingSource
    Private BdsRiepilogoStipendi As New BindingSource
    Private BdsTabella As New BindingSource

    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' Must follow InitializeComponent, because the combo and grids it configures are created
        ' there.
        InizializzaBinding()
        AnnoPreruoloBinding()
        StipendioBinding()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub

    Private Sub InizializzaBinding()

        BdnAnniScolastici.ComboBox.DisplayMember = "Annoscolastico"
        BdnAnniScolastici.ComboBox.ValueMember = "CodiceAnno"
        ' DataSource is assigned last, so the list binds with its display and value members
        ' already set.
        BdnAnniScolastici.ComboBox.DataSource = VbAvvioCarriera.C_Servizi_Prestati.TabAnniScolastici_Servizio

        BdsServizioPreruoloRicalcolato.DataSource = VbAvvioCarriera.DvResServiziPreruolo
        BdsRiepilogoStipendi.DataSource = VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera

        BdsCarriera.DataSource = VbAvvioCarriera.C_Anagrafe.Carriera.TabCarrieraCompleta
        BdsDatiUtili.DataSource = VbAvvioCarriera.DsArchivi.DatiUtili

        DvDatiUtiliCalcolati.Table = VbAvvioCarriera.C_Servizi_Prestati.TabDatiUtili_Calcolati


        ' Turning off column generation before assigning DataSource keeps each grid to its
        ' designer-defined columns.
        GrdServiziPreruolo.AutoGenerateColumns = False
        GrdServiziPreruolo.DataSource = BdsServizioPreruoloRicalcolato

        GrdDatiUtili.AutoGenerateColumns = False
        GrdDatiUtili.DataSource = BdsDatiUtili
        Grd_Carriera.AutoGenerateColumns = False
        Grd_Carriera.DataSource = BdsCarriera

        GrdRiepilogoStipendi.AutoGenerateColumns = False
        GrdRiepilogoStipendi.DataSource = BdsRiepilogoStipendi

    End Sub

End Class
