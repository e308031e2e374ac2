''' <summary>
''' Builds one summary row per school year from recalculated gross service rows and deducted rows.
''' CalcolaTotaliAnno sums GiorniTotali for one CodiceAnno over four title/school combinations and
''' over the whole year. It then subtracts the deducted days from the title-and-valid-school total
''' and marks the year valid at 180 days or more. AggiungiRiga writes these figures, with month and
''' day splits, into TabAnno_Scolastico_Resoconto, so the gross, deducted and output tables must be
''' set beforehand.
''' </summary>
Public Class ClsServizi_ResocontoAnni
    Friend TabDatiUtili_Calcolati As DataTable
    Friend TabServizi_LordiRicalcolati As DataTable
    Friend TabServizi_Detratti As DataTable
    Friend TabServizi_NettiRicalcolati As DataTable
    Friend TabAnniScolastici As DataTable
    Friend TabAnno_Scolastico_Resoconto As DataTable


    Friend CodiciMansioni() As Integer

    ''' <summary>
    ''' Day totals for one year, held before AggiungiRiga splits them into months and days.
    ''' </summary>
    Friend Structure TipoResoconto_TotaleAnno

        Public CodiceDipende As String
        Public CodiceAnno As Integer

        Public AnnoScolastico As String

        Public GiorniTotali_SiTitolo_SiScuola As Integer
        Public GiorniTotaliNOTitolo_NoScuola As Integer
        Public GiorniTotaliNOTitolo As Integer
        Public GiorniTotaliNoScuola As Integer
        Public GiorniTotaliAnno As Integer
        Public GiorniTotSomma_Titolo_Scuola As Integer
        Public GiorniTotaliDetratti As Integer
        Public GiorniTotaliValidi As Integer
        Public AnnoValido As Boolean
    End Structure

    ''' <summary>
    ''' Returns False without adding a row when there are no gross rows or the year is below 1950,
    ''' which includes the default of -1. Returns True after one row is appended, or False after
    ''' showing an exception.
    ''' </summary>
    Friend Function CalcolaTotaliAnno(Optional _CodiceAnno As Integer = -1)
        If TabServizi_LordiRicalcolati.Rows.Count <= 0 Then Return False
        If _CodiceAnno < 1950 Then Return False

        Try
            Dim StrutturaDatiAnno_Resoconto As New TipoResoconto_TotaleAnno
            StrutturaDatiAnno_Resoconto.CodiceAnno = _CodiceAnno

            'ANNI CON TITOLO E SCUOLA VALIDA
            Dim WsCriterio As String = "CodiceAnno ='" & _CodiceAnno & "' and PossessoTitolo ='True' and Scuola_Valida = 'True'"

            ' Compute returns DBNull when no row matches, so each sum is tested before use and 0
            ' is stored otherwise. Boolean columns are compared with the strings 'True' and
            ' 'False' in the filter.
            If Not IsDBNull(TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)) Then
                StrutturaDatiAnno_Resoconto.GiorniTotali_SiTitolo_SiScuola = TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)
            Else
                StrutturaDatiAnno_Resoconto.GiorniTotali_SiTitolo_SiScuola = 0
            End If

            'ANNi SENZA TITOLO E SCUOLA NON VALIDA
            WsCriterio = "CodiceAnno ='" & _CodiceAnno & "' and PossessoTitolo ='False' and Scuola_Valida = 'False'"
            If Not IsDBNull(TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)) Then
                StrutturaDatiAnno_Resoconto.GiorniTotaliNOTitolo_NoScuola = TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)
            Else
                StrutturaDatiAnno_Resoconto.GiorniTotaliNOTitolo_NoScuola = 0
            End If

            'ANNi con TITOLO E SCUOLA Non val ida
            WsCriterio = "CodiceAnno ='" & _CodiceAnno & "' and PossessoTitolo ='True' and Scuola_Valida = 'False'"
            If Not IsDBNull(TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)) Then
                StrutturaDatiAnno_Resoconto.GiorniTotaliNoScuola = TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)
            Else
                StrutturaDatiAnno_Resoconto.GiorniTotaliNoScuola = 0
            End If

            'ANNi senza TITOLO ma con SCUOLA VALIDA
            WsCriterio = "CodiceAnno ='" & _CodiceAnno & "' and PossessoTitolo ='False' and Scuola_Valida = 'True'"
            If Not IsDBNull(TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)) Then
                StrutturaDatiAnno_Resoconto.GiorniTotaliNOTitolo = TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)
            Else
                StrutturaDatiAnno_Resoconto.GiorniTotaliNOTitolo = 0
            End If

            'Totale Anno
            WsCriterio = "CodiceAnno ='" & _CodiceAnno & "'"
            ' The whole-year total uses only the year filter, so it counts every gross row of the
            ' year whatever its flags.
            If Not IsDBNull(TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)) Then
                StrutturaDatiAnno_Resoconto.GiorniTotaliAnno = TabServizi_LordiRicalcolati.Compute("SUM (GiorniTotali)", WsCriterio)
            Else
                StrutturaDatiAnno_Resoconto.GiorniTotaliAnno = 0
            End If

            ' The deducted sum reuses the year-only filter, so TabServizi_Detratti needs
            ' CodiceAnno and GiorniTotali columns.
            If Not IsDBNull(TabServizi_Detratti.Compute("SUM (GiorniTotali)", WsCriterio)) Then
                StrutturaDatiAnno_Resoconto.GiorniTotaliDetratti = TabServizi_Detratti.Compute("SUM (GiorniTotali)", WsCriterio)
            Else
                StrutturaDatiAnno_Resoconto.GiorniTotaliDetratti = 0
            End If


            ' Only days with both title and valid school count here. For example, 200 such days
            ' with 30 deducted give 170, which is below 180, so the year is not valid. The value
            ' goes negative if deductions exceed that total.
            StrutturaDatiAnno_Resoconto.GiorniTotaliValidi = StrutturaDatiAnno_Resoconto.GiorniTotali_SiTitolo_SiScuola - StrutturaDatiAnno_Resoconto.GiorniTotaliDetratti
            If StrutturaDatiAnno_Resoconto.GiorniTotaliValidi >= 180 Then
                StrutturaDatiAnno_Resoconto.AnnoValido = True
            Else
                StrutturaDatiAnno_Resoconto.AnnoValido = False
            End If


            AggiungiRiga(TabAnno_Scolastico_Resoconto, StrutturaDatiAnno_Resoconto)
            Return True

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Calcola Resconto anno", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Splits each total into 30-day months and leftover days using integer division and Mod; for
    ''' example, 185 days give 6 months and 5 days.
    ''' </summary>
    Private Function AggiungiRiga(_TabServizi As DataTable, RigaCor As TipoResoconto_TotaleAnno) As Boolean


        Try
            Dim NewRow As DataRow = _TabServizi.NewRow

            NewRow("CodiceAnno") = RigaCor.CodiceAnno


            NewRow("GiorniTotali_SiTitolo_SiScuola") = RigaCor.GiorniTotali_SiTitolo_SiScuola
            NewRow("Mesi_SiTitolo_SiScuola") = RigaCor.GiorniTotali_SiTitolo_SiScuola \ 30
            NewRow("Giorni_SiTitolo_SiScuola") = RigaCor.GiorniTotali_SiTitolo_SiScuola Mod 30

            NewRow("GiorniTotaliNOTitolo_NoScuola") = RigaCor.GiorniTotaliNOTitolo_NoScuola
            NewRow("MesiNOTitolo_NoScuola") = RigaCor.GiorniTotaliNOTitolo_NoScuola \ 30
            NewRow("GiorniNOTitolo_NoScuola") = RigaCor.GiorniTotaliNOTitolo_NoScuola Mod 30

            ' These two totals are written without a month and day split.
            NewRow("GiorniTotaliNoTitolo") = RigaCor.GiorniTotaliNOTitolo
            NewRow("GiorniTotaliNoScuola") = RigaCor.GiorniTotaliNoScuola

            NewRow("GiorniTotaliAnno") = RigaCor.GiorniTotaliAnno

            ' The GiorniTotali column receives only the leftover days; the full yearly total is
            ' stored in GiorniTotaliAnno.
            NewRow("GiorniTotali") = RigaCor.GiorniTotaliAnno Mod 30
            NewRow("MesiTotali") = RigaCor.GiorniTotaliAnno \ 30

            NewRow("GiorniTotaliDetratti") = RigaCor.GiorniTotaliDetratti
            NewRow("GiorniDetratti") = RigaCor.GiorniTotaliDetratti Mod 30
            NewRow("Mesidetratti") = RigaCor.GiorniTotaliDetratti \ 30

            NewRow("GiorniTotaliDetratti") = RigaCor.GiorniTotaliDetratti
            NewRow("GiorniDetratti") = RigaCor.GiorniTotaliDetratti Mod 30
            NewRow("Mesidetratti") = RigaCor.GiorniTotaliDetratti \ 30


            NewRow("GiorniTotaliValidi") = RigaCor.GiorniTotaliValidi
            NewRow("GiorniValidi") = RigaCor.GiorniTotaliValidi Mod 30
            NewRow("MesiValidi") = RigaCor.GiorniTotaliValidi \ 30

            ' A missing column throws before Rows.Add, so a failed call adds no partial row.
            _TabServizi.Rows.Add(NewRow)
            Return True
        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Aggiunge riga", If(ex.InnerException Is Nothing, "", ex.InnerException.ToString))

        End Try
        Return False
    End Function

End Class
