Imports System.Drawing.Printing

''' <summary>
''' The print preview of the program's reports, with a button that lets the user choose the
''' printer before printing.
''' </summary>
Public Class ClsPrintPreviewDialogSelectPrinter
    Inherits PrintPreviewDialog

    Public Sub New()
        Dim Strumenti As ToolStrip = Me.Controls.OfType(Of ToolStrip)().FirstOrDefault()
        If Strumenti Is Nothing Then Return
        Dim CmdStampante As New ToolStripButton("Stampante...")
        AddHandler CmdStampante.Click, AddressOf SceltaStampante
        Strumenti.Items.Insert(0, CmdStampante)
    End Sub

    Private Sub SceltaStampante(sender As Object, e As EventArgs)
        If Me.Document Is Nothing Then Return
        Using Dialogo As New PrintDialog
            Dialogo.Document = Me.Document
            Dialogo.UseEXDialog = True
            If Dialogo.ShowDialog(Me) = DialogResult.OK Then
                Me.Document.PrinterSettings = Dialogo.PrinterSettings
                Me.PrintPreviewControl.InvalidatePreview()
            End If
        End Using
    End Sub
End Class
