''' <summary>
''' Shared data of the ElmeTia library: the IRPEF tables that ClsTabelleIRPEF registers.
''' </summary>
Public Module VBGenerali
    Public DsArchiviIrpef As New DataSet("DsArchiviIrpef")
End Module
