''' <summary>
''' Builds a table of recalculated service periods. Each row of a table of dated periods is matched
''' against the base service records whose date range contains the period's start. The matched
''' records' school year, hours, role and validity flags are merged into one output row. The
''' constructor creates the output schema with CreaTabella and binds it to a grid on MdiInizio, so
''' rows appended by CompletaServiziRicalcolati appear there. DataTitoloElementare and
''' DataTitoloMedia should be set before that call, because they decide the qualification flags.
''' CreaTabella adds two computed columns that combine those flags with the school-validity flags.
''' </summary>
Public Class ClsServiziDate_Complessivi
  Private _DatoErrore As String = "Preruolo"
  Friend Messaggio As String = ""
  Friend DataErrata As Date = #1/1/1900#
  Friend DataErrata_S As String = DataErrata.ToShortDateString
  Friend ValoreErrato As Integer = -1000
  Friend DatoErrore As String = ""
  Friend TipoRuolo As String = "Docente a tempo determinato"
  Friend CalcoloEffettuato As Boolean = False
  Private _CodiceDipende As String = ""
  Private _CodiceAnno As Integer = 1900
  Private _AnnoScolastico As String = ""
  ''' <summary>
  ''' A period is marked TitoloElementare only when its DataFine is strictly after this date; left
  ''' at the 1/1/1900 default, every period ending after that day is marked.
  ''' </summary>
  Friend DataTitoloElementare As Date = DataErrata
  Friend DataTitoloMedia As Date = DataErrata
  ''' <summary>
  ''' Rows are only ever added to this table in this class, so repeated calls to
  ''' CompletaServiziRicalcolati accumulate rows.
  ''' </summary>
  Friend TabServiziRicalcolati As New DataTable("TabServiziRicalcolati")
  Public Sub New()
    CreaTabella(TabServiziRicalcolati)
    ' The grid is bound to this same table instance, so rows added later show up without
    ' rebinding.
    MdiInizio.GrdTabellaRicalcolata.DataSource = TabServiziRicalcolati
  End Sub
  ''' <summary>
  ''' For each period in _TabDateRicalcolate, adds one merged row built from the base services
  ''' covering its DataInizio. A period with no covering service is skipped. A period that throws is
  ''' logged and left out. Returns True once the loop finishes, even if some periods failed, and
  ''' False only if the loop itself fails. CodiciMansioni must hold at least four role codes in the
  ''' order read below; with fewer, the reads throw before the Try and the exception reaches the
  ''' caller.
  ''' </summary>
  Friend Function CompletaServiziRicalcolati(_TabDateRicalcolate As DataTable, _TabServiziBase As DataTable, ByVal CodiciMansioni As Integer()) As Object
    Dim oRows() As DataRow
    Dim CodiceAnno As Integer
    Dim SQL_Date As String
    Dim DataCorrente As Date
    Dim DataFine As Date
    Dim GiorniTotali As Integer
    Dim Mesi As Integer
    Dim Giorni As Integer
    Dim Anni As Integer
    Dim uRigaRicalcolata As DataRow
    Dim bScuolavalida As Boolean
    Dim bRagionistrutturali As Boolean
    Dim CodiceMansione As Integer
    Dim bSvoltoEle As Boolean
    Dim bSvoltoMed As Boolean
    '
    Dim CodiceMansioneMaestro As Integer = CodiciMansioni(0)
    Dim CodiceMansioneMAestra As Integer = CodiciMansioni(1)
    Dim CodiceMansioneProfessore As Integer = CodiciMansioni(2)
    Dim CodiceMansioneProfessoressa As Integer = CodiciMansioni(3)
    '

    Try
      '
      '
      For Each ORiga As DataRow In _TabDateRicalcolate.Rows
        '   Rientrano nel servizio verifico se rientra nel servizio
        Try
          DataCorrente = ORiga.Item("DataInizio")
          DataFine = ORiga.Item("DataFine")
          ' Invariant M/dd/yyyy is used because DataTable.Select reads #...# date literals in
          ' month/day order, e.g. 5 March 2021 becomes #3/05/2021#. Only the period's start is
          ' tested (DataInizio <= start <= DataFine), so a service overlapping just the later part
          ' of the period does not match.
          SQL_Date = "DataInizio <= " & "#" & DataCorrente.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
          SQL_Date = SQL_Date & " And DataFine >= #" & DataCorrente.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

          oRows = _TabServiziBase.Select(SQL_Date)
          If oRows.Length = 0 Then Continue For
          CodiceAnno = ORiga.Item("CodiceAnno")
          ' The day after DataFine is passed as the end bound, so the span handed to CalcDiffDate
          ' includes the period's last day.
          CalcDiffDate(DataCorrente, DataFine.AddDays(1), Anni, Mesi, Giorni, GiorniTotali)
          uRigaRicalcolata = TabServiziRicalcolati.NewRow
          uRigaRicalcolata.Item("CodiceAnno") = CodiceAnno
          uRigaRicalcolata.Item("DataInizio") = ORiga.Item("DataInizio")
          uRigaRicalcolata.Item("DataFine") = ORiga.Item("DataFine")
          uRigaRicalcolata.Item("Giornitotali") = GiorniTotali
          uRigaRicalcolata.Item("Anni") = Anni
          uRigaRicalcolata.Item("Giorni") = Giorni
          uRigaRicalcolata.Item("Mesi") = Mesi
          ' The comparison is strict, so a period ending on the qualification date itself stays
          ' False, the column default.
          If DataFine > DataTitoloElementare Then
            uRigaRicalcolata.Item("TitoloElementare") = True
          End If
          If DataFine > DataTitoloMedia Then
            uRigaRicalcolata.Item("TitoloMedia") = True
          End If
          ' Each matching service overwrites AnnoScolastico and OrarioSvolto, so with several
          ' matches the last one in Select's order wins. The True flags below are only ever set,
          ' never cleared, so one matching service is enough to keep them.
          For Periodo As Integer = 0 To oRows.Length - 1
            uRigaRicalcolata.Item("AnnoScolastico") = oRows(Periodo).Item("AnnoScolastico")
            uRigaRicalcolata.Item("OrarioSvolto") = oRows(Periodo).Item("OrarioSvolto")
            '
            bSvoltoEle = False
            bScuolavalida = False
            CodiceMansione = 0
            bRagionistrutturali = False
            bSvoltoMed = False
            '
            If oRows(Periodo).Item("C_Scuolavalida") = True Then
              bScuolavalida = True
            End If
            ' The role code is taken only when positive; otherwise it stays 0 and falls through
            ' the Select Case below, unless one of the four codes is itself 0.
            If oRows(Periodo).Item("CodiceMansione") > 0 Then
              CodiceMansione = oRows(Periodo).Item("CodiceMansione")
            End If
            If oRows(Periodo).Item("Ragionistrutturali") = True Then
              bRagionistrutturali = oRows(Periodo).Item("Ragionistrutturali")
              uRigaRicalcolata.Item("RagioniStrutturali") = bRagionistrutturali
            End If
            ' Services with nomination type "IncAn" mark the whole period as IncaricoAnnuale.
            If oRows(Periodo).Item("CodiceTipoNomina") = "IncAn" Then
              uRigaRicalcolata.Item("IncaricoAnnuale") = True
            End If
            ' Services with any other role code set no Svolto or ScuolaValida flag. ScuolaValida
            ' for a level is rewritten by every matching service of that level, so the last one
            ' decides it.
            Select Case CodiceMansione
              Case CodiceMansioneMaestro, CodiceMansioneMAestra
                uRigaRicalcolata.Item("SvoltoElementare") = True
                uRigaRicalcolata.Item("ScuolaValidaElementare") = bScuolavalida
              Case CodiceMansioneProfessore, CodiceMansioneProfessoressa
                uRigaRicalcolata.Item("SvoltoMedia") = True
                uRigaRicalcolata.Item("ScuolaValidaMedia") = bScuolavalida
            End Select
          Next
          ' DataInizio and DataFine are unique columns, so a second period with the same start or
          ' end date makes Add throw; the inner Catch logs it and the period is dropped.
          TabServiziRicalcolati.Rows.Add(uRigaRicalcolata)
        Catch ex As Exception
          '   gestisco
          MostraErrore(ex, "Completa Servizi Anno: " & ORiga.Item("CodiceAnno").ToString, "")
        End Try
      Next
      '
      '
      Return True
    Catch ex As Exception
      MostraErrore(ex, "Completa Servizi ", "")
    End Try
    Return False
  End Function
  ''' <summary>
  ''' Shared so any table can receive the same layout. Calling it again on a table that already has
  ''' these columns fails on the first duplicate name; the failure is only logged and the table is
  ''' left unchanged.
  ''' </summary>
  Friend Shared Sub CreaTabella(TabServiziRicalcolati As DataTable)
    Try
      With TabServiziRicalcolati
        .Columns.Add("CodiceAnno", Type.GetType("System.Int16"))
        .Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        '
        Dim DataInizio As New DataColumn("DataInizio")
        ' Both date columns are unique. They get no default value, because Valori_Colonna skips
        ' DefaultValue for DateTime.
        Valori_Colonna(DataInizio, "System.DateTime", "Data Inizio", -1, 0, True)
        .Columns.Add(DataInizio)
        Dim DataFine As New DataColumn("DataFine")
        Valori_Colonna(DataFine, "System.DateTime", "Data Fine", -1, 0, True)
        .Columns.Add(DataFine)
        Dim GiorniTotali As New DataColumn("GiorniTotali")
        Valori_Colonna(GiorniTotali, "System.Int16", "Giorni Totali", -1, 0)
        .Columns.Add(GiorniTotali)
        Dim Anni As New DataColumn("Anni")
        Valori_Colonna(Anni, "System.Int16", "Anni", -1, 0)
        .Columns.Add(Anni)
        Dim Mesi As New DataColumn("Mesi")
        Valori_Colonna(Mesi, "System.Int16", "Mesi", -1, 0)
        .Columns.Add(Mesi)
        Dim Giorni As New DataColumn("Giorni")
        Valori_Colonna(Giorni, "System.Int16", "Giorni", -1, 0)
        .Columns.Add(Giorni)
        Dim OrarioSvolto As New DataColumn("OrarioSvolto")
        Valori_Colonna(OrarioSvolto, "System.Single", "Orario Svolto", -1, 0)
        .Columns.Add(OrarioSvolto)
        '
        Dim bTitoloEle As New DataColumn("TitoloElementare")
        Valori_Colonna(bTitoloEle, "System.Boolean", "Titolo Elementare", -1, False)
        .Columns.Add(bTitoloEle)
        Dim bTitoloMedia As New DataColumn("TitoloMedia")
        Valori_Colonna(bTitoloMedia, "System.Boolean", "Titolo Media", -1, False)
        .Columns.Add(bTitoloMedia)
        '
        Dim bSvoltoEle As New DataColumn("SvoltoElementare")
        Valori_Colonna(bSvoltoEle, "System.Boolean", "Svolto Elementare", -1, False)
        .Columns.Add(bSvoltoEle)
        Dim bSvoltoMedia As New DataColumn("SvoltoMedia")
        Valori_Colonna(bSvoltoMedia, "System.Boolean", "Svolto Media", -1, False)
        .Columns.Add(bSvoltoMedia)
        '

        Dim bScuolavalidaele As New DataColumn("ScuolaValidaElementare")
        Valori_Colonna(bScuolavalidaele, "System.Boolean", "Scuola Valida Elementare", -1, False)
        .Columns.Add(bScuolavalidaele)
        Dim bScuolavalidaMedia As New DataColumn("ScuolaValidaMedia")
        Valori_Colonna(bScuolavalidaMedia, "System.Boolean", "Scuola Valida Media", -1, False)
        .Columns.Add(bScuolavalidaMedia)
        '
        Dim bServizioValido As New DataColumn("ServizioValidoElementare")
        ' Computed column: True only when both TitoloElementare and ScuolaValidaElementare are
        ' True. As an expression column it is read-only and takes no default or uniqueness.
        Valori_Colonna(bServizioValido, "System.Boolean", "Servizio Valido Elementare", -1, False, , "IIf(TitoloElementare = TRUE AND ScuolaValidaElementare = TRUE, TRUE, FALSE)")
        .Columns.Add(bServizioValido)
        Dim bServizioValidoMedia As New DataColumn("ServizioValidoMedia")
        Valori_Colonna(bServizioValidoMedia, "System.Boolean", "Servizio Valido Media", -1, False, , "IIf(TitoloMedia = TRUE And ScuolaValidaMedia = TRUE, TRUE, FALSE)")
        .Columns.Add(bServizioValidoMedia)
        '
        Dim bRagionistrutturali As New DataColumn("RagioniStrutturali")
        Valori_Colonna(bRagionistrutturali, "System.Boolean", "Ragioni Struttruali", -1, False)
        .Columns.Add(bRagionistrutturali)
        '
        Dim bAnnuale As New DataColumn("IncaricoAnnuale")
        Valori_Colonna(bAnnuale, "System.Boolean", "Incarico Annuale", -1, False)
        .Columns.Add(bAnnuale)
        '
      End With
    Catch ex As Exception
      MostraErrore(ex, "", "Creatabella")
    End Try
  End Sub
  ''' <summary>
  ''' Sets a column's type and caption, then either its expression or its length, uniqueness and
  ''' default; expression columns get none of the last three. _Tipo must be a name Type.GetType
  ''' resolves, e.g. "System.Int16". Length is applied only when positive, so the -1 passed by every
  ''' call here leaves MaxLength unset.
  ''' </summary>
  Private Shared Sub Valori_Colonna(Colonna As DataColumn, _Tipo As String, _Caption As String, _Lunghezza As Integer, _Predefinito As Object,
                             Optional Unico As Boolean = False, Optional Espressione As String = "")
    Try
      With Colonna
        .DataType = Type.GetType(_Tipo)
        .Caption = _Caption

        ' Any non-empty string compares greater than "", so this branch runs whenever an
        ' expression is given.
        If Espressione > "" Then
          .Expression = Espressione
        Else
          If _Lunghezza > 0 Then .MaxLength = _Lunghezza
          .Unique = Unico
          '
          If Not IsNothing(_Predefinito) And _Tipo <> "System.DateTime" Then .DefaultValue = _Predefinito
          '
        End If
      End With
    Catch ex As Exception
      MostraErrore(ex, "Valori_Colonna", "")
    End Try
  End Sub
End Class
