''' <summary>
''' Holds the application's registration and licence data, mostly strings defaulting to
''' placeholders, plus a group of registry strings. Assigning Segreto stores the value, then sets
''' DatoCripTato by passing it through CriptaDato with the private PriPassword.
''' </summary>
Public Class ClsRegistrazione_Bak

    Friend ChiaveProtezione As String = "0"
    Friend ChiaveHD As String = "0"
    Friend ChiaveWHD As String = "0"
    Friend PP As String = "0" 'Password Principale Criptata
    Friend Utente As String = "NESSUNO"
    Friend Codice As String = "NESSUNO"
    Friend NomeProgramma As String = My.Application.Info.ProductName.ToString()
    Friend SezioneProgramma As String
    Friend Versione As String
    Friend DataInizio As Date
    Friend DiSeriale As Long
    Friend GiorniTotali As String
    Friend GiorniUtilizzo As String
    Friend DataUltima As Date
    Friend DataScadenza As Date
    Friend Localita As String = "X"
    Friend Varia As String

    'Registro 
    Friend RegDataIn As String
    Friend RegNomeProg As String
    Friend RegSeriale As String
    Friend RegNonServe As String
    Friend RegSezioneApp As String
    Friend RegVersioneProg As String


    Friend Comando As String
    Friend Data As DateTime = DateTime.Now
    Friend DatoCripTato As String
    Friend Informa As String

    Friend Property Registrazione() As Boolean
        Get
            Return PriRegistrazione
        End Get
        Set(ByVal value As Boolean)
            PriRegistrazione = value
        End Set
    End Property

    Friend Property Segreto() As String
        Get
            Return PriSegreto
        End Get
        Set(ByVal value As String)
            PriSegreto = value
            ' PriSegreto must be assigned first, or the previous value would be encrypted.
            DatoCripTato = CriptaDato(PriSegreto, PriPassword)
        End Set
    End Property

    Public Function CriptaDato(ByVal Segreto As String, ByVal Password As String) As String
        Dim Offset, Ha, DimP As Long
        Dim Start, Count As Long
        Dim Chiave, b As Integer
        Dim Codificato, c As String

        ' An empty password makes the Mod below throw DivideByZeroException, but only when Segreto
        ' is not empty.
        DimP = Password.Length

        If Segreto = "" Then Return ""
        Codificato = ""

        Ha = Segreto.Length

        For Count = 1 To Ha
            Offset = Count Mod DimP
            ' In VB, True is -1, so when Offset is 0 this adds DimP. With the 13-character default
            ' password, Count 13 gives Start 13 and Count 14 gives Start 1, so Start cycles
            ' through 1 to DimP.
            Start = Offset - DimP * (Offset = 0)
            Chiave = Asc(Password.Chars(CInt(Start) - 1))
            ' XOR undoes itself, so a second call with the same password restores any characters
            ' that Asc and Chr round-trip.
            b = Asc(Segreto(Count - 1)) Xor Chiave
            c = Chr(b)
            Codificato &= c
        Next
        Return Codificato

    End Function

    Private PriRegistrazione As Boolean = False
    Private PriDimostrativo As Boolean = True
    Private PriSegreto As String
    Private PriPassword As String = "ProvaPassword"


End Class
