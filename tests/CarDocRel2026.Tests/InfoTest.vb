Public Class InfoTest
    ' As MnuPeriodi_Click joins the class: DataIn without calculation, DataFin with it.
    Private Function Periodo(DataIn As Date, DataFin As Date) As ClsDati_PeriodiTra_DataIn_e_DataFin
        Dim P As New ClsDati_PeriodiTra_DataIn_e_DataFin
        P.DataIn(False) = DataIn
        P.DataFin(True) = DataFin
        Return P
    End Function

    <Fact>
    Public Sub PeriodiDaAnniMesiGiorni()
        AvviaDati()
        ' Both ends are counted: 15/01/2021-14/03/2022 is 1 year 2 months, then 15-20/03 are 6 days.
        Dim P = Periodo(#1/15/2021#, #3/20/2022#)
        Assert.True(P.CalcoloEffettuato)
        Assert.Equal({1, 2, 6, 426}, {P.Anni, P.Mesi, P.Giorni, P.GiorniTotali})
    End Sub

    <Fact>
    Public Sub PeriodiAnniScolasticiEBisestili()
        AvviaDati()
        ' A whole school year (leap year 2020 inside) is reported as 12 months, 360 days on the
        ' 360-day basis, 366 calendar days; the school year is the start date's.
        Dim P = Periodo(#9/1/2019#, #8/31/2020#)
        Assert.Equal({0, 12, 0, 360, 366}, {P.Anni, P.Mesi, P.Giorni, P.GiorniTotali, P.GiorniComplessiviTraledate})
        Assert.Equal("2019/2020", P.AnnoCorrente)
        ' February of a leap year and of a common year are both one month.
        Assert.Equal(30, Periodo(#2/1/2020#, #2/29/2020#).GiorniTotali)
        Assert.Equal(30, Periodo(#2/1/2021#, #2/28/2021#).GiorniTotali)
        ' Across two school years: June-September 2020 and 1-15 October.
        P = Periodo(#6/1/2020#, #10/15/2020#)
        Assert.Equal({0, 4, 15, 135}, {P.Anni, P.Mesi, P.Giorni, P.GiorniTotali})
        Assert.Equal("2019/2020", P.AnnoCorrente)
        ' An end before the start is refused with its message.
        P = Periodo(#9/1/2020#, #8/31/2020#)
        Assert.False(P.CalcoloEffettuato)
        Assert.Contains("anteriore", P.DatoErrore)
    End Sub
End Class
