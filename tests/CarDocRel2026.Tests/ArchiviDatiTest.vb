Public Class ArchiviDatiTest
    ''' <summary>
    ''' DtsArchivi's own rules: the relations cascade a deleted employee to his rows, and the
    ''' Expression columns compute from their parents.
    ''' </summary>
    <Fact>
    Public Sub AnagrafeCancellataPortaViaLeRigheFiglie()
        AvviaDati()
        Dim Ds As DtsArchivi = DsArchivi.Copy()
        Dim Mansione As Short = Ds.TabMansione(0)("CodiceMansione")
        Dim Anagrafe = Ds.Anagrafe.NewAnagrafeRow()
        Anagrafe("CodiceLavoratore") = "TA"
        Anagrafe("Cognome") = "Rossi"
        Anagrafe("Nome") = "Mario"
        Ds.Anagrafe.AddAnagrafeRow(Anagrafe)
        Dim Servizio = Ds.ServiziPreruolo.NewServiziPreruoloRow()
        Servizio("CodiceLavoratore") = "TA"
        Servizio("NumeroRiga") = 1
        Servizio("CodiceMansione") = Mansione
        Completa(Servizio)
        Ds.ServiziPreruolo.AddServiziPreruoloRow(Servizio)
        Dim DatoUtile = Ds.DatiUtili.NewDatiUtiliRow()
        DatoUtile("CodiceLavoratore") = "TA"
        DatoUtile("CodiceMansione") = Mansione
        Completa(DatoUtile)
        Ds.DatiUtili.AddDatiUtiliRow(DatoUtile)

        Assert.Equal("Rossi Mario", Ds.Anagrafe.FindByCodiceLavoratore("TA")("C_CognomeNome"))
        Assert.Equal(Ds.TabMansione(0)("NomeMansione"), Servizio("C_Mansione"))

        Ds.Anagrafe.FindByCodiceLavoratore("TA").Delete()
        Assert.Empty(Ds.ServiziPreruolo.Select("CodiceLavoratore = 'TA'"))
        Assert.Empty(Ds.DatiUtili.Select("CodiceLavoratore = 'TA'"))
    End Sub

    ''' <summary>
    ''' Gives the required columns still empty a value of their type (a date for dates).
    ''' </summary>
    Friend Shared Sub Completa(Riga As DataRow)
        For Each Colonna As DataColumn In Riga.Table.Columns
            If Not Colonna.AllowDBNull AndAlso Colonna.Expression = "" AndAlso IsDBNull(Riga(Colonna)) Then
                Riga(Colonna) = If(Colonna.DataType Is GetType(Date), CObj(#9/1/2000#), If(Colonna.DataType Is GetType(String), CObj("1"), CObj(Convert.ChangeType(1, Colonna.DataType))))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The program's adapters (CreaComandi) save a changed employee to ArcDip, and a new load
    ''' reads the change back; the salary tables come from ArcStip.
    ''' </summary>
    <Fact>
    Public Sub AnagrafeSalvataERiletta()
        AvviaDati()
        Assert.True(DsStipendi.Tables("Stipendi").Rows.Count > 0)
        Dim Riga As DataRow = DsArchivi.Anagrafe.NewRow()
        Riga("CodiceLavoratore") = "TB"
        Riga("Cognome") = "Bianchi"
        Riga("Nome") = "Anna"
        DsArchivi.Anagrafe.Rows.Add(Riga)
        DaAnagrafe.Update(DsArchivi, "Anagrafe")
        DsArchivi.Anagrafe.FindByCodiceLavoratore("TB")("Cognome") = "Verdi"
        DaAnagrafe.Update(DsArchivi, "Anagrafe")

        DsArchivi.Anagrafe.Clear()
        CaricaDsArchivi()
        Assert.Equal("Verdi", DsArchivi.Anagrafe.FindByCodiceLavoratore("TB")("Cognome"))
        DsArchivi.Anagrafe.FindByCodiceLavoratore("TB").Delete()
        DaAnagrafe.Update(DsArchivi, "Anagrafe")
    End Sub
End Class
