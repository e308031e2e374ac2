Imports System.Reflection

Public Class ServiziTest
    Private Const Codice As String = "T9A"

    ''' <summary>
    ''' Employee T9A, a primary religion teacher (role 26) with the elementary title since
    ''' 10/07/2015 (DateCarriera 201), saved and loaded as the program loads him.
    ''' </summary>
    Private Sub CaricaDipendente()
        AvviaDati()
        If DsArchivi.Anagrafe.FindByCodiceLavoratore(Codice) Is Nothing Then
            Dim Anagrafe As DataRow = DsArchivi.Anagrafe.NewRow()
            Anagrafe("CodiceLavoratore") = Codice
            Anagrafe("Cognome") = "Rossi"
            Anagrafe("Nome") = "Maria"
            Anagrafe("CodiceMansioneImmissione") = 26
            DsArchivi.Anagrafe.Rows.Add(Anagrafe)
            DaAnagrafe.Update(DsArchivi, "Anagrafe")
            Dim Titolo As DataRow = DsArchivi.DateCarriera.NewRow()
            Titolo("CodiceLavoratore") = Codice
            Titolo("CodiceMotivazione") = 201
            Titolo("DataCorrente") = #7/10/2015#
            Titolo("CodiceMansione") = 26
            DsArchivi.DateCarriera.Rows.Add(Titolo)
            DaDateCarriera.Update(DsArchivi, "DateCarriera")
        End If
        Assert.True(LeggeBdsDipende(Codice))
    End Sub

    ''' <summary>
    ''' Runs Azione answering every message box it shows with Risposta; gives back their texts.
    ''' </summary>
    Private Shared Function Messaggi(Azione As Action, Optional Risposta As DialogResult = DialogResult.OK) As List(Of String)
        Dim Testi As New List(Of String)
        Using Orologio As New Timer With {.Interval = 100}
            AddHandler Orologio.Tick,
                Sub()
                    For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If Finestra.GetType.Name <> "MessageBoxForm" Then Continue For
                        Testi.Add(String.Join(" ", From Campo In Finestra.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                                                   Where Campo.FieldType Is GetType(String)
                                                   Select CStr(Campo.GetValue(Finestra))))
                        Finestra.DialogResult = Risposta
                    Next
                End Sub
            Orologio.Start()
            Azione()
        End Using
        Return Testi
    End Function

    <Fact>
    Public Sub DateErrateRifiutate()
        CaricaDipendente()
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
        Assert.Empty(DsArchivi.ServiziPreruolo.Select("CodiceLavoratore = '" & Codice & "'"))
    End Sub
End Class
