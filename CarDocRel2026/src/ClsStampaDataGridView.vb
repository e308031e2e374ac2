' Prints a DataGridView one page at a time from a PrintPage handler, copying each cell's colours,
' font and alignment into rectangles drawn from the page margins. Draw handles one page: it puts
' the origin at the top-left margin, counts the rows that fit with CalcolaRigheperPagina, draws
' the column headers, then draws the rows with StampaPagina. CurrentOrigin is the shared drawing
' cursor; each routine moves it right along a row and down at row end. Draw reads RigaIniziale at
' its start and writes RigaFinale, the last row printed, at its end, so the following page begins
' at the row after it.
Imports System.Drawing.Printing

Public Class ClsStampaDataGridView
#Region " Declarations "

  Dim AltezzaPagina As Integer
  Dim LarghezzaPagina As Integer
  ''' <summary>
  ''' Starting values only; Draw replaces both with the page margins on every call.
  ''' </summary>
  Dim OrigineX As Integer = 10
  Dim OrigineY As Integer = 10
  Public _Origin As Point
  Private _CurrentOrigin As Point
  Private _DataGridView As DataGridView
  Private _FormatoFoglio As PaperSize
  Private _MarginiStampa As Margins
  Private _DocumentoStampa As PrintDocument
  Private _RigaFinale As Integer
  Private _RigaIniziale As Integer

#End Region

#Region "Properties "
  ''' <summary>
  ''' Index of the first row Draw prints; it must be a valid row index, since StampaPagina reads
  ''' that row whenever at least one row fits.
  ''' </summary>
  Friend Property RigaIniziale() As Integer
    Get
      Return _RigaIniziale
    End Get
    Set(ByVal value As Integer)
      _RigaIniziale = value
    End Set
  End Property
  ''' <summary>
  ''' After Draw, the inclusive index of the last row printed: RigaIniziale plus the count from
  ''' CalcolaRigheperPagina.
  ''' </summary>
  Friend Property RigaFinale() As Integer
    Get
      Return _RigaFinale
    End Get
    Set(ByVal value As Integer)
      _RigaFinale = value
    End Set
  End Property
  Friend Property MarginiStampa() As Margins
    Get
      Return _MarginiStampa
    End Get
    Set(ByVal value As Margins)
      _MarginiStampa = value
    End Set
  End Property
  Friend Property FormatoFoglio() As PaperSize
    Get
      Return _FormatoFoglio
    End Get
    Set(ByVal value As PaperSize)
      _FormatoFoglio = value
    End Set
  End Property
  Friend Property DataGridView() As DataGridView
    Get
      Return _DataGridView
    End Get
    Set(ByVal value As DataGridView)
      _DataGridView = value
    End Set
  End Property
  Public Property CurrentOrigin() As Point
    Get
      Return _CurrentOrigin
    End Get
    Set(ByVal value As Point)
      _CurrentOrigin = value
    End Set
  End Property

  Public Property Origin() As Point
    Get
      Return _Origin
    End Get
    Set(ByVal value As Point)
      _Origin = value
    End Set
  End Property

#End Region

#Region " Constructor "
  Public Sub New(ByVal dgv As DataGridView)

    DataGridView = dgv

  End Sub

#End Region

#Region "Methods "

  ''' <summary>
  ''' Order matters here. OrigineY must be set before CalcolaRigheperPagina reads it. The header
  ''' must be drawn before StampaPagina, because it leaves CurrentOrigin just below the header row,
  ''' where the first data row begins.
  ''' </summary>
  Public Sub Draw(ByVal gr As PrintPageEventArgs)


    Dim RigaIniziale As Integer = _RigaIniziale
    Dim NumeroRighe As Integer = 0
    Dim TotaleRighe As Integer = 0
    Dim NRigheScaricate As Integer = DataGridView.Rows.Count
    Dim RigaFinale As Integer = RigaIniziale
    Dim ps As PageSettings = gr.PageSettings
    AltezzaPagina = gr.PageSettings.Bounds.Height
    LarghezzaPagina = gr.PageSettings.Bounds.Width
    OrigineX = gr.PageSettings.Margins.Left
    OrigineY = gr.PageSettings.Margins.Top
    Origin = New Point(OrigineX, OrigineY)
    CurrentOrigin = Origin
    Dim Totaleordinate As Integer = 0
    Dim Punto_Max_Y As Integer = AltezzaPagina + OrigineY
    ' Both the row count and, below, RigaFinale come back ByRef; RigaFinale is then copied into
    ' the property for the caller.
    CalcolaRigheperPagina(RigaIniziale, ps, NumeroRighe)
    StampaIntestazioneColonne(gr)
    StampaPagina(gr, RigaIniziale, NumeroRighe, RigaFinale)
    Me.RigaFinale = RigaFinale

  End Sub

  ''' <summary>
  ''' Draws one header cell for every entry in DataGridView.Columns, regardless of visibility. Cells
  ''' are laid left to right from CurrentOrigin using each header cell's own size.
  ''' </summary>
  Public Sub StampaIntestazioneColonne(ByVal gr As PrintPageEventArgs)
    'Estrae le celle dall'area intestazione
    Dim sf As StringFormat = CreateStringFormat(DataGridView.ColumnHeadersDefaultCellStyle.Alignment)
    Dim font As Font = DataGridView.ColumnHeadersDefaultCellStyle.Font
    sf.Trimming = StringTrimming.EllipsisCharacter
    sf.FormatFlags = StringFormatFlags.NoWrap

    ' Without a header font nothing is drawn, but the cursor still moves down by
    ' ColumnHeadersHeight, so the rows start at the same height.
    If Not font Is Nothing Then

      For Each dgvc As DataGridViewColumn In DataGridView.Columns

        Dim rect As New Rectangle(CurrentOrigin.X, CurrentOrigin.Y, dgvc.HeaderCell.Size.Width, dgvc.HeaderCell.Size.Height)
        gr.Graphics.FillRectangle(New SolidBrush(DataGridView.ColumnHeadersDefaultCellStyle.BackColor), rect)
        gr.Graphics.DrawRectangle(New Pen(DataGridView.GridColor), rect)
        Dim s As String = dgvc.HeaderText
        gr.Graphics.DrawString(s, font, New SolidBrush(DataGridView.ColumnHeadersDefaultCellStyle.ForeColor), rect, sf)
        'Cambia punto di origine
        CurrentOrigin = New Point(CurrentOrigin.X + dgvc.HeaderCell.Size.Width, CurrentOrigin.Y)

      Next

    End If

    CurrentOrigin = New Point(Origin.X, CurrentOrigin.Y + DataGridView.ColumnHeadersHeight)

  End Sub
  ''' <summary>
  ''' The Top/Middle/Bottom part sets LineAlignment (vertical) to Near/Center/Far, and
  ''' Left/Center/Right sets Alignment (horizontal) the same way; e.g. BottomRight gives Far/Far.
  ''' NotSet draws as top-left.
  ''' </summary>
  Private Function CreateStringFormat(ByVal alignment As DataGridViewContentAlignment) As StringFormat

    Dim sf As New StringFormat

    Select Case alignment


      Case DataGridViewContentAlignment.BottomCenter

        sf.LineAlignment = StringAlignment.Far
        sf.Alignment = StringAlignment.Center

      Case DataGridViewContentAlignment.BottomLeft

        sf.LineAlignment = StringAlignment.Far
        sf.Alignment = StringAlignment.Near

      Case DataGridViewContentAlignment.BottomRight

        sf.LineAlignment = StringAlignment.Far
        sf.Alignment = StringAlignment.Far

      Case DataGridViewContentAlignment.MiddleCenter

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center

      Case DataGridViewContentAlignment.MiddleLeft

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Near

      Case DataGridViewContentAlignment.MiddleRight

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Far

      Case DataGridViewContentAlignment.NotSet

        sf.LineAlignment = StringAlignment.Near
        sf.Alignment = StringAlignment.Near

      Case DataGridViewContentAlignment.TopCenter

        sf.LineAlignment = StringAlignment.Near
        sf.Alignment = StringAlignment.Center

      Case DataGridViewContentAlignment.TopLeft

        sf.LineAlignment = StringAlignment.Near
        sf.Alignment = StringAlignment.Near

      Case DataGridViewContentAlignment.TopRight

        sf.LineAlignment = StringAlignment.Near
        sf.Alignment = StringAlignment.Far

    End Select

    Return sf

  End Function
  ''' <summary>
  ''' Draws every grid row from CurrentOrigin with no page limit, using the same style cascade as
  ''' StampaPagina, then resets the cursor to Origin.
  ''' </summary>
  Public Sub StampaCelle(ByVal gr As Graphics)

    For Each Riga As DataGridViewRow In DataGridView.Rows
      For Each Colonna As DataGridViewColumn In DataGridView.Columns
        Dim dgvc As DataGridViewCell = Riga.Cells(Colonna.Index)

        Dim rect As New Rectangle(CurrentOrigin.X, CurrentOrigin.Y, dgvc.Size.Width, dgvc.Size.Height)

        ' Background cascade: odd-indexed rows start with the alternating colour and even ones
        ' with the default; a column colour overrides that, and a cell colour overrides both.
        ' ToArgb 0 (Color.Empty, and also fully transparent black) counts as unset.
        Dim BGColor As Color = DataGridView.AlternatingRowsDefaultCellStyle.BackColor

        If Riga.Index Mod 2 = 0 Then
          BGColor = DataGridView.DefaultCellStyle.BackColor
        End If

        If Colonna.DefaultCellStyle.BackColor.ToArgb <> 0 Then
          BGColor = Colonna.DefaultCellStyle.BackColor
        End If

        If dgvc.Style.BackColor.ToArgb <> 0 Then
          BGColor = dgvc.Style.BackColor
        End If

        gr.FillRectangle(New SolidBrush(BGColor), rect)
        gr.DrawRectangle(New Pen(DataGridView.GridColor), rect)
        Dim font As Font = DataGridView.DefaultCellStyle.Font

        If Colonna.DefaultCellStyle.Font IsNot Nothing Then
          font = Colonna.DefaultCellStyle.Font
        End If

        If dgvc.Style.Font IsNot Nothing Then
          font = dgvc.Style.Font
        End If

        Dim ForeColor As Color = DataGridView.DefaultCellStyle.ForeColor

        If Colonna.DefaultCellStyle.ForeColor.ToArgb <> 0 Then
          ForeColor = Colonna.DefaultCellStyle.ForeColor
        End If

        If dgvc.Style.ForeColor.ToArgb <> 0 Then
          ForeColor = dgvc.Style.ForeColor
        End If

        Dim Formattazione As StringFormat = CreateStringFormat(DataGridView.DefaultCellStyle.Alignment)

        ' Alignment 0 is NotSet, so only an explicit column or cell alignment replaces the grid
        ' default.
        If Colonna.DefaultCellStyle.Alignment <> 0 Then
          Formattazione = CreateStringFormat(Colonna.DefaultCellStyle.Alignment)
        End If

        If dgvc.Style.Alignment <> 0 Then
          Formattazione = CreateStringFormat(dgvc.Style.Alignment)
        End If

        Formattazione.Trimming = StringTrimming.EllipsisCharacter
        Formattazione.FormatFlags = StringFormatFlags.NoWrap

        If font IsNot Nothing Then
          Dim s As String = dgvc.FormattedValue.ToString
          gr.DrawString(s, font, New SolidBrush(ForeColor), rect, Formattazione)
        End If

        CurrentOrigin = New Point(CurrentOrigin.X + dgvc.Size.Width, CurrentOrigin.Y)

      Next

      CurrentOrigin = New Point(Origin.X, CurrentOrigin.Y + Riga.Height)
    Next

    CurrentOrigin = Origin

  End Sub
  ''' <summary>
  ''' Worked example: OrigineY 100, ColumnHeadersHeight 41, page height 1100, rows 22 high. PuntoMaxY is
  ''' 1000 and CurrentY starts at 141. The 40th row pushes it to 1021, so Riga steps back and
  ''' Numerorighe is 38. StampaPagina turns that into 39 rows (141 + 39 × 22 = 999).
  ''' </summary>
  Private Sub CalcolaRigheperPagina(ByVal RigaIniziale As Integer, ByVal Formato As PageSettings, ByRef Numerorighe As Integer)
    '     Creiamo la Griglia di stampa
    '     righe
    Dim Altezza As Integer = 0
    Dim TopMargin As Integer = Formato.Margins.Top
    Dim CurrentY As Integer = OrigineY
    ' The bottom limit mirrors the top margin: page height minus OrigineY.
    Dim PuntoMaxY As Integer = Formato.Bounds.Height - OrigineY
    Dim Totrigapag As Integer = 0
    Dim Riga As Integer = RigaIniziale
    '
    CurrentY = CurrentY + DataGridView.ColumnHeadersHeight

    ' The loop stops at index Rows.Count - 1 without measuring it, so when everything fits
    ' Numerorighe reaches the last index; e.g. 10 rows from 0 give 9, and rows 0 to 9 print. If
    ' the first row already overflows, Riga falls to RigaIniziale - 1, Numerorighe is -1 and
    ' StampaPagina prints nothing.
    Do Until Riga >= DataGridView.Rows.Count - 1
      Dim oRigaGriglia As DataGridViewRow = DataGridView.Rows.Item(Riga)
      Dim Rigah As Integer = oRigaGriglia.Height

      CurrentY = CurrentY + Rigah
      If CurrentY >= PuntoMaxY Then
        Riga -= 1
        Exit Do
      End If
      Riga = Riga + 1
    Loop
    Numerorighe = Riga - RigaIniziale
  End Sub

  ''' <summary>
  ''' Draws rows RigaIniziale through RigaIniziale + NumeroRighe inclusive from CurrentOrigin and
  ''' returns that last index through RigaFinale. Each cell uses its on-screen size, so column
  ''' widths and row heights on paper match the grid's.
  ''' </summary>
  Public Sub StampaPagina(ByVal gr As PrintPageEventArgs, ByVal RigaIniziale As Integer, ByVal NumeroRighe As Integer, ByRef RigaFinale As Integer)


    Dim Altezza As Integer = gr.PageSettings.Bounds.Height
    Dim CurrentY As Integer = CurrentOrigin.Y
    Dim PuntoMaxY As Integer = Altezza
    RigaFinale = RigaIniziale + NumeroRighe
    For Riga As Integer = RigaIniziale To RigaFinale
      Dim dgvr As DataGridViewRow = DataGridView.Rows(Riga)
      For Each Colonna As DataGridViewColumn In DataGridView.Columns
        Dim dgvc As DataGridViewCell = dgvr.Cells(Colonna.Index)

        Dim rect As New Rectangle(CurrentOrigin.X, CurrentOrigin.Y, dgvc.Size.Width, dgvc.Size.Height)

        Dim BGColor As Color = DataGridView.AlternatingRowsDefaultCellStyle.BackColor

        ' Even-indexed rows take the default background and odd ones the alternating colour;
        ' column and cell colours then override that.
        If dgvr.Index Mod 2 = 0 Then
          BGColor = DataGridView.DefaultCellStyle.BackColor
        End If

        If Colonna.DefaultCellStyle.BackColor.ToArgb <> 0 Then
          BGColor = Colonna.DefaultCellStyle.BackColor
        End If

        If dgvc.Style.BackColor.ToArgb <> 0 Then
          BGColor = dgvc.Style.BackColor
        End If

        Using br As New SolidBrush(BGColor), pn As New Pen(DataGridView.GridColor)
          gr.Graphics.FillRectangle(br, rect)
          gr.Graphics.DrawRectangle(pn, rect)
        End Using
        Dim font As Font = DataGridView.DefaultCellStyle.Font

        If Colonna.DefaultCellStyle.Font IsNot Nothing Then
          font = Colonna.DefaultCellStyle.Font
        End If

        If dgvc.Style.Font IsNot Nothing Then
          font = dgvc.Style.Font
        End If

        Dim ForeColor As Color = DataGridView.DefaultCellStyle.ForeColor

        If Colonna.DefaultCellStyle.ForeColor.ToArgb <> 0 Then
          ForeColor = Colonna.DefaultCellStyle.ForeColor
        End If

        If dgvc.Style.ForeColor.ToArgb <> 0 Then
          ForeColor = dgvc.Style.ForeColor
        End If

        Dim Formattazione As StringFormat = CreateStringFormat(DataGridView.DefaultCellStyle.Alignment)

        If Colonna.DefaultCellStyle.Alignment <> 0 Then
          Formattazione = CreateStringFormat(Colonna.DefaultCellStyle.Alignment)
        End If

        If dgvc.Style.Alignment <> 0 Then
          Formattazione = CreateStringFormat(dgvc.Style.Alignment)
        End If

        Formattazione.Trimming = StringTrimming.EllipsisCharacter
        Formattazione.FormatFlags = StringFormatFlags.NoWrap

        If font IsNot Nothing Then
          Dim s As String = dgvc.FormattedValue.ToString
          gr.Graphics.DrawString(s, font, New SolidBrush(ForeColor), rect, Formattazione)
        End If

        CurrentOrigin = New Point(CurrentOrigin.X + dgvc.Size.Width, CurrentOrigin.Y)

      Next

      ' The test uses RigaFinale, not Riga, so it stops the loop only when the requested range
      ' reaches past the grid. From Draw, RigaFinale is at most Rows.Count - 1, so the loop runs
      ' to its end.
      If RigaFinale >= DataGridView.Rows.Count Then
        Exit For
      End If

      ' Moves back to the left margin and down by this row's own height for the next row.
      CurrentOrigin = New Point(Origin.X, CurrentOrigin.Y + dgvr.Height)

    Next

    ' Returning to Origin lets a later drawing call on the same object start again from the
    ' margins.
    CurrentOrigin = Origin
  End Sub
#End Region

End Class
