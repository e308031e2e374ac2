Public Class FileTest
    Implements IDisposable

    ''' <summary>The employees a test saved: removed afterwards, the archive is left empty.</summary>
    Private ReadOnly Salvati As New List(Of String)


    ''' <summary>
    ''' File > Nuovo, the data typed into FrmAnagrafe and confirmed; gives back the confirmation.
    ''' </summary>
    Private Function Nuovo(Codice As String, Cognome As String, Nome As String) As Boolean
        Principale.NuovoDipende()
        Using Frm As New FrmAnagrafe
            Frm.AggiornaControlli()
            Frm.TxtCodice.Text = Codice
            Frm.TxtCognome.Text = Cognome
            Frm.TxtNome.Text = Nome
            Frm.CmbMansione.SelectedValue = CShort(22)
            Frm.MtxtDataNascita.Text = "15/03/1970"
            Frm.MtxtDataImmissioneGiuridica.Text = "01/09/2016"
            Frm.MtxtDataImmissioneEconomica.Text = "01/09/2017"
            Return Frm.MemorizzaDati()
        End Using
    End Function

    ''' <summary>File > Salva; the saved employee is noted for removal.</summary>
    Private Function Salva() As Boolean
        If Not Principale.SalvaDipende() Then Return False
        Salvati.Add(C_Anagrafe.CodiceDipende)
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The new employee left unsaved stays in the archive as backup data (NESSUNO).
        For Each Codice In Salvati.Append(CodiceDipendePredefinito)
            CancellaDipende(Codice)
        Next
    End Sub

    ''' <summary>Reads the archive again, as a new start does.</summary>
    Private Sub Riavvia()
        For Each Tabella In {"ServiziDetratti", "DateCarriera", "DatiUtili", "ServiziPreruolo", "Anagrafe"}
            DsArchivi.Tables(Tabella).Clear()
        Next
        CaricaDsArchivi()
    End Sub

    <Fact>
    Public Sub NuovoSalvatoERiletto()
        AvviaDati()
        Assert.True(Nuovo("TFA0001", "D'Amico", "Anna Maria"))
        ' A title date before the save: it goes with the new employee under his code.
        Assert.Empty(Messaggi(Sub() Principale.SalvaDateTitoloStudio(C_Anagrafe.CodiceDipende, #7/15/1998#, Date.MaxValue)))
        Assert.True(Salva())
        ' Without a code, the save gives one from the initials; the employee saved before stays.
        Assert.True(Nuovo("", "Bianchi", "Luca"))
        Assert.Empty(Messaggi(Sub() Principale.SalvaDateTitoloStudio(C_Anagrafe.CodiceDipende, #7/1/2001#, Date.MaxValue)))
        Assert.True(Salva())
        Dim CodiceBianchi As String = C_Anagrafe.CodiceDipende
        Assert.StartsWith("BL", CodiceBianchi)
        Assert.Equal(7, CodiceBianchi.Length)

        Riavvia()
        Assert.Null(DsArchivi.Anagrafe.FindByCodiceLavoratore(CodiceDipendePredefinito))
        Assert.True(Principale.LeggeDipende("tfa0001"))
        Assert.Equal({"TFA0001", "D'Amico", "Anna Maria"}, {C_Anagrafe.CodiceDipende, C_Anagrafe.Cognome, C_Anagrafe.Nome})
        Assert.Equal(22, C_Anagrafe.CodiceMansioneRicostruzione)
        Assert.Equal({#3/15/1970#, #9/1/2016#, #9/1/2017#}, {C_Anagrafe.DataNascita, C_Anagrafe.DataImmissioneGiuridica, C_Anagrafe.DataImmissioneEconomica})
        Assert.Equal(#7/15/1998#, C_Anagrafe.DataInizioPossessoTitoloElementare)
        Assert.True(Principale.LeggeDipende(CodiceBianchi))
        Assert.Equal("Bianchi", C_Anagrafe.Cognome)
        Assert.Equal(#7/1/2001#, C_Anagrafe.DataInizioPossessoTitoloElementare)
        Assert.Empty(DsArchivi.DateCarriera.Select("CodiceLavoratore = '" & CodiceDipendePredefinito & "'"))
    End Sub

    ''' <summary>
    ''' The start with employees in the archive and no backup data leaves a pending new anagrafe
    ''' row (CaricaDipendeIniziale); the employee saved after it stays through the next Nuovo.
    ''' </summary>
    <Fact>
    Public Sub NuovoDopoLAvvioRestaInArchivio()
        AvviaDati()
        For Each Codice In {"TFD0001", "TFD0002"}
            Assert.True(Nuovo(Codice, "Gallo", "Rita"))
            Assert.True(Salva())
        Next
        CodiceDipendeSalvatoInUscita = ""
        GetType(MdiInizio).Assembly.GetType("CarDocRel_2026.VbAvvioCarriera").GetMethod("CaricaDipendeIniziale", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
        Assert.True(Nuovo("TFD0003", "Rosa", "Ida"))
        Assert.True(Salva())
        Assert.True(Nuovo("TFD0004", "Neri", "Eva"))
        Riavvia()
        Assert.NotNull(DsArchivi.Anagrafe.FindByCodiceLavoratore("TFD0003"))
        Assert.True(Principale.LeggeDipende("TFD0003"))
        Assert.Equal("Rosa", C_Anagrafe.Cognome)
    End Sub

    <Fact>
    Public Sub SalvaConNomeCopiaIlDipendente()
        AvviaDati()
        Assert.True(Nuovo("TFB0001", "Verdi", "Carla"))
        Assert.True(Salva())
        ' His elementary title date (DateCarriera 201) goes with him to the copy.
        Dim Titolo As DataRow = DsArchivi.DateCarriera.NewRow()
        Titolo("CodiceLavoratore") = "TFB0001"
        Titolo("CodiceMotivazione") = 201
        Titolo("DataCorrente") = #7/10/2005#
        DsArchivi.DateCarriera.Rows.Add(Titolo)
        DaDateCarriera.Update(DsArchivi, "DateCarriera")

        Assert.True(Principale.SalvaDipendeConNome("tfb0002"))
        Salvati.Add("TFB0002")
        Assert.Equal("TFB0002", C_Anagrafe.CodiceDipende)
        Riavvia()
        For Each Codice In {"TFB0001", "TFB0002"}
            Assert.True(Principale.LeggeDipende(Codice))
            Assert.Equal("Verdi", C_Anagrafe.Cognome)
            Assert.Equal(#7/10/2005#, C_Anagrafe.DataInizioPossessoTitoloElementare)
        Next
    End Sub

    <Fact>
    Public Sub RifiutiDelMenuFile()
        AvviaDati()
        Assert.True(Nuovo("TFC0001", "Neri", "Ugo"))
        Assert.True(Salva())

        ' Nuovo: a code already in the archive is refused by the form.
        Assert.Contains("già in archivio", Assert.Single(Messaggi(Sub() Assert.False(Nuovo("TFC0001", "Gialli", "Eva")))))
        ' Nuovo again: the new employee left unsaved is offered as backup data, here deleted.
        Assert.Contains("Backup", Assert.Single(Messaggi(Sub() Assert.True(Nuovo("TFC0002", "", "Eva")), DialogResult.Yes)))
        ' Salva: an empty surname is refused and nothing is saved.
        Assert.Contains("Manca il Cognome", Assert.Single(Messaggi(Sub() Assert.False(Salva()))))
        Assert.Null(DsArchivi.Anagrafe.FindByCodiceLavoratore("TFC0002"))
        ' Leggi: an unknown code is refused; the current employee stays.
        Assert.True(Principale.LeggeDipende("TFC0001"))
        Assert.Contains("non è in archivio", Assert.Single(Messaggi(Sub() Assert.False(Principale.LeggeDipende("TFC0009")))))
        Assert.Equal("TFC0001", C_Anagrafe.CodiceDipende)
        ' Salva con nome: a code not of 7 characters, or one already used, is refused.
        Assert.Contains("errato", Assert.Single(Messaggi(Sub() Assert.False(Principale.SalvaDipendeConNome("TFC01")))))
        Assert.Contains("presente", Assert.Single(Messaggi(Sub() Assert.False(Principale.SalvaDipendeConNome("TFC0001")))))
        Assert.Equal(1, DsArchivi.Anagrafe.Select("CodiceLavoratore like 'TFC*'").Length)
    End Sub
End Class
