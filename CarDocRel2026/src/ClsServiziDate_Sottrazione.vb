' Subtracts a set of date periods from a table of periods, then recomputes the duration columns of
' each remaining row. The caller fills TabellaBase and TabellaDaDetrarre and calls Ricalcola.
' Ricalcola points TabellaRicalcolata at the base table itself and, for each period to subtract,
' finds the first overlap shape that matches any rows, then trims, splits or deletes those rows.
' Splitting is done by PeriodoTuttoInterno, which replaces a row with up to two remainder rows. A
' final pass fills Annoscolastico, Mesi, Giorni and GiorniTotali_TraLeDate through
' ClsDati_PeriodiTra_DataIn_e_DataFin.
Imports ElmeTia.VBGenerali
Public Class ClsServiziDate_Sottrazione
    Dim _DatoErrore As String = "Calcola Date Accavallate"
    Friend Messaggio As String = ""
    ''' <summary>
    ''' Fixed value of 1 Jan 1900; DataErrata_S is its short-date text in the culture that is
    ''' current when the instance is created.
    ''' </summary>
    Friend DataErrata As Date = New Date(1900, 1, 1)
    Friend DataErrata_S As String = DataErrata.ToShortDateString

    Friend DatoErrore As String = ""
    Friend CalcoloEffettuato As Boolean = False

    Dim _AnnoScolastico As String = ""
    Friend TipoTabella As String = ""
    ''' <summary>
    ''' Must contain DataInizio, DataFine and CodiceAnno, plus Annoscolastico, Mesi, Giorni and
    ''' GiorniTotali_TraLeDate, which Ricalcola writes in its final pass.
    ''' </summary>
    Friend TabellaBase As DataTable
    Friend TabellaDaDetrarre As DataTable
    ''' <summary>
    ''' After Ricalcola this refers to the same DataTable object as TabellaBase, so every trim,
    ''' split and delete is made on the base table itself.
    ''' </summary>
    Friend TabellaRicalcolata As DataTable
    Friend Function Ricalcola() As Boolean
        Try


            ' An empty base table yields False and leaves TabellaRicalcolata unchanged.
            If TabellaBase.Rows.Count = 0 Then
                Return False
            End If


            ' With nothing to subtract, the base table is returned as it is and the duration
            ' columns are not recomputed.
            If TabellaDaDetrarre.Rows.Count = 0 Then
                TabellaRicalcolata = TabellaBase
                Return True
            End If
            TabellaRicalcolata = TabellaBase

            ' Each subtracted period is handled by the first of five filters that returns rows,
            ' and the later shapes are not tried for that period. So a row that overlaps only
            ' partly is left alone when another row fully contains the subtracted period. Select
            ' skips rows already deleted and sees rows added by earlier splits.
            For Each recA As DataRow In TabellaDaDetrarre.Rows
                Dim DataInizio As Date = recA("DataInizio")
                Dim DataFine As Date = recA("DataFine")

                ' Dates are written as #M/dd/yyyy# with the invariant culture because DataTable
                ' filter expressions parse date literals in that form whatever the current
                ' culture.
                Dim SelectWhere As String = "DataInizio <= #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                SelectWhere &= " And DataFine >= #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                ' Case 1 finds rows that contain the whole subtracted period, for example 1 Sep–30
                ' Jun against 1 Dec–31 Jan; each is split in two.
                Dim Righe() As Data.DataRow = TabellaRicalcolata.Select(SelectWhere)
                If Righe.Length > 0 Then
                    For i1 = 0 To Righe.Length - 1
                        PeriodoTuttoInterno(recA, Righe(i1))
                    Next
                Else
                    SelectWhere = ""
                    ' Case 2 removes rows lying entirely within the subtracted period; Delete only
                    ' marks them, and Select excludes them from then on.
                    SelectWhere = "DataInizio >= #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                    SelectWhere &= " And DataFine <= #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                    Dim Righe2() As Data.DataRow = TabellaRicalcolata.Select(SelectWhere)
                    If Righe2.Length > 0 Then
                        For i2 = 0 To Righe2.Length - 1
                            Righe2(i2).Delete()
                        Next

                    Else
                        SelectWhere = ""
                        ' Case 3 cuts rows that start before the subtracted period and end inside
                        ' it so they end on its DataInizio; e.g. 1 Sep–15 Dec minus 1 Dec–31 Jan
                        ' becomes 1 Sep–1 Dec.
                        SelectWhere = "DataInizio < #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                        SelectWhere &= " And DataFine > #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                        SelectWhere &= " And DataFine < #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                        Dim Righe3() As Data.DataRow = TabellaRicalcolata.Select(SelectWhere)
                        If Righe3.Length > 0 Then
                            For i2 = 0 To Righe3.Length - 1
                                Righe3(i2)("DataFine") = DataInizio
                            Next

                        Else
                            SelectWhere = ""
                            ' Case 4 moves rows that start inside the subtracted period and end
                            ' after it so they start on its DataFine; e.g. 15 Jan–30 Jun minus 1
                            ' Dec–31 Jan becomes 31 Jan–30 Jun.
                            SelectWhere = "DataInizio > #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                            SelectWhere &= " And DataInizio < #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                            SelectWhere &= " And DataFine > #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                            Dim Righe4() As Data.DataRow = TabellaRicalcolata.Select(SelectWhere)
                            If Righe4.Length > 0 Then
                                For i2 = 0 To Righe4.Length - 1
                                    Righe4(i2)("DataInizio") = DataFine
                                Next

                            Else


                                SelectWhere = ""
                                ' Case 5 selects rows with a start or end strictly between the
                                ' subtracted DataFine and DataInizio, so it can match only when
                                ' that period's DataFine is earlier than its DataInizio; the loop
                                ' then rechecks which side matched.
                                SelectWhere = "(DataInizio < #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                                SelectWhere &= " And DataInizio > #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#)"
                                SelectWhere &= " OR (DataFine < #" & DataInizio.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                                SelectWhere &= " And DataFine > #" & DataFine.ToString("M/dd/yyyy", CultureInfo.InvariantCulture) & "#)"
                                Dim Righe5() As Data.DataRow = TabellaRicalcolata.Select(SelectWhere)
                                If Righe5.Length > 0 Then
                                    For i2 = 0 To Righe5.Length - 1
                                        If CDate(Righe5(i2)("DataInizio")) < DataInizio And CDate(Righe5(i2)("DataInizio")) > DataFine Then
                                            Righe5(i2)("DataFine") = DataInizio

                                        Else
                                            If CDate(Righe5(i2)("DataFine")) < DataInizio And CDate(Righe5(i2)("DataFine")) > DataFine Then
                                                Righe5(i2)("DataInizio") = DataFine
                                            End If
                                        End If

                                    Next
                                Else
                                End If

                            End If
                        End If

                    End If
                End If

            Next

            ' This is the same reference as before, so the recomputation below runs over the
            ' edited base table.
            TabellaRicalcolata = TabellaBase

            For Each recA As DataRow In TabellaRicalcolata.Rows
                Dim DataInizio As Date = recA("DataInizio")
                Dim DataFine As Date = recA("DataFine")
                ' Each row's dates go through ClsDati_PeriodiTra_DataIn_e_DataFin, and its
                ' computed values are copied back into the row's derived columns.
                Dim Periodo As New ClsDati_PeriodiTra_DataIn_e_DataFin
                Periodo.DataIn(False) = DataInizio
                Periodo.DataFin(True) = DataFine

                ' A CodiceAnno that differs from the one derived from the dates only raises a
                ' message box; the row is still updated and the loop goes on.
                If recA("CodiceAnno") <> Periodo.CodiceAnnoCorrente Then
                    MsgBox("Errore nella sottrazione date " & recA("CodiceAnno").ToString, vbCritical, "Attenzione")
                End If

                recA("Annoscolastico") = Periodo.AnnoCorrente
                recA("Mesi") = Periodo.Mesi
                recA("Giorni") = Periodo.Giorni

                recA("GiorniTotali_TraLeDate") = Periodo.GiorniComplessiviTraledate
            Next

            Return True
        Catch ex As Exception
            ' Any exception is reported through MostraErrore and the method ends with False;
            ' changes already made to the table stay in place.
            MostraErrore(ex, "Sottrae date", "")
        End Try
        Try

        Catch ex As Exception
            MostraErrore(ex, "Sottrae date", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Replaces a row that contains the subtracted period with the parts before and after it. The
    ''' new rows end and start on the subtracted period's boundary dates, so 1 Sep–30 Jun minus 1
    ''' Dec–31 Jan gives 1 Sep–1 Dec and 31 Jan–30 Jun.
    ''' </summary>
    Private Sub PeriodoTuttoInterno(ByVal RiGaDaDetrarre As DataRow, ByVal RiGaRicalcolata As DataRow)
        Try
            Dim DataIniA As Date = RiGaDaDetrarre("DataInizio")
            Dim DataFinA As Date = RiGaDaDetrarre("DataFine")

            Dim DataIniN As Date = RiGaRicalcolata("DataInizio")
            Dim DataFinN As Date = RiGaRicalcolata("DataFine")
            Dim CodiceAnno As Integer = RiGaRicalcolata("CodiceAnno")
            ' Leaves the row untouched unless the subtracted period lies wholly inside it,
            ' repeating the condition of the case 1 filter.
            If DataIniA < DataIniN Or DataFinA > DataFinN Then

                Exit Sub
            End If
            ' Only DataInizio, DataFine and CodiceAnno are carried into the new rows. Any
            ' other column starts at its default value.
            RiGaRicalcolata.Delete()
            Dim Riga2 As DataRow = TabellaRicalcolata.NewRow
            Riga2("DataInizio") = DataIniN
            Riga2("DataFine") = DataIniA
            Riga2("CodiceAnno") = CodiceAnno
            ' A remainder is added only when it has positive length, so a subtracted period that
            ' starts on the row's own DataInizio produces no empty piece before it.
            If DataIniA > DataIniN Then TabellaRicalcolata.Rows.Add(Riga2)
            Dim Riga3 As DataRow = TabellaRicalcolata.NewRow
            Riga3("DataInizio") = DataFinA
            Riga3("DataFine") = DataFinN
            Riga3("CodiceAnno") = CodiceAnno
            If DataFinN > DataFinA Then TabellaRicalcolata.Rows.Add(Riga3)
        Catch ex As Exception
            MostraErrore(ex, "Sottrare periodo da detrarre tutto interno", "")
        End Try


    End Sub
    ''' <summary>
    ''' Does the same split as PeriodoTuttoInterno, but both remainder rows are always added,
    ''' including zero-length ones when the boundaries coincide.
    ''' </summary>
    Private Sub PeriodoTuttoEsterno(ByVal RiGaDaDetrarre As DataRow, ByVal RiGaRicalcolata As DataRow)
        Try
            Dim DataIniA As Date = RiGaDaDetrarre("DataInizio")
            Dim DataFinA As Date = RiGaDaDetrarre("DataFine")

            Dim DataIniN As Date = RiGaRicalcolata("DataInizio")
            Dim DataFinN As Date = RiGaRicalcolata("DataFine")
            Dim CodiceAnno As Integer = RiGaRicalcolata("CodiceAnno")
            If DataIniA < DataIniN Or DataFinA > DataFinN Then

                Exit Sub
            End If
            RiGaRicalcolata.Delete()
            Dim Riga2 As DataRow = TabellaRicalcolata.NewRow
            Riga2("DataInizio") = DataIniN
            Riga2("DataFine") = DataIniA
            Riga2("CodiceAnno") = CodiceAnno
            TabellaRicalcolata.Rows.Add(Riga2)
            Dim Riga3 As DataRow = TabellaRicalcolata.NewRow
            Riga3("DataInizio") = DataFinA
            Riga3("DataFine") = DataFinN
            Riga3("CodiceAnno") = CodiceAnno
            TabellaRicalcolata.Rows.Add(Riga3)
        Catch ex As Exception
            MostraErrore(ex, "Sottrare periodo da detrarre tutto interno", "")
        End Try


    End Sub

    ''' <summary>
    ''' Adds CodiceAnno, DataInizio, DataFine and NumeroRiga to TabellaRicalcolata, which must
    ''' already reference a DataTable. The two date columns are unique, so two rows with the same
    ''' DataInizio or DataFine would raise a constraint error.
    ''' </summary>
    Private Sub CreaTabella()
        Try
            With TabellaRicalcolata
                .Columns.Add("CodiceAnno", Type.GetType("System.Int16"))
                Dim Col1 As New DataColumn("DataInizio")
                Valori_Colonna(Col1, "System.DateTime", "Data Inizio", -1, 0, True)
                .Columns.Add(Col1)
                Dim Col2 As New DataColumn("DataFine")
                Valori_Colonna(Col2, "System.DateTime", "Data Fine", -1, 0, True)
                .Columns.Add(Col2)
                Dim Col3 As New DataColumn("NumeroRiga")
                Valori_Colonna(Col3, "System.Int16", "Numero Riga", -1, 0)
                .Columns.Add(Col3)

            End With

        Catch ex As Exception
            MostraErrore(ex, "", "Creatabella")
        End Try

    End Sub
    ''' <summary>
    ''' Types the column from a type name string. A length of zero or less leaves MaxLength
    ''' unlimited, and the default value is skipped for DateTime so the numeric 0 passed for date
    ''' columns is never assigned to them.
    ''' </summary>
    Private Sub Valori_Colonna(ByVal Colonna As DataColumn, ByVal _Tipo As String, ByVal _Caption As String, ByVal _Lunghezza As Integer, ByVal _Predefinito As Object, Optional Unico As Boolean = False)
        With Colonna
            .DataType = System.Type.GetType(_Tipo)
            .Caption = _Caption
            If _Lunghezza > 0 Then
                .MaxLength = _Lunghezza
            End If
            .Unique = Unico
            If Not IsNothing(_Predefinito) And _Tipo <> "System.DateTime" Then
                .DefaultValue = _Predefinito
            End If

        End With
    End Sub


End Class
