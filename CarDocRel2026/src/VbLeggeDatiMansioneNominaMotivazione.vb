''' <summary>
''' Looks up job-role (mansione), appointment-type (nomina) and reason (motivazione) details by
''' numeric or string code in tables of the shared datasets DsStipendi and DsArchivi. Each lookup
''' returns a name, hours or salary level, or fills ByRef outputs. When a code is missing it shows a
''' red message through VBGenerali.MsgBar and returns a fallback such as 0, "", -1 or "Varie". Both
''' datasets hold a "TabMansione" table, and different functions read different ones. Most lookups
''' use Rows.Find, which needs a primary key on the table; two build or sort a DataView instead.
''' PosizMansione uses no table, only a fixed code mapping.
''' </summary>
Module VbLeggeDatiMansioneNominaMotivazione

    Public Function Oremansione(ByVal CodiceMansione As Integer) As Integer
        'Trova le ore della mansione in base al codice
        'CodiceMansione:       codice da cercare

        Dim Riga As DataRow
        Dim Messaggio As String
        Dim ColoreMsg As Short

        ' Only codes 0 to 100 reach the lookup; for example 101 or -1 returns 0 after the message,
        ' the same value returned for an unknown code.
        If CodiceMansione < 0 Or CodiceMansione > 100 Then
          Messaggio = "Errore: Manca il codice della Mansione"
          ColoreMsg = VbMsgBarStili.VbRosso
          VBGenerali.MsgBar(Messaggio, ColoreMsg)
          Return 0
        End If

        ' Reads DsStipendi's TabMansione, unlike TrovaNomeMansione which reads DsArchivi's table
        ' of the same name.
        Riga = DsStipendi.Tables("TabMansione").Rows.Find(CodiceMansione)

        If Not Riga Is Nothing Then Return Riga("OreMansione")

        Messaggio = "Errore nel codice della Mansione"
        ColoreMsg = VbMsgBarStili.VbRosso
        VBGenerali.MsgBar(Messaggio, ColoreMsg)
        Return 0
    End Function


    Public Function TrovaNomeMotivazione(ByVal Codice As Integer) As String

        ' 100 and -1 are decided before any table access, so they never depend on table contents.
        If Codice = 100 Then Return "DatoFornito"
        If Codice = -1 Then
          Dim Messaggio As String = "Errore nel codice della Motivazione"
          Dim ColoreMsg As Short = VbMsgBarStili.VbRosso
          VBGenerali.MsgBar(Messaggio, ColoreMsg)
          Return "Codice Motivazione non Fornito"
        End If
        Try
            ' A fresh view sorted on CodiceMotivazione lets Dv.Find search that column; Find gives
            ' -1 when absent, so code 0 yields "Varie" only if the table has no row with code 0.
            Dim Dv As New DataView(DsArchivi.Tables("TabMotivazione"))
            Dv.Sort = "CodiceMotivazione ASC"
            Dim Ind As Integer = Dv.Find(Codice)
            If Ind >= 0 Then Return Dv(Ind)("NomeMotivazione")
            If Codice = 0 Then Return "Varie"

            Dim Messaggio As String = "Errore nel codice della Motivazione"
            Dim ColoreMsg As Short = VbMsgBarStili.VbRosso
            VBGenerali.MsgBar(Messaggio, ColoreMsg)
            Return "Codice Motivazione non trovato"
        Catch ex As Exception
            MostraErrore(ex, "Tabella Motivazione", "")
            Return "ERRORE"
        End Try
    End Function


    Public Function TrovaTipoNomina(ByVal Codice As String,
                                    Optional ByRef ValidoScattoBiennale As Boolean = False) As String
        'Trova il tipo di nomina in base al codice su Archivi
        'Codice:       codice da cercare

        Dim Riga As DataRow

        ' The key is matched as a string, so "0" falls back to "Varie" only when no row has that
        ' key.
        Riga = DsArchivi.Tables("TipoNomina").Rows.Find(Codice)

        If Not Riga Is Nothing Then Return Riga("Nomina").ToString
        If Codice = "0" Then Return "Varie"

        Dim Messaggio As String = "Errore nel codice della Nomina"
        Dim ColoreMsg As Short = VbMsgBarStili.VbRosso
        VBGenerali.MsgBar(Messaggio, ColoreMsg)
        Return ""

    End Function

    Public Function TrovaNomeMansione(ByVal Codice As Integer,
                                      Optional ByRef OrarioMansione As Integer = 0) As String

        Dim Riga As DataRow

        Riga = DsArchivi.Tables("TabMansione").Rows.Find(Codice)

        If Not Riga Is Nothing Then

            ' OrarioMansione is written only on a hit; on any miss the caller's variable keeps
            ' whatever it held.
            OrarioMansione = Riga("OreMansione")
            Return Riga("NomeMansione").ToString
        End If

        ' -1 and 0 get fixed names with no message; any other unknown code shows the error and
        ' returns "".
        If Codice = -1 Then Return "Mansione non specificata"
        If Codice = 0 Then Return "Varie"

        Dim Messaggio As String = "Errore nel codice della Mansione"
        Dim ColoreMsg As Short = VbMsgBarStili.VbRosso
        VBGenerali.MsgBar(Messaggio, ColoreMsg)
        Return ""

    End Function

    Public Function LivelloStipendio(ByVal CodiceMansione As Integer) As Integer
        'Trova il livello di stipendio a cui appartiene la mansione 
        'Codice:       codice da cercare

        Dim Riga As DataRow

        Riga = DsStipendi.Tables("TabMansione").Rows.Find(CodiceMansione)

        ' Returns -1 for an unknown code so callers can tell it apart from a level read from the
        ' table.
        If Not Riga Is Nothing Then Return Riga("LivelloStipendio")

        Dim Messaggio As String = "Errore nel codice della Mansione"
        Dim ColoreMsg As Short = VbMsgBarStili.VbRosso
        VBGenerali.MsgBar(Messaggio, ColoreMsg)
        Return -1

    End Function

    Friend Function TrovaDatiMansione(ByVal CodiceMansione As Integer,
                                      Optional ByRef NomeMansione As String = "",
                                      Optional ByRef OrarioMansione As Integer = 0,
                                      Optional ByRef LivelloStipendio As Integer = 0) As Boolean

            Dim Ind As Integer
            Try
                ' Sorting the table's shared DefaultView changes the order seen by any other code
                ' using that view. On an unknown code Find returns -1, and reading DefaultView(-1)
                ' throws before any output is assigned; the catch then returns False, leaving all
                ' ByRef values unchanged.
                DsArchivi.Tables("TabMansione").DefaultView.Sort = "codicemansione"
                Ind = DsArchivi.Tables("TabMansione").DefaultView.Find(CodiceMansione)
                NomeMansione = DsArchivi.Tables("TabMansione").DefaultView(Ind)("nomemansione")
                OrarioMansione = DsArchivi.Tables("TabMansione").DefaultView(Ind)("oremansione")
                LivelloStipendio = DsArchivi.Tables("TabMansione").DefaultView(Ind)("LivelloStipendio")
            Catch ex As Exception
                Return False
            End Try
            Return True

    End Function

    Public Sub DatiMansione(ByVal CodiceMansione As Integer,
                            ByRef NomeMansione As String,
                            ByRef OrarioMansione As String,
                            Optional ByRef TipoMansione As String = "",
                            Optional ByRef LivelloStipendio As Integer = 0)
        'Trova i dati della mansione in base al codice
        'Codice:       codice da cercare

        Dim Riga As DataRow
        Dim Messaggio As String
        Dim ColoreMsg As Short

        ' Outputs are cleared before the lookup so a miss leaves empty values; LivelloStipendio is
        ' not reset and keeps the caller's value. OrarioMansione is a String, so the 0 here and
        ' the hours read later arrive as text, e.g. "0".
        NomeMansione = ""
        OrarioMansione = 0
        TipoMansione = ""

        If CodiceMansione.ToString = "" Then
            Messaggio = "Errore: Manca il codice della Mansione"
            ColoreMsg = VbMsgBarStili.VbRosso
            VBGenerali.MsgBar(Messaggio, ColoreMsg)
        Else
            ' The lookup uses DsStipendi's TabMansione, the same table as Oremansione and
            ' LivelloStipendio.
            Riga = DsStipendi.Tables("TabMansione").Rows.Find(CodiceMansione)

            If Not Riga Is Nothing Then
                TipoMansione = Riga("TipoMansione")
                NomeMansione = Riga("NomeMansione")
                OrarioMansione = Riga("OreMansione")
                LivelloStipendio = Riga("LivelloStipendio")
            Else
                Messaggio = "Errore nel codice della Mansione"
                ColoreMsg = VbMsgBarStili.VbRosso
                VBGenerali.MsgBar(Messaggio, ColoreMsg)
            End If
        End If
    End Sub

    Public Function DatiMotivazione(ByVal CodiceMotivazione As Integer,
                            ByRef Nomemotivazione As String) As Boolean
        'Trova nome motivazione in base al codice
        'Codice:       codice da cercare

        Dim Riga As DataRow
        Dim Messaggio As String
        Dim ColoreMsg As Short

        If CodiceMotivazione.ToString = "" Then
            Messaggio = "Errore: Manca il codice della Mansione"
            ColoreMsg = VbMsgBarStili.VbRosso
            VBGenerali.MsgBar(Messaggio, ColoreMsg)
            Return False
        End If
        ' Uses DsStipendi's TabMotivazione, whereas TrovaNomeMotivazione reads DsArchivi's table
        ' of the same name.
        Riga = DsStipendi.Tables("TabMotivazione").Rows.Find(CodiceMotivazione)

        ' Nomemotivazione is written only when a row is found. An unknown code is reported on
        ' the status bar and returns False.
        If Not Riga Is Nothing Then
            Nomemotivazione = Riga("NomeMotivazione")
        Else
            Messaggio = "Errore nel codice della Mansione"
            ColoreMsg = VbMsgBarStili.VbRosso
            VBGenerali.MsgBar(Messaggio, ColoreMsg)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps a role code to a position group with a fixed table and no data access; several codes
    ''' share one group, for example 4, 5 and 26 all give 4. Any unlisted code, including 0, gives
    ''' -1, and DataCalcolo plays no part in the result.
    ''' </summary>
    Public Function PosizMansione(ByVal Mansione As Integer, DataCalcolo As Date) As Integer
        'Mansione:       codice da cercare

        Select Case Mansione
            Case 1 : Return 1 'Tutti dirigente UoOACdS 
            Case 2, 17 : Return 2 'Segretari e Aus. Leg. 
            Case 3 : Return 3 'Assist. Medico 
            Case 4, 5, 26 : Return 4 'Infermiere, OSS, Puericultrice 
            Case 6 : Return 5 'Vasca 
            Case 7 : Return 6 'Istruttore ludico, Fisioterapista 
            Case 8, 25 : Return 7 'Psicologo, Educatore 
            Case 9 : Return 8 'Responsabili Servizi 
            Case 10, 11, 13 : Return 9 'Dirigenti: UOSa, UOSO e DS 
            Case 12 : Return 10 'DS Fisioterapiste  
            Case Else : Return -1
        End Select

    End Function

End Module
