' Shared helpers for a Windows Forms program: unit conversion between hundredths of an inch and
' millimetres, date-period arithmetic on a 360-day commercial year, status-bar and error messages,
' label formatting, checks on typed date text, and OleDb adapter setup with row-update handlers.
' The three DataTables below are created empty and get their columns only in CreaTabelle, which
' must run once before rows are added to them (AggiungiDatoErrore depends on it). DiffDate and
' CalcDiffDate turn two dates into years/months/days. DividiGiorni, DividiMesi and SommaGiorni
' convert between those parts and totals using 360-day years and 30-day months, the same rule as
' the GiorniTotali expression column. Several routines read or set shared values such as
' FlagImportiInEuro, DatoFormat, Sep, SepC and CartellaArchivi.
Imports System.IO
Imports System.Data.OleDb
Imports System.Globalization

Module VBGenerali

    ''' <summary>
    ''' Print layout rows (name, position, size, font), typed by CreaTabelle; empty of columns until
    ''' then.
    ''' </summary>
    Friend Tab_DatiStampa As New DataTable
    ''' <summary>
    ''' Collects Routine/Errore text pairs through AggiungiDatoErrore once CreaTabelle has added the
    ''' two columns.
    ''' </summary>
    Friend Tab_DatoErrore As New DataTable
    ''' <summary>
    ''' Service periods per worker; CreaTabelle adds the stored Anni/Mesi/Giorni columns and the
    ''' computed day totals.
    ''' </summary>
    Friend TabDatiPeriodiPensione As New DataTable


    ''' <summary>
    ''' 1 mm equals 3.937 hundredths of an inch, so dividing converts hundredths to millimetres: 100
    ''' (one inch) gives about 25.4. The ByRef argument is only read.
    ''' </summary>
    Friend Function TrasformainMillimetri(ByRef Numero As Single) As Single
        Return Numero / 3.937

    End Function


    ''' <summary>
    ''' Inverse of TrasformainMillimetri: 25.4 mm times 3.937 gives about 100 hundredths of an inch.
    ''' </summary>
    Friend Function TrasformainCentPollici(ByRef Numero As Single) As Single
        Return Numero * 3.937
    End Function


    ''' <summary>
    ''' Sets the shared number format used for printing. "###,###,###.#0" shows two decimals and
    ''' "###,###,###,###" shows whole numbers, both with thousands grouping.
    ''' </summary>
    Friend Sub AggiornaFormatoStampa(ByVal DataCalcoli As Date)
        Select Case FlagImportiInEuro

            ' Flags 0 and 3 pick the format from the calculation date: dates after the cutoff get
            ' two decimals, earlier ones whole numbers.
            Case 0, 3

                If #12/31/2001# < DataCalcoli Then
                    DatoFormat = "###,###,###.#0"
                Else
                    DatoFormat = "###,###,###,###"
                End If

            Case 1
                DatoFormat = "###,###,###,###"

            Case 2
                DatoFormat = "###,###,###.#0"
        End Select

    End Sub


    ''' <summary>
    ''' Writes to the first panel of the main form's status bar. An empty message restores "Pronto",
    ''' and rPauseFlag = 1 appends a wait notice.
    ''' </summary>
    Friend Sub MsgBar(ByRef rsMsg As String, Optional ByRef rPauseFlag As Int16 = 0)

        If rsMsg.Length = 0 Then
            MdiInizio.BarraStato.Panels(0).Text = "Pronto"
        Else
            If rPauseFlag = 1 Then
                MdiInizio.BarraStato.Panels(0).Text = rsMsg & ", attendere..."
            Else
                MdiInizio.BarraStato.Panels(0).Text = rsMsg
            End If

        End If

    End Sub


    ''' <summary>
    ''' Reports the legacy Err object state, so it only says something useful after an On Error
    ''' handler has trapped an error, as in DiffDate.
    ''' </summary>
    Friend Sub ShowError()
        Dim tsMsg As String
        ' Restores the normal cursor first, in case a wait cursor was showing when the error
        ' struck.
        System.Windows.Forms.Cursor.Current = Cursors.Default
        tsMsg = "Si è verificato il seguente errore:" & vbTab & vbCr & vbCr
        ' The error description is added only for a positive error number; the number itself is
        ' always shown.
        If Err.Number > 0 Then tsMsg = tsMsg & ErrorToString() & vbCr
        tsMsg = tsMsg & "Numero: " & Err.Number
        Beep()
        MsgBox(tsMsg)
    End Sub


    ''' <summary>
    ''' Shows the function name, the position, the exception type name and its message in one dialog
    ''' titled with RegApplicazione. An empty Posizione leaves a bare separator after the function
    ''' name.
    ''' </summary>
    Public Sub MostraErrore(ByVal ex As Exception, Optional ByVal Posizione As String = "", Optional ByVal NomeFunzione As String = "")
        Dim TestoMessaggio As String = ""
        If Posizione = "" Then
            TestoMessaggio = "Errore Generico "
        Else
            TestoMessaggio = Posizione
        End If

        MessageBox.Show(NomeFunzione & " -- " & Posizione & vbCrLf & vbCrLf & " ERRORE: " & ex.GetType.Name.ToString() & "   " & ex.Message & "  ", RegApplicazione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


    End Sub


    ''' <summary>
    ''' Adds one row to Tab_DatoErrore and returns True on success. A ConstraintException returns
    ''' False silently; any other failure, such as the columns not yet existing because CreaTabelle
    ''' has not run, is shown and returns False.
    ''' </summary>
    Friend Function AggiungiDatoErrore(ByVal Errore As String, ByVal Routine As String) As Boolean
        Dim NuovaRiga As DataRow

        Try

            NuovaRiga = Tab_DatoErrore.NewRow
            NuovaRiga.Item("Routine") = Routine
            NuovaRiga.Item("Errore") = Errore
            Tab_DatoErrore.Rows.Add(NuovaRiga)
        Catch eEc As ConstraintException
            Return False

        Catch eTutti As Exception
            MostraErrore(eTutti, "Memorizza Punto")
            Return False

        End Try


        Return True
    End Function


    ''' <summary>
    ''' Works out the gap between two dates in either order as a 360-day count and splits it with
    ''' DividiGiorni into the ByRef outputs. It always returns True.
    ''' </summary>
    Friend Function CalcDiffDate(ByVal Data1 As Date, ByVal Data2 As Date, Optional ByRef Anni As Integer = 0, Optional ByRef Mesi As Integer = 0, Optional ByRef Giorni As Integer = 0, Optional ByRef Giornitotali As Integer = 0) As Boolean
        Dim DataMinore As Date
        Dim DataMaggiore As Date


        DataMinore = Data1
        DataMaggiore = Data2
        If Data2 < Data1 Then
            DataMinore = Data2
            DataMaggiore = Data1
        End If

        Dim Mesidiff As Long

        ' Both dates are moved back by the smaller date's day-of-month minus one, so the smaller
        ' date lands on the 1st and the month boundary count equals the whole months. Example:
        ' smaller date the 15th of March, larger the 10th of May: shifted to the 1st of March and
        ' the 26th of April, giving 1 month.
        Mesidiff = DateDiff("m", DataMinore.AddDays(-DataMinore.Day + 1), DataMaggiore.AddDays(-DataMinore.Day + 1))

        Dim Datadopo As Date = DataMinore.AddMonths(Mesidiff)
        ' From the smaller date moved forward by those months (the 15th of April in the example),
        ' the same shift counts the leftover days: the 1st to the 26th of April is 25 days.
        Dim DatediffGiorni As Long = DateDiff("d", Datadopo.AddDays(-Datadopo.Day + 1), DataMaggiore.AddDays(-Datadopo.Day + 1))

        ' Each whole month counts as 30 days, so the example gives 30 + 25 = 55, split into 0
        ' years, 1 month, 25 days.
        Giornitotali = Mesidiff * 30 + DatediffGiorni
        DividiGiorni(Giornitotali, Anni, Mesi, Giorni)

        Return True
    End Function

    ''' <summary>
    ''' Adds years, months and days to Data1 using 30-day months and returns the result through
    ''' Data2. It always returns True.
    ''' </summary>
    Friend Function CalcDataDaDiffGiorni(ByVal Data1 As Date, ByVal Anni As Integer, ByVal Mesi As Integer, ByVal Giorni As Integer, ByRef Data2 As Date, Optional ByVal CompresoGiorni As Boolean = False) As Boolean
        Dim App1 As Date
        Dim Anno As Integer
        Dim Messe As Integer
        Dim Giornate As Integer
        Dim Anno1 As Integer
        Dim Messe1 As Integer
        Dim Giornate1 As Integer
        Dim Anno2 As Integer
        Dim Messe2 As Integer

        App1 = Data1
        Anno = App1.Year
        Messe = App1.Month
        Giornate = App1.Day

        ' Day overflow carries into months. Example: day 10 plus Giorni 25 is 35, giving day 5 and
        ' one carried month.
        Giornate1 = (Giornate + Giorni) Mod 30
        Messe1 = (Giornate + Giorni) \ 30

        ' Month overflow carries into years. Example: January (1) plus Mesi 2 plus the carried 1
        ' is 4, so April with no carried year.
        Messe2 = (Messe + Mesi + Messe1) Mod 12
        Anno2 = (Messe + Mesi + Messe1) \ 12
        Anno1 = Anno + Anni + Anno2

        ' DateSerial rolls a zero month back to December of the previous year and a zero day to
        ' the last day of the previous month. A month sum of exactly 12 therefore still yields
        ' December of the original year, because the carried year and the rollback cancel.
        Data2 = DateSerial(Anno1, Messe2, Giornate1)
        ' CompresoGiorni moves the result one day later.
        If CompresoGiorni = True Then
            Data2 = Data2.AddDays(1)
        End If
        Return True

    End Function

    ''' <summary>
    ''' Splits the inclusive period between two dates into calendar years, months and days. When
    ''' DataFine is earlier than DataInizio, every part comes back negative. Stato is 0 on success
    ''' and -1 on the date check failure.
    ''' </summary>
    Friend Sub DiffDate(ByVal DataInizio As Date, ByVal DataFine As Date, ByRef Anno As Integer, ByRef Mese As Integer, ByRef Giorno As Integer, Optional ByRef Stato As Integer = 0)
        Dim DataMinore As Date
        Dim DataMaggiore As Date
        Dim Segno As Integer

        'calcola premessa Anno,Mese,Giorno
        On Error GoTo Trappola

        ' The outputs are zeroed first, so every early exit leaves defined values.
        Anno = 0
        Mese = 0
        Giorno = 0

        If DataFine < DataInizio Then
            DataMinore = DataFine
            DataMaggiore = DataInizio
            Segno = -1
        ElseIf DataFine = DataInizio Then
            'Se le date sono uguali il periodo è 1 giorno
            Giorno = 1
            Exit Sub

        Else
            DataMinore = DataInizio
            DataMaggiore = DataFine
            Segno = 1

        End If

        ' One day is added to the later date so that both ends count: the 1st of January to the
        ' 31st of December of one year becomes exactly 12 months and returns 1 year, 0 months, 0
        ' days.
        DataMaggiore = DataMaggiore.AddDays(1)

        Dim AppGiorni As Integer
        Dim AppMesi As Integer
        Dim AppAnno As Integer

        AppGiorni = DataMinore.Day
        AppMesi = DataMinore.Month
        AppAnno = DataMinore.Year
        Dim DataMaggioreGiorni As Integer = DataMaggiore.Day
        Dim DataMaggioreMese As Integer = DataMaggiore.Month
        Dim DataMaggioreAnno As Integer = DataMaggiore.Year


        ' A Date never has a zero day or month, so in practice only years below 10 trip this
        ' check.
        If AppGiorni = 0 Or AppMesi = 0 Or AppAnno < 10 Or DataMaggioreGiorni = 0 Or DataMaggioreMese = 0 Or DataMaggioreAnno < 10 Then
            MsgBar("Errore nelle date", 0)
            Stato = -1
            Exit Sub
        End If

        Dim NanniDiff As Integer
        Dim NmesiDiff As Integer

        NanniDiff = DateDiff(DateInterval.Year, DataMinore, DataMaggiore)
        ' The calendar month count can overshoot when the earlier date's day is past the later
        ' date's day. The loop below corrects that.
        NmesiDiff = DateDiff(DateInterval.Month, DataMinore, DataMaggiore)


        Dim Datadopo As Date

        ' DateSerial accepts a month beyond 12 and rolls it into later years. Example: the 20th of
        ' January to the 9th of March of a leap year: the end becomes the 10th of March, there are
        ' 2 months, and this gives the 20th of March.
        Datadopo = DateSerial(AppAnno, AppMesi + NmesiDiff, AppGiorni)

        ' Steps back a month at a time until the anchor is not past the end. In the example the
        ' anchor becomes the 20th of February and the month count becomes 1.
        While Datadopo > DataMaggiore

            Datadopo = Datadopo.AddMonths(-1)
            NmesiDiff = NmesiDiff - 1
        End While

        ' An exact month match means no leftover days, so only years and months are returned.
        If Datadopo = DataMaggiore Then
            Anno = NmesiDiff \ 12
            Mese = (NmesiDiff Mod 12) * Segno
            Anno = Anno * Segno
            NmesiDiff = NmesiDiff * Segno

            Giorno = 0
            Stato = 0
            Exit Sub
        End If

        ' The leftover is in real calendar days. In the example, the 20th of February to the 10th
        ' of March of a leap year is 19 days, so the result is 0 years, 1 month, 19 days.
        Giorno = DateDiff("d", Datadopo, DataMaggiore)


        If NmesiDiff >= 12 Then
            Anno = Anno + NmesiDiff \ 12
            NmesiDiff = NmesiDiff Mod 12
        Else
            Anno = 0
        End If


        Anno = Anno * Segno
        Mese = NmesiDiff * Segno
        Giorno = Giorno * Segno
        Stato = 0
        Exit Sub

' On a runtime error, the status bar and ShowError report it. The outputs keep whatever was set
' before the error, and Stato is left unchanged.
Trappola:
        MsgBar("Calcola periodi tra due date", 1)
        ShowError()

    End Sub

    'Calcola i tre numeri: anni, mesi, giorni in base ai
    'giorni totali (anno commerciale di 360 giorni)
    Public Sub DividiGiorni(ByVal GiorniTotali As Integer, ByRef Anni As Integer, ByRef Mesi As Integer, ByRef Giorni As Integer, Optional ByRef Stato As Integer = 0)

        ' Zero or negative totals only raise a status-bar notice; the split still runs. Integer
        ' division truncates toward zero, so -45 gives 0 years, -1 month, -15 days.
        If GiorniTotali <= 0 Then
            MsgBar("Errore nel calcolo dei mesi DG", 0)
        End If

        Try
            ' Example: 400 days is 400 \ 360 = 1 year, then 40 \ 30 = 1 month, then 400 - 390 = 10
            ' days.
            Anni = GiorniTotali \ 360
            Mesi = (GiorniTotali Mod 360) \ 30
            Giorni = GiorniTotali - ((Anni * 360) + (Mesi * 30))
            Stato = 1
        Catch ex As Exception
            Anni = 0
            Mesi = 0
            Giorni = 0
            MsgBar("Errore nella divisione dei giorni", 0)
            Exit Sub
        End Try

    End Sub


    'Calcola i due numeri: anni, mesi in base ai
    'mesi totali 
    Public Sub DividiMesi(ByVal MesiTotali As Integer, ByRef Anni As Integer, ByRef Mesi As Integer, Optional ByRef Stato As Integer = 0)

        ' A non-positive total is reset to 0, so the result is 0 years and 0 months with Stato
        ' still set to 1.
        If MesiTotali <= 0 Then
            MsgBar("Errore nel calcolo, mesi=0  DM", 0)
            MesiTotali = 0
        End If

        Try
            ' Example: 27 months gives 2 years and 3 months.
            Anni = MesiTotali \ 12
            Mesi = MesiTotali Mod 12
            Stato = 1
        Catch ex As Exception
            Anni = 0
            Mesi = 0
            MsgBar("Errore nella divisione dei mesi DM", 0)
            Exit Sub

        End Try

    End Sub


    'Calcola i giorni totali in base ad anni, mesi, giorni
    '(anno commerciale di 360 giorni)
    Public Sub SommaGiorni(ByRef GiorniTotali As Integer, ByVal Anni As Integer, ByVal Mesi As Integer, ByVal Giorni As Integer, Optional ByRef Stato As Integer = 0)
        GiorniTotali = 0
        ' Rejected only when all three parts are zero or negative; then the total stays 0 and
        ' Stato is not set. Mixed signs such as 1 year and -1 month are still summed.
        If (Anni <= 0 And Mesi <= 0) And Giorni <= 0 Then
            MsgBar("Errore nel calcolo del periodo  GT", 0)
        Else
            ' Example: 1 year, 2 months, 5 days gives 360 + 60 + 5 = 425, the same rule as the
            ' GiorniTotali column.
            GiorniTotali = Anni * 360 + Mesi * 30 + Giorni
            Stato = 1
        End If

    End Sub


    ''' <summary>
    ''' Guards against a second running copy of the program. Tipo 0 does nothing, 1 stops the
    ''' program, and 2 brings the other copy's window forward. Any exception here also ends the
    ''' program.
    ''' </summary>
    Public Sub LimitaAvvio(ByVal Tipo As Integer, ByVal Mio As Object, ByVal Messaggio As String)
        Dim PText As String

        Try

            ' UBound above 0 means at least two processes share this executable's name, counting
            ' the current one.
            If Tipo = 0 Then
                Exit Sub
            ElseIf Tipo = 1 Then
                'Tipo=1 limita avvio programma
                If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                    MsgBox(Messaggio)
                    End
                End If
                Exit Sub
            ElseIf Tipo = 2 Then
                'Tipo=2 limita avvio form
                If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                    ' Mio is late-bound, so it must expose Text and Handle. Its caption is
                    ' replaced by its handle text so that AppActivate, searching by the old
                    ' caption, finds the other copy's window instead of this one.
                    PText = ""
                    PText = Mio.Text()
                    Mio.text = Mio.handle.ToString()
                    AppActivate(PText)
                End If
                Exit Sub
            End If


        Catch ex As Exception
            End
        End Try
    End Sub

    ''' <summary>
    ''' Divides the amount in place by the fixed lira-to-euro rate when FlagImportiInEuro is 0 or 2;
    ''' flag 1 and other values leave it unchanged. Example: 1,000,000 becomes about 516.46. The
    ''' function always returns False.
    ''' </summary>
    Friend Function CambiaLireEuro(ByRef Importo As Decimal, ByVal Data As Date) As Boolean
        Dim App1 As Date

        'se i calcoli sono in euro:
        'i dati dell' anagrafe
        'la Retribuzione annua 
        'gli aumenti biennali 
        'gli stipendi di riferimento
        App1 = Data

        Select Case FlagImportiInEuro

            Case 0
                Importo = Importo / 1936.27

            Case 1
                '  Per ora non c'è niente, forse bisogna fare delle variazioni di testo  
            Case 2
                Importo = Importo / 1936.27

        End Select
        Return False
    End Function


    ''' <summary>
    ''' Builds update, delete and insert commands from the adapter's select command with
    ''' OleDbCommandBuilder. This needs the SelectCommand set and key information the builder can
    ''' use for updates and deletes. Failures are shown, not thrown.
    ''' </summary>
    Friend Sub CreaComandi(ByVal da As OleDbDataAdapter)

        Try
            Dim cb2 As OleDbCommandBuilder = New OleDbCommandBuilder(da)

            da.UpdateCommand = cb2.GetUpdateCommand
            da.DeleteCommand = cb2.GetDeleteCommand
            da.InsertCommand = cb2.GetInsertCommand


        Catch eS As Exception
            MostraErrore(eS, "crea comando salvataggio")

        End Try
    End Sub

    ''' <summary>
    ''' Reports success on the status bar. If any row has errors, such as RowError text set by
    ''' OnRowUpdated, it passes the DataSet to PrintRowErrs.
    ''' </summary>
    Friend Sub CheckForErrors(ByVal dS As DataSet)

        ' Check whether the DataSet has any errors
        If dS.HasErrors = False Then
            MsgBar("Nessun Errore", 0)
            Return
        Else
            ' Get the rows with errors from each table
            PrintRowErrs(dS)
        End If


    End Sub


    ''' <summary>
    ''' Writes each flagged row's error text to the console, table by table.
    ''' </summary>
    Private Sub PrintRowErrs(ByVal dataSet As DataSet)


        Dim table As DataTable
        For Each table In dataSet.Tables
            Dim row As DataRow
            For Each row In table.Rows
                If row.HasErrors Then
                    Console.WriteLine(row.RowError)
                End If
            Next row
        Next table

    End Sub


    ''' <summary>
    ''' Reads the current culture's decimal separator as a character code into Sep, and puts the
    ''' other one of '.' (46) and ',' (44) into SepC. With any other separator, SepC keeps its
    ''' previous value.
    ''' </summary>
    Friend Sub Separatore_Decimale()
        Sep = Asc(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
        If Sep = 46 Then
            SepC = 44
        ElseIf Sep = 44 Then
            SepC = 46
        End If
    End Sub

    ''' <summary>
    ''' Delete handler for an adapter's RowUpdating event. It appends a timestamped line to
    ''' Deletes.log in the current folder. The row must have a CustomerID column; the Original
    ''' version is read because a deleted row has no current values.
    ''' </summary>
    Friend Sub OnRowUpdating(ByVal sender As Object, ByVal args As OleDbRowUpdatingEventArgs)
        If args.StatementType = System.Data.StatementType.Delete Then
            Dim tmpWriter As TextWriter = File.AppendText("Deletes.log")
            tmpWriter.WriteLine("{0}: Customer {1} Deleted.", Now(), args.Row("CustomerID", DataRowVersion.Original))
            tmpWriter.Close()
        End If

    End Sub

    ''' <summary>
    ''' Stores the failure text on the row so CheckForErrors later finds it through HasErrors.
    ''' </summary>
    Friend Sub OnRowUpdated(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        'This row operation did not succeed. Place a message in the RowError
        ' property of the row that was attempted to be updated.
        If args.Status = UpdateStatus.ErrorsOccurred Then
            args.Row.RowError = args.Errors.Message
        End If
    End Sub


    ''' <summary>
    ''' Asks for a folder, starting at CartellaArchivi. On anything but OK it warns, returns False
    ''' and leaves Cartella unchanged. Otherwise it returns the chosen path in Cartella.
    ''' </summary>
    Friend Function TrovaCartellaPerArchivi(ByRef Cartella As String, ByVal Archivioest As String) As Boolean
        Dim diagCart As New System.Windows.Forms.FolderBrowserDialog
        diagCart.Description = "Scegliere la cartella di memorizzazione, file: " & Archivioest
        ' il percorso specificato in SelectedPath verrà utilizzato come cartella iniziale
        diagCart.SelectedPath = CartellaArchivi

        If diagCart.ShowDialog <> Windows.Forms.DialogResult.OK Then
            MsgBox("Salvataggio NON effettuato")
            Return False
        End If

        Cartella = diagCart.SelectedPath()
        Return True

    End Function


    ''' <summary>
    ''' Formats a value into the Text of a late-bound control, choosing by the runtime type name.
    ''' Dates at or before the default sentinel and numbers below -200 give an empty text. Numbers
    ''' are shown as absolute values, so the sign is dropped. Other types leave the text untouched
    ''' and still return True.
    ''' </summary>
    Friend Function AggiornaEtichetta(ByVal Valore As Object, ByRef Nome As Object, Optional ByVal NumeroDecimali As String = "") As Boolean

        Try

            Select Case Valore.GetType.ToString

                Case "System.DateTime"
                    If Valore <= #1/1/1900# Then
                        Nome.Text = ""
                    Else
                        Nome.Text = Valore.ToShortDateString()
                    End If
                    Exit Select

                Case "System.String"
                    Nome.Text = Valore.ToString
                    Exit Select


                Case "System.Int32", "System.Decimal", "System.Single"

                    ' -200 itself passes this check: an Int32 -200 is blanked by the inner test,
                    ' but a Decimal -200 shows as "200.00".
                    If Valore < -200 Then
                        Nome.Text = ""
                        Return True

                    End If
                    Dim Importo As Decimal = Math.Abs(Valore)
                    ' Any non-empty NumeroDecimali overrides the type rules. Example: "3" formats
                    ' with N3.
                    If NumeroDecimali > "" Then
                        Nome.Text = Importo.ToString("N" & Trim(NumeroDecimali))
                    Else
                        If Valore.GetType.ToString = "System.Int32" Then
                            If Valore <= -200 Then
                                Nome.Text = ""
                            Else
                                Nome.Text = Importo.ToString
                            End If

                        ElseIf Valore.GetType.ToString = "System.Decimal" Then
                            ' Decimals up to one million show two decimals, and larger ones show
                            ' none.
                            Select Case Math.Abs(Valore)
                                Case 0 To 1000000
                                    Nome.Text = Importo.ToString("N2")
                                Case Is > 1000000
                                    Nome.Text = Importo.ToString("N0")
                            End Select
                        ElseIf Valore.GetType.ToString = "System.Single" Then

                            If Valore <= -200 Then
                                Nome.Text = ""
                            Else

                                ' The first matching Case wins, so shared bounds go to the earlier
                                ' range. Example: exactly 10 takes N3, 0.0005 takes N4, and 50
                                ' takes N2.
                                Select Case Math.Abs(Valore)
                                    Case 0
                                        Nome.Text = Importo.ToString("N0")
                                    Case 0 To 0.0001
                                        Nome.Text = Importo.ToString("N5")
                                    Case 0.0001 To 0.001
                                        Nome.Text = Importo.ToString("N4")
                                    Case 0.001 To 10
                                        Nome.Text = Importo.ToString("N3")
                                    Case 10 To 100
                                        Nome.Text = Importo.ToString("N2")
                                    Case 100 To 1000
                                        Nome.Text = Importo.ToString("N1")
                                    Case Is > 1000
                                        Nome.Text = Importo.ToString("N0")
                                End Select
                            End If
                        End If

                    End If
                    Exit Select
            End Select


        Catch eE As Exception
            MostraErrore(eE, "Aggiorna Etichetta")
            Return False
        End Try

        Return True


    End Function

    ''' <summary>
    ''' Copies values by column position for each column of Tabella from Rigacor into RigaNuova. A
    ''' column that fails, for example a computed or mismatched one, is skipped silently. It always
    ''' returns True.
    ''' </summary>
    Friend Function CaricaRiga(ByVal Tabella As System.Data.DataTable, ByVal Rigacor As System.Data.DataRow, ByRef RigaNuova As System.Data.DataRow) As Boolean
        Dim NumeroColonne As Integer
        Dim ColCor As Integer

        NumeroColonne = Tabella.Columns.Count
        For ColCor = 0 To NumeroColonne - 1

            Try
                RigaNuova.Item(ColCor) = Rigacor.Item(ColCor)
            Catch e As Exception
            End Try

        Next

        Return True

    End Function

    ''' <summary>
    ''' Checks the C_Anagrafe record in order: a valid birth date not before 1900, then sex, then
    ''' surname. The first failure shows a message and returns False. Success clears the caller's
    ''' flag.
    ''' </summary>
    Public Function ControllaSePossibileMemorizza(ByRef _FlagControlli As Integer) As Boolean
        ' controllo dei dati  per la memorizzazione

        If IsDate(C_Anagrafe.DataNascita) = False Or C_Anagrafe.DataNascita < DateSerial(1900, 1, 1) Then
            MsgBox("Dati incompleti, data di nascita necessaria, impossibile memorizzare", MsgBoxStyle.Critical, "Attenzione")
            Return False
        ElseIf C_Anagrafe.Sesso = "" Then
            MsgBox("Dati incompleti, manca il sesso, impossibile memorizzare", MsgBoxStyle.Critical, "Attenzione")
            Return False
        ElseIf C_Anagrafe.Cognome = "" Then
            MsgBox("Dati incompleti, manca il Cognome, impossibile memorizzare", MsgBoxStyle.Critical, "Attenzione")
            Return False
        Else
            _FlagControlli = 0
            Return True
        End If


    End Function

    ''' <summary>
    ''' Checks date text in day/month/year form. The bounds are checked only when they differ from
    ''' the sentinel default, and equal dates pass. Text without two slashes or that CDate cannot
    ''' parse returns False through the catch.
    ''' </summary>
    Friend Function ControllaData(ByRef DataCorrente As String, Optional ByVal DataPrecedente As Date = #1/1/1900#, Optional ByVal DataSuccessiva As Date = #1/1/1900#) As Boolean
        Dim Dat1 As Date
        Dim Anno1 As String
        Dim AnnoCor As Integer

        Try
            Dat1 = CDate(DataCorrente)
            Dim PartiData As String() = Split(DataCorrente, "/")
            Anno1 = PartiData(2).ToString
            ' The third slash-separated part must be a full year. "5/3/20" parses, but its year 20
            ' is rejected here.
            AnnoCor = CInt(Anno1)
            If AnnoCor < 1000 Then
                ' manca l' anno
                MsgBar("Anno Mancante", 0)
                Return False
            End If


            If DataPrecedente <> #1/1/1900# Then
                'controllo che la data sia maggiore 
                If Dat1 < DataPrecedente Then
                    Dim mes1 As String


                    mes1 = "Datacorrente #" & CStr(Dat1) & "# minore  di #" & CStr(DataPrecedente) & "#"
                    MsgBox(mes1, MsgBoxStyle.Critical, "Controllo Data")
                    Return False
                End If

            End If


            If DataSuccessiva <> #1/1/1900# Then
                'controllo che la data sia minore 

                If Dat1 > DataSuccessiva Then
                    Dim mes1 As String

                    mes1 = "Datacorrente #" & CStr(Dat1) & "# maggiore  di #" & CStr(DataSuccessiva) & "#"
                    MsgBox(mes1, MsgBoxStyle.Critical, "Controllo Data")
                    Return False
                End If

            End If


        Catch eE As Exception
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Structural check only: the text must parse with CDate, have non-empty day and month parts,
    ''' and have a year part at least four characters long. Any exception, including fewer than
    ''' three parts, gives False.
    ''' </summary>
    Friend Function ControllaDataCor(ByVal TestoCor As String) As Boolean
        Dim PartiData As String()

        Try

            Dim Dat1 As Date
            Dat1 = CDate(TestoCor)
            PartiData = TestoCor.Split("/"c)
            If PartiData(0).Length = 0 Then
                Return False
            ElseIf PartiData(1).Length = 0 Then
                Return False

            ElseIf PartiData(2).Length < 4 Then
                Return False

            End If

        Catch eGe As Exception
            Return False
        End Try

        Return True

    End Function


    ' Funzioni di tipo specifico

    Friend Function AggiornaEtichetta(ByVal Valore As Single, ByRef Nome As Label) As Boolean

        Try

            If Valore <= -200 Then
                Nome.Text = ""
                Return True

            End If

            Dim Importo As Single = Math.Abs(Valore)

            If Importo = 0 Then
                Nome.Text = Valore.ToString("N0")
            ElseIf Importo >= 0 And Importo <= 0.0001 Then
                Nome.Text = Valore.ToString("N5")
            ElseIf Importo >= 0.0001 And Importo <= 0.001 Then
                Nome.Text = Valore.ToString("N4")
            ElseIf Importo >= 0.001 And Importo <= 10 Then
                Nome.Text = Valore.ToString("N3")
            ElseIf Importo >= 10 And Importo <= 100 Then
                Nome.Text = Valore.ToString("N2")
            ElseIf Importo >= 100 And Importo <= 1000 Then
                Nome.Text = Valore.ToString("N1")
            ElseIf Importo > 1000 Then
                Nome.Text = Valore.ToString("N0")
            End If

        Catch eE As Exception
            MostraErrore(eE, "Aggiorna Etichetta")
            Return False
        End Try

        Return True


    End Function
    ''' <summary>
    ''' Adds columns to the three module tables, so it must run exactly once. A second call fails on
    ''' the duplicate column names, and the failure is shown with the step held in Dove.
    ''' </summary>
    Friend Sub CreaTabelle()
        Dim Dove As String = "Tab_DatoErrore"


        Try

            With Tab_DatoErrore

                Dim column As DataColumn
                column = New DataColumn("Routine")
                column.DataType = Type.GetType("System.String")
                .Columns.Add(column)

                column = New DataColumn("Errore")
                column.DataType = Type.GetType("System.String")
                .Columns.Add(column)

            End With

            Dove = "Tab_DatiStampa"

            With Tab_DatiStampa


                Dim colDatiStampa As DataColumn
                colDatiStampa = New DataColumn("Nome")
                colDatiStampa.DataType = Type.GetType("System.String")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("PosiX")
                colDatiStampa.DataType = Type.GetType("System.Int16")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("PosiY")
                colDatiStampa.DataType = Type.GetType("System.Int16")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("Altezza")
                colDatiStampa.DataType = Type.GetType("System.Int16")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("Larghezza")
                colDatiStampa.DataType = Type.GetType("System.Int16")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("FontCor")
                colDatiStampa.DataType = Type.GetType("System.String")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("FontAltezza")
                colDatiStampa.DataType = Type.GetType("System.Int16")
                .Columns.Add(colDatiStampa)

                colDatiStampa = New DataColumn("FontLarghezza")
                colDatiStampa.DataType = Type.GetType("System.Int16")
                .Columns.Add(colDatiStampa)

            End With

            Dim ColCodice As New DataColumn
            With ColCodice
                .DataType = Type.GetType("System.String")
                .ColumnName = "CodiceLavoratore"
                .MaxLength = 10
            End With

            Dim ColCodiceDato As New DataColumn
            With ColCodiceDato
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "CodiceDato"
                .Caption = "Codice Dato"
            End With

            Dim ColAnni As New DataColumn
            With ColAnni
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "Anni"
                .Caption = "Anni"
            End With

            Dim ColMesi As New DataColumn
            With ColMesi
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "Mesi"
                .Caption = "Mesi"
            End With

            Dim ColGiorni As New DataColumn
            With ColGiorni
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "Giorni"
                .Caption = "Giorni"
            End With

            Dim ColValidoPensione As New DataColumn
            With ColValidoPensione
                .DataType = Type.GetType("System.Boolean")
                .ColumnName = "ValidoPensione"
                .Caption = "Valido Pensione"
                .DefaultValue = False
            End With

            Dim ColValidoBuonuscita As New DataColumn
            With ColValidoBuonuscita
                .DataType = Type.GetType("System.Boolean")
                .ColumnName = "ValidoBuonuscita"
                .Caption = "Valido Buonuscita"
                .DefaultValue = False
            End With

            Dim ColGiorniTotali As New DataColumn
            With ColGiorniTotali
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "GiorniTotali"
                .Caption = "Giorni Totali"
                ' Totals follow the 360/30 rule. Example: 2 years, 3 months, 10 days gives 820.
                .Expression = "Anni * 360 + Mesi * 30 + Giorni"
            End With

            Dim ColGiorniTotaliPensione As New DataColumn
            With ColGiorniTotaliPensione
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "GiorniTotaliPensione"
                .Caption = "Giorni Totali Pensione"
                ' Counts GiorniTotali only when the row is valid for pension, otherwise 0. For the
                ' example above with ValidoPensione False the value is 0.
                .Expression = "IIF(ValidoPensione=true, GiorniTotali, 0)"
            End With

            Dim ColGiorniTotaliBuonuscita As New DataColumn
            With ColGiorniTotaliBuonuscita
                .DataType = Type.GetType("System.Int32")
                .ColumnName = "GiorniTotaliBuonuscita"
                .Caption = "Giorni Totali Buonuscita"
                .Expression = "IIF(ValidoBuonuscita=true, GiorniTotali, 0)"
            End With

            ' Expression columns are added after the columns they reference; adding GiorniTotali
            ' after the columns that use it would make those Add calls fail.
            With TabDatiPeriodiPensione.Columns
                .Add(ColCodice)
                .Add(ColCodiceDato)
                .Add(ColAnni)
                .Add(ColMesi)
                .Add(ColGiorni)
                .Add(ColValidoPensione)
                .Add(ColValidoBuonuscita)
                .Add(ColGiorniTotali)
                .Add(ColGiorniTotaliPensione)
                .Add(ColGiorniTotaliBuonuscita)

            End With

        Catch ex As Exception
            MostraErrore(ex, Dove, "Creazione tabella " & Dove)
        End Try

    End Sub
End Module
