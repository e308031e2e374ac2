Public Class AvvioTest
    <Fact>
    Public Sub AvvioCaricaGliArchivi()
        AvviaDati()
        Assert.True(DsArchivi.TabMansione.Rows.Count > 0)
        Assert.True(DsArchivi.AnniScolastici.Rows.Count > 0)
        ' The leave reasons run from 350 to 363, one name each.
        Assert.Equal("Altri casi", DsArchivi.TabMotivazione.Select("CodiceMotivazione = 363").Single()("NomeMotivazione"))
        ' Up to 1974 a school year runs 1/10 to 30/9, its last day included.
        Dim CodiceAnno As Integer
        Assert.True(TrovaAnnoPerData(#9/30/1972#, , , CodiceAnno))
        Assert.Equal(1971, CodiceAnno)
        Assert.True(DsStipendi.Tables("Stipendi").Rows.Count > 0)
        Assert.Equal(0, DsArchivi.Anagrafe.Rows.Count)
    End Sub

    <Fact>
    Public Sub ProvaScadutaFermaIlProgramma()
        Dim Registrazione As New ClsRegistrazione
        Registrazione.DataScaProva = Date.Today.AddDays(10)
        Assert.True(Registrazione.AvviaProgramma)
        Registrazione.DataScaProva = Date.Today.AddDays(-1)
        Assert.False(Registrazione.AvviaProgramma)
        ' A trial that never started does not let the program go on either.
        Registrazione.DataScaProva = Date.MinValue
        Assert.False(Registrazione.AvviaProgramma)
    End Sub

    <Fact>
    Public Sub SenzaFileLicenzaNonRegistrato()
        Dim Registrazione As New ClsRegistrazione
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, FileLicenza)))
        Assert.False(Registrazione.LeggeFileLic())
        Assert.False(Registrazione.Registrazione)
    End Sub
End Class
