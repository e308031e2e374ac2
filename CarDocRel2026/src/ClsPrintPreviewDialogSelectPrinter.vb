Imports System.Drawing.Printing

''' <summary>
''' The print preview of the program's reports, with a button that lets the user choose the
''' printer before printing.
''' </summary>
Public Class ClsPrintPreviewDialogSelectPrinter
    Inherits PrintPreviewDialog
    Private AnteprimaMono As Boolean = False

    Public Sub New()
        ' The whole screen, so that the page can be read (the dialog's own size is 400 x 300).
        Me.StartPosition = FormStartPosition.Manual
        Me.Bounds = Screen.PrimaryScreen.WorkingArea
        Dim Strumenti As ToolStrip = Me.Controls.OfType(Of ToolStrip)().FirstOrDefault()
        If Strumenti IsNot Nothing Then
            Dim CmdStampante As New ToolStripButton("Stampante...")
            AddHandler CmdStampante.Click, AddressOf SceltaStampante
            Strumenti.Items.Insert(0, CmdStampante)
            Return
        End If
        ' Mono builds the preview with a ToolBar, whose Print button (Tag 0) only writes
        ' "do print here" on the console, and a Close button over the place of any further
        ' ToolBar button: printing is given to the Print button here, and "Stampante..." is a
        ' button placed after Close.
        Dim Barra As ToolBar = Me.Controls.OfType(Of ToolBar)().FirstOrDefault()
        If Barra Is Nothing Then Return
        AnteprimaMono = True
        AddHandler Barra.ButtonClick, AddressOf Barra_ButtonClick
        ' Mono draws no text on a button 20 high: 24 shows "Close" and "Stampante...".
        Dim CmdChiudi As Button = Barra.Controls.OfType(Of Button)().FirstOrDefault()
        If CmdChiudi IsNot Nothing Then CmdChiudi.Height = 24
        Dim CmdStampanteMono As New Button With {.Text = "Stampante...", .Size = New Size(90, 24),
            .Location = New Point(If(CmdChiudi Is Nothing, 250, CmdChiudi.Right + 6), 2)}
        AddHandler CmdStampanteMono.Click, AddressOf SceltaStampante
        Barra.Controls.Add(CmdStampanteMono)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        If AnteprimaMono AndAlso Me.Document IsNot Nothing Then AddHandler Me.Document.QueryPageSettings, AddressOf PaginaOrizzontale
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        If AnteprimaMono AndAlso Me.Document IsNot Nothing Then RemoveHandler Me.Document.QueryPageSettings, AddressOf PaginaOrizzontale
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>
    ''' Mono's preview draws each page on an image of the PaperSize, portrait even when the page
    ''' is landscape, and cuts the landscape reports: the page is given the paper turned.
    ''' </summary>
    Private Sub PaginaOrizzontale(sender As Object, e As QueryPageSettingsEventArgs)
        If Not e.PageSettings.Landscape Then Return
        Dim Carta As PaperSize = e.PageSettings.PaperSize
        e.PageSettings.PaperSize = New PaperSize(Carta.PaperName, Carta.Height, Carta.Width)
        e.PageSettings.Landscape = False
    End Sub

    Private Sub Barra_ButtonClick(sender As Object, e As ToolBarButtonClickEventArgs)
        If 0.Equals(e.Button.Tag) Then Stampa()
    End Sub

    ''' <summary>
    ''' Under Mono, text that the reports draw inside a rectangle comes out shifted down, and so
    ''' clipped away, on the printer's page; on the preview's pages it comes out right. The pages
    ''' are therefore drawn as the preview draws them, at twice its resolution, and those
    ''' images are sent to the printer. The preview's controller is put back afterwards.
    ''' </summary>
    Private Sub Stampa()
        If Me.Document Is Nothing Then Return
        Dim ControlloreAnteprima As PrintController = Me.Document.PrintController
        Dim Pagine As New List(Of Image)
        Try
            Me.Document.PrintController = New ControllorePagineImmagine(Pagine)
            Me.Document.Print()
            Dim Carta As New PrintDocument
            Carta.PrinterSettings = Me.Document.PrinterSettings
            Carta.DefaultPageSettings = Me.Document.DefaultPageSettings
            Carta.DocumentName = Me.Document.DocumentName
            Carta.PrintController = New StandardPrintController
            Dim Indice As Integer = 0
            AddHandler Carta.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                            ' Mono gives PageBounds portrait even on a landscape page: the image
                                            ' keeps the page's own size, twice over.
                                            e.Graphics.DrawImage(Pagine(Indice), 0, 0, Pagine(Indice).Width \ 2, Pagine(Indice).Height \ 2)
                                            Indice += 1
                                            e.HasMorePages = Indice < Pagine.Count
                                        End Sub
            If Pagine.Count > 0 Then Carta.Print()
        Catch ex As Exception
            MostraErrore(ex, "Stampa", "")
        Finally
            Me.Document.PrintController = ControlloreAnteprima
            For Each Pagina As Image In Pagine
                Pagina.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Draws each page on an image twice the page's size, with the preview's own scale.
    ''' </summary>
    Private Class ControllorePagineImmagine
        Inherits PrintController
        Private ReadOnly Pagine As List(Of Image)

        Public Sub New(_Pagine As List(Of Image))
            Pagine = _Pagine
        End Sub

        Public Overrides Function OnStartPage(document As PrintDocument, e As PrintPageEventArgs) As Graphics
            Dim Pagina As New Bitmap(e.PageBounds.Width * 2, e.PageBounds.Height * 2)
            Pagine.Add(Pagina)
            Dim Grafica As Graphics = Graphics.FromImage(Pagina)
            Grafica.Clear(Color.White)
            Grafica.ScaleTransform(2, 2)
            Return Grafica
        End Function

        Public Overrides Sub OnEndPage(document As PrintDocument, e As PrintPageEventArgs)
            e.Graphics.Dispose()
        End Sub
    End Class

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
