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

#End Region

End Class
