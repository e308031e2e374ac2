''' <summary>
''' Builds in memory, from arrays written into the code, a table of tax bands and tables of
''' deduction bands for pensioners, employees and spouses. Each of these is paired with a small
''' table that lists the dates on which a new set of bands starts. The constructor creates empty
''' DataTables, has CreaTabella give them columns, then runs one loader per table pair. Each loader
''' turns parallel arrays into rows, one row per band, and tags every band with the start date (and,
''' for deductions, the end date) of its period. The filled tables are then registered in the
''' DataSet DsArchiviIrpef, skipping any table name already there, and Ds_ARC_Irpef is left
''' referring to that DataSet.
''' </summary>
Public Class ClsTabelleIRPEF
    ''' <summary>
    ''' Starts as a DataSet of its own, but the constructor ends by pointing it at DsArchiviIrpef,
    ''' so after construction it is that DataSet.
    ''' </summary>
    Public Ds_ARC_Irpef As DataSet
    ''' <summary>
    ''' One row per band: rows that share a DataInizio together form the complete band set of one
    ''' period.
    ''' </summary>
    Public TabAliquoteIrpef As DataTable
    ''' <summary>
    ''' Holds only the distinct period start dates that appear in TabAliquoteIrpef, one row each.
    ''' </summary>
    Public TabDateIrpef As DataTable
    ''' <summary>
    ''' Each TabDate… table lists the distinct start dates of the periods in its matching
    ''' TabDetrazioni… table, which holds the bands themselves with both start and end dates.
    ''' </summary>
    Friend TabDateDetrazioniLavoroPensionato As DataTable
    Friend TabDateDetrazioniLavoroDipendente As DataTable
    Friend TabDetrazioniLavoroPensionato As DataTable
    Friend TabDetrazioniLavoroDipendente As DataTable
    Friend TabDateDetrazioniConiuge As DataTable
    Friend TabDetrazioniConiuge As DataTable
    Friend TabDateDetrazioniFigli As DataTable
    Friend TabDetrazioniFigli As DataTable

    Sub New()
        Ds_ARC_Irpef = New DataSet
        TabAliquoteIrpef = New DataTable("TabAliquoteIrpef")
        TabDateIrpef = New DataTable("TabDateIrpef")
        TabDateDetrazioniLavoroPensionato = New DataTable("TabDateDetrazioniLavoroPensionato")
        TabDateDetrazioniLavoroDipendente = New DataTable("TabDateDetrazioniLavoroDipendente")
        TabDetrazioniLavoroPensionato = New DataTable("TabDetrazioniLavoroPensionato")
        TabDetrazioniLavoroDipendente = New DataTable("TabDetrazioniLavoroDipendente")
        TabDateDetrazioniConiuge = New DataTable("TabDateDetrazioniConiuge")
        TabDetrazioniConiuge = New DataTable("TabDetrazioniConiuge")
        TabDateDetrazioniFigli = New DataTable("TabDateDetrazioniFigli")
        TabDetrazioniFigli = New DataTable("TabDetrazioniFigli")

        ' CreaTabella must run before the loaders, because they write cells by column name and
        ' Item("DataInizio") throws on a table with no such column.
        CreaTabella()
        CaricaDatiTabellaIrpef()
        CaricaDetrazioniPensionato()
        CaricaDetrazioniDipendente()
        CaricaDetrazioniConiuge()

        ' Each table is added only if DsArchiviIrpef has no table of that name yet. When an
        ' earlier instance already registered one, the table just built here stays outside the
        ' DataSet, and lookups through Ds_ARC_Irpef see the earlier rows.
        If Not DsArchiviIrpef.Tables.Contains("TabAliquoteIrpef") Then DsArchiviIrpef.Tables.Add(TabAliquoteIrpef)
        If Not DsArchiviIrpef.Tables.Contains("TabDateIrpef") Then DsArchiviIrpef.Tables.Add(TabDateIrpef)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniLavoroPensionato") Then DsArchiviIrpef.Tables.Add(TabDetrazioniLavoroPensionato)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniLavoroPensionato") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniLavoroPensionato)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniLavoroDipendente") Then DsArchiviIrpef.Tables.Add(TabDetrazioniLavoroDipendente)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniLavoroDipendente") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniLavoroDipendente)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniConiuge") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniConiuge)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniConiuge") Then DsArchiviIrpef.Tables.Add(TabDetrazioniConiuge)
        ' Drops the DataSet created at the top of the constructor, which never received any of the
        ' tables.
        Ds_ARC_Irpef = DsArchiviIrpef
    End Sub
    ''' <summary>
    ''' Defines the columns of every table. Each date table gets only DataInizio, and the four
    ''' deduction tables share one six-column layout.
    ''' </summary>
    Private Sub CreaTabella()
        Dim ColData As DataColumn
        Dim Tabella As DataTable

        ColData = TabDateIrpef.Columns.Add("DataInizio", Type.GetType("System.DateTime"))

        Tabella = TabAliquoteIrpef
        Tabella.Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
        ' Percentuale holds whole percentages such as 23, not fractions such as 0.23.
        ' ImpostaMassima holds the tax accumulated by all lower bands of the same period.
        Tabella.Columns.Add("Percentuale", Type.GetType("System.Single"))
        Tabella.Columns.Add("ImpostaMassima", Type.GetType("System.Decimal"))

        ColData = TabDateDetrazioniLavoroDipendente.Columns.Add("DataInizio", Type.GetType("System.DateTime"))

        Tabella = TabDetrazioniLavoroDipendente
        ' DataFine closes the period a deduction band belongs to; the tax band table has no such
        ' column and relies on the next DataInizio instead.
        Tabella.Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("DataFine", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))

        ColData = TabDateDetrazioniLavoroPensionato.Columns.Add("DataInizio", Type.GetType("System.DateTime"))

        Tabella = TabDetrazioniLavoroPensionato
        Tabella.Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("DataFine", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))

        ColData = TabDateDetrazioniConiuge.Columns.Add("DataInizio", Type.GetType("System.DateTime"))

        Tabella = TabDetrazioniConiuge
        Tabella.Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("DataFine", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))

        ColData = TabDateDetrazioniFigli.Columns.Add("DataInizio", Type.GetType("System.DateTime"))

        Tabella = TabDetrazioniFigli
        Tabella.Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("DataFine", Type.GetType("System.DateTime"))
        Tabella.Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))
    End Sub
    ''' <summary>
    ''' Loads 62 tax bands grouped into 13 periods. The band at index N takes its lower bound, upper
    ''' bound, rate and accumulated tax from position N of five parallel arrays, and its start date
    ''' from TabelleDateIniziali(N).
    ''' </summary>
    Private Sub CaricaDatiTabellaIrpef()
        Dim TabelleDateInizio As Date()
        Dim TabelleDateIniziali As Date()

        ' The bounds in these Dim lines are discarded when the array literal is assigned, so the
        ' element count of each literal is what matters.
        Dim Importi(0 To 56) As Decimal
        ' Every group starts at 0, and in most groups a lower bound sits just above the previous
        ' upper bound, for example 15000 then 15000.01. The groups before the 10329.151 one are on
        ' a much larger numeric scale than the later ones.
        Importi = New Decimal() {0, 7200001, 14000001, 30000001, 60000001, 150000001, _
                                 0, 7200001, 14000001, 30000001, 60000001, 150000001, _
                                 0, 7200001, 14000001, 30000001, 60000001, 150000001, _
                                 0, 15000001, 30000001, 60000001, 135000001, _
                                 0, 20000001, 30000001, 60000001, 135000001, _
                                 0, 20000001, 30000001, 60000001, 135000001, _
                                 0, 10329.151D, 15493.701D, 30987.421D, 69721.691D, _
                                 0, 15000.01D, 29000.01D, 32600.01D, 70000.01D, _
                                 0, 26000.01D, 33500.01D, 100000.01D, _
                                 0, 15000.01D, 28000.01D, 55000.01D, 75000.01D, _
                                 0, 15000.01D, 28000.01D, 50000.01D, _
                                 0, 28000.01D, 50000, _
                                 0, 28000.01D, 50000}

        ' Visual Basic date literals are month/day/year whatever the culture, so #4/1/1996# is 1
        ' April. In the per-band date array that follows, the date at index k repeats once per
        ' band of group k, with group sizes 6,6,6,5,5,5,5,5,4,5,4,3,3.
        TabelleDateInizio = New Date() {#1/1/1994#, #4/1/1996#, #1/1/1997#, #1/1/1998#, #1/1/2000#, #1/1/2001#, _
                                        #1/1/2002#, #1/1/2003#, #1/1/2005#, #1/1/2007#, #1/1/2022#, #1/1/2024#, #1/1/2026#}

        TabelleDateIniziali = New Date() _
        {TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), _
         TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), _
         TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2), _
         TabelleDateInizio(3), TabelleDateInizio(3), TabelleDateInizio(3), TabelleDateInizio(3), TabelleDateInizio(3), _
         TabelleDateInizio(4), TabelleDateInizio(4), TabelleDateInizio(4), TabelleDateInizio(4), TabelleDateInizio(4), _
         TabelleDateInizio(5), TabelleDateInizio(5), TabelleDateInizio(5), TabelleDateInizio(5), TabelleDateInizio(5), _
         TabelleDateInizio(6), TabelleDateInizio(6), TabelleDateInizio(6), TabelleDateInizio(6), TabelleDateInizio(6), _
         TabelleDateInizio(7), TabelleDateInizio(7), TabelleDateInizio(7), TabelleDateInizio(7), TabelleDateInizio(7), _
         TabelleDateInizio(8), TabelleDateInizio(8), TabelleDateInizio(8), TabelleDateInizio(8), _
         TabelleDateInizio(9), TabelleDateInizio(9), TabelleDateInizio(9), TabelleDateInizio(9), TabelleDateInizio(9), _
         TabelleDateInizio(10), TabelleDateInizio(10), TabelleDateInizio(10), TabelleDateInizio(10), _
         TabelleDateInizio(11), TabelleDateInizio(11), TabelleDateInizio(11), _
         TabelleDateInizio(12), TabelleDateInizio(12), TabelleDateInizio(12)}

        ' Every group's top band ends at 1,000,000,000, which leaves that band open-ended for
        ' practical amounts. In the second and third groups the upper bounds equal the next band's
        ' lower bound instead of sitting one below it.
        Dim ImportiFinali(0 To 56) As Decimal
        ImportiFinali = New Decimal() {7200000, 14000000, 30000000, 60000000, 150000000, 1000000000, _
                                       7200001, 14000001, 30000001, 60000001, 150000001, 1000000000, _
                                       7200001, 14000001, 30000001, 60000001, 150000001, 1000000000, _
                                       15000001, 30000001, 60000001, 135000001, 1000000000, _
                                       20000001, 30000001, 60000001, 135000001, 1000000000, _
                                       20000001, 30000001, 60000001, 135000001, 1000000000, _
                                       10329.15D, 15493.7D, 30987.42D, 69721.69D, 1000000000, _
                                       15000, 29000, 32600, 70000, 1000000000, _
                                       26000, 33500, 100000, 1000000000, _
                                       15000, 28000, 55000, 75000, 1000000000, _
                                       15000, 28000, 50000, 1000000000, _
                                       28000, 50000, 1000000000, _
                                       28000, 50000, 1000000000}

        ' Declared as String, so the numbers are stored as text and converted again when assigned
        ' to the Single column Percentuale.
        Dim AliquoteArr(0 To 56) As String

        AliquoteArr = New String() _
        {10, 22, 27, 34, 41, 46, _
         10, 22, 27, 34, 41, 46, _
         10, 22, 27, 34, 41, 46, _
         18.5, 26.5, 33.5, 39.5, 45.5, _
         18.5, 25.5, 33.5, 39.5, 45.5, _
         18, 24, 32, 39, 45, _
         18, 24, 32, 39, 45, _
         23, 29, 31, 39, 45, _
         23, 33, 39, 43, _
         23, 27, 38, 41, 43, _
         23, 25, 33, 43, _
         23, 35, 43, _
         23, 33, 43}

        ' Each entry equals the tax on all lower bands of its group. In the 2007 group: 15000 at
        ' 23% gives 3450; plus 13000 at 27% gives 6960; plus 27000 at 38% gives 17220; plus 20000
        ' at 41% gives 25420.
        Dim ImposteMassimeTab(0 To 61) As String

        ImposteMassimeTab = New String() _
        {0, 720000, 2304000, 6516000, 16716000, 53616000, _
         0, 720000, 2304000, 6516000, 16716000, 53616000, _
         0, 720000, 2304000, 6516000, 16716000, 53616000, _
         0, 2775000, 6750000, 16800000, 46425000, _
         0, 3700000, 6250000, 16300000, 45925000, _
         0, 3600000, 6000000, 15600000, 44850000, _
         0, 1859, 3099, 8057, 23163, _
         0, 3450, 7510, 8626, 23212, _
         0, 5980, 8455, 34390, _
         0, 3450, 6960, 17220, 25420, _
         0, 3450, 6700, 13960, _
         0, 6440, 14140R, _
         0, 6440, 13700}

        ' Writes the 13 start dates once each, in ascending order.
        For Each DataI As Date In TabelleDateInizio
            Dim DRigaAliq As DataRow = TabDateIrpef.NewRow
            DRigaAliq.Item("DataInizio") = DataI
            TabDateIrpef.Rows.Add(DRigaAliq)
        Next

        ' The loop length comes from Importi, so all five arrays must have the same 62 entries in
        ' the same band order. A shorter array throws IndexOutOfRangeException, and extra entries
        ' are silently ignored.
        For N As Integer = 0 To Importi.Count - 1
            Dim DRiga As DataRow = TabAliquoteIrpef.NewRow
            DRiga.Item("DataInizio") = TabelleDateIniziali(N)
            DRiga.Item("ImportoIniziale") = Importi(N)
            DRiga.Item("ImportoFinale") = ImportiFinali(N)
            DRiga.Item("Percentuale") = AliquoteArr(N)
            DRiga.Item("ImpostaMassima") = ImposteMassimeTab(N)
            TabAliquoteIrpef.Rows.Add(DRiga)
        Next
    End Sub
    ''' <summary>
    ''' Loads pensioner deduction bands for three periods (2007–2009, 2010–2021, 2022 on) with 2, 4
    ''' and 5 bands, 11 rows in total.
    ''' </summary>
    Private Sub CaricaDetrazioniPensionato()
        Dim TabelleDateInizio As Date()
        Dim TabelleDateFine As Date()
        Dim TabelleDateIniziali As Date()
        Dim TabelleDateFinali As Date()

        TabelleDateInizio = {#1/1/2007#, #1/1/2010#, #1/1/2022#}
        ' 1/1/3000 serves as the end date of the latest period so that it has no practical end.
        TabelleDateFine = New Date() {#12/31/2009#, #12/31/2021#, #1/1/3000#}

        ' The start and end date arrays must repeat each period's date exactly as many times as
        ' that period has bands: 2, 4 and 5.
        TabelleDateIniziali = New Date() _
        {TabelleDateInizio(0), TabelleDateInizio(0), _
         TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), _
         TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2), TabelleDateInizio(2)}

        TabelleDateFinali = New Date() _
        {TabelleDateFine(0), TabelleDateFine(0), _
         TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), _
         TabelleDateFine(2), TabelleDateFine(2), TabelleDateFine(2), TabelleDateFine(2), TabelleDateFine(2)}

        Dim Importi(0 To 10) As Decimal
        Dim ImportiFinali(0 To 10) As Decimal
        Dim Detrazione(0 To 10) As Decimal
        Dim DetrazioneMin(0 To 10) As Decimal

        ' Here a band's upper bound equals the next band's lower bound. An amount of exactly 7500
        ' therefore matches the range of both the first and the second row of its period, and any
        ' range lookup has to decide which row owns the boundary.
        Importi = New Decimal() {0, 7500, 0, 7500, 15000, 55000, 0, 3100, 8500, 28000, 50000}
        ImportiFinali = New Decimal() {7500, 55000, 7500, 15000, 55000, 1000000, 3100, 8500, 28000, 50000, 1000000}
        Detrazione = New Decimal() {1725, 1725, 9, 470, 0, 0, 0, 1955, 1255, 700, 0}
        DetrazioneMin = New Decimal() {0, 0, 1725, 1255, 1255, 0, 713, 713, 700, 700, 0}

        ' One row per period start, three in all.
        For Each DataI As Date In TabelleDateInizio
            Dim DRigaDasc As DataRow = TabDateDetrazioniLavoroPensionato.NewRow
            DRigaDasc.Item("DataInizio") = DataI
            TabDateDetrazioniLavoroPensionato.Rows.Add(DRigaDasc)
        Next

        ' Same parallel-array rule as the tax bands, with 11 entries in each of the six arrays.
        For N As Integer = 0 To Importi.Count - 1
            Dim DRiga As DataRow = TabDetrazioniLavoroPensionato.NewRow
            DRiga.Item("DataInizio") = TabelleDateIniziali(N)
            DRiga.Item("DataFine") = TabelleDateFinali(N)
            DRiga.Item("ImportoIniziale") = Importi(N)
            DRiga.Item("ImportoFinale") = ImportiFinali(N)
            DRiga.Item("ImportoDetrazione") = Detrazione(N)
            DRiga.Item("DetrazioneMinima") = DetrazioneMin(N)
            TabDetrazioniLavoroPensionato.Rows.Add(DRiga)
        Next
    End Sub
    ''' <summary>
    ''' Loads employee deduction bands for 2007–2021 (5 bands) and from 2022 (4 bands), with the top
    ''' band of each period ending at 10,000,000.
    ''' </summary>
    Private Sub CaricaDetrazioniDipendente()
        Dim TabelleDateInizio As Date()
        Dim TabelleDateFine As Date()
        Dim TabelleDateIniziali As Date()
        Dim TabelleDateFinali As Date()

        TabelleDateInizio = {#1/1/2007#, #1/1/2022#}
        TabelleDateFine = New Date() {#12/31/2021#, #1/1/3000#}

        TabelleDateIniziali = New Date() _
        {TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), _
         TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1)}

        TabelleDateFinali = New Date() _
        {TabelleDateFine(0), TabelleDateFine(0), TabelleDateFine(0), TabelleDateFine(0), TabelleDateFine(0), _
         TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1)}

        Dim Importi(0 To 8) As Decimal
        Dim ImportiFinali(0 To 8) As Decimal
        Dim Detrazione(0 To 8) As Decimal
        Dim DetrazioneMin(0 To 8) As Decimal

        ' Example: an amount of 20000 with a date from 2022 on falls only in the row from 15000 to
        ' 28000 of the second period, giving ImportoDetrazione 1190 and DetrazioneMinima 0.
        Importi = New Decimal() {0, 3000, 8000, 15000, 55000, 0, 15000, 28000, 50000}
        ImportiFinali = New Decimal() {3000, 8000, 15000, 55000, 10000000, 15000, 28000, 50000, 10000000}
        Detrazione = New Decimal() {0, 1840, 1338, 1338, 0, 1880, 1190, 1910, 0}
        DetrazioneMin = New Decimal() {690, 690, 0, 0, 0, 690, 0, 0, 0}

        ' Two rows, one per period start.
        For Each DataI As Date In TabelleDateInizio
            Dim DRigaDask As DataRow = TabDateDetrazioniLavoroDipendente.NewRow
            DRigaDask.Item("DataInizio") = DataI
            TabDateDetrazioniLavoroDipendente.Rows.Add(DRigaDask)
        Next

        ' Nine entries per array. Adding a band means inserting a value at the same position in
        ' all six arrays.
        For N As Integer = 0 To Importi.Count - 1
            Dim DRiga As DataRow = TabDetrazioniLavoroDipendente.NewRow
            DRiga.Item("DataInizio") = TabelleDateIniziali(N)
            DRiga.Item("DataFine") = TabelleDateFinali(N)
            DRiga.Item("ImportoIniziale") = Importi(N)
            DRiga.Item("ImportoFinale") = ImportiFinali(N)
            DRiga.Item("ImportoDetrazione") = Detrazione(N)
            DRiga.Item("DetrazioneMinima") = DetrazioneMin(N)
            TabDetrazioniLavoroDipendente.Rows.Add(DRiga)
        Next
    End Sub
    ''' <summary>
    ''' Loads spouse deduction bands for 2004–2006 (4 bands with cent-level bounds) and from 2007 to
    ''' 31 December 3000 (10 bands with whole-number bounds), 14 rows in total.
    ''' </summary>
    Private Sub CaricaDetrazioniConiuge()
        Dim TabelleDateInizio As Date()
        Dim TabelleDateFine As Date()
        Dim TabelleDateIniziali As Date()
        Dim TabelleDateFinali As Date()

        TabelleDateInizio = {#1/1/2004#, #1/1/2007#}
        TabelleDateFine = New Date() {#12/31/2006#, #12/31/3000#}

        TabelleDateIniziali = New Date() _
        {TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), TabelleDateInizio(0), _
         TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), _
         TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1), TabelleDateInizio(1)}

        TabelleDateFinali = New Date() _
        {TabelleDateFine(0), TabelleDateFine(0), TabelleDateFine(0), TabelleDateFine(0), _
         TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), _
         TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1), TabelleDateFine(1)}

        Dim Importi(0 To 13) As Decimal
        Dim ImportiFinali(0 To 13) As Decimal
        Dim Detrazione(0 To 13) As Decimal
        Dim DetrazioneMin(0 To 13) As Decimal

        ' In the first period the gap between bands is 0.01; in the second it is 1. An amount such
        ' as 15000.50 lies between the row ending at 15000 and the row starting at 15001, so it
        ' falls inside no row's range.
        Importi = New Decimal() {0, 15493.72D, 30987.42D, 51645.7D, 0, _
                                 15001, 29001, 29201, 34701, 35001, 35101, 35201, 40001, 80001}
        ImportiFinali = New Decimal() {15493.71D, 30987.41D, 51645.69D, 10000000, _
                                       15000, 29000, 29200, 34700, 35000, 35100, 35200, 40000, 80000, 100000000}
        Detrazione = New Decimal() {546.18D, 496.6D, 459.42D, 422.23D, _
                                    110, 0, 0, 0, 0, 0, 0, 0, 690, 0}
        ' The row from 40001 to 80000 stores -1 in DetrazioneMinima, the only negative value in
        ' any of these tables, so code reading this column cannot assume it is zero or more.
        DetrazioneMin = New Decimal() {0, 0, 0, 0, _
                        800, 690, 700, 710, 720, 710, 700, 690, -1, 0}

        ' Two rows, one per period start.
        For Each DataI As Date In TabelleDateInizio
            Dim DRiga As DataRow = TabDateDetrazioniConiuge.NewRow
            DRiga.Item("DataInizio") = DataI
            TabDateDetrazioniConiuge.Rows.Add(DRiga)
        Next

        ' Fourteen entries per array, in the same band order across all six arrays.
        For N As Integer = 0 To Importi.Count - 1
            Dim DRiga As DataRow = TabDetrazioniConiuge.NewRow
            DRiga.Item("DataInizio") = TabelleDateIniziali(N)
            DRiga.Item("DataFine") = TabelleDateFinali(N)
            DRiga.Item("ImportoIniziale") = Importi(N)
            DRiga.Item("ImportoFinale") = ImportiFinali(N)
            DRiga.Item("ImportoDetrazione") = Detrazione(N)
            DRiga.Item("DetrazioneMinima") = DetrazioneMin(N)
            TabDetrazioniConiuge.Rows.Add(DRiga)
        Next
    End Sub
End Class
