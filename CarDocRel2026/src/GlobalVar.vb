''' <summary>
''' Codes shared by the calculations: the roles (TabMansione.CodiceMansione) and the reasons
''' (TabMotivazione.CodiceMotivazione) that ClsServizi_TotaleAnno compares and stores.
''' </summary>
Module GlobalVar
    ''' <summary>
    ''' The five totals that ClsStampePreruolo splits into years, months and days.
    ''' </summary>
    Friend Const DimensioneNumeri As Integer = 5

    Friend Enum EnumRifMansioni
        Docente_Infanzia = 25
        Docente_Primaria = 26
        Docente_Superiore = 27
        Docente_Sostegno = 28
    End Enum

    Friend Enum EnumMotivazioni
        Ok = 219
        Anno_Valido_itinere = 220
        Anno_Valido_Conseguente = 221
        Anno_non_Valido = 227
        Servizio_Senza_Possesso_Titolo = 236
        TipoScuola_Non_Valido = 237
        Servizio_Mansione_non_Valida = 238
    End Enum
End Module

''' <summary>
''' Styles of the status bar message (MsgBar's second argument; 1 adds the waiting suffix).
''' </summary>
Friend Enum VbMsgBarStili As Short
    VbRosso = 2
End Enum
