Imports System.Reflection

''' <summary>
''' The Calcoli and Quadri jobs of MdiInizio (issue 11), run as their handlers run them, on
''' religion teachers made in memory.
''' </summary>
Public Class CalcoliTest

    ''' <summary>
    ''' A religion teacher with one annual appointment of 18 (or 24) hours a year from 1 September
    ''' of AnnoInizio, the dati utili of those years, the title date and the reconstruction date
    ''' 1/9/2023 (role DataCarriera 203); then read as the program reads an employee.
    ''' </summary>
    Private Sub CreaDipende(Codice As String, Mansione As Integer, AnnoInizio As Integer, NumeroAnni As Integer, Optional ConDatiUtili As Boolean = True)
        AvviaDati()
        If DsArchivi.Anagrafe.Rows.Find(Codice) Is Nothing Then
            Dim Ore As Integer = If(Mansione = 27, 18, 24)
            Dim Dip As DataRow = DsArchivi.Anagrafe.NewRow
            Dip("CodiceLavoratore") = Codice : Dip("Cognome") = "Prova" : Dip("Nome") = Codice
            Dip("DataNascita") = #5/10/1980# : Dip("Sesso") = "F" : Dip("CodiceMansioneImmissione") = Mansione
            Dip("MeseCalcolo") = 3 : Dip("AnnoCalcolo") = 2026
            DsArchivi.Anagrafe.Rows.Add(Dip)
            For Anno As Integer = AnnoInizio To AnnoInizio + NumeroAnni - 1
                Dim Nr As Integer = Anno - AnnoInizio + 1
                Dim Servizio As DataRow = DsArchivi.ServiziPreruolo.NewRow
                Servizio("CodiceLavoratore") = Codice : Servizio("Numero_Riga") = Nr : Servizio("NumeroRiga") = Nr
                Servizio("CodiceTipoNomina") = "IncAn" : Servizio("CodiceMansione") = Mansione
                Servizio("DataInizio") = New Date(Anno, 9, 1) : Servizio("DataFine") = New Date(Anno + 1, 8, 31)
                Servizio("OrarioSvolto") = Ore : Servizio("OrarioMansione") = Ore : Servizio("CodiceTipoScuola") = "ScSta"
                Servizio("PossessoTitolo") = True : Servizio("RagioniStrutturali") = False
                Servizio("CodiceAnno") = Anno : Servizio("Anni") = 1 : Servizio("Mesi") = 0 : Servizio("Giorni") = 0
                DsArchivi.ServiziPreruolo.Rows.Add(Servizio)
                If ConDatiUtili Then
                    Dim Dato As DataRow = DsArchivi.DatiUtili.NewRow
                    Dato("CodiceLavoratore") = Codice : Dato("Numero_Riga") = Nr : Dato("NumeroRiga") = Nr
                    Dato("CodiceAnno") = Anno : Dato("CodiceMansione") = Mansione : Dato("CodiceMotivazione") = 100
                    Dato("GiorniComplessivi") = 360 : Dato("GiorniTotIncarichi") = 360 : Dato("OrarioSvolto") = Ore
                    Dato("ScuolaStatale") = True : Dato("PossessoTitolo") = True : Dato("CodiceTipoScuola") = "ScSta"
                    DsArchivi.DatiUtili.Rows.Add(Dato)
                End If
            Next
            AggiungiDataCarriera(Codice, If(Mansione <= 26, 201, 202), #7/1/2010#, Mansione)
            AggiungiDataCarriera(Codice, 203, #9/1/2023#, Mansione)
            ' Saved through the program's adapters, as the archive holds them.
            CnArcDip.Open()
            DaAnagrafe.Update(DsArchivi.Anagrafe)
            DaServiziPreRuolo.Update(DsArchivi.ServiziPreruolo)
            DaDatiUtili.Update(DsArchivi, "DatiUtili")
            DaDateCarriera.Update(DsArchivi.DateCarriera)
            CnArcDip.Close()
        End If
        Assert.True(LeggeBdsDipende(Codice))
    End Sub

    Private Sub AggiungiDataCarriera(Codice As String, Motivazione As Integer, Data As Date, Mansione As Integer)
        Dim Riga As DataRow = DsArchivi.DateCarriera.NewRow
        Riga("CodiceLavoratore") = Codice : Riga("CodiceMotivazione") = Motivazione
        Riga("DataCorrente") = Data : Riga("CodiceMansione") = Mansione
        DsArchivi.DateCarriera.Rows.Add(Riga)
    End Sub

    ''' <summary>
    ''' Runs a job, closing the message boxes it shows; returns their texts.
    ''' </summary>
    Private Function Messaggi(Lavoro As Action) As List(Of String)
        Dim Testi As New List(Of String)
        Using Orologio As New Timer With {.Interval = 50}
            AddHandler Orologio.Tick,
                Sub()
                    For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToList
                        If Finestra.GetType.Name = "MessageBoxForm" Then
                            Dim Campo As FieldInfo = Finestra.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            Testi.Add(If(Campo Is Nothing, Finestra.Text, CStr(Campo.GetValue(Finestra))))
                            Finestra.Close()
                        End If
                    Next
                End Sub
            Orologio.Start()
            Lavoro()
        End Using
        Return Testi
    End Function

    ''' <summary>The program's main window (its default instance, which MsgBar writes to).</summary>
    Private Function Principale() As MdiInizio
        Return CarDocRel_2026.My.MyProject.Forms.MdiInizio
    End Function

    Private Function Resoconti() As FrmResoconti
        Return Principale.MdiChildren.OfType(Of FrmResoconti).Single
    End Function

    <Fact>
    Public Sub SenzaDatiUtiliNessunCalcolo()
        Dim Prima As List(Of String) = Messaggi(Sub() CreaDipende("T11NODU", 27, 2015, 5, False))
        Console.WriteLine("PRIMA: " & String.Join(" | ", Prima))
        Dim Esito As Boolean = True
        Dim Testi As List(Of String) = Messaggi(Sub() Esito = Principale.EseguiRicostruzioneCarriera())
        Assert.False(Esito)
        Assert.Equal({"ERRORE: Dati Utili non presenti, impossibile continuare il calcolo"}, Testi)
    End Sub

End Class
