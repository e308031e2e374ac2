Imports System.Collections.Generic
Imports System.Linq
Imports Mono.Data.Sqlite

''' <summary>Archivi menu: export to XLS, restore, clear.</summary>
Public Class ArchiviTest

    ' Two employees saved as the program saves them: the anagrafica through SalvaAnagrafe, a
    ' service, a deducted period and a career date checked and saved by the program's routines.
    Private Sub SalvaDipendenti(Prefisso As String)
        ' The Risposte here has no answers queued, so any dialog the saving routines open is
        ' cancelled and noted, and NessunaInattesa at the end then fails the test.
        Using R As New Risposte()
            For Each Codice As String In {Prefisso & "001", Prefisso & "002"}
                C_Anagrafe = New ClsAnagrafe
                ' The surname carries the code, so after a restore the test can check that
                ' "ProvaTARR002" came back for TARR002.
                C_Anagrafe.Cognome = "Prova" & Codice
                C_Anagrafe.Nome = "Maria"
                Assert.True(SalvaAnagrafe(Codice, "", True))
                Dim Servizio As DataRow = DsArchivi.ServiziPreruolo.NewRow
                Servizio("CodiceLavoratore") = Codice : Servizio("Numero_Riga") = 1 : Servizio("NumeroRiga") = 1
                Servizio("CodiceTipoNomina") = "SupTe" : Servizio("CodiceMansione") = 101 : Servizio("CodiceTipoScuola") = "ScSta"
                Servizio("DataInizio") = #10/1/2015# : Servizio("DataFine") = #6/30/2016# : Servizio("OrarioSvolto") = 18
                DsArchivi.ServiziPreruolo.Rows.Add(Servizio)
                Dim Detratto As DataRow = DsArchivi.ServiziDetratti.NewRow
                Detratto("CodiceLavoratore") = Codice : Detratto("Numero_Riga") = 1 : Detratto("NumeroRiga") = 1
                Detratto("DataInizio") = #1/10/2016# : Detratto("DataFine") = #1/20/2016#
                Dim CodiceAnno As Integer
                ' CodiceAnno is passed in the fourth position and read afterwards, so
                ' TrovaAnnoPerData fills it by reference with the code of the school year the date
                ' falls in.
                TrovaAnnoPerData(#1/10/2016#, , , CodiceAnno)
                Detratto("CodiceAnno") = CodiceAnno
                DsArchivi.ServiziDetratti.Rows.Add(Detratto)
                AggiungiDataCarriera(Codice, 203, #9/1/2020#, 101)
                ControllaCongruenzaServizi(Codice)
                CnArcDip.Open()
                DaDateCarriera.Update(DsArchivi.DateCarriera)
                CnArcDip.Close()
                ' AcceptChanges marks every row of the dataset unchanged, so the second employee's
                ' saves do not meet the first one's rows still pending.
                DsArchivi.AcceptChanges()
            Next
            ' With an empty queue, this proves that no dialog opened at all while the two
            ' employees were saved.
            R.NessunaInattesa()
        End Using
    End Sub

    ''' <summary>
    ''' Counts the rows in the ArcDip file through a separate connection, so it sees what the
    ''' program wrote to disk, not what DsArchivi holds. For example, prefix "TARZ" becomes the
    ''' pattern "TARZ%", which matches TARZ001 and TARZ002.
    ''' </summary>
    Private Function ContaNellArchivio(Tabella As String, Prefisso As String) As Long
        Using Cn As New SqliteConnection("Data Source=" & DatabaseArcDip)
            Cn.Open()
            Using Cmd As New SqliteCommand("SELECT COUNT(*) FROM " & Tabella & " WHERE CodiceLavoratore LIKE ?", Cn)
                Cmd.Parameters.Add(New SqliteParameter With {.Value = Prefisso & "%"})
                Return CLng(Cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A new empty folder with a unique name, set as CartellaArchivi, so the backup written next is
    ''' its only file and Directory.GetFiles(...).Single finds it.
    ''' </summary>
    Private Function NuovaCartella() As String
        Dim Cartella As String = Path.Combine(CartellaProva, "Backup_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Cartella)
        CartellaArchivi = Cartella
        Return Cartella
    End Function

    ''' <summary>
    ''' Services and dati utili left without their employee stop the load of the archives; the
    ''' check that follows takes them out of the archive.
    ''' </summary>
    <Fact>
    Public Sub CaricamentoTogliRigheSenzaDipendente()
        AvviaDati()
        Using Cn As New SqliteConnection("Data Source=" & DatabaseArcDip)
            Cn.Open()
            ' Both INSERTs share one parameter list, bound in order: the first seven values go to
            ' ServiziPreruolo and the last three to DatiUtiliPreruolo.
            Using Cmd As New SqliteCommand("INSERT INTO ServiziPreruolo (CodiceLavoratore, Numero_Riga, CodiceTipoNomina, CodiceMansione, DataInizio, DataFine, CodiceTipoScuola) VALUES (?, ?, ?, ?, ?, ?, ?);" &
                                           "INSERT INTO DatiUtiliPreruolo (CodiceLavoratore, CodiceAnno, CodiceMansione) VALUES (?, ?, ?)", Cn)
                ' TARO001 has no Anagrafe row, so both rows inserted here are left without their
                ' employee.
                For Each Valore As Object In {"TARO001", 1, "IncAn", 27, "2010-09-01 00:00:00", "2011-06-30 00:00:00", "ScSta", "TARO001", 2010, 27}
                    Cmd.Parameters.Add(New SqliteParameter With {.Value = Valore})
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Messaggi answers OK to every message the failed load shows; their texts are not checked
        ' here.
        Messaggi(Sub() CaricaDsArchivi())
        Assert.Equal(0L, ContaNellArchivio("ServiziPreruolo", "TARO"))
        Assert.Equal(0L, ContaNellArchivio("DatiUtiliPreruolo", "TARO"))
        ' The failed load leaves the row it read in memory and the constraints off.
        DsArchivi.ServiziPreruolo.Rows.Remove(DsArchivi.ServiziPreruolo.Select("CodiceLavoratore = 'TARO001'").Single)
        ' Constraints are switched back on only after the orphan row is removed, because enabling
        ' them over a row that breaks a relation throws a ConstraintException.
        DsArchivi.EnforceConstraints = True
    End Sub

    <Fact>
    Public Sub AzzeraArchiviCancellaDipendentiEServizi()
        AvviaDati()
        ' Each test uses its own code prefix, so the counts in the shared archive see only its own
        ' employees.
        SalvaDipendenti("TARZ")
        ' Anything but "S" leaves the archives as they are.
        Using R As New Risposte(Risposte.Scrivi("N"))
            Assert.False(AzzeraArchivi(Nothing, Nothing))
        End Using
        Assert.Equal(2L, ContaNellArchivio("Anagrafe", "TARZ"))
        ' The first modal dialog gets "S" typed and confirmed, and the second, the message that
        ' follows, gets OK.
        Using R As New Risposte(Risposte.Scrivi("S"), Risposte.Premi(DialogResult.OK))
            Assert.True(AzzeraArchivi(Nothing, Nothing))
            R.NessunaInattesa()
        End Using
        For Each Tabella As String In {"Anagrafe", "ServiziPreruolo", "ServiziDetratti", "DateCarriera"}
            Assert.Equal(0L, ContaNellArchivio(Tabella, "TARZ"))
            ' In memory, the whole table must be empty, not only of TARZ rows.
            Assert.Equal(0, DsArchivi.Tables(Tabella).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub EsportaInXlsERipristina()
        AvviaDati()
        SalvaDipendenti("TARR")
        Dim Cartella As String = NuovaCartella()
        ' One OK for each of the two dialogs the export opens; NessunaInattesa then shows that
        ' both answers were used and no other dialog appeared.
        Using R As New Risposte(Risposte.Premi(DialogResult.OK), Risposte.Premi(DialogResult.OK))
            EffettuaBackupArchivi("", "CopiaArc", "XLS")
            R.NessunaInattesa()
        End Using
        Dim Backup As String = Directory.GetFiles(Cartella).Single()
        Using R As New Risposte(Risposte.Scrivi("S"), Risposte.Premi(DialogResult.OK))
            AzzeraArchivi(Nothing, Nothing)
        End Using
        Assert.Equal(0L, ContaNellArchivio("Anagrafe", "TARR"))

        ' A cancelled file dialog restores nothing and shows nothing more.
        Using R As New Risposte(Risposte.Premi(DialogResult.Cancel))
            LeggeBackupArchivi("")
            R.NessunaInattesa()
        End Using
        Assert.Equal(0L, ContaNellArchivio("Anagrafe", "TARR"))
        ' A file that is not a workbook: the program's message, then nothing more.
        Dim Finto As String = Path.Combine(Cartella, "Finto.xls")
        File.WriteAllText(Finto, "non un foglio")
        Using R As New Risposte(Risposte.ApreFile(Finto), Risposte.Premi(DialogResult.OK))
            LeggeBackupArchivi("")
            R.NessunaInattesa()
        End Using
        Assert.Equal(0L, ContaNellArchivio("Anagrafe", "TARR"))

        Dim Tabelle As New List(Of String)
        ' The middle answer drives the restore form: it records the tables ticked by default, then
        ' clicks restore as a user would.
        Using R As New Risposte(Risposte.ApreFile(Backup),
                                Sub(F)
                                    Dim Ripristina As FrmArchivi_Ripristina_Salva = DirectCast(F, FrmArchivi_Ripristina_Salva)
                                    ' CheckedItems follow the list's own order, so the assertion
                                    ' below also fixes the order in which the form lists the
                                    ' tables.
                                    Tabelle.AddRange(Ripristina.LstTabelle.CheckedItems.Cast(Of String))
                                    Ripristina.CmdRipristina.PerformClick()
                                End Sub,
                                Risposte.Premi(DialogResult.OK))
            LeggeBackupArchivi("")
            R.NessunaInattesa()
        End Using
        Assert.Equal({"Anagrafe", "DateCarriera", "DatiUtili", "ServiziDetratti", "ServiziPreRuolo"}, Tabelle)
        Assert.Equal(2L, ContaNellArchivio("Anagrafe", "TARR"))
        Assert.Equal(2L, ContaNellArchivio("ServiziPreruolo", "TARR"))
        Assert.Equal(2L, ContaNellArchivio("ServiziDetratti", "TARR"))
        Assert.Equal(2L, ContaNellArchivio("DateCarriera", "TARR"))
        Dim Servizio As DataRow = DsArchivi.ServiziPreruolo.Select("CodiceLavoratore = 'TARR002'").Single()
        Assert.Equal(#6/30/2016#, Servizio("DataFine"))
        ' The expected value is a Short, so this assertion also checks that the restored column
        ' keeps the Short type.
        Assert.Equal(CShort(101), Servizio("CodiceMansione"))
        Assert.Equal("ProvaTARR002", DsArchivi.Anagrafe.Rows.Find("TARR002")("Cognome"))
    End Sub

    <Fact>
    Public Sub EsportaInXlsNonCancellaIlFilePresente()
        AvviaDati()
        Dim Cartella As String = NuovaCartella()
        ' Today's date as a whole-day OLE Automation number, which the test expects the export to
        ' use in the backup's file name.
        Dim Nome As String = "DoppioArc_" & Today.ToOADate.ToString
        Dim Presente As String = Path.Combine(Cartella, Nome & ".XLS")
        File.WriteAllText(Presente, "vecchio")
        ' No: nothing is written.
        Using R As New Risposte(Risposte.Premi(DialogResult.OK), Risposte.Premi(DialogResult.No), Risposte.Premi(DialogResult.OK))
            EffettuaBackupArchivi("", "DoppioArc", "XLS")
            R.NessunaInattesa()
        End Using
        Assert.Equal("vecchio", File.ReadAllText(Presente))
        Assert.Single(Directory.GetFiles(Cartella))
        ' Cancel: the old file stays and the backup goes to the name with "0" appended.
        Using R As New Risposte(Risposte.Premi(DialogResult.OK), Risposte.Premi(DialogResult.Cancel), Risposte.Premi(DialogResult.OK))
            EffettuaBackupArchivi("", "DoppioArc", "XLS")
            R.NessunaInattesa()
        End Using
        Assert.Equal("vecchio", File.ReadAllText(Presente))
        ' For example, DoppioArc_N.XLS already there gives DoppioArc_N0.XLS.
        Assert.True(File.Exists(Path.Combine(Cartella, Nome & "0.XLS")))
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs the program opens (MsgBox, InputBox, the file and folder dialogs,
''' its own forms) in order, one answer each; a dialog left without an answer is cancelled and
''' noted.
''' </summary>
Friend Class Risposte
    Implements IDisposable

    ''' <summary>
    ''' A WinForms timer ticks through the message loop, so it still fires while a modal dialog runs
    ''' its own loop.
    ''' </summary>
    Private WithEvents Orologio As New Timer With {.Interval = 200}
    Private ReadOnly Elenco As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Each form is answered once, even if it stays open across several ticks.
    ''' </summary>
    Private ReadOnly Visti As New HashSet(Of Form)
    ''' <summary>
    ''' The text of every dialog left without an answer, or whose answer threw.
    ''' </summary>
    Private ReadOnly Inattese As New List(Of String)

    Friend Sub New(ParamArray Azioni() As Action(Of Form))
        For Each Azione In Azioni
            Elenco.Enqueue(Azione)
        Next
        Orologio.Start()
    End Sub

    Friend Shared Function Premi(Risultato As DialogResult) As Action(Of Form)
        Return Sub(F)
                   ' Mono's MessageBox gives its buttons no DialogResult of their own: found by text.
                   Dim Bottone As Button = Controlli(F).OfType(Of Button).FirstOrDefault(Function(B) B.Text.Replace("&", "") = Risultato.ToString)
                   If Bottone Is Nothing AndAlso Risultato = DialogResult.OK Then Bottone = TryCast(F.AcceptButton, Button)
                   ' With no matching button, setting DialogResult closes the modal form with that
                   ' result.
                   If Bottone IsNot Nothing Then Bottone.PerformClick() Else F.DialogResult = Risultato
               End Sub
    End Function

    ' InputBox: writes the answer and confirms.
    Friend Shared Function Scrivi(Testo As String) As Action(Of Form)
        Return Sub(F)
                   ' The first TextBox in depth-first order gets the text.
                   Controlli(F).OfType(Of TextBox).First().Text = Testo
                   Premi(DialogResult.OK)(F)
               End Sub
    End Function

    ' File dialog: types the full path in the file name box and opens it.
    Friend Shared Function ApreFile(NomeFile As String) As Action(Of Form)
        Return Sub(F)
                   ' The name box is the ComboBox showing "*.xls", so this works only with dialogs
                   ' that use that filter.
                   Controlli(F).OfType(Of ComboBox).First(Function(C) C.Text = "*.xls").Text = NomeFile
                   Controlli(F).OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Depth-first, each parent before its children, so First and OfType search the whole form.
    ''' </summary>
    Private Shared Function Controlli(Padre As Control) As IEnumerable(Of Control)
        Dim Tutti As New List(Of Control)
        For Each C As Control In Padre.Controls
            Tutti.Add(C)
            Tutti.AddRange(Controlli(C))
        Next
        Return Tutti
    End Function

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        ' Copied with ToList, because an answer can open or close forms while the loop runs.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not F.Visible OrElse Not F.Modal OrElse Visti.Contains(F) Then Continue For
            Visti.Add(F)
            Dim Azione As Action(Of Form)
            If Elenco.Count > 0 Then
                Azione = Elenco.Dequeue()
            Else
                Inattese.Add(F.Text & ": " & Testo(F))
                ' A dialog with no queued answer is cancelled, so the test never waits on it.
                Azione = Sub(D) D.DialogResult = DialogResult.Cancel
            End If
            ' Run from the message queue, so a dialog the answer opens is answered too.
            F.BeginInvoke(New Action(Sub()
                                         Try
                                             Azione(F)
                                         Catch ex As Exception
                                             ' An answer that throws is noted and its dialog
                                             ' cancelled, so a wrong answer fails the test instead
                                             ' of blocking it.
                                             Inattese.Add(F.Text & ": " & ex.Message)
                                             F.DialogResult = DialogResult.Cancel
                                         End Try
                                     End Sub))
            ' One dialog per tick: a dialog opened by an answer is handled on a later tick, and
            ' the queue is used in the order the dialogs appear.
            Exit For
        Next
    End Sub

    Private Shared Function Testo(F As Form) As String
        ' Mono's message box keeps its text in the private field msgbox_text; other forms fall
        ' back to joining the texts of all their controls.
        Dim Campo = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If Campo IsNot Nothing Then Return CStr(Campo.GetValue(F))
        Return String.Join(" ", Controlli(F).Select(Function(C) C.Text))
    End Function

    Friend Sub NessunaInattesa()
        Assert.Empty(Inattese)
        ' Every queued answer must have been used as well.
        Assert.Empty(Elenco)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Once the timer stops, dialogs that open afterwards are not answered.
        Orologio.Stop()
        Orologio.Dispose()
    End Sub
End Class
