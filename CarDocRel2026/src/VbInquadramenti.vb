' Works out where a staff member sits in the pay class scheme in force from 1 January 1996, using
' service months counted to 31 December 1995, and writes the result into a caller-supplied
' DataRow. Inquadramento96 drives the flow. It calls CalcolaPosizStipGiorni for the 1995 pay year
' and steps, then ClasseStipendioGiorni for the 1996 class band, then prices both positions with a
' ClsImporti_Stipendi instance. Lookups read the DsStipendi tables "Stipendi" and "QDateStipendi",
' and CalcolaPosizStipGiorni leaves its RowFilter and Sort on the shared default view of
' "Stipendi". Months count as 30 days and years as 360 throughout.
Imports CNPensSt_26

Module VbInquadramenti

    ''' <summary>
    ''' Fills RigaInquadro96 with the 1995 position, the 1996 class, the next class date, ad
    ''' personam and, where a class change is near, the 1996 and 1997 increment shares. The three
    ''' month counts are whole months to 31 December 1995, and MesiEconomici95 is the part of
    ''' Mesitotali95 that counts only economically.
    ''' </summary>
    Public Sub Inquadramento96(ByVal MansioneStipendio95 As Byte, ByVal MansioneFunzione95 As Integer, ByVal Mesitotali95 As Integer, ByVal MesiEconomici95 As Integer, ByVal MesiFunzione95 As Integer, ByRef RigaInquadro96 As DataRow)

        Dim em95 As Date
        Dim StatoCalcolo As Integer
        Dim AnnoClasseFunzione As Integer
        Dim AnniClasseFunzione As Integer
        Dim MesiMancTotFunzione As Integer
        Dim MesiMancGiurFunzione As Integer
        Dim AnnoClasseStipendio As Integer
        Dim AnniClasse As Integer
        Dim MesiMancTot As Integer
        Dim MesiMancGiur As Integer
        Dim AnnoClasseStipendioSucc As Integer
        Dim hhDataSucc As Integer
        Dim MesiMancTotSucc As Integer
        Dim MesiMancGiurSucc As Integer
        Dim AnnoClasseEcoSucc As Integer
        Dim HhMeseCorr As Integer
        Dim MesiMancTotEco As Integer
        Dim MesiMancGiurEco As Integer

        Dim Classe95 As String = ""
        Dim NomeClasse96 As String = ""
        Dim Classe96 As Integer
        Dim AnnoClasse96 As Integer
        Dim SerieGiorni As Integer
        Dim MeseClasse As Integer
        Dim CodMansione96 As Byte
        Dim MesiTot96 As Integer
        Dim MesiMancanti96 As Integer
        Dim AnniCla As Integer
        Dim ClasseSuccessiva As Integer
        Dim HhClasse As Integer
        Dim HhClasseSucc As Integer
        Dim IncreClasseInizio As Decimal
        Dim SpInquadra As ClsImporti_Stipendi
        Dim StipendioClasse As Decimal
        Dim StipendioTot As Decimal
        Dim StipendioTot96 As Decimal
        Dim RifAdPersona As Integer
        Dim ImpStipendioAttuale95 As Decimal
        Dim ImpDiffStipendio As Decimal
        Dim ImpDiffFunzione As Decimal
        Dim IncrementoClasse As Decimal
        Dim MesiMaturatiClasse As Decimal
        Dim MesiClasse As Decimal
        Dim RateoClasse As Decimal
        Dim DataSucc95 As Date
        Dim IncrementoEco As Decimal
        Dim MesiClasseEco As Integer
        Dim RateoEco As Decimal
        Dim DataSuccEco As Date
        Dim MesiMancThisYear As Integer
        Dim Incremento96 As Decimal
        Dim Incremento97 As Decimal
        Dim MesiMaturati96 As Integer
        Dim MesiMaturati97 As Integer
        Dim MesiComplessivi96 As Integer
        Dim MesiComplessivi97 As Integer
        Dim Rateo96 As Decimal
        Dim Rateo97 As Decimal

        Dim MMD23Dec95 As Decimal
        Dim MMD23Dec96 As Decimal
        Dim MMD23Dec96TempGiur As Decimal
        Dim ImpTot96 As Decimal
        Dim ImpTot97 As Decimal

        On Error GoTo errore

        ' Mansione codes 10 to 13 return at once and leave the row untouched.
        Select Case MansioneStipendio95
            Case 10 To 13
                Exit Sub
        End Select

        ' A negative total means the role start falls after 1 January 1996, and 1 to 12 months
        ' means the first role year, so both cases report through MsgBar and stop. A total of
        ' exactly 0 matches neither case and carries on.
        Select Case Mesitotali95
            Case Is < 0
                Call MsgBar("L'immissione in ruolo è successiva al 01.01.1996", 1)
                Exit Sub
            Case 1 To 12
                Call MsgBar("L'immissione in ruolo è inferiore ad un anno, si è nell'anno di straordinariato", 1)
                Exit Sub
        End Select

        MMD23Dec95 = 0
        MMD23Dec96 = 0
        MMD23Dec96TempGiur = 0
        Classe96 = 0 'classe al 31/12/1996
        AnnoClasse96 = 0
        ' SerieGiorni holds months, not days: total months minus economic-only months. For
        ' example, 150 total and 30 economic give 120, so AnniGiuridEcon is 10 and MesiGiuridEcon
        ' is 0.
        SerieGiorni = Mesitotali95 - MesiEconomici95
        MeseClasse = 0
        RigaInquadro96.Item("CodiceMansione") = MansioneStipendio95.ToString
        RigaInquadro96.Item("DataCorrente") = #12/31/1995#.AddDays(1)
        RigaInquadro96.Item("AnniGiuridEcon") = SerieGiorni \ 12
        RigaInquadro96.Item("MesiGiuridEcon") = SerieGiorni Mod 12
        RigaInquadro96.Item("AnniSoloEcon") = MesiEconomici95 \ 12
        RigaInquadro96.Item("MesiSoloEcon") = MesiEconomici95 Mod 12
        RigaInquadro96.Item("AnniComplessivi") = Mesitotali95 \ 12
        RigaInquadro96.Item("MesiComplessivi") = Mesitotali95 Mod 12
        'trova posizione retributiva alla data
        Dim giornitot As Integer
        Dim giornieco As Integer
        Dim giornitotfunz As Integer
        Dim giorniecofunz As Integer

        ' The months become 30-day counts for the day-based routines. The two pairs hold the same
        ' values, so the two calls below differ only in the mansione code.
        giornitot = Mesitotali95 * 30
        giornieco = MesiEconomici95 * 30
        giornitotfunz = Mesitotali95 * 30
        giorniecofunz = MesiEconomici95 * 30
        ' Classe95, em95 and StatoCalcolo are shared by both calls and are overwritten by the next
        ' one. Because GiorniEconomici is ByRef, this call may reset giorniecofunz to 0.
        CalcolaPosizStipGiorni(#12/31/1995#, giornitotfunz, giorniecofunz, MansioneFunzione95, AnnoClasseFunzione, Classe95, AnniClasseFunzione, MesiMancTotFunzione, MesiMancGiurFunzione, em95, StatoCalcolo)

        ' This call gives the 1995 pay year (AnnoClasseStipendio), the step count (AnniClasse) and
        ' the months still missing to the next pay year, all of which the increment section below
        ' uses. It may also set giornieco to 0 when the juridical days reach the recovery
        ' threshold.
        CalcolaPosizStipGiorni(#12/31/1995#, giornitot, giornieco, MansioneStipendio95, AnnoClasseStipendio, Classe95, AnniClasse, MesiMancTot, MesiMancGiur, em95, StatoCalcolo)

        RigaInquadro96.Item("Anni95") = AnnoClasseStipendio
        RigaInquadro96.Item("Scatti95") = AnniClasse

        'determina il presunto avanzamento economico del 1°gennaio 1996, a questa data ha raggiunto la classe successiva (conteggia l’anzianità di servizio effettiva  al 1 gennaio 1996 )
        CodMansione96 = MansioneStipendio95
        MesiTot96 = Mesitotali95
        MesiMancanti96 = 0
        ClasseSuccessiva = 0
        ' Each count gets one extra day, so ClasseStipendioGiorni rounds the total up by one
        ' month. With 100 total months and no economic months, 3001 days give 101 months, that is
        ' 8 years and 5 months. The remainder is under 6, so the years stay 8, the band is "3-8"
        ' with start 3 and next 9, and MesiMancanti96 is 108 - 96 = 12.
        Classe96 = ClasseStipendioGiorni(#12/31/1995#.AddDays(1), giornitot + 1, giornieco + 1, CodMansione96, MesiMancanti96, AnniCla,
                              ClasseSuccessiva, NomeClasse96)

        Dim DataProssimoAvanzamento96 As Date
        Dim DifferenzaAnni As Integer
        Dim AnniAncoraDaMaturare As Integer
        ' DifferenzaAnni is the band width, for example 9 - 3 = 6, and AnniAncoraDaMaturare is
        ' whole years to the next band, for example 12 months give 1.
        DifferenzaAnni = ClasseSuccessiva - Classe96
        AnniAncoraDaMaturare = MesiMancanti96 \ 12

        '----------------DATA DI RECUPERO DELLE ORE --------------------------
        If Classe96 < 35 Then
            Dim CoeffOreRecupero As Single
            ' The hours coefficient spreads 60 hours (codes below 3) or 100 hours (the rest) over
            ' the band width. The fixed class-0 values, 10 and 16.666666, equal 60/6 and 100/6.
            ' For example, class 3 with width 6 gives 100/6 ≈ 16.67 hours a year.
            If MansioneStipendio95 < 3 Then
                If Classe96 = 0 Then
                    CoeffOreRecupero = 10
                Else
                    CoeffOreRecupero = 60.0# / DifferenzaAnni
                End If
            Else
                If Classe96 = 0 Then
                    CoeffOreRecupero = 16.666666F
                Else
                    CoeffOreRecupero = 100.0# / DifferenzaAnni
                End If
            End If
            ' The Single product goes into an Integer with rounding, so 16.67 × 1 stores 17. With
            ' no whole years left, HhClasseSucc keeps 0.
            If AnniAncoraDaMaturare > 0 Then HhClasseSucc = CoeffOreRecupero * AnniAncoraDaMaturare
            ' The next change is 1 January of 1996 plus the remaining whole years, so 1 year gives
            ' 1 January 1997.
            DataProssimoAvanzamento96 = DateSerial(1996 + AnniAncoraDaMaturare, 1, 1)
        Else
            DataProssimoAvanzamento96 = DateSerial(2100, 1, 1)
            HhClasseSucc = 0
        End If
        RigaInquadro96.Item("Classe96") = Classe96.ToString()
        RigaInquadro96.Item("AnniNellaClasse") = AnniCla
        RigaInquadro96.Item("AnniMancanti") = AnniAncoraDaMaturare
        RigaInquadro96.Item("OreAggiornamento") = HhClasseSucc
        RigaInquadro96.Item("DataProssimoCambio") = DataProssimoAvanzamento96
        RigaInquadro96.Item("ClasseSuccessiva") = ClasseSuccessiva
        RigaInquadro96.Item("AnnoClasse96Assegnata") = Classe96
        RigaInquadro96.Item("NomeClasse96Assegnata") = NomeClasse96
        RigaInquadro96.Item("AnnoClasseSuccessivaAssegnata") = ClasseSuccessiva
        ' Nomeclasse95 names the band from the next change date and the next class year. It
        ' returns "NN" only for dates on or before 31 December 1995.
        RigaInquadro96.Item("NomeClasseSuccessivaAssegnata") = Nomeclasse95(DataProssimoAvanzamento96, ClasseSuccessiva)

        '---------------CONTROLLI PER IL CALCOLO DEI AD-PERSONAM------------------------
        SpInquadra = New ClsImporti_Stipendi
        SpInquadra.Ds_Stipendi = VbAvvioCarriera.DsStipendi

        SpInquadra.AzzeraValori()

        ' The first pricing is at 31 December 1995 with the 1995 pay year and the stipend
        ' mansione, with steps and extra hours at 0 and worked hours from Oremansione.
        SpInquadra.DataCorrente = #12/31/1995#
        SpInquadra.AnnoClasse = AnnoClasseStipendio
        SpInquadra.CodiceMansione(True) = MansioneStipendio95
        SpInquadra.NumeroScattiStipendio = 0
        SpInquadra.OreAggiuntive = 0
        SpInquadra.OreFatte = Oremansione(MansioneStipendio95)

        SpInquadra.Ricalcola_Importi()

        StipendioClasse = SpInquadra.StipendioBase
        Dim Contingenza As Decimal = SpInquadra.Contingenza
        Dim ImpFunzIona As Decimal = SpInquadra.Funzione
        Dim ImpVac As Decimal = SpInquadra.Vacanza
        Dim ImpPres As Decimal = SpInquadra.AumentoStipendio

        ' This amount is added into the 1995 total together with function, base, increase and
        ' vacancy amounts.
        Dim ImpAdPers94 As Decimal = ImpAdPersona(#12/31/1995#, RifAdPersona)
        'Calcola lo stipendio tab comp+funzione+presidio+maggiore+vacanza contrattuale
        StipendioTot = ImpFunzIona + StipendioClasse + ImpPres + ImpVac + ImpAdPers94

        RigaInquadro96.Item("Stip95") = StipendioClasse
        RigaInquadro96.Item("Funz95") = ImpFunzIona
        RigaInquadro96.Item("Aumenti95") = ImpPres
        RigaInquadro96.Item("StipTot95") = StipendioTot

        ' The second pricing is at 1 January 1996 with the 1996 class start year in place of the
        ' pay year.
        SpInquadra.AzzeraValori()

        SpInquadra.DataCorrente = #1/1/1996#
        SpInquadra.AnnoClasse = Classe96
        SpInquadra.CodiceMansione(True) = CodMansione96
        SpInquadra.NumeroScattiStipendio = 0
        SpInquadra.OreAggiuntive = 0
        SpInquadra.OreFatte = Oremansione(CodMansione96)

        SpInquadra.Ricalcola_Importi()
        ' Only StipendioBase is taken for 1996, so Stip96 and StipTot96 receive the same amount.
        StipendioTot96 = SpInquadra.StipendioBase

        RigaInquadro96.Item("Stip96") = StipendioTot96
        RigaInquadro96.Item("StipTot96") = StipendioTot96

        Dim AdPersonaAnnuale As Decimal
        ' Ad personam is the 1995 total minus the 1996 base. Any difference below 1000, including
        ' a negative one, is stored as 0, so 1500 is kept and 800 becomes 0.
        AdPersonaAnnuale = StipendioTot - StipendioTot96
        If AdPersonaAnnuale < 1000 Then AdPersonaAnnuale = 0
        RigaInquadro96.Item("AdPersonaAnnuale") = AdPersonaAnnuale

        ' Two or fewer whole years to the next band end the method here, before any increment
        ' field is written.
        If AnniAncoraDaMaturare <= 2 Then Exit Sub

        Dim MesiMancanti As Integer
        ' These are months from the 1995 total to the start of the next band. For example, next
        ' band 9 and 103 months give 5, which is 6 or fewer, so the row is committed and the
        ' method ends.
        MesiMancanti = (ClasseSuccessiva * 12 - MesiTot96)

        If MesiMancanti <= 6 Then

            RigaInquadro96.AcceptChanges()

            Exit Sub 'salta gli incrementi nella classe successiva
        End If

        ' Each mansione gets the amount taken off for each step lost (IncreClasseInizio) and an
        ' hours figure. Codes not listed leave both at 0.
        Select Case MansioneStipendio95
            Case 1
                IncreClasseInizio = 228000
                HhClasse = 240
            Case 2
                IncreClasseInizio = 288000
                HhClasse = 240
            Case 3
                IncreClasseInizio = 360000
                HhClasse = 216
            Case 4, 5
                IncreClasseInizio = 360000
                HhClasse = 216
            Case 6
                IncreClasseInizio = 360000
                HhClasse = 216
            Case 7
                IncreClasseInizio = 432000
                HhClasse = 216
            Case 8
                IncreClasseInizio = 432000
                HhClasse = 192
            Case 9
                IncreClasseInizio = 528000
                HhClasse = 288
            Case 10, 11
                IncreClasseInizio = 600000
                HhClasse = 1200
        End Select

        ' This is the price of the 1995 pay year for the stipend mansione. It is the base that the
        ' projected pay year is compared against.
        ImpStipendioAttuale95 = SpInquadra.ImpStipendi(AnnoClasseStipendio, CodMansione96, #12/31/1995#)

        Dim MMClasseCorrente As Integer
        Dim giorniEcoCorrente As Integer
        Dim giorniTotDp2 As Integer
        Dim giorniEcoDp2 As Integer

        MMClasseCorrente = MesiEconomici95
        giorniEcoCorrente = MesiEconomici95 * 30
        ' giorniTotDp2 stays in months because it is divided by 12 further down. giorniEcoDp2 is
        ' the same sum converted to days and is passed below as the total.
        giorniTotDp2 = Mesitotali95 + MesiMancGiur
        giorniEcoDp2 = (Mesitotali95 + MesiMancGiur) * 30

        ' This projects the position after the missing juridical months. Its pay year lands in
        ' AnnoClasseStipendioSucc and its step count in hhDataSucc.
        CalcolaPosizStipGiorni(#12/31/1995#, giorniEcoDp2, giorniEcoCorrente, MansioneStipendio95, AnnoClasseStipendioSucc, Classe95, hhDataSucc, MesiMancTotSucc, MesiMancGiurSucc, em95, StatoCalcolo)

        ' The increment is the stipend difference between the projected and current pay year,
        ' minus one IncreClasseInizio for each step given up. For example, 1,300,000 against
        ' 1,000,000 with 1 step lost under code 1 gives 300,000 - 228,000 = 72,000. The function
        ' difference is then added.
        ImpDiffStipendio = SpInquadra.ImpStipendi(AnnoClasseStipendioSucc, CodMansione96, #12/31/1995#) - ImpStipendioAttuale95 -
                           (AnniClasse - hhDataSucc) * IncreClasseInizio
        ImpDiffFunzione = SpInquadra.ImpFunzione(AnnoClasseStipendioSucc, MansioneFunzione95, #12/31/1995#) - SpInquadra.ImpFunzione(AnnoClasseStipendio, MansioneFunzione95, #12/31/1995#)
        IncrementoClasse = ImpDiffStipendio + ImpDiffFunzione

        ' AnnoClasseStipendioSucc is reused here as projected years. CInt rounds half to even, so
        ' 114/12 = 9.5 gives 10 and 102/12 = 8.5 gives 8.
        AnnoClasseStipendioSucc = CInt(giorniTotDp2 / 12)
        ' These are months served past the start of the current pay year. One band width is taken
        ' off if they exceed it.
        MesiMaturatiClasse = SerieGiorni - AnnoClasseStipendio * 12
        MesiClasse = (AnnoClasseStipendioSucc - AnnoClasseStipendio) * 12
        If MesiMaturatiClasse > MesiClasse Then
            MesiMaturatiClasse = MesiMaturatiClasse - MesiClasse
        End If
        ' The 18 in numerator and denominator cancel, so the share is increment × matured / band
        ' months; for example 72,000 × 6/12 = 36,000. A band width of 0 makes the Double division
        ' infinite or NaN, the Decimal assignment then raises an error, and control goes to the
        ' handler.
        RateoClasse = 18 * CDbl(IncrementoClasse) * CDbl(MesiMaturatiClasse) / CDbl(MesiClasse * 18)
        ' The date is 31 December 1995 plus the missing juridical months minus one. For example,
        ' 12 months give 30 November 1996, because DateAdd clamps to the month's last day.
        DataSucc95 = DateAdd("m", MesiMancGiur - 1, #12/31/1995#)

        'forse e' qua che cascano gli asini
        'calcolo l'incremento del 2^ anno
        Dim MesiEcoDp3 As Integer
        Dim giorniEcoDp3 As Integer
        Dim MesiTotDp3 As Integer
        Dim giorniTotDp3 As Integer

        MesiEcoDp3 = MesiEconomici95
        giorniEcoDp3 = MesiEcoDp3 * 30
        ' The second projection adds the total months still missing (MesiMancTot), converted to
        ' days.
        MesiTotDp3 = Mesitotali95 + MesiMancTot
        giorniTotDp3 = MesiTotDp3 * 30

        CalcolaPosizStipGiorni(#12/31/1995#, giorniTotDp3, giorniEcoDp3, MansioneStipendio95, AnnoClasseEcoSucc, Classe95, HhMeseCorr, MesiMancTotEco, MesiMancGiurEco, em95, StatoCalcolo)

        ' These are months past the start of the 1995 pay year. For example, 100 months with pay
        ' year 6 give 100 - 72 = 28.
        MesiMancThisYear = Mesitotali95 - AnnoClasseStipendio * 12

        ImpDiffStipendio = SpInquadra.ImpStipendi(AnnoClasseEcoSucc, CodMansione96, #12/31/1995#) - SpInquadra.ImpStipendi(AnnoClasseStipendio, CodMansione96, #12/31/1995#) -
                           (AnniClasse - HhMeseCorr) * IncreClasseInizio
        ImpDiffFunzione = SpInquadra.ImpFunzione(AnnoClasseEcoSucc, MansioneFunzione95, #12/31/1995#) - SpInquadra.ImpFunzione(AnnoClasseStipendio, MansioneFunzione95, #12/31/1995#)
        IncrementoEco = ImpDiffStipendio + ImpDiffFunzione

        MesiClasseEco = (AnnoClasseEcoSucc - AnnoClasseStipendio) * 12
        RateoEco = 0
        If MesiClasseEco > 0 Then
            ' This share divides by band months × 12 instead of × 18. For example, 72,000 with 6
            ' months over a 12-month band gives 18 × 72,000 × 6 / 144 = 54,000. A band width of 0
            ' leaves RateoEco at 0.
            RateoEco = 18 * CDbl(IncrementoEco) * MesiMancThisYear / (MesiClasseEco * 12)
        End If
        ' The two projected dates decide which increment falls in 1996 and which in 1997. Equal
        ' dates use the class figures, and a date after 1997 assigns nothing for that year.
        DataSuccEco = DateAdd("m", MesiMancTot - 1, #12/31/1995#)

        'Troviamo quale incremento metterlo avanti secondo la data prevista

        If DataSucc95 = DataSuccEco Then
            'sono uguali
            If DataSucc95 <= DateSerial(1996, 12, 31) Then
                'ENTRAMBI ALLA PRIMA PASSATA
                Rateo96 = RateoClasse
                ' Both changes fall on the same date within 1996, so the 1996 fields take the
                ' class figures and 1997 stays 0.
                Incremento96 = IncrementoClasse
                MesiComplessivi96 = CInt(MesiClasse)
                MesiMaturati96 = CInt(MesiMaturatiClasse)
            Else
                ' Equal dates within 1997 fill only the 1997 fields. Equal dates after 1997 leave
                ' both years at 0.
                If DataSucc95 > DateSerial(1996, 12, 31) And DataSuccEco <= DateSerial(1997, 12, 31) Then
                    'entrambi gia' alla seconda
                    Rateo97 = RateoClasse
                    Incremento97 = IncrementoClasse
                    MesiComplessivi97 = CInt(MesiClasse)
                    MesiMaturati97 = CInt(MesiMaturatiClasse)
                End If

            End If
        Else
            ' The economic change comes first. If it falls in 1996 it fills the 1996 fields, and a
            ' class change falling from 31 December 1996 through 1997 then adds only the remaining
            ' difference to 1997.
            If DataSucc95 > DataSuccEco Then
                If DataSuccEco <= DateSerial(1996, 12, 31) Then
                    Rateo96 = RateoEco
                    Incremento96 = IncrementoEco
                    MesiComplessivi96 = MesiClasseEco
                    MesiMaturati96 = MesiMancThisYear
                    'entro nel 96 a meta`

                    If DataSucc95 >= DateSerial(1996, 12, 31) And DataSucc95 <= DateSerial(1997, 12, 31) Then
                        ' Only the part of the class increment not already given in 1996 carries
                        ' into 1997. For example, 100,000 class minus 72,000 economic leaves
                        ' 28,000.
                        Incremento97 = IncrementoClasse - IncrementoEco
                        MesiComplessivi97 = MesiClasseEco
                        MesiMaturati97 = CInt(MesiMaturatiClasse)
                        If MesiComplessivi97 > 0 Then
                            Rateo97 = 18 * CDbl(Incremento97) * MesiMaturati97 / (MesiComplessivi97 * 12)
                        End If
                    End If
                ElseIf DataSuccEco > DateSerial(1996, 12, 31) And DataSuccEco <= DateSerial(1997, 12, 31) Then
                    ' The economic change falls in 1997, so only the 1997 fields are filled and
                    ' the later class change is not counted.
                    Rateo97 = RateoEco
                    Incremento97 = IncrementoEco
                    MesiComplessivi97 = MesiClasseEco
                    MesiMaturati97 = MesiMancThisYear
                End If
            Else
                ' This mirrors the branch above with the roles swapped. The class change comes
                ' first, and the economic increment minus the class increment carries into 1997.
                If DataSucc95 < DataSuccEco Then
                    If DataSucc95 <= DateSerial(1996, 12, 31) Then
                        Rateo96 = RateoClasse
                        Incremento96 = IncrementoClasse
                        MesiComplessivi96 = CInt(MesiClasse)
                        MesiMaturati96 = CInt(MesiMaturatiClasse)

                        If DataSuccEco >= DateSerial(1996, 12, 31) And DataSuccEco <= DateSerial(1997, 12, 31) Then
                            Incremento97 = IncrementoEco - IncrementoClasse
                            MesiComplessivi97 = CInt(MesiClasse)
                            MesiMaturati97 = MesiMancThisYear
                            Rateo97 = 18 * CDbl(Incremento97) * MesiMaturati97 / (MesiComplessivi97 * 12)
                        End If

                    ElseIf DataSucc95 > DateSerial(1996, 12, 31) And DataSucc95 <= DateSerial(1997, 12, 31) Then
                        ' The class change falls in 1997 and the economic one later, so only the
                        ' class figures fill 1997.
                        Rateo97 = RateoClasse
                        Incremento97 = IncrementoClasse
                        MesiComplessivi97 = CInt(MesiClasse)
                        MesiMaturati97 = CInt(MesiMaturatiClasse)
                    End If

                End If
            End If
        End If

        ' A year's fields are written only when both its share and its month count are positive.
        ' The 1996 share is recomputed as increment × matured / total, for example 72,000 × 6/12 =
        ' 36,000. The 1997 share below divides by total × 12, giving 54,000 for the same inputs.
        If Rateo96 > 0 And MesiComplessivi96 > 0 Then

            Rateo96 = 18 * CDbl(Incremento96) * MesiMaturati96 / (MesiComplessivi96 * 18)
            RigaInquadro96.Item("Incremento96") = Incremento96
            RigaInquadro96.Item("MesiMaturati96") = MesiMaturati96
            RigaInquadro96.Item("MesiComplessivi96") = MesiComplessivi96
            RigaInquadro96.Item("Rateo96Annuale") = Rateo96
        End If

        If Rateo97 > 0 And MesiComplessivi97 > 0 Then

            Rateo97 = 18 * CDbl(Incremento97) * MesiMaturati97 / (MesiComplessivi97 * 12)
            RigaInquadro96.Item("Incremento97") = Incremento97
            RigaInquadro96.Item("MesiMaturati97") = MesiMaturati97
            RigaInquadro96.Item("MesiComplessivi97") = MesiComplessivi97
            RigaInquadro96.Item("Rateo97Annuale") = Rateo97
        End If
        MMD23Dec96 = Rateo96
        MMD23Dec96TempGiur = Rateo97
        ImpTot96 = MMD23Dec95 + Rateo96
        ImpTot97 = MMD23Dec95 + Rateo96 + Rateo97

        ' The row's pending changes are committed, which also happens on the early exit for 6 or
        ' fewer months.
        RigaInquadro96.AcceptChanges()

        Exit Sub
errore:
        ' Error 3021 returns silently. Every other error number shows the error and ends the sub,
        ' so the row keeps any fields already written.
        Select Case Err.Number
            Case 5
                ShowError()
                ' Error 5 shows the message once and ends the sub.
                Exit Sub
            Case 91, 430
                ShowError()
                Exit Sub
            Case 3021
                Exit Sub
            Case Else
                ShowError()
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Every ByRef output is reset first, so an early exit returns zeros, an empty class and a
    ''' Stato of -1.
    ''' </summary>
    Sub CalcolaPosizStipGiorni(ByVal DataCalcolo As Date, ByVal GiorniTotali As Integer, ByRef GiorniEconomici As Integer,
                               ByVal Mansione As Integer, ByRef AnnoClasseAssegnata As Integer, ByRef ClasseAssegnata As String, ByRef Scatti As Integer,
                               ByRef MesiMancTot As Integer, ByRef MesiMancGiur As Integer, ByRef DataProssima As Date, Optional ByRef Stato As Integer = 0)

        '---------------------------------------------------
        Dim livello As Integer
        ' The ByRef GiorniEconomici can be reset to 0 below, and that changes the caller's
        ' variable.
        Dim GiorniGiur As Integer
        Dim AnniTot As Integer
        Dim MesiTot As Integer
        Dim GiorniTot As Integer
        Dim AnniGiur As Integer
        Dim MesiGiur As Integer
        Dim GiorniRes As Integer
        Dim AnniEco As Integer
        Dim MesiEco As Integer
        Dim AnnoClasseGiur As Integer
        Dim AnnoClassePrecGiur As Integer
        Dim AnnoClasseSuccGiur As Integer
        Dim DataContrattoGiur As Date
        Dim DataProssimaGiur As Date
        Dim AnnoClasseEco As Integer
        Dim AnnoClassePrecEco As Integer
        Dim AnnoClasseSuccEco As Integer
        Dim DataProssimaEco As Date
        Dim DataProssimaTot As Date
        Dim SpTiroStipend As String


        'fare solo una procedura di lettura per economico giuridico passando una data e una data di contratto.
        'se raggruppata trova solo una posizione giorni se non raggruppata trova le due posizioni a data di inizio
        '..contratto e a data corrente
        AnnoClasseAssegnata = 0
        ClasseAssegnata = ""
        MesiMancTot = 0
        MesiMancGiur = 0
        DataProssima = Nothing
        Stato = -1
        Scatti = 0


        ' The preconditions are a date no later than 31 December 1995, a date not before the 1980
        ' cut-off and economic days not above total days. Failing any of them returns the reset
        ' outputs.
        If DataCalcolo > #12/31/1995# Then
            Call MsgBar("Attenzione la posizione stipendiale presenta degli errori DataCalcolo > Fine 95", 0)
            Exit Sub
        End If

        ' This check uses MsgBox, which waits for the user, unlike the MsgBar calls around it.
        ' DateValue parses the string with the current culture.
        If DataCalcolo < DateValue("01 /01/1980") Then

            MsgBox("La data di conferma in ruolo è precedente al 01/01/1981", MsgBoxStyle.Critical, "Attenzione")

            Exit Sub
        End If
        If GiorniEconomici > GiorniTotali Then 'problema con giorni economici
            Call MsgBar("Attenzione la posizione stipendiale presenta degli errori", 0)
            Exit Sub
        End If

        '----------------------------AMBEDUE PARZIALI--
        'prima ricava parametri al livello e alla data corrente

        livello = LivelloStipendio(Mansione)
        If livello = 31 Then livello = 30
        GiorniGiur = GiorniTotali - GiorniEconomici
        ' When the juridical days alone reach the recovery threshold for the mansione, every day
        ' counts as juridical. The economic part is then folded in and set to 0.
        If GiorniEconomici > 0 Then
            'forza le giuridiche?
            If ControllaAnzianita(Mansione, GiorniTotali - GiorniEconomici, DataCalcolo) Then
                GiorniGiur = GiorniTotali
                GiorniEconomici = 0
            End If
        End If

        'Questa routine e' il complementare delle altre e deve restituire valori compatibili
        Call DividiGiorni(GiorniTotali, AnniTot, MesiTot, GiorniTot, Stato)
        Call DividiGiorni(GiorniGiur, AnniGiur, MesiGiur, GiorniRes, Stato)

        Call DividiGiorni(GiorniEconomici, AnniEco, MesiEco, GiorniRes, Stato)

        'Determina le classi per le due posizioni economico/giuridico
        FasciaStipendio(DataCalcolo, Mansione, GiorniGiur, AnnoClasseGiur, AnnoClassePrecGiur, AnnoClasseSuccGiur, ClasseAssegnata, DataContrattoGiur)

        AnnoClasseAssegnata = AnnoClasseGiur

        ' These are months from the juridical seniority to the next pay year. For example, next
        ' year 9 with 6 years and 4 months gives 36 - 4 = 32.
        MesiMancGiur = (AnnoClasseSuccGiur - AnniGiur) * 12 - MesiGiur
        DataProssimaGiur = DataCalcolo.AddMonths(MesiMancGiur)

        ' When every day is juridical there is a single position. The class ends in "/0", there
        ' are no steps, and the economic lookup is skipped.
        If GiorniGiur = GiorniTotali Then

            ClasseAssegnata = ClasseAssegnata.ToString & "/0"

            MesiMancTot = MesiMancGiur
            DataProssima = DataProssimaGiur
            AnnoClasseAssegnata = AnnoClasseGiur
            Scatti = 0
            Call MsgBar("", 0)
            Exit Sub
        End If

        'Determina le classi per le due posizioni economico/giuridico
        FasciaStipendio(DataCalcolo, Mansione, GiorniTotali, AnnoClasseEco, AnnoClassePrecEco, AnnoClasseSuccEco, Stato)

        MesiMancTot = (AnnoClasseSuccEco - AnniTot) * 12 - MesiTot

        ' DataProssimaEco is built from MesiMancGiur, so it matches DataProssimaGiur. DataProssima
        ' gets the earlier of that date and the total-based date.
        DataProssimaEco = DataCalcolo.AddMonths(MesiMancGiur)
        DataProssimaTot = DataCalcolo.AddMonths(MesiMancTot)

        If DataProssimaEco < DataProssimaTot Then
            DataProssima = DataProssimaEco
        Else
            DataProssima = DataProssimaTot
        End If


        Scatti = 0
        ' Rows are filtered to this level and the juridical table start date and sorted by Anno.
        ' Find then returns each pay year's row position, or -1 when absent. Steps are the
        ' position difference: with years 0, 3, 9, 15, juridical 3 (position 1) and economic 15
        ' (position 3) give 2.
        SpTiroStipend = "livello =" & livello & " and datainizio = #" & DataContrattoGiur.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        DsStipendi.Tables("Stipendi").DefaultView.RowFilter = SpTiroStipend

        DsStipendi.Tables("Stipendi").DefaultView.Sort = "Anno"
        Dim ricfascecont1 As Integer = DsStipendi.Tables("Stipendi").DefaultView.Find(AnnoClasseGiur)
        Dim ricfascecont2 As Integer = DsStipendi.Tables("Stipendi").DefaultView.Find(AnnoClasseEco)

        Scatti = ricfascecont2 - ricfascecont1

        ' The class reads like "3-8/2", and Stato 0 marks completion on this path only.
        ClasseAssegnata = ClasseAssegnata & "/" & Scatti.ToString.Trim
        Stato = 0
    End Sub

    ''' <summary>
    ''' Maps day counts onto a class band and returns the band start year. The ByRef outputs give
    ''' the next band start, the years inside the band and the months still missing. Giornieconomici
    ''' may be set to 0.
    ''' </summary>
    Friend Function ClasseStipendioGiorni(ByVal DataCalcolo As Date, ByVal GiorniTotali As Integer, ByRef Giornieconomici As Integer, ByVal CodiceMansione As Integer, ByRef MesiMancanti As Integer, ByRef AnniFattiNellaClasse As Integer, ByRef ClasseSucc As Integer, Optional ByRef NomeClasse As String = "") As Integer

        Dim GiorniGiuridici As Integer
        Dim resto As Integer
        Dim anniGiuridici As Integer
        Dim MesiEco As Integer
        Dim anniClassePrec As Integer
        Dim ClasseSucc1 As Integer

        Dim IndMese As Integer


        ' Dates before 31 December 1995 return 0 and leave every ByRef output as it was.
        If DataCalcolo < #12/31/1995# Then


            Return 0
        End If
        If DataCalcolo = #12/31/1995# Then
            IndMese = 0
        Else
            IndMese = DataCalcolo.Month - 1
        End If


        ' Reaching the recovery threshold on juridical days makes every day count, and the
        ' caller's economic days are set to 0.
        If ControllaAnzianita(CodiceMansione, GiorniTotali - Giornieconomici, DataCalcolo) Then Giornieconomici = 0

        ' Any partial month rounds the total up, so 3001 days give 101 months while economic days
        ' round down.
        GiorniGiuridici = GiorniTotali \ 30

        If GiorniTotali Mod 30 > 0 Then GiorniGiuridici += 1
        MesiEco = Giornieconomici \ 30
        '-----------------------------------------------

        resto = GiorniGiuridici - MesiEco

        anniGiuridici = resto \ 12

        resto = resto - anniGiuridici * 12
        ' Only on 1 January 1996 does a remainder of 6 or more months round up to a full year, and
        ' the remainder is dropped either way. For example, 8 years 5 months stays 8, and 8 years
        ' 6 months becomes 9.
        If DataCalcolo = #12/31/1995#.AddDays(1) Then
            If resto >= 6 Then
                anniGiuridici += 1
                resto = 0
            End If
            resto = 0
        End If
        'qua definisce le classi, da rivedere alla luce del cambiamento dei limiti delle classi di stipendio.
        If DataCalcolo < DateSerial(2011, 9, 1) Then
            Select Case anniGiuridici
                Case 0 To 2
                    NomeClasse = "0-2"
                    anniClassePrec = 0
                    ClasseSucc1 = 3
                Case 3 To 8
                    NomeClasse = "3-8"
                    anniClassePrec = 3
                    ClasseSucc1 = 9
                Case 9 To 14
                    NomeClasse = "9-14"
                    anniClassePrec = 9
                    ClasseSucc1 = 15
                Case 15 To 20
                    NomeClasse = "15-20"
                    anniClassePrec = 15
                    ClasseSucc1 = 21
                Case 21 To 27
                    NomeClasse = "21-27"
                    anniClassePrec = 21
                    ClasseSucc1 = 28
                Case 28 To 34
                    NomeClasse = "28-34"
                    anniClassePrec = 28
                    ClasseSucc1 = 35
                Case Is > 34
                    NomeClasse = "da 35"
                    anniClassePrec = 35
                    ClasseSucc1 = 100
            End Select
        Else
            Select Case anniGiuridici
                Case 0 To 8
                    NomeClasse = "0-8"
                    anniClassePrec = 0
                    ClasseSucc1 = 9
                Case 9 To 14
                    NomeClasse = "9-14"
                    anniClassePrec = 9
                    ClasseSucc1 = 15
                Case 15 To 20
                    NomeClasse = "15-20"
                    anniClassePrec = 15
                    ClasseSucc1 = 21
                Case 21 To 27
                    NomeClasse = "21-27"
                    anniClassePrec = 21
                    ClasseSucc1 = 28
                Case 28 To 34
                    NomeClasse = "28-34"
                    anniClassePrec = 28
                    ClasseSucc1 = 35
                Case Is > 34
                    NomeClasse = "da 35"
                    anniClassePrec = 35
                    ClasseSucc1 = 100
            End Select
        End If

        ClasseSucc = ClasseSucc1
        AnniFattiNellaClasse = anniGiuridici - anniClassePrec

        'qua definisce i mesi mancanti
        MesiMancanti = ClasseSucc1 * 12 - ((AnniFattiNellaClasse + anniClassePrec) * 12 + resto)
        If MesiMancanti < 0 Then MesiMancanti = 0

        ' The start year goes back through a string and is converted to the Integer result.
        Return anniClassePrec.ToString
    End Function


    ''' <summary>
    ''' Follows the same rounding as ClasseStipendioGiorni, but the economic days are ByVal so the
    ''' caller's value is kept. The bands come from TrovaClasseDopo95, and DataProssima is the date
    ''' plus the missing months.
    ''' </summary>
    Friend Function CalcolaClasseDopo95(ByVal DataCalcolo As Date, ByVal GiorniTotali As Integer, ByVal GiorniEconomici As Integer, ByVal CodiceMansione As Integer, ByRef _MesiMancanti As Integer, ByRef _AnniFattiNellaClasse As Integer, ByRef DataProssima As Date, ByRef _ClasseSuccessiva As Integer, Optional ByRef _NomeClasse As String = "") As Integer

        Dim GiorniGiuridici As Integer
        Dim anniGiuridici As Integer
        Dim MesiEco As Integer
        Dim anniClassePrec As Integer

        Dim IndMese As Integer
        Dim ClasseSucc As Integer
        Dim giorniEco As Integer

        If DataCalcolo < #12/31/1995# Then

            Return 0
        End If
        If DataCalcolo = #12/31/1995# Then
            'data inizio codifica date
            IndMese = 0
        Else
            IndMese = DataCalcolo.Month - 1
        End If


        If ControllaAnzianita(CodiceMansione, GiorniTotali - GiorniEconomici, DataCalcolo) Then GiorniEconomici = 0

        GiorniGiuridici = GiorniTotali \ 30


        If GiorniTotali Mod 30 > 0 Then GiorniGiuridici += 1

        MesiEco = GiorniEconomici \ 30

        ' giorniEco holds months here: rounded-up total months minus economic months. The Mod 12
        ' below keeps only the months past whole years.
        giorniEco = GiorniGiuridici - MesiEco

        anniGiuridici = giorniEco \ 12


        giorniEco = giorniEco Mod 12

        If DataCalcolo = #12/31/1995#.AddDays(1) Then
            If giorniEco >= 6 Then
                anniGiuridici += 1
                giorniEco = 0
            End If
            giorniEco = 0
        End If

        anniClassePrec = 0
        ClasseSucc = 0
        ' For negative years TrovaClasseDopo95 returns False and assigns nothing, so the start
        ' year stays 0 and the missing months clamp to 0.
        TrovaClasseDopo95(DataCalcolo, anniGiuridici, _NomeClasse, anniClassePrec, ClasseSucc)
        _ClasseSuccessiva = ClasseSucc


        _AnniFattiNellaClasse = anniGiuridici - anniClassePrec

        _MesiMancanti = ClasseSucc * 12 - ((_AnniFattiNellaClasse + anniClassePrec) * 12 + giorniEco)
        If _MesiMancanti < 0 Then _MesiMancanti = 0
        DataProssima = DataCalcolo.AddMonths(_MesiMancanti)
        Return anniClassePrec
    End Function

    ''' <summary>
    ''' Finds the salary table row for the level whose year is the highest not above the whole years
    ''' of GiorniCorrenti. It returns that row's year and class and the years of the rows either
    ''' side. It returns False when no table start date applies.
    ''' </summary>
    Friend Function TrovaClassePrima95(ByVal DataCalcolo As Date, ByVal Mansione As Integer, ByVal GiorniCorrenti As Integer, ByRef ClasseCorrente As String, ByRef AnnoFasciaCorrente As Integer, Optional ByRef AnnoFasciaPrecedente As Integer = -1, Optional ByRef AnnoFasciaSuccessiva As Integer = -1) As Boolean
        'Dovrebbe prendere i giorni economici

        Dim aad As Integer
        Dim mm As Integer
        Dim giorni As Integer
        Dim Livello As Integer
        Dim DataInizioCorrente As Date
        Dim TabInquadra As DataView
        Dim Index As Integer
        Dim AnniCorrCalcolato As Integer


        If Not IsDate(DataCalcolo) Then
            Call MsgBar("TrovaFasciaStip: Data errata ", 0)
            Return False
        End If


        If DataCalcolo.Year < 1970 Then
            Call MsgBar("TrovaFasciaStip: Anno non valido ", 0)
            Return False
        End If

        ' From here an error shows a message and Resume Next continues with the next statement, so
        ' the function can still return True with some outputs unset.
        On Error GoTo errore
        DividiGiorni(GiorniCorrenti, aad, mm, giorni, 0)
        Livello = LivelloStipendio(Mansione)
        If Livello = 31 Then Livello = 30
        ' For dates up to the end of 1995, the table start date is the latest QDateStipendi date
        ' not after DataCalcolo: the rows are sorted ascending and the last one is taken. Later
        ' dates use 1 January 1996.
        If DataCalcolo <= #12/31/1995# Then
            Dim strOrd As String
            strOrd = "DataInizio ASC"
            Dim strFind As String
            strFind = "DataInizio <= #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            Dim raw As DataRow()
            raw = VbAvvioCarriera.DsStipendi.Tables("QDateStipendi").Select(strFind, strOrd)

            If raw.Length = 0 Then
                Return False

            End If

            DataInizioCorrente = CDate(raw.Last()!DataInizio)
        Else
            DataInizioCorrente = DateValue("1/1/1996")

        End If

        ' A new DataView keeps this filter and sort off the table's default view.
        TabInquadra = New DataView(VbAvvioCarriera.DsStipendi.Tables("Stipendi"))
        TabInquadra.RowFilter = Nothing
        TabInquadra.RowFilter = "livello = " & Livello & " and DataInizio = #" & DataInizioCorrente.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        TabInquadra.Sort = "Anno"
        ' The scan runs from the highest Anno downward. For example, with years 0, 3, 9, 15 and 10
        ' whole years it stops at 9 (position 2), so the previous year is 3 and the next is 15. If
        ' no year fits, Index ends at -1 and the current outputs are not set.
        Index = TabInquadra.Count - 1

        Do While Index >= 0
            AnniCorrCalcolato = TabInquadra(Index).Item("anno")
            If AnniCorrCalcolato <= aad Then
                AnnoFasciaCorrente = AnniCorrCalcolato
                ClasseCorrente = CStr(TabInquadra(Index).Item("Classe"))
                Exit Do
            End If
            Index -= 1
        Loop

        ' At the first row the previous year equals the current one, and at the last row the next
        ' year does too.
        If Index > 0 Then
            AnnoFasciaPrecedente = TabInquadra(Index - 1).Item("anno")
        Else

            AnnoFasciaPrecedente = AnniCorrCalcolato
        End If

        'verifico gli anni successivi

        If Index < TabInquadra.Count - 1 Then
            AnnoFasciaSuccessiva = TabInquadra(Index + 1).Item("anno")
        Else
            AnnoFasciaSuccessiva = AnniCorrCalcolato
        End If


        TrovaClassePrima95 = True
        Exit Function
errore:
        Call ShowError()
        Resume Next
    End Function

    ''' <summary>
    ''' Maps whole years onto a band name, its start year and the next band's start, with the 0-8
    ''' merge from 1 September 2011. It returns False only for negative years, leaving the outputs
    ''' unchanged.
    ''' </summary>
    Friend Function TrovaClasseDopo95(ByVal DataCalcolo As Date, ByVal AnniStipendio As Integer, ByRef Classe As String, ByRef AnnoRif As Integer, Optional ByRef AnnoSuc As Integer = -1) As Boolean

        If DataCalcolo < DateSerial(2011, 9, 1) Then
            Select Case AnniStipendio
                Case 0 To 2
                    Classe = "0-2"
                    AnnoRif = 0 : AnnoSuc = 3
                Case 3 To 8
                    Classe = "3-8"
                    AnnoRif = 3 : AnnoSuc = 9
                Case 9 To 14
                    Classe = "9-14"
                    AnnoRif = 9 : AnnoSuc = 15
                Case 15 To 20
                    Classe = "15-20"
                    AnnoRif = 15 : AnnoSuc = 21
                Case 21 To 27
                    Classe = "21-27"
                    AnnoRif = 21 : AnnoSuc = 28
                Case 28 To 34
                    Classe = "28-34"
                    AnnoRif = 28 : AnnoSuc = 35
                Case Is > 34
                    Classe = "da 35"

                    AnnoRif = 35 : AnnoSuc = 100
                Case Else
                    Return False
            End Select
        Else
            Select Case AnniStipendio
                Case 0 To 8
                    Classe = "0-8"
                    AnnoRif = 0 : AnnoSuc = 9
                Case 9 To 14
                    Classe = "9-14"
                    AnnoRif = 9 : AnnoSuc = 15
                Case 15 To 20
                    Classe = "15-20"
                    AnnoRif = 15 : AnnoSuc = 21
                Case 21 To 27
                    Classe = "21-27"
                    AnnoRif = 21 : AnnoSuc = 28
                Case 28 To 34
                    Classe = "28-34"
                    AnnoRif = 28 : AnnoSuc = 35
                Case Is > 34
                    Classe = "da 35"

                    AnnoRif = 35 : AnnoSuc = 100
                Case Else
                    Return False
            End Select
        End If

        Return True

    End Function

    ''' <summary>
    ''' Both parameters are Object and compared late-bound. The bands always follow the pre-2011
    ''' split, and "NN" comes back for dates on or before 31 December 1995 or for negative years.
    ''' </summary>
    Friend Function Nomeclasse95(ByVal DataCorrente As Object, ByVal AnnoClasse As Object) As String
        If DataCorrente > #12/31/1995# Then
            Select Case AnnoClasse
                Case 0 To 2
                    Return "0-2"
                Case 3 To 8
                    Return "3-8"
                Case 9 To 14
                    Return "9-14"
                Case 15 To 20
                    Return "15-20"
                Case 21 To 27
                    Return "21-27"
                Case 28 To 34
                    Return "28-34"
                Case Is > 34
                    Return "da 35"
            End Select

        End If
        Return "NN"
    End Function

    ''' <summary>
    ''' Runs the same lookup as TrovaClassePrima95 and also returns, through DataContratto, the
    ''' salary table start date that was used. CalcolaPosizStipGiorni needs that date for its step
    ''' count.
    ''' </summary>
    Public Function FasciaStipendio(ByVal DataCalcolo As Date, ByVal Mansione As Integer, ByVal GiorniCorrenti As Integer, ByRef AnnoFasciaCorrente As Integer, ByRef AnnoFasciaPrecedente As Integer, ByRef AnnoFasciaSuccessiva As Integer, Optional ByRef ClasseCorrente As String = "", Optional ByRef DataContratto As Date = #12:00:00 AM#) As Boolean
        'Dovrebbe prendere i giorni economici

        Dim aad As Integer
        Dim mm As Integer
        Dim giorni As Integer
        Dim Livello As Integer
        Dim DataInizioCorrente As Date
        Dim TabInquadra As DataView
        Dim Index As Integer
        Dim AnniCorrCalcolato As Integer


        If Not IsDate(DataCalcolo) Then
            Call MsgBar("TrovaFasciaStip: Data errata ", 0)
            Return False
        End If


        If DataCalcolo.Year < 1970 Then
            Call MsgBar("TrovaFasciaStip: Anno non valido ", 0)
            Return False
        End If

        On Error GoTo errore
        DividiGiorni(GiorniCorrenti, aad, mm, giorni, 0)
        Livello = LivelloStipendio(Mansione)
        If Livello = 31 Then Livello = 30
        If DataCalcolo <= #12/31/1995# Then
            Dim strOrd As String
            strOrd = "DataInizio ASC"
            Dim strFind As String
            strFind = "DataInizio <= #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            Dim raw As DataRow()
            raw = VbAvvioCarriera.DsStipendi.Tables("QDateStipendi").Select(strFind, strOrd)

            If raw.Length = 0 Then
                Return False

            End If

            DataInizioCorrente = CDate(raw.Last()!DataInizio)
        Else
            DataInizioCorrente = DateValue("1/1/1996")

        End If
        ' DataContratto is set before the scan, so it holds the table date even when no year
        ' matches.
        DataContratto = DataInizioCorrente
        TabInquadra = New DataView(VbAvvioCarriera.DsStipendi.Tables("Stipendi"))
        TabInquadra.RowFilter = Nothing
        TabInquadra.RowFilter = "livello = " & Livello & " and DataInizio = #" & DataInizioCorrente.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        TabInquadra.Sort = "Anno"
        Index = TabInquadra.Count - 1

        Do While Index >= 0
            AnniCorrCalcolato = TabInquadra(Index).Item("anno")
            If AnniCorrCalcolato <= aad Then
                AnnoFasciaCorrente = AnniCorrCalcolato
                ClasseCorrente = CStr(TabInquadra(Index).Item("Classe"))
                Exit Do
            End If
            Index -= 1
        Loop

        If Index > 0 Then
            AnnoFasciaPrecedente = TabInquadra(Index - 1).Item("anno")
        Else

            AnnoFasciaPrecedente = AnniCorrCalcolato
        End If

        'verifico gli anni successivi

        If Index < TabInquadra.Count - 1 Then
            AnnoFasciaSuccessiva = TabInquadra(Index + 1).Item("anno")
        Else
            AnnoFasciaSuccessiva = AnniCorrCalcolato
        End If


        FasciaStipendio = True
        Exit Function
errore:
        Call ShowError()
        Resume Next
    End Function

    ''' <summary>
    ''' Returns the class name of the newest salary row at this level and year with a start date not
    ''' after DataCalcolo. With no such row, the index access throws to the caller, since no handler
    ''' is set.
    ''' </summary>
    Function NomeFascia(ByVal DataCalcolo As Date, ByVal Codicemansione As Integer, ByVal AnnoFascia As Integer) As String


        Dim livello As Integer
        Dim TabTroValori As DataView
        livello = LivelloStipendio(Codicemansione)
        If livello = 31 Then livello = 30

        TabTroValori = New DataView(DsStipendi.Tables("Stipendi"))
        TabTroValori.RowFilter = Nothing
        TabTroValori.RowFilter = "livello = " & livello & " and anno = " & AnnoFascia & " and datainizio <=  #" & DataCalcolo.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        TabTroValori.Sort = "datainizio DESC"
        Return CStr(TabTroValori(0).Item("Classe"))
    End Function

    ''' <summary>
    ''' Total days are role days (360-day years from DiffDate) plus pre-role days. Pre-role service
    ''' up to 1440 days counts fully; above that, only 1440 plus two thirds of the excess counts
    ''' toward juridical days. If the reduced figure still reaches the recovery threshold, the full
    ''' total counts. The function always returns True.
    ''' </summary>
    Public Function InquadramentoDopoConfermaRuolo(ByVal DataCalcolo As Date, ByVal DataGiur As Date, ByVal GiorniPreruolo As Integer, ByVal Mansione As Byte, ByRef GiorniTotali As Integer, ByRef GiorniGiuridici As Integer) As Boolean

        Dim mm As Integer
        Dim aa As Integer
        Dim gg As Integer
        Dim OpzioneDiff As Integer
        Dim gpre As Integer
        Dim MesiPre As Integer
        Dim GiorniRes As Integer

        DiffDate(DataGiur, DataCalcolo, aa, mm, gg, OpzioneDiff)


        GiorniRes = (aa * 360 + mm * 30 + gg)
        GiorniTotali = GiorniRes + GiorniPreruolo

        'Cerca periodo di preruolo utile
        If GiorniPreruolo >= 1440 Then
            ' The / division is floating and rounds on assignment. For example, 2040 days give
            ' 1440 + 400 = 1840, and 1441 days give 1440 + 0.67, which becomes 1441.
            gpre = 1440 + (GiorniPreruolo - 1440) * 2 / 3
            MesiPre = gpre + GiorniRes
            If ControllaAnzianita(Mansione, MesiPre, DataCalcolo) Then
                GiorniGiuridici = GiorniTotali
            Else
                GiorniGiuridici = MesiPre
            End If

        Else
            GiorniGiuridici = GiorniTotali
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the juridical days reach the recovery days for the mansione. Mansioni with
    ''' no recovery years give -1000, so any count above -1000 returns True.
    ''' </summary>
    Public Function ControllaAnzianita(ByVal Mansione As Integer, ByVal GiorniGiuridici As Integer, Optional ByVal DataCalcolo As Date = #1/1/1900#) As Boolean

        Select Case GiorniRecuperoAnzianitaGiuridica(Mansione)

            Case Is > GiorniGiuridici
                Return False
            Case Else
                Return True
        End Select

    End Function

    ''' <summary>
    ''' Recovery years become 360-day years, so 18 years give 6480 days. Zero or negative years
    ''' return -1000.
    ''' </summary>
    Public Function GiorniRecuperoAnzianitaGiuridica(ByVal Mansione As Integer) As Integer
        Dim annirec As Integer

        annirec = AnniRecuperoAnzianitaGiuridica(Mansione)
        If annirec > 0 Then
            Return annirec * 360
        Else
            Return -1000
        End If

    End Function

    ''' <summary>
    ''' An unknown code shows a blocking message and returns -1000, while -1000 passes through
    ''' without a message.
    ''' </summary>
    Public Function AnniRecuperoAnzianitaGiuridica(ByVal Mansione As Integer) As Integer

        Select Case Mansione
            Case 1, 2, 17, 18, 19, 20, 21, 23, 24
                Return 20
            Case 3 To 7, 25, 26
                Return 18
            ' 28 goes with 27, as in the title and services rules (secondary-school teachers).
            Case 8, 27, 28
                Return 16
            Case 9
                Return 24
            Case 10 To 14, 16
                Return 0

            Case -1000
                Return -1000
            Case Else
                MsgBox("Codice Mansione Errato  " & Mansione.ToString, MsgBoxStyle.Critical, "Attenzione")

        End Select
        Return -1000
    End Function
    ''' <summary>
    ''' Applies the pre-role rule without the recovery check: up to 1440 days count in full, above
    ''' that 1440 plus two thirds of the excess. For example, 2000 days give 1440 + 373.33, stored
    ''' rounded as 1813.
    ''' </summary>
    Public Sub ValutaPeriodoPreruolo(ByVal GiorniPreruolo As Integer, ByRef GiorniGiuridici As Integer)

        If GiorniPreruolo <= 1440 Then
            GiorniGiuridici = GiorniPreruolo
            Exit Sub
        End If

        GiorniGiuridici = 1440 + 2 * (GiorniPreruolo - 1440) / 3
    End Sub

    ''' <summary>
    ''' Returns the date on which juridical seniority reaches the recovery months for the mansione.
    ''' Counts up to 1440 days, counts already past the target, and mansioni not listed (whose
    ''' target stays 0) return the start date unchanged.
    ''' </summary>
    Friend Function FDataRecuperoAnzianita(ByVal DataImGiuridica As Date, ByVal Mansione As Integer, ByVal GiorniGiuridici As Integer) As Date
        Dim Anni As Integer
        Dim Mesi As Integer
        Dim Giorni As Integer
        Dim Stato As Integer

        If GiorniGiuridici <= 1440 Then
            Return DataImGiuridica
        End If
        Dim MesiRecupero As Integer
        MesiRecupero = 0
        Select Case Mansione

            Case 1, 2, 17, 18, 19, 20, 21 ' socc direttore
                MesiRecupero = 240
            Case 3, 4, 5, 6, 7
                MesiRecupero = 216
            Case 8
                MesiRecupero = 192
            Case 9  'Ausiliari
                MesiRecupero = 288
        End Select
        If GiorniGiuridici > MesiRecupero * 30 Then
            Return DataImGiuridica
        End If

        Call DividiGiorni(MesiRecupero * 30 - GiorniGiuridici, Anni, Mesi, Giorni, Stato) 'trova il nr. giorni economici
        ' After the split, more than 15 leftover days add a month, so 16 days round up and 15 do
        ' not.
        If Giorni > 15 Then Mesi += 1 'calcola i mesi giuridici
        Mesi = Mesi + Anni * 12

        'AGGIUNGE I MESI GIURIDICI PER AVERE GLI ANNI

        Return DateAdd(DateInterval.Month, Mesi, DataImGiuridica)

    End Function
End Module
