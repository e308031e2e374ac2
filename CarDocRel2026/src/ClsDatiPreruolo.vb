''' <summary>
''' Holds a pre-role service length in years, months and days, kept in three sets: valid years,
''' overall days and military service. Anni, Mesi and Giorni expose whichever set is chosen. The two
''' flag properties exclude each other: setting one sets the other to its opposite and then calls
''' AggiornaAnniMesiGiorni, which copies the valid or the overall figures and records a description.
''' Day totals assume 360-day years and 30-day months.
''' </summary>
Public Class ClsDatiPreruolo
    Private _DatoErrore As String = "DatiPreruolo"

    Friend Messaggio As String = ""
    Friend DataErrata As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Built from DataErrata when the object is created, using the current culture's short date
    ''' format.
    ''' </summary>
    Friend DataErrata_S As String = DataErrata.ToShortDateString
    Friend ValoreErrato As Integer = -1000
    Friend DatoErrore As String = ""

    Friend CalcoloPreruolo As Boolean = False

    Friend Anni As Integer
    Friend Mesi As Integer
    Friend Giorni As Integer
    Friend NumeroScatti As Integer

    Friend AnniMilitare As Integer
    Friend MesiMilitare As Integer
    Friend GiorniMilitare As Integer

    Friend AnniValidi As Integer
    Friend MesiValidi As Integer
    Friend GiorniValidi As Integer
    Friend NumeroScattiValidi As Integer


    Friend AnniComplessivi As Integer
    Friend MesiComplessivi As Integer
    Friend GiorniComplessivi As Integer
    Friend NumeroScattiComplessivi As Integer

    Friend TipoCalcoloPreruolo As String = ""

    Private _FlagUsatoAnniDatiUtili As Boolean
    Friend Property FlagUsatoAnniDatiUtili As Boolean
        Get
            Return _FlagUsatoAnniDatiUtili
        End Get
        Set(value As Boolean)
            _FlagUsatoAnniDatiUtili = value
            ' Keeps the two flags opposite, so after either setter runs AggiornaAnniMesiGiorni
            ' finds exactly one of them set. The chosen figures are copied at that moment, so
            ' AnniValidi or the overall fields must already be filled.
            _FlagUsatoGiorniComplessivi = Not value
            AggiornaAnniMesiGiorni()
        End Set
    End Property

    Private _GiorniTotComplessivi As Integer
    Friend Property GiorniTotComplessivi As Integer
        Get
            Return _GiorniTotComplessivi
        End Get
        Set(value As Integer)
            _GiorniTotComplessivi = value
            ' Hands the new total to DividiGiorni together with the overall year, month and day
            ' fields.
            DividiGiorni(_GiorniTotComplessivi, AnniComplessivi, MesiComplessivi, GiorniComplessivi, 0)
        End Set
    End Property

    Private _FlagUsatoGiorniComplessivi As Boolean
    Friend Property FlagUsatoGiorniComplessivi As Boolean
        Get
            Return _FlagUsatoGiorniComplessivi
        End Get
        Set(value As Boolean)
            _FlagUsatoGiorniComplessivi = value
            _FlagUsatoAnniDatiUtili = Not value
            AggiornaAnniMesiGiorni()
        End Set
    End Property

    Friend Function GiorniTotMaturati() As Integer
        ' Uses 360-day years and 30-day months; for example, 1 year, 2 months and 5 days give 360
        ' + 60 + 5 = 425.
        Return (Anni * 360) + (Mesi * 30) + Giorni

    End Function

    Friend Function GiorniTotMilitare() As Integer
        Return (AnniMilitare * 360) + (MesiMilitare * 30) + GiorniMilitare

    End Function
    ''' <summary>
    ''' Resets the result and the description first, so when both flags are equal, as when neither
    ''' property has been set yet, it leaves zeros and returns False.
    ''' </summary>
    Friend Function AggiornaAnniMesiGiorni()
        Anni = 0
        Mesi = 0
        Giorni = 0
        TipoCalcoloPreruolo = ""
        If _FlagUsatoAnniDatiUtili = _FlagUsatoGiorniComplessivi Then Return False

        If _FlagUsatoAnniDatiUtili Then
            Anni = AnniValidi
            Mesi = MesiValidi
            Giorni = GiorniValidi
            TipoCalcoloPreruolo = "Calcolo fatto facendo riferimento agli anni validi ( 180 giorni) "
            Return True
        ElseIf _FlagUsatoGiorniComplessivi Then
            Anni = AnniComplessivi
            Mesi = MesiComplessivi
            Giorni = GiorniComplessivi
            TipoCalcoloPreruolo = "Calcolo fatto facendo riferimento ai giorni complessivi di servizio"
            Return True
        Else
            Return False
        End If
    End Function
End Class
