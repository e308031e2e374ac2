Imports ElmeTia

Public Class TabelleIrpefTest
    <Fact>
    Public Sub NuovaTabellaRegistraAliquoteIrpefPerPeriodo()
        ' The test only builds ClsTabelleIRPEF and then reads VBGenerali.DsArchiviIrpef, so the
        ' checks depend on the constructor filling that shared dataset.
        Dim Tabelle As New ClsTabelleIRPEF
        Assert.True(VBGenerali.DsArchiviIrpef.Tables.Contains("TabAliquoteIrpef"))
        Dim Date0 = VBGenerali.DsArchiviIrpef.Tables("TabDateIrpef")
        Assert.True(Date0.Rows.Count > 0)
        Dim DataInizio As Date = Date0.Rows(0)("DataInizio")
        ' The date is written as MM/dd/yyyy with the invariant culture inside # marks, because
        ' DataTable.Select date literals need that form whatever the current culture.
        Dim Scaglioni = VBGenerali.DsArchiviIrpef.Tables("TabAliquoteIrpef").Select("DataInizio = #" & DataInizio.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
        Assert.True(Scaglioni.Length > 1)
        ' From 2022 the work deduction is at least 690 up to 15000 of income, and none above.
        Dim Lavoro = VBGenerali.DsArchiviIrpef.Tables("TabDetrazioniLavoroDipendente").Select("DataInizio = #01/01/2022#", "ImportoIniziale")
        ' Sorting by ImportoIniziale lists the bands from the lowest income up, so only the first
        ' band has a minimum.
        Assert.Equal({690D, 0D, 0D, 0D}, Lavoro.Select(Function(R) CDec(R("DetrazioneMinima"))).ToArray)
    End Sub
End Class
