Imports CNV.DB
Imports System.Data.SqlClient
Imports CarDocRel_2026.ClsLordoNettoStipendiale
Imports ElmeTia.frmCalcoloIrpef

Public Class ClsDati_PeriodiTra_DataIn_e_DataFin
#Region "Gestione Anni"
    Friend EffettuataRicercaAnno As Boolean = False

#End Region
#Region "Varaibili che determinano lo Stato della Classe"
    Friend CalcoloEffettuato As Boolean = False 'Serve per evitare errori, infatti,
    'È necessario specificare il valore della TFR Utilizzata e di ferie al maturare dei 31 dicembre da considerare per eseguire i calcoli
    Friend ValoreErrato As Integer = -1000
    Friend DatoErrore As String = ""
    Friend DataErrata As Date = #1/1/1900#
#End Region

    Public Sub New()

    End Sub
#Region "Gestione Variabili"

    'Campo Errore Restituito
    Private _DatoErrore As String = "Calcolo Riscatto Laurea: "

    Private _DataIn As Date = DataErrata
    'non posso impostare la data finale prima c'è la data iniziale
    'affinchè i calcoli abbiano senso

    ''' <summary>
    ''' Forza il calcolo se indicato
    ''' </summary>
    ''' <param name="EffettuaCalcolo"></param>
    ''' <returns></returns>
    Public Property DataIn(Optional EffettuaCalcolo As Boolean = False) As Date

        Get
            Return _DataIn
        End Get

        Set(value As Date)
            ' Setting the date without the flag clears CalcoloEffettuato, so earlier results must
            ' be treated as out of date.
            _DataIn = value
            If EffettuaCalcolo = True Then
                CalcoloEffettuato = CalcolaValori()
            Else
                CalcoloEffettuato = False
            End If
        End Set
    End Property

    Private _DataFin As Date = DataErrata
    ''' <summary>
    ''' Forza il calcolo se indicato
    ''' </summary>
    ''' <param name="EffettuaCalcolo"></param>
    ''' <returns></returns>
    Public Property DataFin(Optional EffettuaCalcolo As Boolean = False) As Date
        Get
            Return _DataFin
        End Get

        Set(value As Date)
            _DataFin = value
            If EffettuaCalcolo = True Then
                CalcoloEffettuato = CalcolaValori()
            Else
                CalcoloEffettuato = False
            End If
        End Set
    End Property


    Friend Anni As Integer = ValoreErrato
    Friend Mesi As Integer = ValoreErrato
    Friend Giorni As Integer = ValoreErrato
    Friend GiorniTotali As Integer = ValoreErrato
    Friend GiorniComplessiviTraledate As Integer = ValoreErrato
    Friend DataInizioAnnoCorrente As Date = DataErrata
    Friend DataFineAnnoCorrente As Date = DataErrata
    Friend CodiceAnnoCorrente As Integer = -1
    Friend AnnoCorrente As String = ""

#End Region

    Private Function CalcolaValori() As Boolean

        Dim _Datainizio As Date
        Dim _DataFine As Date

        'Azzero Variabili
        Anni = 0
        Mesi = 0
        Giorni = 0
        GiorniTotali = 0
        GiorniComplessiviTraledate = 0
        DataInizioAnnoCorrente = DataErrata
        DataFineAnnoCorrente = DataErrata
        CodiceAnnoCorrente = -1
        AnnoCorrente = ""
        'Se una data è errata allora non si possono effetture calcoli
        Try
            ' Every early return leaves the results at zero and the year fields at their markers,
            ' so callers must check the returned flag.
            If _DataIn = DataErrata Then
                DatoErrore = _DatoErrore & "La data iniziale sembra errata - Impossibile calcolare i periodi"
                Return False
            End If
            Dim _CodiceAnno As Integer = -1
            Dim _AnnoCorrente As String = ""
            ' The school year is found before the end date is checked, so these fields are filled
            ' even when DataFin is missing or earlier than DataIn.
            If TrovaAnnoPerData(_DataIn, _Datainizio, _DataFine, _CodiceAnno, _AnnoCorrente) = True Then
                DataFineAnnoCorrente = _DataFine
                DataInizioAnnoCorrente = _Datainizio
                CodiceAnnoCorrente = _CodiceAnno
                AnnoCorrente = _AnnoCorrente
                EffettuataRicercaAnno = True
            Else
                Return False
            End If


            'verifica Date
            'Data Finale non selezionata
            If _DataFin = DataErrata Then
                DatoErrore = _DatoErrore & "La data Finale sembra errata - Impossibile calcolare i periodi"
                Return False
            End If

            'verifica Date
            'data inserita anteriore di quella del calcolo
            If _DataFin < _DataIn Then
                DatoErrore = _DatoErrore & "La data successiva è anteriore a quella  iniziale - Impossibile calcolare i periodi"
                Return False
            End If

            'Effettua il calcolo dei periodi
            CalcDiffDate(_DataIn, DataFin().AddDays(1), Anni, Mesi, Giorni)

            ' An exact year is reported as 12 months and 0 years; the 360-day total is still 360.
            If Anni = 1 And Mesi = 0 And Giorni = 0 Then
                Anni = 0
                Mesi = 12
                Giorni = 0
            End If
            ' On a 360-day basis, 1 year, 2 months and 5 days gives 360 + 60 + 5 = 425.
            GiorniTotali = (Anni * 360) + (Mesi * 30) + (Giorni)

            ' This is the actual calendar day count, end day included: 1/1 to 31/1 gives 31.
            GiorniComplessiviTraledate = DateDiff(DateInterval.Day, DataIn(False), DataFin().AddDays(1))


        Catch ex As Exception
            ' On an exception DatoErrore is not set; only the returned False signals the failure.
            MostraErrore(ex, "Calcola Periodi tra due date", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub TrovaAnnoScolastico(ByVal _DataCor As Date _
                                    , ByRef _CodiceAnno As Integer _
                                    , ByRef _Datainizio As Date _
                                    , ByRef _DataFine As Date _
                                    , ByRef _AnnoCorrente As String)

        '---------------------------------------------------------------------------------
        'in realtà non è la data corrente, in realtà somiglia di più a DataIn

        'Cerca l'anno
        _CodiceAnno = _DataCor.Year

        'Trova Anno effettivo
        While True
            Select Case _CodiceAnno
                Case Is <= 1974
                    _Datainizio = DateSerial(_CodiceAnno, 10, 1)
                    _DataFine = DateSerial(_CodiceAnno + 1, 9, 30)
                ' Up to 1974 a year runs 1/10 to 30/9, from 1975 to 1984 it runs 10/9 to 9/9, and
                ' from 1985 it runs 1/9 to 31/8.
                Case 1975 To 1984
                    _Datainizio = DateSerial(_CodiceAnno, 9, 10)
                    _DataFine = DateSerial(_CodiceAnno + 1, 9, 9)
                Case Is > 1984
                    _Datainizio = DateSerial(_CodiceAnno, 9, 1)
                    _DataFine = DateSerial(_CodiceAnno + 1, 8, 31)
            End Select

            'Verifico che la data sia compresa nel periodo estrapolato
            If _DataCor >= _Datainizio And _DataCor <= _DataFine Then
                Exit While
            Else
                'Se non è così sottraggo un anno e ricerco
                _CodiceAnno = _CodiceAnno - 1
            End If

        End While

        _AnnoCorrente = _Datainizio.Year.ToString.Trim & "/" & _DataFine.Year.ToString.Trim

    End Sub

End Class
