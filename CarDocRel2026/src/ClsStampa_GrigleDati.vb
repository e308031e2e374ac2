' Prints one of two named data grids through a preview dialog that lets the user choose a printer.
' Assigning NomeGriglia stores the grid name and immediately runs StampaTab, whose Boolean result
' goes into StampaEffettuata, with DatoErrore holding the reason on failure. StampaTab copies
' printer and page settings from DocumentoCampione onto Stampa_Documento before setting the title
' and orientation for the chosen grid.
Imports System.Data.DataTableExtensions
Imports CarDocRel_2026.VbFunzioni

Imports CarDocRel_2026.VbAvvioCarriera
Imports CarDocRel_2026.VbStampaFunzioni


Public Class ClsStampa_GrigleDati
    Inherits ClsStampa_DatiGenerali

    Private _NomeGriglia As String

    Friend WriteOnly Property NomeGriglia As String
        Set(value As String)
            ' The name must be stored before StampaTab runs, because StampaTab reads only
            ' _NomeGriglia.
            _NomeGriglia = value
            StampaEffettuata = StampaTab()
        End Set
    End Property

    Private Function StampaTab() As Boolean
        Try
            Dim PrintPreviewDialogSelectPrinter As New ClsPrintPreviewDialogSelectPrinter
            Dim myPrintPreviewDialog = New PrintPreviewDialog
            With Stampa_Documento

                .PrinterSettings = DocumentoCampione.PrinterSettings
                .DefaultPageSettings = DocumentoCampione.DefaultPageSettings

                ' Names are matched exactly, so any other spelling or case returns False without
                ' opening the dialog.
                Select Case _NomeGriglia

                    Case "Servizi_Complessivi"
                        .DocumentName = C_Anagrafe.Cognome & " " & C_Anagrafe.Nome & "   " & _
                           Chr(13) & Chr(10) & "Stampa Servizi Complessivi"
                        .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                        .DefaultPageSettings.Landscape = True
                    Case "DatiUtili_Calcolati"
                        .DocumentName = C_Anagrafe.Cognome & " " & C_Anagrafe.Nome & "   " & _
                           Chr(13) & Chr(10) & "Stampa Dati Utili Calcolati"
                        .DefaultPageSettings = DocumentoCampione.DefaultPageSettings
                        .DefaultPageSettings.Landscape = False

                    Case Else
                        DatoErrore = "NomeTabella errata"
                        Return False
                End Select

            End With
            PrintPreviewDialogSelectPrinter.Document = Stampa_Documento
            PrintPreviewDialogSelectPrinter.ShowDialog()
            PrintPreviewDialogSelectPrinter.Dispose()
            myPrintPreviewDialog.Dispose()
        Catch ex As Exception
            ' Any exception sets DatoErrore to the exception message and returns False.
            DatoErrore = ex.Message
            Return False
        End Try
        ' True is returned once the dialog closes, whatever the user chose in it.
        Return True

    End Function


    Public Sub New()

    End Sub


End Class
