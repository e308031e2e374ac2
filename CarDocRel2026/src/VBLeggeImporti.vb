' Looks up pay amounts for a job code (mansione) and a date, and computes monthly tax deductions.
' The Abak functions map the mansione to a salary level through LivelloStipendio and filter a
' table in VbAvvioCarriera.DsStipendi by year, level and start date. They then take the last
' matching row in start-date order as the amount in force, and several of them return 0 outside
' fixed date windows. CalcolaImpScattiStip fills DsCalcoliRuolo.ImportiScattiStip, which
' ImpScattiStip later reads. The two deduction functions load range tables through the CnArcIrpef
' OleDb connection and read family counts from C_Anagrafe.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Module VBLeggeImporti

    'i codici dell'anagrafe salvati nel trattamento provvisorio
    Friend Const Ausil = 1      'Ds
    Friend Const AssAm = 2      'AA
    Friend Const RespAm = 3     'Resp
    Friend Const Mater = 4      'Doc.Materna
    Friend Const Eleme = 5      'Doc.Eleme
    Friend Const Diplo = 6      'Ins. tecnico pratico
    Friend Const Media = 7      'Doc.Media
    Friend Const Secon = 8      'Doc.Secon
    Friend Const Conse = 9      'Dir. Conservatorio
    Friend Const Diret = 10      'Direttore Amm.centrale
    Friend Const Presi = 11      'Presidente
    Friend Const DSGA = 12      'DSGA
    Friend Const DirigSco = 13     'Dirigente Scol.gen.
    Friend Const AltraAmm = 14     'Dipendente di altra am.
    Friend Const EnteLoc = 16     'Ente Locale
    Friend Const AssTe = 17    'Assist.Tecnico
    Friend Const GuardaRob = 18    'Guardaroba
    Friend Const AiutCuoco = 19    'Aiut.cuoco
    Friend Const Inferm = 20    'Infermiere
    Friend Const Cuoc = 21    'Cuoca
    ''' <summary>
    ''' RelEle and RelMed reuse 26 and 25, the same values as DocRelELe and DocRelMat below, so a
    ''' Select Case on either name matches the same value.
    ''' </summary>
    Friend Const RelEle = 26   'Doc.di Releg.Eleme
    Friend Const RelMed = 25   'Doc.di Releg. Media
    Friend Const ColServ = 23  'Collab.Scolas

    Friend Const CoordAm = 24    'Coordinatore Amm.vo inassenza del drettore 

    'codici per il calcolo
    Friend Const DocRelMat = 25    'Rel. Materna
    Friend Const DocRelELe = 26     'Rel. Eleme
    Friend Const DocRelMed = 27      'Rel. media
    Friend Const DocRelSup = 28     'Rel. Superiori
    Friend Const DocRel_Med_Sup = 29  'Rel.Media e Superiree

    ''' <summary>
    ''' Returns the per-mansione base value multiplied by Conta. For example, Media with Conta 3
    ''' gives 48000 * 3 = 144000; unlisted mansioni give 0.
    ''' </summary>
    Public Function AbakImpAumentiFunz(ByVal DataCalcolo As Date, ByVal Mansione As Integer,
                                ByVal Conta As Byte) As Decimal
        'Purpose: Ricerca l'imp. al quale dare l'aumento dell'1% previsto
        '         dall'art. 38 del co.6 del ccnl. 3.11.1994
        'Inputs:  DataCalcolo Date Data  in cui calcolare gli importi
        '         Mansione    Integer  Mensione del dipendente
        '         conta       Byte  Numero di volte che ha avuto l'acumento
        'Outputs: Importo

        Dim ValoreTroncato As Long

        'se la data di inizio del contatore è successivo all'anno 1995 il calcolo è errato
        'va ricalcolato in modo manuale l'arretrato
        If DataCalcolo > #12/31/1995# Then
            ' Dates after 31/12/1995 are outside this calculation and yield 0, as the comment
            ' above says.
            Return 0
        End If

        ' Zero increments mean no amount at all, so the table lookup is skipped.
        If Conta = 0 Then
            Return 0
        End If
        ' DocRelELe equals RelEle (26), so both fall into the Mater/Eleme branch; RelMed (25) is
        ' grouped with Secon here.
        Select Case Mansione
            Case Ausil               'Ds
                ValoreTroncato = 12000
            Case AssAm, AssTe
                ValoreTroncato = 24000
            Case RespAm         'Resp
                ValoreTroncato = 36000
            Case Mater, Eleme, DocRelELe      'Mater,Eleme
                ValoreTroncato = 36000
            Case Diplo        'Diplo
                ValoreTroncato = 36000
            Case Media       'Media
                ValoreTroncato = 48000
            Case Secon, RelMed
                ValoreTroncato = 48000
            Case Conse        'Conseratorio
                ValoreTroncato = 60000
            Case Diret, Presi 'Direttori e Presidi
                ValoreTroncato = 132000
            Case Else
                ValoreTroncato = 0
        End Select
        ' Long times Byte stays a whole number; the maximum is 132000 * 255, which fits in a Long.
        Return ValoreTroncato * Conta
    End Function
    ''' <summary>
    ''' Returns a fixed amount per mansione and does not scale it by Conta. The chiamante argument
    ''' is not read. Dates after 31/12/1995 give 0.
    ''' </summary>
    Public Function AbakImpAumentiStip(ByVal DataCalcolo As Date, ByVal Mansione As Integer,
                                ByVal Conta As Byte, chiamante As Integer) As Decimal
        'Purpose: Ricerca l'imp. al quale dare l'aumento dell'1% previsto
        '         delll'art. 38 co. 5 e co. 6 del ccnl. 3.11.1994
        'Inputs:  DataCalcolo Date Data  in cui calcolare gli importi
        '         Mansione    Integer  Mensione del dipendente
        '         conta       Byte  Numerodi volte che ha avuto l'acumento
        'Outputs: Importo
        Dim ImpAumento As Decimal
        Dim TipoAumento As String

        'se la data di inizio del contatore è successivo all'anno 1995 il calcolo è errato
        'va ricalcolato in modo manuale l'arretrato
        If DataCalcolo > #12/31/1995# Then
            Return 0
        End If

        ' There is no Case Else, so a mansione not listed leaves ImpAumento at its default 0.
        Select Case Mansione
            Case Ausil               'Ds
                ImpAumento = 216000
            Case AssAm, AssTe               'AA
                ImpAumento = 264000
            Case RespAm         'Resp
                ImpAumento = 324000

                'VBNuovo termine per il Calcolo: Docenti con Compiti  18=solo primo calcolo 28 In paga
            Case Mater, Eleme, DocRelMat, DocRelELe                              'Mater,Eleme
                ImpAumento = 324000
            Case Diplo        'Diplo
                ImpAumento = 324000

            Case Media         'Media
                ImpAumento = 324000
            Case Secon, DocRelMed, DocRelSup        'docenti secondarion 2 grado
                ImpAumento = 384000
            Case Conse        'Conseratorio
                ImpAumento = 528000
            Case Diret, Presi, DirigSco 'Direttori e Presidi
                ImpAumento = 600000
        End Select
        Return ImpAumento
    End Function
    ''' <summary>
    ''' Returns the fixed amount to merge into pay. The DSGA rule is checked first and takes
    ''' precedence over the date window. Otherwise DirigSco and AltraAmm get 0, and everyone else
    ''' gets 240000 only from 19/9/1992 to 31/12/1995 inclusive.
    ''' </summary>
    Public Function AbakImportiFissi(ByVal Mansione As Integer,
                              ByVal DataCalcolo As Date) As Decimal
        'Purpose: Ricerca l'imp. fisso da conglobare
        'Inputs:  Mansione
        '         DataCalcolo
        'Outputs: Importo

        'introdotto il 19/11/02

        If Mansione = DSGA And DataCalcolo >= DateSerial(2002, 12, 31) Then
            ' For example, DSGA on 1/1/2003 returns 647.79, while DSGA on 1/1/1994 falls through
            ' and gets 240000 from the date window.
            Return 647.79
        End If
        Select Case Mansione
            Case DirigSco, AltraAmm
                Return 0
        End Select

        Select Case DataCalcolo
            ' A Date range in Select Case includes both ends, so 19/9/1992 and 31/12/1995 both
            ' return 240000.
            Case DateSerial(1992, 9, 19) To #12/31/1995#   '<--19/9/92
                Return 240000
            Case Else
                Return 0
        End Select

    End Function
    ''' <summary>
    ''' Finds the compenso aggiuntivo for the salary level of Mansione from the CompensoAggiuntivo
    ''' table. Dates before 1/7/1999 and DirigSco return 0. AnnoRif is not read in the body; Classe
    ''' is the upper bound on the anno column.
    ''' </summary>
    Public Function AbakImpCompAggiuntivo(ByVal DataCalcolo As Date, ByVal Classe As Integer,
                                          ByVal Mansione As Integer, Optional AnnoRif As Integer = -1) As Decimal
        '
        'Purpose: Ricerca l'imp. del Compenso Aggiuntizo
        'Inputs: DataCalcolo
        '        anno
        '        Mansione
        '        CcRal
        'Outputs: Importo
        'Modificato 28/04/2007 parametro annoRif
        '        se -1 non tiene conto dell'anno dei stipendio
        'se differente da -1 prende per buono l'anno inviato
        'Ricerca lo stipendio da applicare alla data di calcolo
        On Error GoTo Errore

        Dim Livello As Byte
        Dim Filter As String

        'il compenso aggiuntivo è valido dal'1/7/1999
        If DataCalcolo < #7/1/1999# Then
            Return 0
        End If

        If Mansione = DirigSco Then Return 0
        Livello = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(Mansione)

        ' DataTable expressions need # dates in month/day/year form, so the invariant culture
        ' keeps the filter independent of the machine's locale.
        Filter = "anno <= " &
                Classe & " and livello =" &
            Livello & " and datainizio <=#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        Dim sort As String = "DataInizio ASC"

        Dim ris() As DataRow = VbAvvioCarriera.DsStipendi.Tables("CompensoAggiuntivo").Select(Filter, sort)

        If ris.Length > 0 Then
            ' With rows sorted by DataInizio ascending, Last is the latest row that started on or
            ' before DataCalcolo, among all rows with anno up to Classe.
            Return ris.Last.Item("Importo")
        Else
            Return 0

        End If

        Exit Function
Errore:
        VBGenerali.ShowError()

        Resume Next

    End Function

    ''' <summary>
    ''' Returns the yearly amount (monthly Importo times 12) from VacaAumenti. It also returns
    ''' through TipoAumento a display label for the row's kind. A row with an unknown TipoAumento
    ''' code returns 0 and an empty label.
    ''' </summary>
    Public Function AbakVacanzAumento(ByVal DataCalcolo As Date, ByVal Classe As Integer,
                                          ByVal Mansione As Integer, ByRef TipoAumento As String) As Decimal
        '
        'Purpose: Ricerca l'imp. del Compenso Aggiuntizo
        'Inputs: DataCalcolo
        '        anno
        '        Mansione
        '        CcRal
        'Outputs: Importo
        On Error GoTo Errore

        Dim Livello As Byte
        Dim Filter As String
        Dim Tipo As String
        Dim Data As Date

        'Ricerca lo stipendio da applicare alla data di calcolo

        Livello = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(Mansione)

        ' Before 1/9/1995 and from 1/7/2008 onward, only rows with anno <= 0 can match, whatever
        ' class was passed.
        If DataCalcolo < DateSerial(1995, 9, 1) Then
            Classe = 0
        End If

        If DataCalcolo >= DateSerial(2008, 7, 1) Then
            Classe = 0
        End If
        ' Unlike the other lookups, this one also requires datatermine to be after DataCalcolo, so
        ' only a period that is open on that day matches.
        Filter = "anno <= " & Classe & " and livello = " & Livello &
            " and datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and datatermine >#" &
                                            DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        ' No sort is given, so Last is the last match in the order DataTable.Select returns
        ' without a sort expression.
        Dim ris() As DataRow = VbAvvioCarriera.DsStipendi.Tables("VacaAumenti").Select(Filter)

        If ris.Length > 0 Then
            Data = ris.Last.Item("dataInizio")
            Tipo = ris.Last.Item("TipoAumento")
            ' The result is assigned to the function name rather than returned, so the Select Case
            ' below can still override it with Return 0. For example, Importo 15 gives 180.
            AbakVacanzAumento = ris.Last.Item("Importo") * 12

            Select Case Tipo
                Case "Au"
                    TipoAumento = "Aumento"
                Case "Va"
                    TipoAumento = "Vacanza Contr."
                Case "AuNo"
                    TipoAumento = ""

                Case Else
                    TipoAumento = ""
                    Return 0
            End Select
        Else
            ' No matching period: a status-bar message is shown, and both outputs are cleared.
            VBGenerali.MsgBar("Nessuna data trovata in compenso aggiuntivo", 0)

            AbakVacanzAumento = 0
            TipoAumento = ""
        End If

        Exit Function
Errore:
        VBGenerali.ShowError()

        Resume Next

    End Function
    ''' <summary>
    ''' Returns the yearly contingenza (monthly Importo times 12) for the salary level of
    ''' CodiceMansione. Stato is 1 for DirigSco from 1/1/2002 and -1 when the level is not positive.
    ''' In every other case Stato keeps the value the caller passed.
    ''' </summary>
    Public Function AbakImpContingenza(ByVal CodiceMansione As Integer,
                                       ByVal DataCalcolo As Date, Optional ByRef Stato As Integer = 0) As Decimal

        Dim ClasseSg As Integer

        Dim Livello As Integer
        Dim Classe As Integer
        Dim Filter As String
        ' ricerca il livello
        ClasseSg = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(CodiceMansione)

        ' cerca l'imp.
        If CodiceMansione = DirigSco And DataCalcolo >= DateSerial(2002, 1, 1) Then
            Stato = 1
            Return 0
        End If

        'Semaforo: controllo variabili passate in input
        If ClasseSg <= 0 Then
            Stato = -1
            Return 0
        End If

        ' Contingenza rows are looked up only with anno = 0, not by seniority class.
        Classe = 0 'anno di ricerca

        ' cerca l'importo della contingenza
        Filter = "anno = " & Classe & " and livello =" & ClasseSg &
                " and datainizio <=#" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

        Dim dw As New DataView(VbAvvioCarriera.DsStipendi.Tables("Contingenza"))
        dw.RowFilter = Filter

        ' The view is sorted by DataInizio after filtering, so the item at Count - 1 is the latest
        ' row starting on or before DataCalcolo.
        If dw.Count > 0 Then
            dw.Sort = "DataInizio"
            Dim Conta As Integer = dw.Count
            Dim importo As Decimal
            importo = dw.Item(Conta - 1).Item("Importo") * 12
            Return importo
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Returns the Stipendi amount for an exact anno and the salary level of CodiceMansione. The
    ''' amount is taken from the latest row starting on or before DataCalcolo.
    ''' </summary>
    Public Function AbakImpStipendi(ByVal Anno As Integer, ByVal CodiceMansione As Integer,
                                    ByVal DataCalcolo As Date) As Decimal
        On Error GoTo Errore

        Dim Livello As Integer
        Dim Filter As String
        Dim sort As String
        Dim Ris() As DataRow

        ' Anno + 1 <= 0 rejects Anno of -1 or less; Anno 0 is a valid lookup.
        If Anno + 1 <= 0 Then

            VBGenerali.MsgBar("Errore nella ricerca degli stipendi", 0)
            Return 0
        End If

        'stipendi non presenti dopo il 31 dicembre del 2001

        If CodiceMansione = DirigSco And DataCalcolo > #12/31/2001# Then
            VBGenerali.MsgBar("Stipendi dirgenti non presenti", 0)
            Return 0
        End If

        ' ricerca il livello
        Livello = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(CodiceMansione)

        Filter = "anno = " & Anno & " and livello =" &
                    Livello & " and datainizio <=#" &
                    DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        sort = "DataInizio ASC"
        ' Sorting by DataInizio ascending makes Last the row in force at DataCalcolo.
        Ris = VbAvvioCarriera.DsStipendi.Tables("Stipendi").Select(Filter, sort)
        If Ris.Length > 0 Then
            Return Ris.Last.Item("Importo")
        Else
            Return 0
        End If

        Exit Function
Errore:
        VBGenerali.ShowError()

        Resume Next

    End Function

    'mod2 06/04/2010
    'cambio la ricerca degli stipendi
    Public Function AbakImpFunzione(ByVal Anno As Integer,
                                    ByVal CodiceMansione As Integer,
                                    ByVal DataCalcolo As Date) As Decimal
        ' Returns the Funzione table amount for an exact anno and level. It only answers for dates
        ' from 1/1/1989 to 31/12/1995 and for Anno of 0 or more; anything else returns 0.
        On Error GoTo Errore

        Dim Livello As Integer
        Dim Filter As String
        Dim sort As String
        Dim Ris() As DataRow


        If Anno + 1 <= 0 Then

            Return 0
        End If

        'gli stipendi non sono validi dopo il 31/12/1995
        If DataCalcolo > #12/31/1995# Then
            Return 0
        End If

        'controllo gli stipendi validi per i ricercatori (dalla 1/1/1989)
        If DataCalcolo < DateSerial(1989, 1, 1) Then
            ' Together with the check above, the valid window is 1/1/1989 to 31/12/1995 inclusive.
            Return 0
        End If

        ' ricerca il livello
        Livello = VbLeggeDatiMansioneNominaMotivazione.LivelloStipendio(CodiceMansione)

        ' Same filter shape as AbakImpStipendi, but it reads the Funzione table.
        Filter = "anno = " & Anno & " and livello =" &
                    Livello & " and datainizio <=#" &
                    DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"

        sort = "DataInizio ASC"
        Ris = VbAvvioCarriera.DsStipendi.Tables("Funzione").Select(Filter, sort)
        If Ris.Length > 0 Then
            Return Ris.Last.Item("Importo")
        Else
            Return 0
        End If

        Exit Function
' This handler has no Resume, so after the error is shown the function ends and returns 0.
Errore:
        VBGenerali.ShowError()


    End Function

    ''' <summary>
    ''' Reads the scatti amount in force on DataCurrente from ImportiScattiStip, which
    ''' CalcolaImpScattiStip must have filled; an empty table gives 0.
    ''' </summary>
    Friend Function ImpScattiStip(ByVal DataCorrente As Date) As Decimal
        Dim ricerca() As DataRow

        Try
            ' No sort is given, so Last is the last match in the table's row order, which follows
            ' the order CalcolaImpScattiStip added the rows.
            ricerca = VbAvvioCarriera.DsCalcoliRuolo.ImportiScattiStip.Select("DataCorrente <= #" & DataCorrente.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")

            If ricerca.Length = 0 Then
                Return 0
            Else
                Return ricerca.Last.Item("ImportoScattoStip")
            End If
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Cerca Importo Scatti", "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies AdPersonam amounts from ImportiAdPersonam_Carriera into RiepilogoStipendi_Carriera
    ''' rows by date interval. The Tabelladati argument is not read. It returns False when there are
    ''' no source rows or an error occurs.
    ''' </summary>
    Friend Function InserisciAdPersonam(ByVal Tabelladati As DataTable) As Boolean
        Dim ImportiAdPers As DataView
        Dim inizio As Date
        Dim fine As Date
        Dim coAdPersonam As Integer
        ' With no source rows there is nothing to copy, so the caller gets False before any view
        ' is built.
        If VbAvvioCarriera.DsCalcoliRuolo.ImportiAdPersonam_Carriera.Rows.Count <= 0 Then
            Return False
        End If
        Try
            ImportiAdPers = New DataView(VbAvvioCarriera.DsCalcoliRuolo.ImportiAdPersonam_Carriera)
            ' Each row is paired with the next one, which gives the interval from row i
            ' (inclusive) to row i + 1 (exclusive). For this reason the last row never opens an
            ' interval, and a single row copies nothing but still returns True.
            For i = 0 To ImportiAdPers.Count - 2
                inizio = ImportiAdPers(i).Item("DataCorrente")
                fine = ImportiAdPers(i + 1).Item("DataCorrente")
                coAdPersonam = ImportiAdPers(i).Item("CodiceMotivazione")
                ' Only rows with CodiceMotivazione 43 carry their AdPersonam into the interval;
                ' other rows just act as the end of the previous interval.
                If coAdPersonam = 43 Then
                    Dim Filtro As String = "DataCorrente >= #" & inizio.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) &
                          "#  and DataCorrente < #" & fine.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                    ' For example, source rows dated 1/1/2000 (code 43) and 1/1/2001 stamp every
                    ' summary row dated in 2000 with the first row's AdPersonam.
                    Dim ricercaImporto() As DataRow = VbAvvioCarriera.DsCalcoliRuolo.RiepilogoStipendi_Carriera.Select(Filtro)
                    For Each rigaImporto As DataRow In ricercaImporto
                        rigaImporto.Item("AdPersonam") = ImportiAdPers(i).Item("AdPersonam")
                    Next
                End If

            Next
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Cerca Importi AdPersonam", "")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Computes monthly deductions (yearly table amount / 12) for income band ImportoCor at
    ''' DataCalcolo and writes them to the ByRef outputs. It returns False if loading fails or the
    ''' lavoro, moglie or figli date lists are empty.
    ''' </summary>
    Friend Function ImpDetrazioni(ByVal DataCalcolo As Date, ByVal ImportoCor As Long,
                                    ByRef DetMoglie As Single, ByRef DetFigli As Single,
                                    ByRef DetFam As Single, ByRef DetLav As Single) As Boolean

        'Purpose: ricerca i parametri ipef adatto all'imp. pass.
        'Inputs: DataCalcolo - data alla quale calcolare gli importi
        '        ImportoCor - importo  al quale assegnare le detrazioni

        'Outputs: ImpDetrazioni     - detrazioni calcolate
        Dim ValoreCorrente As Decimal
        Dim NumeroConiuge As Integer
        Dim NumeroFigli As Integer

        ValoreCorrente = ImportoCor
        Dim ImpCorrente As Decimal = ValoreCorrente

        Dim Ds As New DataSet
        Dim Query As String
        Query = "SELECT  *  From DetrazioniLavoro  " &
                " ORDER BY Datainizio,ImportoFinale"

        ' Each deduction table is read twice: full rows ordered by Datainizio and ImportoFinale,
        ' and the distinct start dates that are used only to check that data exists.
        Dim Cmd As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim daLav As New OleDbDataAdapter(Cmd)

        Query = "SELECT DISTINCT Datainizio From detrazionilavoro  " &
                " ORDER BY Datainizio"

        Dim Cmd3 As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateLav As New OleDbDataAdapter(Cmd3)

        Query = "SELECT  *  From DetrazioniMoglie  " &
                " ORDER BY Datainizio,ImportoFinale"

        Dim Cmd1 As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaMoglie As New OleDbDataAdapter(Cmd1)

        Query = "SELECT DISTINCT Datainizio From Detrazionimoglie  " &
                           " ORDER BY Datainizio"

        Dim Cmd4 As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateMoglie As New OleDbDataAdapter(Cmd4)

        Query = "SELECT  *  From DetrazioniFigli  " &
                " ORDER BY Datainizio,ImportoFinale"

        Dim Cmd2 As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaFigli As New OleDbDataAdapter(Cmd2)

        Query = "SELECT DISTINCT Datainizio From Detrazionifigli  " &
                " ORDER BY Datainizio"

        Dim Cmd5 As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateFiglio As New OleDbDataAdapter(Cmd5)

        Query = "SELECT  *  From Detrazionialtrifamiliari  " &
                " ORDER BY Datainizio,ImportoFinale"

        Dim CmdAltriF As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaAltriFam As New OleDbDataAdapter(CmdAltriF)
        Query = "SELECT DISTINCT Datainizio From Detrazionialtrifamiliari  " &
                " ORDER BY Datainizio"

        Dim CmdDateAltriF As New OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateAltriF As New OleDbDataAdapter(CmdDateAltriF)
        Try
            ' The shared connection is opened only for the fills and closed in Finally, whether
            ' the fills succeed or fail.
            VbAvvioCarriera.CnArcIrpef.Open()
            daLav.Fill(Ds, "DetrazioniLav")
            DaDateLav.Fill(Ds, "DateDetrazioniLav")
            DaMoglie.Fill(Ds, "DetrazioniMoglie")
            DaDateMoglie.Fill(Ds, "DateDetrazioniMoglie")
            DaFigli.Fill(Ds, "DetrazioniFigli")
            DaDateFiglio.Fill(Ds, "DateDetrazioniFigli")
            DaAltriFam.Fill(Ds, "DetrazioniAltriFam")
            DaDateAltriF.Fill(Ds, "DateDetrazioniAltriFam")

        Catch ex As Exception
            Return False
        Finally
            VbAvvioCarriera.CnArcIrpef.Close()
        End Try

        ' Only the lavoro, moglie and figli date lists are required; altri familiari is optional
        ' and checked below.
        If Ds.Tables("DateDetrazioniLav").Rows.Count = 0 Or Ds.Tables("DateDetrazioniMoglie").Rows.Count = 0 Then
            Return False
        ElseIf Ds.Tables("DateDetrazioniFigli").Rows.Count = 0 Then
            Return False
        End If

        Dim Giorno As Integer
        Giorno = DataCalcolo.Day

        Dim Filter As String
        Dim Ris() As DataRow
        Dim RisMoglie() As DataRow
        Dim RisFigli() As DataRow
        Dim ImpMoglie, ImpFiglio As Decimal
        Dim ImportoMin As Decimal

        ' A band matches when ImportoIniziale <= ImpCorrente < ImportoFinale and its Datainizio is
        ' not after DataCalcolo.
        Filter = "Datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and  ImportoFinale > " & ImpCorrente &
                " and  ImportoIniziale <= " & ImpCorrente & ""

        Ris = Ds.Tables("DetrazioniLav").Select(Filter)
        ' No sort is given, so Last depends on the ORDER BY Datainizio, ImportoFinale load order
        ' and picks the band with the latest start. If nothing matches, Last raises an exception,
        ' which this method does not catch.
        DetLav = Ris.Last.Item("importodetrazione") / 12

        RisMoglie = Ds.Tables("DetrazioniMoglie").Select(Filter)
        ImpMoglie = RisMoglie.Last.Item("detrazionemoglie")

        RisFigli = Ds.Tables("DetrazioniFigli").Select(Filter)
        ImpFiglio = RisFigli.Last.Item("detrazionefiglio")

        ' DetFam is set only when the altri familiari table has rows; otherwise it keeps the
        ' caller's value.
        If Ds.Tables("DetrazioniAltriFam").Rows.Count > 0 Then
            Dim RisAltriFam() As DataRow
            RisAltriFam = Ds.Tables("DetrazioniAltriFam").Select(Filter)
            Dim ImpFam As Single
            ImpFam = RisAltriFam.Last.Item("importodetrazione")
            Dim Numerofam As Integer
            Numerofam = VbAvvioCarriera.C_Anagrafe.NumeroAltriFam
            DetFam = Numerofam * ImpFam / 12
        End If

        'DATI DEL CONIUGE
        NumeroConiuge = VbAvvioCarriera.C_Anagrafe.DatoConiuge
        NumeroFigli = VbAvvioCarriera.C_Anagrafe.NumeroFigliMag3

        ' DatoConiuge 0 gives the full spouse deduction; 1 and 2 give none, and 2 moves the spouse
        ' amount to the first child.
        If NumeroConiuge = 0 Then
            DetMoglie = ImpMoglie / 12
        ElseIf NumeroConiuge = 1 Then
            DetMoglie = 0
            If DataCalcolo > #1/1/2002# Then
                ' The Double result is stored in an Integer with banker's rounding, so 3 children
                ' become 2 and 1 child becomes 0.
                NumeroFigli = NumeroFigli / 2
            End If
        ElseIf NumeroConiuge = 2 Then
            DetMoglie = 0
            If NumeroFigli > 0 Then
                ' The first child takes the spouse amount. For example, 3 children before 2002
                ' give ImpMoglie / 12 plus (3 - 1) * 2 = 4 child shares.
                DetFigli = ImpMoglie / 12

                If DataCalcolo < #1/1/2002# Then
                    NumeroFigli = (NumeroFigli - 1) * 2
                Else
                    NumeroFigli = NumeroFigli - 1
                End If
            End If
        End If

        ' DetFigli is added to, not reset, so any value the caller passed in is part of the
        ' result.
        DetFigli = DetFigli + (NumeroFigli * ImpFiglio) / 12

        Return True
    End Function


    ''' <summary>
    ''' Computes monthly deductions with band interpolation. It reads the pension table when
    ''' TipoLavoro is "Pensione" and the employment table otherwise. Outputs are written only when a
    ''' matching band exists; otherwise they keep the caller's values.
    ''' </summary>
    Friend Function ImpDetrazioni2007(ByVal DataCalcolo As Date, ByVal ImportoCor As Long,
                                      ByRef DetMoglie As Single, ByRef DetFigli As Single,
                                      ByRef DetFam As Single, ByRef DetLav As Single,
                                      Optional ByRef TipoLavoro As String = "") As Boolean

        'Purpose: ricerca i parametri ipef adatto all'imp. pass.
        'Inputs: DataCalcolo - data alla quale calcolare gli importi
        '        ImportoCor - importo  al quale assegnare le detrazioni
        '        Optional Tipo Lavoro: se dipendente o se pensione

        'Outputs: ImpDetrazioni     - detrazioni calcolate
        Dim ValoreCorrente As Decimal
        Dim NumeroConiuge As Integer
        Dim NumeroFigli As Integer
        Dim NumeroAltriFam As Integer
        Dim ImportoMin As Decimal
        Dim ImportoIniz, ImportoMax, PercStaCoso As Decimal
        Dim DetrMoglie As Single
        Dim PercSta As Single
        ValoreCorrente = ImportoCor
        Dim ImpCorrente As Decimal = ValoreCorrente

        NumeroConiuge = VbAvvioCarriera.C_Anagrafe.DatoConiuge
        NumeroFigli = VbAvvioCarriera.C_Anagrafe.NumeroFigliMag3
        NumeroAltriFam = VbAvvioCarriera.C_Anagrafe.NumeroAltriFam

        'percentuale sulla detrazione coniuge per lo Stato di Separazione
        If NumeroConiuge = 0 Then
            ' PercSta is 1 for DatoConiuge 0, and also for 2 when there are children, in which
            ' case one child is used up. It is 0 for 1, for 2 without children and for any other
            ' value (the Single default).
            PercSta = 1
        ElseIf NumeroConiuge = 1 Then
            PercSta = 0
        ElseIf NumeroConiuge = 2 And NumeroFigli > 0 Then
            PercSta = 1
            NumeroFigli = NumeroFigli - 1
            If NumeroFigli < 0 Then
                NumeroFigli = 0
            End If
        End If

        Dim Ds As New System.Data.DataSet
        Dim Query As String
        Dim DaLav As New OleDb.OleDbDataAdapter
        Dim DaDateLav As New OleDb.OleDbDataAdapter

        ' Only the source of the main deduction table changes; both branches fill the same
        ' "DetrazioniLav" names, so the code below is shared.
        If TipoLavoro = "Pensione" Then
            Query = "SELECT  *  From DetrazioniPensioni  " &
                    " ORDER BY Datainizio, ImportoFinale"

            Dim CmdPens As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
            DaLav.SelectCommand = CmdPens

            Query = "SELECT DISTINCT Datainizio From DetrazioniPensioni  " &
                    " ORDER BY Datainizio"
            Dim CmdPensDate As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
            DaDateLav.SelectCommand = CmdPensDate

        Else

            Query = "SELECT  *  From DetrazioniLavoro  " &
                    " ORDER BY Datainizio, ImportoFinale"
            Dim Cmd As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
            DaLav.SelectCommand = Cmd

            Query = "SELECT DISTINCT Datainizio From detrazionilavoro  " &
                    " ORDER BY Datainizio"
            Dim Cmd3 As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
            DaDateLav.SelectCommand = Cmd3
        End If

        Query = "SELECT  *  From DetrazioniMoglie  " &
                " ORDER BY Datainizio, ImportoFinale"

        Dim Cmd1 As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaMoglie As New OleDb.OleDbDataAdapter(Cmd1)

        Query = "SELECT DISTINCT Datainizio From Detrazionimoglie  " &
                " ORDER BY Datainizio"
        Dim Cmd4 As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateMoglie As New OleDb.OleDbDataAdapter(Cmd4)

        Query = "SELECT  *  From DetrazioniFigli  " &
                " ORDER BY Datainizio,ImportoFinale"

        Dim Cmd2 As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaFigli As New OleDb.OleDbDataAdapter(Cmd2)

        Query = "SELECT DISTINCT Datainizio From Detrazionifigli  " &
                " ORDER BY Datainizio"
        Dim Cmd5 As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateFiglio As New OleDb.OleDbDataAdapter(Cmd5)

        Query = "SELECT  *  From Detrazionialtrifamiliari  " &
                " ORDER BY Datainizio,ImportoFinale"

        Dim CmdAltriF As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaAltriFam As New OleDb.OleDbDataAdapter(CmdAltriF)
        Query = "SELECT DISTINCT Datainizio From Detrazionialtrifamiliari  " &
                " ORDER BY Datainizio"
        Dim CmdDateAltriF As New OleDb.OleDbCommand(Query, VbAvvioCarriera.CnArcIrpef)
        Dim DaDateAltriF As New OleDb.OleDbDataAdapter(CmdDateAltriF)
        Try
            VbAvvioCarriera.CnArcIrpef.Open()
            ' As in ImpDetrazioni, the connection is open only during the fills and is closed in
            ' Finally.
            DaLav.Fill(Ds, "DetrazioniLav")
            DaDateLav.Fill(Ds, "DateDetrazioniLav")
            DaMoglie.Fill(Ds, "DetrazioniMoglie")
            DaDateMoglie.Fill(Ds, "DateDetrazioniMoglie")
            DaFigli.Fill(Ds, "DetrazioniFigli")
            DaDateFiglio.Fill(Ds, "DateDetrazioniFigli")
            DaAltriFam.Fill(Ds, "Detrazionialtrifamiliari")
            DaDateAltriF.Fill(Ds, "DateDetrazionialtrifamiliari")
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Calcolo Detrazioni", "")
            Return False
        Finally
            VbAvvioCarriera.CnArcIrpef.Close()
        End Try

        Dim ViewLav As New DataView(Ds.Tables("DetrazioniLav"))
        Dim ViewdateLav As New DataView(Ds.Tables("DateDetrazioniLav"))
        Dim riapLav As Integer = ViewdateLav.Count

        Dim ViewMoglie As New DataView(Ds.Tables("DetrazioniMoglie"))
        Dim ViewdateMoglie As New DataView(Ds.Tables("DateDetrazioniMoglie"))
        Dim riapMoglie As Integer = ViewdateMoglie.Count

        Dim ViewFiglio As New DataView(Ds.Tables("DetrazioniFigli"))
        Dim ViewdateFiglio As New DataView(Ds.Tables("DateDetrazioniFigli"))
        Dim riapFiglio As Integer = ViewdateFiglio.Count

        Dim ViewAltriF As New DataView(Ds.Tables("Detrazionialtrifamiliari"))
        Dim ViewdateAltriF As New DataView(Ds.Tables("DateDetrazionialtrifamiliari"))
        Dim riapAltriF As Integer = ViewdateAltriF.Count

        Dim filtro As String
        ' Same band rule as ImpDetrazioni: start date on or before DataCalcolo and ImportoIniziale
        ' <= ImpCorrente < ImportoFinale.
        filtro = "Datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "# and  ImportoFinale > " & ImpCorrente &
                " and  ImportoIniziale <= " & ImpCorrente & ""

        Dim sort As String = "DataInizio ASC"

        ' The method gives up only when both the spouse and the lavoro date lists are empty; if
        ' just one of them is empty, that deduction is skipped.
        If riapMoglie = 0 And riapLav = 0 Then
            Return False
        End If

        Dim ImportoFin As Decimal
        ImportoMin = 0
        If riapLav > 0 Then
            Dim ris() As DataRow = Ds.Tables("DetrazioniLav").Select(filtro, sort)
            If ris.Length > 0 Then
                DetLav = ris.Last.Item("importodetrazione")
                ImportoMin = ris.Last.Item("DetrazioneMinima")
                ImportoFin = ris.Last.Item("ImportoFinale")
                ImportoIniz = ris.Last.Item("importoiniziale")

                Dim FattMoltiplicatore As Single
                ' The deduction shrinks linearly across the band. For example, band 8000 to 15000
                ' with ImportoCor 10000, importodetrazione 700 and minimum 100 gives a factor of
                ' 5000 / 7000, so DetLav = (100 + 500) / 12 = 50.
                FattMoltiplicatore = (ImportoFin - ImportoCor) / (ImportoFin - ImportoIniz)
                DetLav = (ImportoMin + DetLav * FattMoltiplicatore) / 12
            End If
        End If

        'Ricerco l'importo delle detrazioni del con iuge solo se è a carico
        If riapMoglie > 0 And PercSta > 0 Then
            ' The spouse band is searched only when PercSta is above 0, so a separated spouse
            ' (DatoConiuge 1) leaves DetMoglie untouched.
            Dim ris() As DataRow = Ds.Tables("DetrazioniMoglie").Select(filtro, sort)
            If ris.Length > 0 Then
                ImportoMin = ris.Last.Item("DetrazioneMinima")
                ImportoFin = ris.Last.Item("ImportoFinale")
                ImportoIniz = ris.Last.Item("importoiniziale")
                DetrMoglie = ris.Last.Item("detrazionemoglie")

                Dim FattMoltiplicatore As Single
                FattMoltiplicatore = (ImportoFin - ImportoCor) / (ImportoFin - ImportoIniz)
                DetrMoglie = FattMoltiplicatore * DetrMoglie
                ' The scaled spouse deduction never drops below the band's DetrazioneMinima.
                If DetrMoglie < ImportoMin Then
                    DetrMoglie = ImportoMin
                End If
                DetMoglie = PercSta * DetrMoglie / 12
            End If
        End If

        If riapFiglio > 0 And NumeroFigli > 0 Then
            Dim Ris() As DataRow
            Dim DetrazioneFiglio As Single
            Dim Percentuale As Single
            Ris = Ds.Tables("DetrazioniFigli").Select(filtro, sort)
            If Ris.Length > 0 Then
                DetrazioneFiglio = Ris.Last.Item("detrazionefiglio")
                ImportoFin = Ris.Last.Item("ImportoFinale")
                ImportoIniz = Ris.Last.Item("importoiniziale")

                Percentuale = 1
                If NumeroFigli > 1 Then
                    ' Each child after the first widens the band ceiling by 15000. For example,
                    ' ImportoFinale 95000, 3 children and ImportoCor 40000 give (125000 - 40000) /
                    ' 125000 = 0.68, clamped to between 0 and 1.
                    Percentuale = (ImportoFin + 15000 * (NumeroFigli - 1) - ImportoCor) / (ImportoFin + 15000 * (NumeroFigli - 1))
                    If Percentuale > 1 Then
                        Percentuale = 1
                    ElseIf Percentuale < 0 Then
                        Percentuale = 0
                    End If
                End If
                ' A single child keeps Percentuale at 1, so it gets the full detrazionefiglio /
                ' 12.
                DetFigli = NumeroFigli * DetrazioneFiglio * Percentuale / 12
            End If
        End If

        ' The other-dependents deduction is a flat band amount per person, with no interpolation.
        If riapAltriF > 0 Then
            Dim ris() As DataRow = Ds.Tables("Detrazionialtrifamiliari").Select(filtro, sort)
            If ris.Length > 0 Then
                Dim DetrazioneAltriF As Single
                DetrazioneAltriF = ris.Last.Item("detrazionealtri")

                DetFam = NumeroAltriFam * DetrazioneAltriF / 12
            End If
        End If
        ' The DataSet and views are disposed before returning, so nothing loaded here outlives the
        ' call.
        Ds.Dispose()
        ViewAltriF.Dispose()
        ViewAltriF.Dispose()

        ViewdateLav.Dispose()
        ViewdateAltriF.Dispose()

        ViewMoglie.Dispose()
        ViewFiglio.Dispose()
        ViewdateMoglie.Dispose()
        ViewdateFiglio.Dispose()

        ViewAltriF.Dispose()
        ViewdateAltriF.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds ImportiScattiStip from the current employee's career rows that have ScattoStip &gt;
    ''' 0. It returns True only if at least one row ends up in the table.
    ''' </summary>
    Friend Function CalcolaImpScattiStip(ByVal TabDatiCarriera As DataTable) As Boolean
        '
        'Purpose: Calcola per tutto il periodo i vari importi degli scatti di stip
        'Inputs: TabDatiCarriera: tabella DatiCarriera
        '
        'Outputs: Importi Scattistip salvate in tab importi Scatti

        VbAvvioCarriera.DsCalcoliRuolo.ImportiScattiStip.Clear()

        ' The table is cleared first, so each call replaces the previous results rather than
        ' adding to them.
        Dim ricerca() As DataRow
        Dim ImportoScAtto As Decimal
        Dim letturaInput As CNPensSt_26.ClsImporti_Stipendi
        letturaInput = New CNPensSt_26.ClsImporti_Stipendi

        letturaInput.Ds_Stipendi = VbAvvioCarriera.DsStipendi
        Dim DatiScatto As DataRow

        Try
            ' CodiceDipende is quoted as text in the filter, and rows for other employees or
            ' without scatti are skipped.
            ricerca = TabDatiCarriera.Select("CodiceDipende = '" & VbAvvioCarriera.C_Anagrafe.CodiceDipende &
                                             "' and Scattostip >0")

            For Each DatiScatto In ricerca

                Try
                    Dim DataCorr As Date = DatiScatto.Item("DataCorrente")
                    Dim NumScatto As Integer = DatiScatto.Item("ScattoStip")
                    Dim CodiceMotiva As Integer = DatiScatto.Item("CodiceMansioneStipendio")

                    ' The base stipend is read with year 0 for the row's mansione and date,
                    ' through ClsImporti_Stipendi over the same DsStipendi.
                    Dim importo As Decimal = letturaInput.ImpStipendi(0, CodiceMotiva, DataCorr)
                    ' Each scatto is 2.5% of the base. For example, 20000 with 2 scatti gives
                    ' 20000 * 2 * 2.5 / 100 = 1000, rounded to 2 decimals.
                    ImportoScAtto = (importo * (NumScatto)) * 2.5 / 100

                    ImportoScAtto = Math.Round(ImportoScAtto, 2)

                    Dim row As DataRow

                    row = VbAvvioCarriera.DsCalcoliRuolo.ImportiScattiStip.NewRow
                    With row
                        .Item("CodiceDipende") = DatiScatto.Item("CodiceDipende")
                        .Item("DataCorrente") = DatiScatto.Item("DataCorrente")
                        .Item("CodiceMotivazione") = DatiScatto.Item("CodiceMotivazione")
                        .Item("C_motivazione") = DatiScatto.Item("C_motivazione")
                        .Item("ImportoScattoStip") = ImportoScAtto
                    End With
                    ' Adding a row that breaks a table constraint, such as a duplicate key, raises
                    ' ConstraintException, which is caught below.
                    VbAvvioCarriera.DsCalcoliRuolo.ImportiScattiStip.Rows.Add(row)
                Catch ex As ConstraintException


                    ' A failure on one row is reported and the loop goes on with the next row;
                    ' only a failure of the Select itself returns False.
                    VBGenerali.MostraErrore(ex, "Calcolo Scatti: Valore Duplicato", "")


                Catch ex As Exception
                    VBGenerali.MostraErrore(ex, "Calcolo Scatti", "")

                End Try

            Next
        Catch ex As Exception

            VBGenerali.MostraErrore(ex, "Calcolo Scatti_Tutti", "")
            Return False
        End Try

        ' An employee with no scatti rows gets False even though nothing failed.
        If VbAvvioCarriera.DsCalcoliRuolo.ImportiScattiStip.Rows.Count <= 0 Then
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Always returns 0; DataCalcolo and Stato are not read.
    ''' </summary>
    Public Function ImpAdPersona(ByVal DataCalcolo As Date, ByVal Stato As Integer) As Decimal

        Return 0
    End Function

End Module
