Public Class ServiziTest

    ''' <summary>
    ''' An employee, a primary religion teacher (role 26) with the elementary title since
    ''' 10/07/2015 (DateCarriera 201), or one of another role with the secondary title (202),
    ''' saved and loaded as the program loads him.
    ''' </summary>
    Private Sub CaricaDipendente(Codice As String, Optional Mansione As Integer = 26)
        AvviaDati()
        If DsArchivi.Anagrafe.FindByCodiceLavoratore(Codice) Is Nothing Then
            Dim Anagrafe As DataRow = DsArchivi.Anagrafe.NewRow()
            Anagrafe("CodiceLavoratore") = Codice
            Anagrafe("Cognome") = "Rossi"
            Anagrafe("Nome") = "Maria"
            Anagrafe("CodiceMansioneImmissione") = Mansione
            DsArchivi.Anagrafe.Rows.Add(Anagrafe)
            DaAnagrafe.Update(DsArchivi, "Anagrafe")
            Dim Titolo As DataRow = DsArchivi.DateCarriera.NewRow()
            Titolo("CodiceLavoratore") = Codice
            Titolo("CodiceMotivazione") = If(Mansione <= 26, 201, 202)
            Titolo("DataCorrente") = #7/10/2015#
            Titolo("CodiceMansione") = 26
            DsArchivi.DateCarriera.Rows.Add(Titolo)
            DaDateCarriera.Update(DsArchivi, "DateCarriera")
        End If
        Assert.True(LeggeBdsDipende(Codice))
    End Sub


    <Fact>
    Public Sub DateErrateRifiutate()
        CaricaDipendente("TSB")
        Using Frm As New FrmServiziPrestati
            Frm.Show()
            Frm.NuovoServizio()
            Dim Riga As DataRowView = CType(Frm._BdsServiziPrestati.Current, DataRowView)
            Frm.MtxtDataIniziale.Text = "15/09/2020"
            Assert.True(Frm.AggiornaPeriodo(Frm.MtxtDataIniziale))
            Assert.Equal("2020/2021", Riga("AnnoScolastico"))

            For Each Caso In {({"31/02/2021", "errata"}), ({"10/09/2020", "minore"}), ({"15/09/2021", "maggiore"})}
                Frm.MtxtDataFinale.Text = Caso(0)
                Dim Testi = Messaggi(Sub() Assert.False(Frm.AggiornaPeriodo(Frm.MtxtDataFinale)))
                Assert.Contains(Caso(1), Assert.Single(Testi))
                Assert.True(IsDBNull(Riga("DataFine")))
            Next
            Assert.Contains("incompleti", Assert.Single(Messaggi(Sub() Assert.False(Frm.SalvaServizi()))))
            Messaggi(Sub() Frm.Close(), DialogResult.No)
        End Using
        Assert.Empty(DsArchivi.ServiziPreruolo.Select("CodiceLavoratore = 'TSB'"))
        CancellaDipende("TSB")
    End Sub
    ''' <summary>
    ''' As the user enters them: a service with Nuovo and its dates, then July-December 2021 with
    ''' Pluri Anni (one row per school year), Salva, for a role-28 teacher, whose years the
    ''' calculation stores under role 27. The archive holds the three services with
    ''' their school years, months and days; Calcola has both years. Elimina renumbers and saves.
    ''' Another employee's service in the archive is not on the page.
    ''' </summary>
    <Fact>
    Public Sub ServiziInseritiCalcolatiESalvati()
        CaricaDipendente("TSC", 28)
        AggiungiServizio("TSC", 1, "SupTe", 28, #9/1/2019#, #6/30/2020#, 18)
        SalvaRigheDipendenti()
        CaricaDipendente("TSA", 28)
        Using Frm As New FrmServiziPrestati
            Frm.Show()
            Frm.NuovoServizio()
            Frm.MtxtDataIniziale.Text = "15/09/2020"
            Frm.AggiornaPeriodo(Frm.MtxtDataIniziale)
            Frm.MtxtDataFinale.Text = "30/06/2021"
            Assert.True(Frm.AggiornaPeriodo(Frm.MtxtDataFinale))
            Frm.ServizioPluriAnni(#7/1/2021#, #12/31/2021#)
            Assert.True(Frm.SalvaServizi())
            ' Calcola: 15/09/2020-31/08/2021 gives 11 months 16 days in 2020/2021, a valid year.
            Dim Anno2020 As DataRow = C_Servizi_Prestati.TabDatiUtili_Calcolati.Select("CodiceAnno = 2020")(0)
            Assert.Equal({11, 16, 346}, {Anno2020("MesiUtili_Carriera"), Anno2020("GiorniUtili_Carriera"), Anno2020("GiorniComplessivi")})
            Assert.Equal(4, C_Servizi_Prestati.TabDatiUtili_Calcolati.Select("CodiceAnno = 2021")(0)("MesiUtili_Carriera"))
            ' The panel "Complessivi Anno" shows the year of the current service, the last one added.
            Assert.Equal({"2021/2022", "4"}, {Frm.EtiAnnoScolastico_Anno.Text, Frm.EtiMesi_Anno.Text})
        End Using
        Assert.Equal({"1 15/09/2020 30/06/2021 2020 9 16", "2 01/07/2021 31/08/2021 2020 2 0", "3 01/09/2021 31/12/2021 2021 4 0"}, Archivio())

        Using Frm As New FrmServiziPrestati
            Frm.Show()
            Assert.Equal(3, Frm._BdsServiziPrestati.Count)
            Frm._BdsServiziPrestati.Position = 1
            Frm.EliminaServizio()
        End Using
        Assert.Equal({"1 15/09/2020 30/06/2021 2020 9 16", "2 01/09/2021 31/12/2021 2021 4 0"}, Archivio())
        CancellaDipende("TSA")
        CancellaDipende("TSC")
    End Sub

    ''' <summary>The employee's services as ArcDip holds them, by start date.</summary>
    Private Shared Function Archivio() As String()
        Dim Tabella As New DataTable
        DaServiziPreRuolo.Fill(Tabella)
        Return (From R In Tabella.Select("CodiceLavoratore = 'TSA'", "DataInizio")
                Select String.Join(" ", R("NumeroRiga"), CDate(R("DataInizio")).ToString("dd/MM/yyyy"), CDate(R("DataFine")).ToString("dd/MM/yyyy"),
                                   R("CodiceAnno"), R("Mesi"), R("Giorni"))).ToArray()
    End Function
End Class
