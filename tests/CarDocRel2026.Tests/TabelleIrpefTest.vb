Imports ElmeTia

Public Class TabelleIrpefTest
    <Fact>
    Public Sub NuovaTabellaRegistraAliquoteIrpefPerPeriodo()
        Dim Tabelle As New ClsTabelleIRPEF
        Assert.True(VBGenerali.DsArchiviIrpef.Tables.Contains("TabAliquoteIrpef"))
        Dim Date0 = VBGenerali.DsArchiviIrpef.Tables("TabDateIrpef")
        Assert.True(Date0.Rows.Count > 0)
        Dim DataInizio As Date = Date0.Rows(0)("DataInizio")
        Dim Scaglioni = VBGenerali.DsArchiviIrpef.Tables("TabAliquoteIrpef").Select("DataInizio = #" & DataInizio.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
        Assert.True(Scaglioni.Length > 1)
    End Sub
End Class
