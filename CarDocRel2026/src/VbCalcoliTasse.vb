''' <summary>
''' Computes income tax (IRPEF) figures: national and regional tax from bracket tables, the
''' no-tax-area and no-family-area deductions, and spouse, child and employee tax credits, plus a
''' set of salary reductions. The table-driven functions share the connection CnArcIrpef: each opens
''' it, fills a DataSet, closes it in Finally, then uses the rows whose DataInizio is the latest on
''' or before DataCalcolo. The bracket functions take the highest bracket whose ImportoIniziale does
''' not exceed the amount and add its ImpostaMassima to the rate applied to the excess. The credit
''' functions are pure arithmetic on their arguments, scaled by where ImpCor sits between ImpMin and
''' ImpMax. Load failures are reported through MostraErrore and yield 0 or False; lookup problems go
''' to MsgBar.
''' </summary>
Module VbCalcoliTasse
    ''' <summary>
    ''' Returns the no-tax-area deduction: a base of 7000 (TipoReddito 1) or 7500 (any other value)
    ''' scaled by how far ImponibileLordo lies below 33000 or 33500, measured in units of 26000;
    ''' dates outside 2003-01-01 to 2007-01-01 give 0.
    ''' </summary>
    Friend Function CalcoloNoTaxArea(ByVal ImponibileLordo As Decimal, ByVal DataCalcolo As Date, ByVal Giorni As Integer, ByVal TipoReddito As Integer) As Decimal
        'Per indeterminato TipoReddito =1 altrimenti=2
        'espresso come percentuale di 26000 Euro
        Dim PercDeduz As Single, DeduzSingle As Single

        ' Both boundary dates are inclusive, so 2003-01-01 and 2007-01-01 are still calculated.
        If DataCalcolo < New Date(2003, 1, 1) Or DataCalcolo > New Date(2007, 1, 1) Then
            CalcoloNoTaxArea = 0
            Exit Function
        Else
            If DataCalcolo > New Date(2007, 1, 1) Then
                CalcoloNoTaxArea = 0
                Exit Function
            End If

            If Giorni <= 0 Or Giorni > 365 Then
                Giorni = 365
            End If
            'uso valori del 2003
            If TipoReddito = 1 Then
                ' Example: ImponibileLordo 20000 gives (33000 - 20000) / 26000 = 0.5, and with the
                ' 7000 base below the result is 3500.
                PercDeduz = (33000 - ImponibileLordo) / 26000
            Else
                PercDeduz = (33500 - ImponibileLordo) / 26000
            End If

            ' Clamping to 0..1 means incomes above 33000 (or 33500) get no deduction and incomes
            ' at or below 7000 (or 7500) get the full base.
            If PercDeduz < 0 Then
                PercDeduz = 0
            ElseIf PercDeduz > 1 Then
                PercDeduz = 1
            Else
                ' Inside the range the fraction is kept to three decimals: scaled by 1000, the \
                ' operator turns it into a whole number, then it is scaled back, so 0.52345
                ' becomes 0.523.
                PercDeduz *= 1000
                Dim IntDeduz As Integer = PercDeduz \ 1
                PercDeduz = IntDeduz / 1000
            End If
            ' Type 2 pairs the 33500 ceiling with the 7500 base, so its largest deduction is 7500
            ' against 7000 for type 1.
            If TipoReddito = 1 Then
                DeduzSingle = PercDeduz * 7000
            Else
                DeduzSingle = PercDeduz * 7500
            End If
            CalcoloNoTaxArea = DeduzSingle
        End If
    End Function

    ''' <summary>
    ''' Spouse tax credit: DetMin plus DetMoglie scaled by the share of the ImpMin..ImpMax span
    ''' lying above ImpCor, plus a fixed bonus for dates after 2010-01-01. DetMoglie is ByRef but
    ''' only read.
    ''' </summary>
    Public Function DetrazioniConiuge(ByVal DataCalcolo As Date, ByRef DetMoglie As Decimal, ByVal DetMin As Decimal, ByVal ImpMax As Decimal, ByVal ImpMin As Decimal, ByVal ImpCor As Decimal) As Decimal

        Dim Perc As Single
        Dim DetConiugeSingle As Single


        ' Example: ImpMax 80000, ImpMin 15000, ImpCor 40000 gives 40000 / 65000, which becomes
        ' 0.6154 after the rounding below. The ratio is floored at 0 but not capped at 1, so
        ' ImpCor below ImpMin takes it above 1; ImpMax equal to ImpMin makes the Decimal division
        ' throw.
        Perc = (ImpMax - ImpCor) / (ImpMax - ImpMin)
        If Perc < 0 Then Perc = 0

        Dim DetAggiuntiva As Decimal
        ' Strictly after 2010-01-01: on that date itself no bonus is added.
        If DataCalcolo > New Date(2010, 1, 1) Then
            ' Cases are tested top to bottom and the first match wins, so ImpCor 29100 gets 10,
            ' not 20; amounts outside 29000..35200 get 0.
            Select Case ImpCor
                Case 29000 To 29200
                    DetAggiuntiva = 10
                Case 29001 To 34700
                    DetAggiuntiva = 20
                Case 34701 To 35000
                    DetAggiuntiva = 30
                Case 35001 To 35100
                    DetAggiuntiva = 20
                Case 35101 To 35200
                    DetAggiuntiva = 10
                Case Else
                    DetAggiuntiva = 0
            End Select
        End If
        ' Rounding to four decimals comes after the floor, so the credit uses 0.6154 rather than
        ' 0.615384.
        Perc = Math.Round(Perc, 4)
        ' Continuing the example, ImpCor 40000 is outside the bonus bands, so DetMin 0 and
        ' DetMoglie 800 give 800 × 0.6154 = 492.32, computed in Single.
        DetConiugeSingle = CSng(DetMin) + CSng(DetMoglie) * Perc + CSng(DetAggiuntiva)

        DetrazioniConiuge = DetConiugeSingle
    End Function

    ''' <summary>
    ''' Child tax credit: a per-child amount, raised for children under three and for every child
    ''' once there are more than three, multiplied by the child count and by the same ImpMax/ImpCor
    ''' ratio as the spouse credit, here without rounding the ratio. The ByRef counts and DetFigli
    ''' are only read.
    ''' </summary>
    Public Function DetrazioniFigli(ByVal DataCalcolo As Date, ByRef NumFigliMag3 As Integer, ByRef NumFigliMin3 As Integer, ByRef DetFigli As Decimal, ByVal DetMin As Decimal, ByVal ImpMax As Decimal, ByVal ImpMin As Decimal, _
                                        ByVal ImpCor As Decimal) As Decimal

        Dim Perc As Single
        Dim DetSingle As Integer, NumFamigli As Integer, NumF3 As Integer


        NumFamigli = NumFigliMag3 + NumFigliMin3
        ' With more than three children the 200 supplement applies to all of them, not only those
        ' beyond the third: four children give NumF3 4, three give 0.
        If NumFamigli > 3 Then
            NumF3 = NumFamigli
        Else
            NumF3 = 0
        End If
        ' DetSingle is an Integer, so the Decimal DetFigli is rounded to a whole number here.
        ' Example: DetFigli 800, one child under three, four children in all gives 800 + 100 + 800
        ' = 1700.
        DetSingle = DetFigli + 100 * NumFigliMin3 + 200 * NumF3
        Perc = (ImpMax - ImpCor) / (ImpMax - ImpMin)
        If Perc < 0 Then Perc = 0
        ' With Perc 0.5 the example gives 4 × (1700 × 0.5) = 3400; with no children the result is
        ' 0.
        DetrazioniFigli = NumFamigli * (DetSingle * Perc)
    End Function
    ''' <summary>
    ''' No-family-area deduction for 2005-01-01 to 2007-01-01: sums spouse, child and
    ''' other-dependant deductions from the NotaxFamiglia table, using counts read from C_Anagrafe,
    ''' then scales that sum by (BaseCalcolo + OneriDeducibili + sum - ImponibileLordo) /
    ''' BaseCalcolo, clamped to 0..1.
    ''' </summary>
    Public Function CalcoloNoFamiliArea(ByVal ImponibileLordo As Decimal, ByVal OneriDeducibili As Decimal, ByVal DataCalcolo As Date, ByVal Giorni As Integer, ByVal TipoReddito As Integer, ByVal Stato As Integer) As Decimal

        Dim ValoreD As Decimal,
            ValoreA As Decimal = 0,
            ValoreB As Decimal = 0,
            ValoreC As Decimal = 0

        If DataCalcolo < New Date(2005, 1, 1) Or DataCalcolo > New Date(2007, 1, 1) Then
            CalcoloNoFamiliArea = 0
            Exit Function
        Else
            If DataCalcolo > New Date(2007, 1, 1) Then
                CalcoloNoFamiliArea = 0
                Exit Function
            End If


            If Giorni <= 0 Or Giorni > 365 Then Giorni = 365

            Dim Chiave As String

            Dim DatoConiuge As Integer, NumiglioMin3 As Integer, NumeroFigliMag3 As Integer,
                FigliF As Integer, NumeroAltloFamiliari As Integer,
                BaseCalcolo As Decimal

            Dim ValoreD2 As Single, ImpoDedu As Integer


            Dim DsDeduzioni As New DataSet
            Dim strSelectDeduzioni As String = "select * from NotaxFamiglia"
            Dim CmdDeduzioni As New OleDb.OleDbCommand(strSelectDeduzioni, CnArcIrpef)
            Dim IrpefDeduzioniRegionalo As New OleDb.OleDbDataAdapter(CmdDeduzioni)

            Try

                ' Open is called unconditionally, so CnArcIrpef must be closed on entry, otherwise
                ' the Catch returns 0; Finally closes it on both the success and the Return path.
                CnArcIrpef.Open()
                ' The table is stored under the name NoTaxFamiglia, which every lookup below uses.
                IrpefDeduzioniRegionalo.Fill(DsDeduzioni, "NoTaxFamiglia")
            Catch ex As Exception
                MostraErrore(ex, "Calcolo No Family Area", "")
                Return 0
            Finally
                CnArcIrpef.Close()
            End Try
            If DsDeduzioni.Tables("NoTaxFamiglia").Rows.Count = 0 Then
                CalcoloNoFamiliArea = 0
            Else
                ' The date goes between # signs in MM/dd/yyyy form, the literal a DataTable filter
                ' expects whatever the machine culture.
                Chiave = "DataInizio <= #" & DataCalcolo.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"


                ' Rows starting after DataCalcolo are excluded, so a table whose rates all start
                ' later produces the message below and a result of 0.
                Dim DeduzioniFamiliRow() As DataRow = DsDeduzioni.Tables("NoTaxFamiglia").Select(Chiave, "DataInizio")
                If DeduzioniFamiliRow.Length = 0 Then
                    Dim strMessaggio As String = "ERRORE: Non trovato data in NO tax Family"
                    MsgBar(strMessaggio, 0)
                    CalcoloNoFamiliArea = 0
                    Exit Function
                End If
                ' The counts come from the shared C_Anagrafe object rather than from arguments, so
                ' the result depends on its current state as well as on the parameters.
                NumeroAltloFamiliari = C_Anagrafe.NumeroFamiliari
                NumiglioMin3 = C_Anagrafe.NumeroFigliMin3
                NumeroFigliMag3 = C_Anagrafe.NumeroFigliMag3
                FigliF = NumiglioMin3 + NumeroFigliMag3
                ' This second assignment replaces the NumeroFamiliari value, so ValoreC is driven
                ' by NumeroAltriFam.
                NumeroAltloFamiliari = C_Anagrafe.NumeroAltriFam
                ' DatoConiuge picks the spouse case: 0 takes the spouse deduction, 1 takes none
                ' and halves the children, 2 takes none for the spouse but charges the first child
                ' at the spouse amount; any other value adds no spouse amount.
                DatoConiuge = CInt(C_Anagrafe.DatoConiuge)
                ' All amounts come from the last row the filter returns, sorted by DataInizio;
                ' the query itself sets no ORDER BY.
                BaseCalcolo = CDec(DeduzioniFamiliRow.Last().Item("BaseCalcoloDeduzione"))


                If DatoConiuge = 0 Then
                    ValoreA = CDec(DeduzioniFamiliRow.Last().Item("DeduzioneConiuge"))
                ElseIf DatoConiuge = 1 Then
                    ValoreA = 0
                    ' FigliF / 2 is a Double stored in an Integer, so halves round to even: 3
                    ' children become 2, 5 become 2, 1 becomes 0.
                    If DataCalcolo > New Date(2002, 1, 1) Then FigliF = FigliF / 2
                ElseIf DatoConiuge = 2 Then
                    ValoreA = 0
                    If FigliF > 0 Then
                        ' The first child goes into ValoreB at the spouse rate and leaves FigliF;
                        ' because the under-three rate is applied to min(FigliF, NumiglioMin3),
                        ' the removed child comes out of the older children's count first.
                        ValoreB = CDec(DeduzioniFamiliRow.Last().Item("DeduzioneConiuge"))
                        FigliF -= 1
                        If FigliF < 0 Then FigliF = 0
                    End If
                End If
                ' FigliF children are deducted, those under three first.
                ValoreB = CDec(ValoreB + Math.Max(FigliF - NumiglioMin3, 0) * DeduzioniFamiliRow.Last().Item("Deduzioneperfiglio"))
                ' Example: FigliF 3 with NumiglioMin3 1 gives 2 children at Deduzioneperfiglio and
                ' 1 at Deduzionefigliomenotreanni; Math.Max keeps the first term from going
                ' negative when halving leaves fewer children than those under three.
                ValoreB = CDec(ValoreB + Math.Min(FigliF, NumiglioMin3) * DeduzioniFamiliRow.Last().Item("Deduzionefigliomenotreanni"))
                ' Each other dependant is counted once at Deduzionealtrifamiliari.
                ValoreC = CDec(DeduzioniFamiliRow.Last().Item("Deduzionealtrifamiliari") * NumeroAltloFamiliari)

                ValoreD = ValoreA + ValoreB + ValoreC
                ' Example: BaseCalcolo 78000, OneriDeducibili 0, ImponibileLordo 40000, ValoreD
                ' 3200 gives 41200 / 78000 = 0.528205; the steps below keep 0.528 and return 0.528
                ' × 3200 = 1689.6. A BaseCalcolo of 0 makes the Decimal division throw.
                ValoreD2 = CSng((BaseCalcolo + OneriDeducibili - ImponibileLordo + ValoreD) / BaseCalcolo)


                ' Clamping to 0..1 means the result is never larger than ValoreD, and it is not
                ' negative as long as ValoreD is not.
                If ValoreD2 < 0 Then
                    ValoreD2 = 0
                ElseIf ValoreD2 > 1 Then
                    ValoreD2 = 1
                Else
                    ValoreD2 *= 1000
                    ImpoDedu = ValoreD2 \ 1
                    ValoreD2 = ImpoDedu / 1000
                End If
                CalcoloNoFamiliArea = ValoreD2 * ValoreD

            End If
        End If

    End Function

    ''' <summary>
    ''' Public overload with an extra Stato argument; for the same other inputs it returns the same
    ''' value as the Friend four-argument version.
    ''' </summary>
    Public Function CalcoloNoTaxArea(ByVal ImponibileLordo As Decimal, ByVal DataCalcolo As Date, ByVal Giorni As Integer, ByVal TipoReddito As Integer, ByVal Stato As Integer) As Decimal

        'Per indeterminato TipoReddito =1 altrimenti=2
        'espresso come percentuale di 26000 Euro
        Dim PercDeduz As Single, DeduzSingle As Single

        If DataCalcolo < New Date(2003, 1, 1) Or DataCalcolo > New Date(2007, 1, 1) Then
            CalcoloNoTaxArea = 0
            Exit Function
        Else
            If DataCalcolo > New Date(2007, 1, 1) Then
                CalcoloNoTaxArea = 0
                Exit Function
            End If

            If Giorni <= 0 Or Giorni > 365 Then
                Giorni = 365
            End If
            'uso valori del 2003
            If TipoReddito = 1 Then
                PercDeduz = (33000 - ImponibileLordo) / 26000
            Else
                ' Example: TipoReddito 2 with ImponibileLordo 5000 gives (33500 - 5000) / 26000 =
                ' 1.096, clamped to 1, so the full 7500 is returned.
                PercDeduz = (33500 - ImponibileLordo) / 26000
            End If

            If PercDeduz < 0 Then
                PercDeduz = 0
            ElseIf PercDeduz > 1 Then
                PercDeduz = 1
            Else
                PercDeduz *= 1000
                Dim IntDeduz As Integer = PercDeduz \ 1
                PercDeduz = IntDeduz / 1000
            End If
            If TipoReddito = 1 Then
                DeduzSingle = PercDeduz * 7000
            Else
                DeduzSingle = PercDeduz * 7500
            End If
            CalcoloNoTaxArea = DeduzSingle
        End If
    End Function

    ''' <summary>
    ''' Employee tax credit built like DetrazioniConiuge: DetMin plus DetLav scaled by the ImpCor
    ''' position, rounded to four decimals, plus the post-2010 bonus, followed by range checks on
    ''' the outcome.
    ''' </summary>
    Public Function DetrazioniLavDip(ByVal DataCalcolo As Date, ByRef DetLav As Decimal, ByVal DetMin As Decimal, ByVal ImpMax As Decimal, ByVal ImpMin As Decimal, ByVal ImpCor As Decimal) As Decimal

        Dim Perc As Single
        Dim DetLavorSingle As Decimal
        Dim DetAggiuntiva As Decimal
        ' Same first-match bonus bands as the spouse credit, and only for dates strictly after
        ' 2010-01-01.
        If DataCalcolo > New Date(2010, 1, 1) Then
            Select Case ImpCor
                Case 29000 To 29200
                    DetAggiuntiva = 10
                Case 29001 To 34700
                    DetAggiuntiva = 20
                Case 34701 To 35000
                    DetAggiuntiva = 30
                Case 35001 To 35100
                    DetAggiuntiva = 20
                Case 35101 To 35200
                    DetAggiuntiva = 10
                Case Else
                    DetAggiuntiva = 0
            End Select
        End If

        Perc = (ImpMax - ImpCor) / (ImpMax - ImpMin)
        If Perc < 0 Then Perc = 0
        'arrotondamento
        Perc = Math.Round(Perc, 4)
        ' DetLavorSingle is a Decimal, so the Single sum is converted back here. Example: DetMin
        ' 0, DetLav 1000, Perc 0.5 and no bonus give 500.
        DetLavorSingle = CSng(DetMin) + CSng(DetLav) * Perc + CSng(DetAggiuntiva)
        ' The checks run in order: a value above DetMin is returned as is, then a positive value
        ' up to DetLav + DetMin, and a negative value becomes 0; if no branch matches, the
        ' function returns Decimal's default, 0.
        If DetLavorSingle > DetMin Then
            DetrazioniLavDip = DetLavorSingle
        ElseIf DetLavorSingle > 0 And DetLavorSingle <= (DetLav + DetMin) Then
            DetrazioniLavDip = DetLavorSingle
        ElseIf DetLavorSingle < 0 Then 'se detrazioni sono negative le lascia a zero...
            DetrazioniLavDip = 0
        End If

    End Function

    ''' <summary>
    ''' Regional income tax for a region code: finds the region's rate table in force on DataCalcolo
    ''' and applies either a flat rate to the whole amount or a bracket formula. A nonpositive
    ''' amount, a date before 2008-01-01, an empty code, a load failure or a region with no rows
    ''' gives 0.
    ''' </summary>
    Friend Function CalcoloIrpefRegionale(ByVal CodiceRegione As String, ByVal ImportoCorrente As Decimal, ByVal DataCalcolo As Date) As Decimal

        Dim Importo As Decimal = ImportoCorrente
        If ImportoCorrente <= 0 Or Importo <= 0 Or DataCalcolo < New Date(2008, 1, 1) Then CalcoloIrpefRegionale = 0 : Exit Function
        If CodiceRegione = "" Then CalcoloIrpefRegionale = 0 : Exit Function

        Dim dsIrpef As New DataSet
        ' OleDb placeholders are positional, so each command gets its own parameter carrying the
        ' region code.
        Dim StrSelect As String = "SELECT * From IrpefRegionale  WHERE codiceregione like ? ORDER BY Datainizio,ImportoFinale"
        Dim CmdIrpef As New OleDb.OleDbCommand(StrSelect, CnArcIrpef)
        CmdIrpef.Parameters.AddWithValue("?", CodiceRegione)
        Dim IrpefRegiomale As New OleDb.OleDbDataAdapter(CmdIrpef)
        ' The second query returns each DataInizio once, ascending, and is used to pick the rate
        ' table version.
        StrSelect = "SELECT  DISTINCT Datainizio From IRPEFregionale WHERE codiceregione like ?  ORDER BY Datainizio"
        Dim CmdIrpefDate As New OleDb.OleDbCommand(StrSelect, CnArcIrpef)
        CmdIrpefDate.Parameters.AddWithValue("?", CodiceRegione)
        Dim DateIrpefRegionale As New OleDb.OleDbDataAdapter(CmdIrpefDate)

        Try

            CnArcIrpef.Open()
            IrpefRegiomale.Fill(dsIrpef, "IrpefRegione")
            DateIrpefRegionale.Fill(dsIrpef, "DateIrpefRegione")
        Catch ex As Exception
            MostraErrore(ex, "Calcolo Irpef Regionale", "")
            Return 0
        Finally
            CnArcIrpef.Close()
        End Try
        If dsIrpef.Tables("DateIrpefRegione").Rows.Count = 0 Then
            CalcoloIrpefRegionale = 0
            Exit Function
        Else

            Dim stringaRicerca As String = Importo.ToString
            ' The amount is spliced into a DataTable filter, which reads only a dot as the decimal
            ' separator, so a comma-culture string such as 1234,56 becomes 1234.56.
            stringaRicerca = Replace(stringaRicerca, ",", ".")
            'Ricerca date coerenti....l'ultima elencata in ordine crescente
            Dim Chiave As String = "DataInizio <= #" & DataCalcolo.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"

            ' Select without a sort keeps the ascending order of the query, so Last() is the
            ' latest DataInizio not after DataCalcolo; a DataCalcolo earlier than every start date
            ' leaves the array empty and Last() throws.
            Dim DateIrpefRegioneRow() As DataRow = dsIrpef.Tables("DateIrpefRegione").Select(Chiave)
            Dim DataRiferimento As Date = CDate(DateIrpefRegioneRow.Last().Item("DataInizio"))
            Chiave = "datainizio = #" & DataRiferimento.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and ImportoIniziale <= " & stringaRicerca & ""

            ' Rows are in ImportoFinale order within the date, so the last row whose
            ' ImportoIniziale is not above the amount is the bracket that contains it.
            Dim AliquoteIrRegioneRow() As DataRow = dsIrpef.Tables("IrpefRegione").Select(Chiave)
            Dim ImportoFinale As Decimal = CDec(AliquoteIrRegioneRow.Last().Item("ImportoFinale"))
            Dim ImportoIniziale As Decimal = CDec(AliquoteIrRegioneRow.Last().Item("importoiniziale"))
            Dim PercentualeMax As Single = CSng(AliquoteIrRegioneRow.Last().Item("Percentuale"))
            Dim ImpostaMaxima As Decimal = CDec(AliquoteIrRegioneRow.Last().Item("ImpostaMassima"))


            ' The message is shown only when more than one bracket matched, and the calculation
            ' goes on with the last row either way.
            If AliquoteIrRegioneRow.Length > 1 And (ImportoIniziale > Importo Or ImportoFinale < Importo) Then
                Dim StrMsg As String = "Irpef Regionale: Errore nel calcolo dell'Irpef "
                MsgBar(StrMsg, 0)
            End If
            ' ImpostaMassima 0 marks a flat rate on the whole amount: 20000 at rate 2 gives 400.
            ' Otherwise it is the fixed tax up to ImportoIniziale plus the rate on the excess:
            ' start 15000, ImpostaMassima 300, rate 2, amount 20000 gives 300 + 100 = 400.
            If ImpostaMaxima = 0 Then
                CalcoloIrpefRegionale = CSng(Importo) * PercentualeMax / 100
            Else
                Dim SommaPartiUguali As Single
                SommaPartiUguali = ImpostaMaxima + CSng(Importo - ImportoIniziale) * PercentualeMax / 100
                CalcoloIrpefRegionale = SommaPartiUguali
            End If
        End If
    End Function

    ''' <summary>
    ''' National income tax on ImportoCorrente from the IRPEF bracket table in force on DataCalcolo;
    ''' PercMax receives the rate of the bracket used. Nonpositive amounts and years before 1980
    ''' return 0 with PercMax 0, while a load failure or an empty table returns 0 and leaves PercMax
    ''' as passed.
    ''' </summary>
    Public Function CalcoloIrpef(ByVal ImportoCorrente As Decimal, ByRef PercMax As Single, ByVal DataCalcolo As Date) As Decimal

        Dim Importo As Decimal = ImportoCorrente
        If ImportoCorrente <= 0 Or Importo <= 0 Or DataCalcolo.Year < 1980 Then CalcoloIrpef = 0 : PercMax = 0 : Exit Function

        Dim dsIrpef As New DataSet
        ' No filter here: every date's brackets are loaded and narrowed in memory by the date and
        ' amount lookups below.
        Dim StrSelect As String = "SELECT * From IRPEF ORDER BY Datainizio,ImportoFinale"
        Dim CmdIrpef As New OleDb.OleDbCommand(StrSelect, CnArcIrpef)
        Dim DaIrpef As New OleDb.OleDbDataAdapter(CmdIrpef)
        StrSelect = "SELECT DISTINCT Datainizio From IRPEF ORDER BY Datainizio"
        Dim CmdIrpefDate As New OleDb.OleDbCommand(StrSelect, CnArcIrpef)
        Dim DaIrpefDate As New OleDb.OleDbDataAdapter(CmdIrpefDate)

        Try

            CnArcIrpef.Open()
            DaIrpef.Fill(dsIrpef, "AliquoteIrpef")
            DaIrpefDate.Fill(dsIrpef, "DateIrpef")
        Catch ex As Exception
            MostraErrore(ex, "Calcolo Irpef", "")
            Return 0
        Finally
            CnArcIrpef.Close()
        End Try
        If dsIrpef.Tables("DateIrpef").Rows.Count = 0 Then
            CalcoloIrpef = 0
            Exit Function
        Else

            Dim stringaRicerca As String = Importo.ToString
            stringaRicerca = Replace(stringaRicerca, ",", ".")
            'Ricerca date coerenti....l'ultima elencata in ordine crescente
            Dim Chiave As String = "DataInizio <= #" & DataCalcolo.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"

            Dim DateIrpefRow() As DataRow = dsIrpef.Tables("DateIrpef").Select(Chiave)
            Dim DataRiferimento As Date = CDate(DateIrpefRow.Last().Item("DataInizio"))
            Chiave = "datainizio = #" & DataRiferimento.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and ImportoIniziale <= " & stringaRicerca & ""

            ' Same date-then-bracket lookup as the regional calculation; the chosen row also
            ' supplies the rate written to PercMax.
            Dim AliquoteIrRow() As DataRow = dsIrpef.Tables("AliquoteIrpef").Select(Chiave)
            Dim ImportoFinale As Decimal = CDec(AliquoteIrRow.Last().Item("ImportoFinale"))
            Dim ImportoIniziale As Decimal = CDec(AliquoteIrRow.Last().Item("importoiniziale"))
            PercMax = CSng(AliquoteIrRow.Last().Item("Percentuale"))
            Dim ImpostaMaxima As Decimal = CDec(AliquoteIrRow.Last().Item("ImpostaMassima"))

            ' Here the message appears for any out-of-range bracket, even a single match, and the
            ' result is still computed from that row.
            If ImportoIniziale > Importo Or ImportoFinale < Importo Then
                Dim StrMsg As String = "Calcolo Irpef:  Errore nel calcolo dell'Irpef "
                MsgBar(StrMsg, 0)
            End If
            Dim SommaPartiUguali As Decimal
            ' There is no flat-rate branch: ImpostaMassima is always added. Example: bracket from
            ' 10000 with ImpostaMassima 2000 and rate 30, amount 20000 gives 2000 + 3000 = 5000.
            SommaPartiUguali = CSng(ImpostaMaxima) + CSng(Importo - ImportoIniziale) * PercMax / 100
            dsIrpef.Dispose()
            CalcoloIrpef = SommaPartiUguali
        End If

    End Function

    ''' <summary>
    ''' Builds the reductions in force on DataCalcolo: one CLSRiduzione per row of that date,
    ''' computed on bases that depend on its code, then added to Riduz and to the three ByRef
    ''' totals. Returns False on a load failure or an empty date table, True otherwise.
    ''' </summary>
    Public Function CalcoloRiduzioni(ByVal stipendio As Decimal, ByVal Contingenza As Decimal, ByVal RetribuzProfessionale As Decimal,
                           ByVal Aggiunte As Decimal, ByVal Mansione As Integer, ByVal DataCalcolo As Date, ByRef Riduz As Collection,
                           ByRef TotaleRid As Decimal, ByRef TotaleRitAggiunte As Decimal, _
                           ByRef TotaleRid13 As Decimal) As Boolean

        Dim DsRiduzioni As New DataSet
        Dim strSelectDate As String = "SELECT DISTINCT Datainizio From Riduzioni  ORDER BY Datainizio"
        Dim CmdDateRiduz As New OleDb.OleDbCommand(strSelectDate, CnArcIrpef)
        Dim DateRiduz As New OleDb.OleDbDataAdapter(CmdDateRiduz)
        ' The join through WHERE brings in each reduction's NomeRiduzione from TipoRiduzioni;
        ' reductions whose code has no match there are left out.
        Dim strSelect As String = "SELECT Riduzioni.*, TipoRiduzioni.NomeRiduzione FROM Riduzioni , TipoRiduzioni where Riduzioni.CodiceRiduzione = TipoRiduzioni.CodiceRiduzione;"
        Dim CmdRiduz As New OleDb.OleDbCommand(strSelect, CnArcIrpef)
        Dim Qriduz As New OleDb.OleDbDataAdapter(CmdRiduz)


        Dim StipendioMeno5perc As Decimal
        Dim ContingenzaMeno5perc As Decimal
        Dim AggiunteCalcolo As Decimal

        Dim StipRidota As Decimal
        Dim ContRidotta As Decimal

        Try
            ' The connection is opened only when closed, but Finally still closes it, so a
            ' connection the caller had open is closed on return.
            If CnArcIrpef.State = ConnectionState.Closed Then
                CnArcIrpef.Open()
            End If
            DateRiduz.Fill(DsRiduzioni, "DateRiduzioni")
            ' Stored as Qriduzioni and read below as QRiduzioni; DataSet lookup by table name
            ' ignores case when only one table matches.
            Qriduz.Fill(DsRiduzioni, "Qriduzioni")
        Catch ex As Exception
            MostraErrore(ex, "Calcola Riduzioni", "")
            Return False
        Finally
            CnArcIrpef.Close()
        End Try

        StipRidota = stipendio
        ContRidotta = Contingenza

        If DsRiduzioni.Tables("DateRiduzioni").Rows.Count = 0 Then
            'Nessuna Riduzione o riduzione errata
            CalcoloRiduzioni = False
            Exit Function
        Else

            Dim Chiave As String = "datainizio <= #" & DataCalcolo.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            Dim DateRiduzioneRow() As DataRow = DsRiduzioni.Tables("DateRiduzioni").Select(Chiave)
            Dim DataRiferimento As Date = CDate(DateRiduzioneRow.Last().Item("DataInizio"))
            Chiave = "DataInizio = #" & DataRiferimento.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"

            ' Every reduction row sharing the latest DataInizio is processed, and the totals are
            ' added onto whatever the caller passed in, not reset first.
            Dim RiduzioniRow() As DataRow = DsRiduzioni.Tables("QRiduzioni").Select(Chiave)
            For Each RiduzioniRowElem In RiduzioniRow
                Dim Riduzione As New CLSRiduzione
                Riduzione.CodiceRiduzione = CStr(RiduzioniRowElem.Item("CodiceRiduzione"))
                Riduzione.NomeRiduzione = CStr(RiduzioniRowElem.Item("NomeRiduzione"))
                ' TipoRiduzione is also filled from CodiceRiduzione, so the Select Case and the
                ' ENA test switch on the code.
                Riduzione.TipoRiduzione = CStr(RiduzioniRowElem.Item("CodiceRiduzione"))
                Riduzione.PercentDiStipendio = CSng(RiduzioniRowElem.Item("percstipendio"))
                Riduzione.PercentSuStipendio = CSng(RiduzioniRowElem.Item("percsustipendio"))
                Riduzione.PercentDiContingenza = CSng(RiduzioniRowElem.Item("perccontingenza"))
                Riduzione.PercentSuContingenza = CSng(RiduzioniRowElem.Item("percsucontingenza"))
                ' Only OPR differs: it passes the bare stipendio as first base and hands Aggiunte
                ' over separately; every other code folds RetribuzProfessionale and Aggiunte into
                ' the first base and passes 0 for the additions.
                Select Case Riduzione.TipoRiduzione
                    Case "TES", "INP"
                        StipendioMeno5perc = stipendio + RetribuzProfessionale + Aggiunte
                        ContingenzaMeno5perc = Contingenza
                        StipRidota = stipendio
                        ContRidotta = Contingenza
                        AggiunteCalcolo = 0
                    Case "OPR"
                        StipendioMeno5perc = stipendio
                        ContingenzaMeno5perc = Contingenza
                        StipRidota = stipendio
                        ContRidotta = Contingenza
                        AggiunteCalcolo = Aggiunte

                    Case "FCR"
                        StipendioMeno5perc = stipendio + RetribuzProfessionale + Aggiunte
                        ContingenzaMeno5perc = Contingenza
                        StipRidota = stipendio
                        ContRidotta = Contingenza
                        AggiunteCalcolo = 0
                    Case "GES", "ASS"


                        StipendioMeno5perc = stipendio + RetribuzProfessionale + Aggiunte '
                        ContingenzaMeno5perc = Contingenza
                        StipRidota = stipendio
                        ContRidotta = Contingenza
                        AggiunteCalcolo = 0

                    Case Else
                        StipendioMeno5perc = stipendio + RetribuzProfessionale + Aggiunte
                        ContingenzaMeno5perc = Contingenza
                        StipRidota = stipendio
                        ContRidotta = Contingenza
                        AggiunteCalcolo = 0

                End Select
                ' The three totals accumulated next are read from the object right after Calcolo
                ' runs on these bases.
                Riduzione.Calcolo(StipendioMeno5perc, ContingenzaMeno5perc, StipRidota, ContRidotta, AggiunteCalcolo)
                TotaleRid += Riduzione.TotaleRiduz
                TotaleRid13 += Riduzione.TotaleRiduz13
                TotaleRitAggiunte += Riduzione.RiduzioneAggiunte
                ' Each reduction is added first and undone afterwards if excluded, so the undo
                ' must remove the last item and subtract the same three totals to keep list and
                ' totals in step.
                Riduz.Add(Riduzione)
                'tipo Riduzione Ex non spettante per non dirgenti
                If Riduzione.TipoRiduzione = "ENA" And Not (Mansione = 4 Or Mansione = 5 Or Mansione = 10) Then
                    Dim I As Integer = Riduz.Count
                    ' Collection indexes start at 1, so Remove(Count) drops the item just added.
                    Riduz.Remove(I)
                    TotaleRid -= Riduzione.TotaleRiduz
                    TotaleRid13 -= Riduzione.TotaleRiduz13
                    TotaleRitAggiunte -= Riduzione.RiduzioneAggiunte
                Else
                    ' A reduction is removed only when both percentage pairs multiply to 0; one
                    ' nonzero pair is enough to keep it.
                    If (Riduzione.PercentDiStipendio * Riduzione.PercentSuStipendio = 0) And (Riduzione.PercentDiContingenza * Riduzione.PercentSuContingenza = 0) Then
                        'Eliminazione perchè permette riduzione =0
                        Dim I As Integer = Riduz.Count
                        Riduz.Remove(I)
                        TotaleRid -= Riduzione.TotaleRiduz
                        TotaleRid13 -= Riduzione.TotaleRiduz13
                        TotaleRitAggiunte -= Riduzione.RiduzioneAggiunte

                    End If
                End If
            Next

            DsRiduzioni.Dispose()
            CalcoloRiduzioni = True
        End If

    End Function

    ''' <summary>
    ''' Returns the bracket rate for Importo on DataCalcolo and sets PercMed to the average rate,
    ''' the total tax as a percentage of Importo, using the same IRPEF lookup as CalcoloIrpef.
    ''' </summary>
    Public Function PercMaxsuIrpef(ByVal Importo As Decimal, ByVal DataCalcolo As Date, ByRef PercMed As Single) As Single

        Dim dsIrpef As New DataSet
        Dim StrSelect As String = "SELECT * From IRPEF ORDER BY Datainizio,ImportoFinale"
        Dim CmdIrpef As New OleDb.OleDbCommand(StrSelect, CnArcIrpef)
        Dim DaIrpef As New OleDb.OleDbDataAdapter(CmdIrpef)
        StrSelect = "SELECT DISTINCT Datainizio From IRPEF ORDER BY Datainizio"
        Dim CmdIrpefDate As New OleDb.OleDbCommand(StrSelect, CnArcIrpef)
        Dim DaIrpefDate As New OleDb.OleDbDataAdapter(CmdIrpefDate)

        Try

            CnArcIrpef.Open()
            DaIrpef.Fill(dsIrpef, "AliquoteIrpef")
            DaIrpefDate.Fill(dsIrpef, "DateIrpef")
        Catch ex As Exception
            MostraErrore(ex, "Percentuale Max su Irpef", "")
            Return 0
        Finally
            CnArcIrpef.Close()
        End Try

        If dsIrpef.Tables("DateIrpef").Rows.Count = 0 Then
            Return 0
        Else

            Dim stringaRicerca As String = Importo.ToString
            stringaRicerca = Replace(stringaRicerca, ",", ".")
            'Ricerca date coerenti....l'ultima elencata in ordine crescente
            Dim Chiave As String = "DataInizio <= #" & DataCalcolo.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"

            Dim DateIrpefRow() As DataRow = dsIrpef.Tables("DateIrpef").Select(Chiave)
            Dim DataRiferimento As Date = CDate(DateIrpefRow.Last().Item("DataInizio"))
            Chiave = "datainizio = #" & DataRiferimento.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and ImportoIniziale <= " & stringaRicerca & ""

            Dim AliquoteIrRow() As DataRow = dsIrpef.Tables("AliquoteIrpef").Select(Chiave)
            Dim ImportoFinale As Decimal = CDec(AliquoteIrRow.Last().Item("ImportoFinale"))
            Dim ImportoIniziale As Decimal = CDec(AliquoteIrRow.Last().Item("importoiniziale"))
            Dim PercentualeMax As Single = CSng(AliquoteIrRow.Last().Item("Percentuale"))
            Dim ImpostaMaxima As Decimal = CDec(AliquoteIrRow.Last().Item("ImpostaMassima"))

            ' Unlike CalcoloIrpef, an amount outside the chosen bracket returns 0 and leaves
            ' PercMed as passed in.
            If ImportoIniziale > Importo Or ImportoFinale < Importo Then
                Dim StrMsg As String = "Percentuale Max su Irpef - Errore nel calcolo "
                MsgBar(StrMsg, 0)
                Return 0
            End If

            ' Example: bracket from 10000, ImpostaMassima 2000, rate 30, Importo 20000 gives 3000
            ' on the excess, 5000 in total, PercMed 25 and a return value of 30.
            Dim DiffeImporti As Decimal = Importo - ImportoIniziale
            Dim ImpostaParte2 As Decimal = CDec(CSng(DiffeImporti) * PercentualeMax / 100)
            Dim ImpostaTotale As Decimal = ImpostaParte2 + ImpostaMaxima
            ' An Importo of 0 or less sets PercMed to 0 instead of dividing by it.
            If Importo > 0 Then
                PercMed = CSng((ImpostaTotale * 100) / Importo)
                dsIrpef.Dispose()
            Else
                PercMed = 0
            End If
            Return PercentualeMax
        End If
    End Function
End Module
