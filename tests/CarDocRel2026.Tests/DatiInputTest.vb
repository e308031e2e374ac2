''' <summary>
''' The Dati Input jobs of MdiInizio, through the routines their handlers call, on a
''' primary religion teacher (role 26) with a service in each of the school years 2016-2018.
''' </summary>
Public Class DatiInputTest

    Private Sub CaricaDipendente(Codice As String)
        AvviaDati()
        Dim Anagrafe As DataRow = DsArchivi.Anagrafe.NewRow()
        Anagrafe("CodiceLavoratore") = Codice
        Anagrafe("Cognome") = "Rossi"
        Anagrafe("Nome") = "Maria"
        Anagrafe("CodiceMansioneImmissione") = 26
        DsArchivi.Anagrafe.Rows.Add(Anagrafe)
        ' Saved first: accepting the employee row accepts his rows too.
        DaAnagrafe.Update(DsArchivi, "Anagrafe")
        For Anno As Integer = 2016 To 2018
            Dim Servizio As DataRow = DsArchivi.ServiziPreruolo.NewRow
            Servizio("CodiceLavoratore") = Codice
            Servizio("Numero_Riga") = Anno - 2015
            Servizio("NumeroRiga") = Anno - 2015
            Servizio("CodiceTipoNomina") = "IncAn"
            Servizio("CodiceMansione") = 26
            Servizio("DataInizio") = New Date(Anno, 9, 1)
            Servizio("DataFine") = New Date(Anno + 1, 6, 30)
            Servizio("OrarioSvolto") = 24
            Servizio("CodiceTipoScuola") = "ScSta"
            Servizio("CodiceAnno") = Anno
            Servizio("AnnoScolastico") = Anno & "/" & (Anno + 1)
            DsArchivi.ServiziPreruolo.Rows.Add(Servizio)
        Next
        DaServiziPreRuolo.Update(DsArchivi, "ServiziPreruolo")
        Assert.Empty(Messaggi(Sub() Assert.True(LeggeBdsDipende(Codice))))
    End Sub



    ''' <summary>
    ''' The title date (row 201) and the reconstruction date with its role (row 203) are read
    ''' back by TrovaDatePossessotitolo / TrovaDataRicostruzioneCarriera from the archive, and by
    ''' LeggeBdsDipende into the career; the title makes the years of the dati utili count. A
    ''' second date replaces the first.
    ''' </summary>
    <Fact>
    Public Sub DateCarrieraRiletteDaiLettori()
        Try
            Assert.Empty(Messaggi(AddressOf DateCarriera))
        Finally
            TogliDipendente("TDIA")
        End Try
    End Sub

    Private Sub DateCarriera()
        CaricaDipendente("TDIA")
        Principale.InserisciDatoUtile("TDIA", 2017, 26)
        Dim Dato As DataRow = DsArchivi.DatiUtili.Select("CodiceLavoratore = 'TDIA'")(0)
        Dato("GiorniComplessivi") = 303
        Principale.SalvaDatiUtili()
        Assert.Equal(0, CInt(Dato("MesiUtili_Carriera")))

        Principale.SalvaDateTitoloStudio("TDIA", #7/1/2014#, Date.MaxValue)
        Principale.SalvaDateTitoloStudio("TDIA", #7/15/2015#, Date.MaxValue)
        Principale.SalvaDataRicostruzione("TDIA", #10/10/2019#, 26)
        Assert.Single(DsArchivi.DateCarriera.Select("CodiceLavoratore = 'TDIA' and CodiceMotivazione = 201"))
        Principale.InserisciDatoUtile("TDIA", 2018, 26)
        Assert.True(CBool(DsArchivi.DatiUtili.Select("CodiceLavoratore = 'TDIA' and CodiceAnno = 2018")(0)("PossessoTitolo")))

        DsArchivi.DateCarriera.Clear()
        DaDateCarriera.Fill(DsArchivi, "DateCarriera")
        Dim DataElementare, DataMedia, DataRicostruzione As Date
        Dim Mansione As Integer = -1
        TrovaDatePossessotitolo("TDIA", DataElementare, DataMedia)
        TrovaDataRicostruzioneCarriera("TDIA", DataRicostruzione, Mansione)
        Assert.Equal(#7/15/2015#, DataElementare)
        Assert.Equal(Date.MaxValue, DataMedia)
        Assert.Equal(#10/10/2019#, DataRicostruzione)
        Assert.Equal(26, Mansione)

        Assert.True(LeggeBdsDipende("TDIA"))
        Assert.Equal(#7/15/2015#, C_Anagrafe.Carriera.DataInizioPossessoTitoloElementare)
        Assert.Equal(#10/10/2019#, C_Anagrafe.Carriera.DataCalcolo_Ricostruzione)
        Assert.Equal(26, C_Anagrafe.Carriera.CodiceMansione_Ricostruzione)
        Assert.True(CBool(Dato("PossessoTitolo")))
        Assert.Equal(220, CInt(Dato("CodiceMotivazione")))
        Assert.Equal(12, CInt(Dato("MesiUtili_Carriera")))
    End Sub

    ''' <summary>
    ''' An interruption inside a service is saved and taken off the net services; one in a year
    ''' without services, or ending before it starts, is refused with the program's message and
    ''' removed, as ControllaDateDetratte_Servizi does.
    ''' </summary>
    <Fact>
    Public Sub InterruzioneFuoriDaiServiziRifiutata()
        Try
            Interruzioni()
        Finally
            TogliDipendente("TDIB")
        End Try
    End Sub

    Private Sub Interruzioni()
        CaricaDipendente("TDIB")
        Assert.Empty(Messaggi(Sub() Principale.InserisciServizioDetratto("TDIB", #2/1/2018#, #2/15/2018#)))
        Assert.Equal(4, C_Servizi_Prestati.TabDateServiziNetti.Rows.Count)

        Assert.Contains("Errore nei dati detratti", Assert.Single(Messaggi(Sub() Principale.InserisciServizioDetratto("TDIB", #3/1/2020#, #3/10/2020#))))
        Assert.Contains("successiva", Assert.Single(Messaggi(Sub() Principale.InserisciServizioDetratto("TDIB", #5/15/2018#, #5/1/2018#))))

        DsArchivi.ServiziDetratti.Clear()
        DaServiziDetratti.Fill(DsArchivi, "ServiziDetratti")
        Dim Rimasta As DataRow = Assert.Single(DsArchivi.ServiziDetratti.Select("CodiceLavoratore = 'TDIB'"))
        Assert.Equal(#2/1/2018#, Rimasta("DataInizio"))
        Assert.Equal(2017, CInt(Rimasta("CodiceAnno")))
        Assert.Equal({0, 0, 15}, {CInt(Rimasta("Anni")), CInt(Rimasta("Mesi")), CInt(Rimasta("Giorni"))})

        ' One running past the end of the 2017 service cuts it there and stretches it no further.
        Assert.Empty(Messaggi(Sub() Principale.InserisciServizioDetratto("TDIB", #6/20/2018#, #7/10/2018#)))
        Assert.Equal(#6/20/2018#, C_Servizi_Prestati.TabDateServiziNetti.Compute("MAX(DataFine)", "DataFine < #9/1/2018#"))
    End Sub

End Class
