''' <summary>
''' Declares value types that hold service periods as years, months and days and turn them into day
''' counts on a 360-day year and 30-day month basis. TipoDatiPreruolo keeps several parallel
''' year/month/day sets and uses two flags to choose which set becomes its main Anni/Mesi/Giorni.
''' TipoTabellaDatiPensione counts days only when the period is marked valid for pension or
''' severance, and TipoServiziPreruoloRelgione just groups codes, flags, durations and hours.
''' </summary>
Module VbStrutture

#Region " Tipi "
    ''' <summary>
    ''' Being a Structure, it is copied on assignment, so AggiornaAnniMesiGiorni must be called on
    ''' the variable itself and not on a copy taken from a collection or property.
    ''' </summary>
    Friend Structure TipoDatiPreruolo
        Dim Anni As Integer
        Dim Mesi As Integer
        Dim Giorni As Integer
        Dim AnniValidi As Integer
        Dim MesiValidi As Integer
        Dim GiorniValidi As Integer
        Dim AnniMilitare As Integer
        Dim MesiMilitare As Integer
        Dim GiorniMilitare As Integer
        Dim NumeroScatti As Integer   ' Numero scatti a biennio 28/06/2023
        Dim NumeroScattiValidi As Integer ' Numero scatti validi in ruolo
        Dim AnniComplessivi As Integer
        Dim MesiComplessivi As Integer
        Dim GiorniComplessivi As Integer

        Dim GiorniTotCmplessivi As Integer    ' Giorni da servizio non di ruolo civile al 31-12-1993    01/10/2020

        Dim FlagUsatoAnniDatiUtili As Boolean

        Dim FlagUsatoGiorniComplessivi As Boolean

        Friend Function GiorniTotMaturati() As Integer
            ' Uses 360-day years and 30-day months: 2 years, 3 months, 10 days gives 720 + 90 + 10
            ' = 820.
            GiorniTotMaturati = (Anni * 360) + (Mesi * 30) + Giorni
        End Function
        Friend Function GiorniTotMilitare() As Integer
            GiorniTotMilitare = (AnniMilitare * 360) + (MesiMilitare * 30) + GiorniMilitare
        End Function
        ''' <summary>
        ''' Declared without a return type, so the Boolean comes back as Object. With neither flag
        ''' set, Anni/Mesi/Giorni are left untouched and False is returned; with exactly one flag
        ''' set, the matching set is copied and True is returned.
        ''' </summary>
        Friend Function AggiornaAnniMesiGiorni()
            If FlagUsatoAnniDatiUtili = False And FlagUsatoGiorniComplessivi = False Then

                AggiornaAnniMesiGiorni = False

            ElseIf FlagUsatoAnniDatiUtili = True And FlagUsatoGiorniComplessivi = True Then

                ' With both flags set, the main values are cleared to zero and False is returned.
                Me.Anni = 0
                Me.Mesi = 0
                Me.Giorni = 0

                AggiornaAnniMesiGiorni = False

            ElseIf FlagUsatoAnniDatiUtili = True Then

                Me.Anni = Me.AnniValidi
                Me.Mesi = Me.MesiValidi
                Me.Giorni = Me.GiorniValidi

                AggiornaAnniMesiGiorni = True

            ElseIf FlagUsatoGiorniComplessivi = True Then

                Me.Anni = Me.AnniComplessivi
                Me.Mesi = Me.MesiComplessivi
                Me.Giorni = Me.GiorniComplessivi

                AggiornaAnniMesiGiorni = True

            Else

                Me.Anni = 0
                Me.Mesi = 0
                Me.Giorni = 0

                AggiornaAnniMesiGiorni = False
            End If


        End Function

    End Structure

    Friend Structure TipoTabellaDatiPensione
        Dim TipoServizi As String
        Dim Anni As Integer
        Dim Mesi As Integer
        Dim Giorni As Integer
        Dim ValidoPensione As Boolean
        Dim ValidoBuonuscita As Boolean

        ''' <summary>
        ''' The totals depend on the validity flags: 1 year, 6 months, 0 days valid for pension only
        ''' gives 540 for GiorniTotaliPensione and 0 for GiorniTotaliBuonuscita.
        ''' </summary>
        Friend Function GiorniTotaliPensione() As Integer
            If ValidoPensione = True Then
                GiorniTotaliPensione = (Anni * 360) + (Mesi * 30) + Giorni
            Else
                GiorniTotaliPensione = 0
            End If
        End Function
        Friend Function GiorniTotaliBuonuscita() As Integer
            If ValidoBuonuscita = True Then
                GiorniTotaliBuonuscita = (Anni * 360) + (Mesi * 30) + Giorni
            Else
                GiorniTotaliBuonuscita = 0
            End If


        End Function


    End Structure
    Friend Structure TipoServiziPreruoloRelgione
        Dim CodiceValoratore As String
        Dim CodiceMansione As String
        Dim CodiceTipoNomina As String
        Dim CodiceTipoScuola As String


        Dim PossessoTitolo As Boolean
        Dim RagioniStrutturali As Boolean

        Dim Anni As Integer
        Dim Mesi As Integer
        Dim Giorni As Integer
        Dim OrarioMansione As Integer
        Dim OrarioSvolto As Integer



    End Structure
#End Region

End Module
