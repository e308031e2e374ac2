Imports System.IO

''' <summary>
''' Licence and trial check of the program. The trial lasts 30 days from the first start
''' (My.Settings.Data_ScadenzaProva, fixed by SalvaSettaggio); a registered user needs a licence
''' file (FileLicenza beside the program) that ControllaRegistrazione accepts.
''' </summary>
Public Class ClsRegistrazione
    Inherits ClsRegistrazione_Bak

    ''' <summary>
    ''' End of the trial; Date.MinValue while the trial has not started yet.
    ''' </summary>
    Friend DataScaProva As Date = Date.MinValue
    Friend UtenteRegistrato As Boolean = False

    ''' <summary>
    ''' Reads the trial end from the settings: DataErrataP means it is not set yet.
    ''' </summary>
    Friend Sub LeggeDataScadenzaProva()
        Dim DataLetta As Date = My.Settings.Data_ScadenzaProva
        If DataLetta = DataErrataP Then
            DataScaProva = Date.MinValue
        Else
            DataScaProva = DataLetta
        End If
    End Sub

    ''' <summary>
    ''' True when the licence file is beside the program and could be read.
    ''' </summary>
    Friend Function LeggeFileLic() As Boolean
        Dim FileLic As String = Path.Combine(Application.StartupPath, FileLicenza)
        If Not File.Exists(FileLic) Then Return False
        Try
            Return File.ReadAllText(FileLic) <> ""
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The program holds no key to verify a licence with, so no licence file is accepted and
    ''' Registrazione stays False.
    ''' </summary>
    Friend Sub ControllaRegistrazione()
        Registrazione = False
    End Sub

    ''' <summary>
    ''' The program goes on for a registered user, or while the trial lasts.
    ''' </summary>
    Friend ReadOnly Property AvviaProgramma As Boolean
        Get
            If Registrazione Then Return True
            Return DataScaProva <> Date.MinValue AndAlso Date.Today <= DataScaProva
        End Get
    End Property
End Class
