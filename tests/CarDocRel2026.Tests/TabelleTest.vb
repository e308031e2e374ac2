Public Class TabelleTest
    Private Sub AggiungeServizio(Codice As String, Riga As Integer, Anno As Integer, Inizio As Date, Fine As Date, Nomina As String)
        Dim R As DataRow = DsArchivi.ServiziPreruolo.NewRow
        R("CodiceLavoratore") = Codice
        R("Numero_Riga") = Riga
        R("NumeroRiga") = Riga
        R("CodiceAnno") = Anno
        R("AnnoScolastico") = Anno & "/" & (Anno + 1)
        R("DataInizio") = Inizio
        R("DataFine") = Fine
        R("CodiceMansione") = 26
        R("CodiceTipoNomina") = Nomina
        R("CodiceTipoScuola") = "ScSta"
        R("PossessoTitolo") = True
        R("OrarioSvolto") = 18
        DsArchivi.ServiziPreruolo.Rows.Add(R)
    End Sub

    ''' <summary>
    ''' The services calculation fills the tables ClsTabelle builds: one school year per row, and
    ''' each year's totals in the resoconto.
    ''' </summary>
    <Fact>
    Public Sub CalcoloServiziRiempieLeTabelle()
        AvviaDati()
        Dim Dipendente As DataRow = DsArchivi.Anagrafe.NewRow
        Dipendente("CodiceLavoratore") = "TTAB01"
        DsArchivi.Anagrafe.Rows.Add(Dipendente)
        Try
            AggiungeServizio("TTAB01", 1, 2010, #9/15/2010#, #6/30/2011#, "IncAn")
            AggiungeServizio("TTAB01", 2, 2011, #10/1/2011#, #1/31/2012#, "SupTe")
            AggiungeServizio("TTAB01", 3, 2011, #2/1/2012#, #6/30/2012#, "SupFA")

            C_Servizi_Prestati.CodiceDipende = "TTAB01"
            Assert.True(C_Servizi_Prestati.Calcola(1900))

            With C_Servizi_Prestati
                Assert.Equal({2010, 2011}, .TabAnniScolastici_Servizio.Rows.Cast(Of DataRow).Select(Function(R) CInt(R("CodiceAnno"))).ToArray)
                Assert.Equal("2011/2012", .TabAnniScolastici_Servizio.Rows.Find(2011)("AnnoScolastico"))

                Dim Anno2010 As DataRow = .TabAnno_Scolastico_Resoconto.Select("CodiceAnno = 2010")(0)
                Assert.Equal(286, Anno2010("GiorniTotaliAnno"))           ' 9 months 16 days
                Assert.Equal(286, Anno2010("GiorniTotaliValidi"))
                Assert.Equal(9, Anno2010("MesiValidi"))
                Dim Anno2011 As DataRow = .TabAnno_Scolastico_Resoconto.Select("CodiceAnno = 2011")(0)
                Assert.Equal(270, Anno2011("GiorniTotali_SiTitolo_SiScuola"))

                ' One useful-data row per year, with the days and flags that InserisciInDatiUtili
                ' reads: only the annual appointment (IncAn) of 2010 counts for the steps.
                Dim Utili() As DataRow = .TabDatiUtili_Calcolati.Select("CodiceDipende = 'TTAB01'", "CodiceAnno")
                Assert.Equal(2, Utili.Length)
                Assert.Equal({286, 270}, Utili.Select(Function(R) CInt(R("GiorniTotali"))).ToArray)
                Assert.Equal({True, False}, Utili.Select(Function(R) CBool(R("Valido_Scatti"))).ToArray)
                Assert.True(Utili.All(Function(R) CBool(R("Valido_carriera")) AndAlso CBool(R("AnnoValido_Calcolato"))))

                ' Under 180 days a year is valid only with service from 1 February on, unbroken
                ' to June: not for 1/9-31/1 (code 227), but for 7/1-31/3 and 1/4-30/6 (code 221).
                AggiungeServizio("TTAB01", 4, 2012, #9/1/2012#, #1/31/2013#, "IncAn")
                AggiungeServizio("TTAB01", 5, 2013, #1/7/2014#, #3/31/2014#, "SupTe")
                AggiungeServizio("TTAB01", 6, 2013, #4/1/2014#, #6/30/2014#, "SupTe")
                Assert.True(C_Servizi_Prestati.Calcola(1900))
                Utili = .TabDatiUtili_Calcolati.Select("CodiceDipende = 'TTAB01' AND CodiceAnno > 2011", "CodiceAnno")
                Assert.Equal({227, 221}, Utili.Select(Function(R) CInt(R("CodiceMotivazione"))).ToArray)
                Assert.Equal({False, True}, Utili.Select(Function(R) CBool(R("AnnoValido_Calcolato"))).ToArray)
            End With
        Finally
            ' Deleting the employee takes his services with him (the relation cascades).
            DsArchivi.Anagrafe.FindByCodiceLavoratore("TTAB01").Delete()
        End Try
    End Sub
End Class
