''' <summary>
''' Computes salary reductions by applying two percentages in turn to each pay component. The caller
''' sets the Percent fields, then Calcolo fills each component's reduction and the two totals.
''' </summary>
Public Class CLSRiduzione
    Public CodiceRiduzione As String
    Public NomeRiduzione As String
    Public TipoRiduzione As String
    Public PercentDiStipendio As Single
    Public PercentSuStipendio As Single
    Public PercentDiContingenza As Single
    Public PercentSuContingenza As Single
    Public RiduzioneContingenza As Decimal
    Public RiduzioneStipendio As Decimal
    Public RiduzioneAggiunte As Decimal
    Public RiduzioneCont13 As Decimal
    Public RiduzioneStip13 As Decimal
    Public TotaleRiduz As Decimal
    Public TotaleRiduz13 As Decimal
    Private mvarClsAnagrafe As ClsAnagrafe


    Public Sub Calcolo(ByVal stipendio As Decimal, Contingenza As Decimal, Stip13 As Decimal, Cont13 As Decimal, Aggiunte As Decimal)

        ' Two percentages multiply, so dividing by 10000 gives the fraction: a stipendio of 1000
        ' at 50% of 20% gives 1000*50*20/10000 = 100. RiduzioneAggiunte is computed but left out
        ' of both totals.
        RiduzioneContingenza = (Contingenza * PercentDiContingenza * PercentSuContingenza) / 10000
        RiduzioneStipendio = (stipendio * PercentDiStipendio * PercentSuStipendio) / 10000
        RiduzioneCont13 = (Cont13 * PercentDiContingenza * PercentSuContingenza) / 10000
        RiduzioneStip13 = (Stip13 * PercentDiStipendio * PercentSuStipendio) / 10000
        RiduzioneAggiunte = (Aggiunte * PercentDiStipendio * PercentSuStipendio) / 10000

        TotaleRiduz = RiduzioneContingenza + RiduzioneStipendio
        TotaleRiduz13 = RiduzioneCont13 + RiduzioneStip13

    End Sub
End Class
