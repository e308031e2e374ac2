Public Class ClsServizi_TotaleAnno

    Friend TabServizi_NettiRicalcolati As DataTable
    Friend TabAnniScolastici As DataTable

    Friend TabAnno_Scolastico_Calcolo As DataTable
    Friend CodiciMansioni() As Integer


    Friend Structure TipoTotaliAnno
        Public CodiceDipende As String
        Public CodiceAnno As Integer


        Public AnnoScolastico As String
        Public CodiceMansione As Integer
        Public Mansione As String

        Public GiorniTotaliIncarico As Integer
        Public GiorniTotaliCarriera As Integer


        Public Scuola_Valida As Boolean
        Public Possessotitolo As Boolean
        Public OrarioCarriera As Integer
        Public OrarioIncarico As Integer
        Public Incarico As Boolean
        Public RagioniStrutturali As Boolean

        Public CodiceMotivazione As Integer
        Public Motivazione As String
        Public Valido_Carriera As Boolean
        Public Valido_Scatti As Boolean

        'Ck secondo numero giorni
        Public CkNumeroGiorniMaggiori180 As Boolean

        'Ck servizio continuaivo da inizio febbraio
        Public CKServizioDaInizioFebbraio As Boolean

        Public AnnoValido_Calcolato As Boolean

    End Structure

    Friend Function CalcolaTotaliAnno(Optional ByVal _CodiceAnno As Integer = -1)

        If TabServizi_NettiRicalcolati.Rows.Count > 0 Then

            Dim TabCor As DataView = New DataView(TabServizi_NettiRicalcolati)
            Dim Tip_Tot_Anno As TipoTotaliAnno
            ' The filter always ends in " and ", so every use must append a condition. The integer
            ' is quoted and the DataView coerces it.
            Dim _Filtro As String = "CodiceAnno = '" & _CodiceAnno & "'" & " and "


            'PER FARE GIUSTO L'ORARIO E IL CKINCARICO
            'PRENDO LE RIGHE SENZA SCUOLA VALIDA E CALCOLO SOLO CON QUELLE

            TabCor.RowFilter = _Filtro & "Scuola_Valida ='False'"
            ' All three passes accumulate into the same Tip_Tot_Anno by reference. Later passes
            ' overwrite the identity fields (mansione, school, year), so the valid-school passes
            ' run last and their values win.
            If TabCor.Count > 0 Then Me.AggiornaRighe(TabCor.ToTable, Tip_Tot_Anno, _CodiceAnno)

            'PER FARE I GIORNI TOTALI NELL'ANNO LI PRENDO TUTTI MA SOLO CON SCUOLA LICEALE
            TabCor.RowFilter = Nothing
            ' This pass covers valid-school Primaria and Infanzia rows. Valid-school rows with any
            ' other mansione are counted in no pass.
            TabCor.RowFilter = _Filtro & "Scuola_Valida ='True'" & " and (CodiceMansione ='" &
                                            CInt(CarDocRel_2026.GlobalVar.EnumRifMansioni.Docente_Primaria) & "' or " _
                                                        & " CodiceMansione = '" & _
                                                        CInt(CarDocRel_2026.GlobalVar.EnumRifMansioni.Docente_Infanzia) & "')"

            If TabCor.Count > 0 Then Me.AggiornaRighe(TabCor.ToTable, Tip_Tot_Anno, _CodiceAnno)

            'PER FARE I GIORNI TOTALI NELL'ANNO LI PRENDO TUTTI MA SOLO CON SCUOLA LICEALE
            TabCor.RowFilter = Nothing
            ' This pass covers valid-school Superiore and Sostegno rows.
            TabCor.RowFilter = _Filtro & "Scuola_Valida ='True'" & " and ( CodiceMansione ='" &
                                             CInt(CarDocRel_2026.GlobalVar.EnumRifMansioni.Docente_Superiore) & "' or " _
                                                         & " CodiceMansione = '" & _
                                                         CInt(CarDocRel_2026.GlobalVar.EnumRifMansioni.Docente_Sostegno) & "')"

            If TabCor.Count > 0 Then Me.AggiornaRighe(TabCor.ToTable, Tip_Tot_Anno, _CodiceAnno)



            'PER FARE IL CALCOLO DELLE VALIDITA'
            Me.ControllaValidita_Anno(Tip_Tot_Anno, _CodiceAnno)


            'FARE IL CONTROLO PER AGGIORNARE IL MOTIVAZIONE
            AggiornaMotivazioni(Tip_Tot_Anno)


            'ADESSO AGGIUNGO IN TABELLA LA RIGA
            AggiungiRiga(Me.TabAnno_Scolastico_Calcolo, Tip_Tot_Anno)

            Return False

        Else

            ' With no service rows, no summary row is appended. Both branches return False, so the
            ' result does not report whether a row was added.
            Return False
        End If

    End Function

    Friend Function AggiornaRighe(_TabServizi As DataTable, ByRef _RigaCor As TipoTotaliAnno, ByVal _CodiceAnno As Integer) As Boolean
        Try

            ' An empty table leaves _RigaCor unchanged and returns True.
            If _TabServizi.Rows.Count = 0 Then
            ElseIf _TabServizi.Rows.Count = 1 Then
                ' 1 solo servizio
                _RigaCor.CodiceDipende = _TabServizi.Rows(0)("CodiceDipende")
                _RigaCor.AnnoScolastico = _TabServizi.Rows(0)("C_Annoscolastico")
                _RigaCor.CodiceAnno = _TabServizi.Rows(0)("CodiceAnno")
                _RigaCor.CodiceMansione = _TabServizi.Rows(0)("CodiceMansione")

                _RigaCor.Mansione = _TabServizi.Rows(0)("C_Mansione")
                _RigaCor.Scuola_Valida = _TabServizi.Rows(0)("Scuola_Valida")
                _RigaCor.Possessotitolo = _TabServizi.Rows(0)("PossessoTitolo")
                ' With one row, as with several rows, the day total is added to any total from
                ' an earlier pass.
                _RigaCor.GiorniTotaliCarriera += _TabServizi.Rows(0)("GiorniTotali")


                'per gli incarichi
                If _TabServizi.Rows(0)("Incarico") = True Then
                    _RigaCor.GiorniTotaliIncarico += _TabServizi.Rows(0)("GiorniTotali")
                    _RigaCor.OrarioIncarico = _TabServizi.Rows(0)("OrarioSvolto_Incarico")
                    _RigaCor.Incarico = True
                End If

                _RigaCor.OrarioCarriera = _TabServizi.Rows(0)("OrarioSvolto_totale")

                _RigaCor.RagioniStrutturali = _TabServizi.Rows(0)("RagioniStrutturali")

            ElseIf _TabServizi.Rows.Count > 1 Then

                '+ dip
                _RigaCor.CodiceDipende = _TabServizi.Rows(0)("CodiceDipende")
                _RigaCor.AnnoScolastico = _TabServizi.Rows(0)("C_Annoscolastico")
                _RigaCor.CodiceAnno = _TabServizi.Rows(0)("CodiceAnno")
                _RigaCor.CodiceMansione = _TabServizi.Rows(0)("CodiceMansione")

                _RigaCor.Mansione = _TabServizi.Rows(0)("C_Mansione")
                _RigaCor.Scuola_Valida = _TabServizi.Rows(0)("Scuola_Valida")

                Dim i As Integer = 0
                Do

                    ' '1 ORARIO SVOLTO NELL'ANNO
                    _RigaCor.OrarioCarriera = _TabServizi.Rows(i)("OrarioSvolto_totale")


                    ' Giorni Totali di servizio di carriera
                    _RigaCor.GiorniTotaliCarriera += _TabServizi.Rows(i)("GiorniTotali")

                    'per gli incarichi
                    If _TabServizi.Rows(i)("Incarico") = True Then
                        _RigaCor.GiorniTotaliIncarico += _TabServizi.Rows(i)("GiorniTotali")
                        _RigaCor.OrarioIncarico = _TabServizi.Rows(i)("OrarioSvolto_Incarico")
                        _RigaCor.Incarico = True
                    End If


                    '3 PERDO POSSESSO TITOLO
                    If i = 0 Then _RigaCor.Possessotitolo = _TabServizi.Rows(0)("PossessoTitolo")
                    If _TabServizi.Rows(i)("PossessoTitolo") = True Then
                        _RigaCor.Possessotitolo = True
                    End If

                    '4 AGGIORNO SCUOLA VALIDA PER LA CARRIERA
                    If _TabServizi.Rows(i)("Scuola_Valida") = True Then
                        _RigaCor.Scuola_Valida = True
                        ' Valido_Carriera is set only here and is not written to the output row.
                        _RigaCor.Valido_Carriera = True

                    End If


                    '5 RAGIONI STRUTTURALI
                    If _TabServizi.Rows(i)("Ragionistrutturali") = True Then _RigaCor.RagioniStrutturali = True


                    i += 1
                    If i >= _TabServizi.Rows.Count Then

                        Exit Do
                    End If
                Loop

            End If

            Return True
        Catch ex As Exception
            ' Fields assigned before the failure stay in _RigaCor, and the caller still uses them.
            VBGenerali.MostraErrore(ex, "Calcolatotali anno", "")
        End Try
        Return False
    End Function
    Private Function AggiungiRiga(ByVal _TabServizi_Ricalcolati As DataTable, ByVal RigaCor As TipoTotaliAnno) As Boolean

        Try
            ' The destination table must have every column named below. The validity flags are not
            ' stored.
            Dim n_riga As DataRow = _TabServizi_Ricalcolati.NewRow

            n_riga("CodiceDipende") = RigaCor.CodiceDipende
            n_riga("CodiceAnno") = RigaCor.CodiceAnno
            n_riga("AnnoScolastico") = RigaCor.AnnoScolastico

            n_riga("OrarioIncarico") = RigaCor.OrarioIncarico
            n_riga("OrarioCarriera") = RigaCor.OrarioCarriera


            n_riga("CodiceMansione") = RigaCor.CodiceMansione

            n_riga("Mansione") = RigaCor.Mansione
            n_riga("Incarico") = RigaCor.Incarico

            n_riga("Scuola_Valida") = RigaCor.Scuola_Valida
            n_riga("PossessoTitolo") = RigaCor.Possessotitolo
            n_riga("GiorniTotaliIncarico") = RigaCor.GiorniTotaliIncarico
            n_riga("GiorniTotaliCarriera") = RigaCor.GiorniTotaliCarriera
            n_riga("CodiceMotivazione") = RigaCor.CodiceMotivazione
            n_riga("Motivazione") = RigaCor.Motivazione

            _TabServizi_Ricalcolati.Rows.Add(n_riga)

            Return True

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Aggiunge riga", If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""))
        End Try

        Return False

    End Function

    Private Function ControllaValidita_Anno(ByRef _RigaCor As TipoTotaliAnno, ByVal _codiceAnno As Integer) As Boolean

        'CONTROLLA SE ESISTONO ALMENO 180 GG CONSECUTIVI
        _RigaCor.AnnoValido_Calcolato = False
        _RigaCor.CkNumeroGiorniMaggiori180 = False
        ' Days from 1 Feb to 1 Jun in leap year 2000: 29+31+30+31 = 121. The February check runs
        ' only with more than 121 total days.
        Dim _DiffDate As Int64 = DateDiff(DateInterval.Day, DateSerial(2000, 2, 1), DateSerial(2000, 6, 1))
        ' This compares the summed total, so the 180 days need not be consecutive. For example,
        ' 100 + 85 days from two services gives 185 and passes.
        If _RigaCor.GiorniTotaliCarriera >= 180 Then
            _RigaCor.CkNumeroGiorniMaggiori180 = True
        End If


        'Controlla servizio continuativo da inizio febbraio a fine anno , anche con più nomine
        If _RigaCor.GiorniTotaliCarriera > _DiffDate Then
            ' The flag stays False (the structure default) when the total is 121 days or less.
            _RigaCor.CKServizioDaInizioFebbraio = ControllaDaInizioFebbraio(_codiceAnno)
        End If

        'Se anche solo una delle 2 condizioni è soddisfatta l'anno è 
        'valido
        If _RigaCor.CKServizioDaInizioFebbraio = True Or _RigaCor.CkNumeroGiorniMaggiori180 = True Then
            _RigaCor.AnnoValido_Calcolato = True
            Return True
        End If


        Return False
    End Function
    Private Sub AggiornaMotivazioni(ByRef _RigaCor As TipoTotaliAnno)

        ' The first matching rule wins, in this order: mansione, title, school, year. When both
        ' validity checks pass, the 180-day reason is reported, not the February one.
        _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.Ok)

        If _RigaCor.CodiceMansione < 0 Then
            _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.Servizio_Mansione_non_Valida)
        ElseIf _RigaCor.Possessotitolo = False Then
            _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.Servizio_Senza_Possesso_Titolo)
        ElseIf _RigaCor.Scuola_Valida = False Then
            _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.TipoScuola_Non_Valido)

        ElseIf _RigaCor.AnnoValido_Calcolato = False Then
            _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.Anno_non_Valido)

        ElseIf _RigaCor.CkNumeroGiorniMaggiori180 = True Then
            _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.Anno_Valido_itinere)
        ElseIf _RigaCor.CKServizioDaInizioFebbraio = True Then
            _RigaCor.CodiceMotivazione = CInt(CarDocRel_2026.GlobalVar.EnumMotivazioni.Anno_Valido_Conseguente)

        End If

        _RigaCor.Motivazione = VBCaricaArchivi.TrovaMotivazione(_RigaCor.CodiceMotivazione)

    End Sub
    Private Function ControllaDaInizioFebbraio(ByVal _CodiceAnno As Integer) As Boolean

        ' The February checked is in the year after _CodiceAnno. For example, code 2023 checks 1
        ' Feb 2024.
        Dim _AnnoFebb As Integer = _CodiceAnno + 1
        Dim _DataFineAss As Date = Nothing
        Dim _InizioFeb As Date = DateSerial(_AnnoFebb, 2, 1)
        ' This scans every row of the table, not only rows of _CodiceAnno. The first non-"SuTe"
        ' row starting on or before 1 Feb and ending after 6 June returns True.
        For Each rig As DataRow In Me.TabServizi_NettiRicalcolati.Rows

            'ESCLUDO LA SUPPLENZA BREVE
            Dim _TipoNomina As String = rig("CodiceTipoNomina")
            If _TipoNomina = "SuTe" Then Continue For

            Dim _DataInizio As Date = rig("DataInizio")
            Dim _DataFine As Date = rig("DataFine")

            If _DataInizio <= _InizioFeb AndAlso _DataFine > DateSerial(_AnnoFebb, 6, 6) Then Return True

        Next

        'QUESTA PARTE DI CODICE è NEL CASO SI PRENDA IN CONTO SOLO LA MANSIONE LICEALE. E VIENE TROVATO IL FEBBRAIO
        'IN CUI IL SERVIZIO DEL LICEO RIFERISCE SOLO LE ULTIME ORE DI SERVIZIO PREVISTE DAL CONTRATTO (ORA NON LO FACCHIAMOZ)
        Dim _RighePrim As DataRow() = Me.TabServizi_NettiRicalcolati.Select("datainizio <= #" & _InizioFeb.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) _
                                                                                                     & "# And datafine >= #" & _InizioFeb.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")

        ' No row spans 1 Feb, so the service cannot be continuous from February.
        If _RighePrim.Length = 0 Then Return False
        ' Only the first matching row's end date starts the chain.
        _DataFineAss = _RighePrim(0)("datafine")

        'CONTROLLO SE IN QUELLE RIGHE IL SERVIZIO PROSEGUE FINO A 30 GIUGNO O A 6 GIUGNO SE
        'SCUOLA PARITARIA
        'PER ESSERE PIù SICURI dico a 6. Perchè non abbiamsempre il 30 e non vorrei solo non so cosa
        If _DataFineAss > DateSerial(_AnnoFebb, 6, 6) Then Return True
        'It's all ok

        'VEDE SE QUELLA RIGA NON FOSSE L'ULTIMA DA CUI PARTIRE PER VEDERE SE IL SERVIZIO CONTINUA
        Dim _Prosegue As Boolean = True
        Do While _Prosegue
            _Prosegue = False
            For Each rig As DataRow In Me.TabServizi_NettiRicalcolati.Rows

                Dim _DataInizio As Date = rig("DataInizio")
                Dim _DataFine As Date = rig("DataFine")
                If _DataInizio = _DataFineAss.AddDays(1) AndAlso _DataFine > _DataFineAss Then
                    _DataFineAss = _DataFine
                    _Prosegue = True
                End If

            Next
        Loop

        Return _DataFineAss > DateSerial(_AnnoFebb, 6, 6)
    End Function


End Class
