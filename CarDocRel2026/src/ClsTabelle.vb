''' <summary>
''' Builds the columns of the in-memory tables of the career and services calculations. Each method
''' adds to the table it is given the columns its readers and writers use; most column sets are those
''' of the typed tables of DtsCalcoliCarriera_Ruolo, DtsCalcoliServizi and DtsArchivi.
''' </summary>
Public Class ClsTabelle

    ''' <summary>
    ''' TabCarrieraBase, TabCarrieraCompleta and TabCarrieraScatti: SalvaCarriera writes them as it
    ''' writes Carriera_Incaricati, key NumeroRiga + CodiceDipende as there.
    ''' </summary>
    Friend Sub CreaTabellaCarrieraBase(T As DataTable)
        CopiaColonne(New DtsCalcoliCarriera_Ruolo.Carriera_IncaricatiDataTable, T, True)
    End Sub

    ''' <summary>
    ''' TabRiepilogoStipendi: the columns of RiepilogoStipendi_Carriera, key CodiceDipende +
    ''' DataCorrente (AggiornaDateInTabellaStipendiSet finds rows by it).
    ''' </summary>
    Friend Sub CreaTabelleRiepilogoStipendi(T As DataTable)
        CopiaColonne(New DtsCalcoliCarriera_Ruolo.RiepilogoStipendi_CarrieraDataTable, T, True)
    End Sub

    ''' <summary>
    ''' TabDatiUtili_Calcolati: DatiUtiliCalcolati plus the columns of
    ''' ClsAnnoScolastico_Servizi.AggiungeRigaDatiUtili. InserisciInDatiUtili and the reports read
    ''' GiorniTotali, Valido_carriera, Valido_Scatti and AnnoValido_Calcolato, computed here from the
    ''' values the writer stores.
    ''' </summary>
    Friend Sub CreaTabelle_DatiUtili_Calcolati(T As DataTable)
        CopiaColonne(New DtsCalcoliServizi.DatiUtiliCalcolatiDataTable, T)
        AggiungeColonna(T, "NumeroRiga", GetType(Integer), 0)
        AggiungeColonna(T, "CodiceMansione", GetType(Integer), 0)
        AggiungeColonna(T, "GiorniComplessivi", GetType(Integer), 0)
        AggiungeColonna(T, "GiorniTotIncarichi", GetType(Integer), 0)
        AggiungeColonna(T, "GiorniTotDetratti", GetType(Integer), 0)
        AggiungeColonna(T, "MesiUtili_Carriera", GetType(Integer), 0)
        AggiungeColonna(T, "GiorniUtili_Carriera", GetType(Integer), 0)
        AggiungeColonna(T, "MesiUtili_Scatti", GetType(Integer), 0)
        AggiungeColonna(T, "GiorniUtili_Scatti", GetType(Integer), 0)
        AggiungeColonna(T, "CodiceMotivazione", GetType(Integer), 0)
        AggiungeColonna(T, "C_Motivazione", GetType(String), "")
        AggiungeColonna(T, "AnnoValido_Carriera", GetType(Boolean), False)
        AggiungeColonna(T, "AnnoValido_Scatti", GetType(Boolean), False)
        T.Columns("RagioniStrutturali").DefaultValue = False
        T.Columns("GiorniTotali").Expression = "GiorniComplessivi"
        T.Columns("AnnoValido_Calcolato").Expression = "NumeroGiorniMaggiori180 OR ServizioDaInizioFebbraio"
        AggiungeColonna(T, "Valido_Carriera", GetType(Boolean), Nothing, "AnnoValido_Carriera")
        AggiungeColonna(T, "Valido_Scatti", GetType(Boolean), Nothing, "AnnoValido_Scatti")
    End Sub

    ''' <summary>
    ''' TabServiziLordi_Ricalcolati and TabServiziNetti_Ricalcolati: Servizi_Ricalcolati (GiorniTotali
    ''' = Mesi*30+Giorni) plus the columns ClsAggiornaServiziFatti.AggiungiRiga writes.
    ''' </summary>
    Friend Sub Crea_TabServiziLordi_NettRicalcolati(T As DataTable)
        CopiaColonne(New DtsCalcoliServizi.Servizi_RicalcolatiDataTable(True), T)
        AggiungeColonna(T, "GiorniTotali_TraLedate", GetType(Integer), 0)
        AggiungeColonna(T, "OrarioSvolto_Totale", GetType(Integer), 0)
        AggiungeColonna(T, "OrarioSvolto_Incarico", GetType(Integer), 0)
        AggiungeColonna(T, "Incarico", GetType(Boolean), False)
        AggiungeColonna(T, "CodiceTipoNomina", GetType(String), "")
        AggiungeColonna(T, "Valido_Carriera", GetType(Boolean), False)
        AggiungeColonna(T, "Valido_Scatti", GetType(Boolean), False)
    End Sub

    ''' <summary>
    ''' TabServiziLordi_Complessivi and TabServiziNetti_Complessivi stand in for
    ''' ClsServiziDate_Complessivi.TabServiziRicalcolati, so they take its schema.
    ''' </summary>
    Friend Sub CreaTabellaServiziComplessivi_Calcolati(T As DataTable)
        ClsServiziDate_Complessivi.CreaTabella(T)
    End Sub

    ''' <summary>
    ''' TabAnno_Scolastico_Calcolo: one row per school year written by ClsServizi_TotaleAnno and read
    ''' by AggiornaDatiUtiliCalcolati, plus the day totals of TotaliServiziRicalcolati.
    ''' </summary>
    Friend Sub CreaTabelle_Anno_Scolastico_Calcolo(T As DataTable)
        CopiaColonne(New DtsCalcoliServizi.TotaliServiziRicalcolatiDataTable, T)
        AggiungeColonna(T, "CodiceAnno", GetType(Integer), 0)
        AggiungeColonna(T, "AnnoScolastico", GetType(String), "")
        AggiungeColonna(T, "CodiceMansione", GetType(Integer), 0)
        AggiungeColonna(T, "Mansione", GetType(String), "")
        AggiungeColonna(T, "OrarioCarriera", GetType(Integer), 0)
        AggiungeColonna(T, "OrarioIncarico", GetType(Integer), 0)
        AggiungeColonna(T, "Incarico", GetType(Boolean), False)
        AggiungeColonna(T, "Scuola_Valida", GetType(Boolean), False)
        AggiungeColonna(T, "PossessoTitolo", GetType(Boolean), False)
        AggiungeColonna(T, "GiorniTotaliCarriera", GetType(Integer), 0)
        AggiungeColonna(T, "GiorniTotaliIncarico", GetType(Integer), 0)
        AggiungeColonna(T, "CodiceMotivazione", GetType(Integer), 0)
        AggiungeColonna(T, "Motivazione", GetType(String), "")
    End Sub

    ''' <summary>
    ''' TabAnniScolastici_Servizio: the columns of AnniScolastici, key CodiceAnno (a year already
    ''' present is refused with a ConstraintException).
    ''' </summary>
    Friend Sub CreaTabelle_AnniScolastici_Servizio(T As DataTable)
        CopiaColonne(New DtsArchivi.AnniScolasticiDataTable, T)
        T.PrimaryKey = {T.Columns("CodiceAnno")}
    End Sub

    ''' <summary>
    ''' TabAnno_Scolastico_Resoconto: the yearly totals of ClsServizi_ResocontoAnni, shown by
    ''' FrmResoconti.
    ''' </summary>
    Friend Sub CreaTabellaResocontoAnno(T As DataTable)
        AggiungeColonna(T, "CodiceDipende", GetType(String), "")
        AggiungeColonna(T, "CodiceAnno", GetType(Integer), 0)
        AggiungeColonna(T, "AnnoScolastico", GetType(String), "")
        For Each Nome As String In {"GiorniTotaliAnno", "MesiTotali", "GiorniTotali",
                                    "GiorniTotali_SiTitolo_SiScuola", "Mesi_SiTitolo_SiScuola", "Giorni_SiTitolo_SiScuola",
                                    "GiorniTotaliNOTitolo_NoScuola", "MesiNOTitolo_NoScuola", "GiorniNOTitolo_NoScuola",
                                    "GiorniTotaliNoTitolo", "GiorniTotaliNoScuola",
                                    "GiorniTotaliDetratti", "MesiDetratti", "GiorniDetratti",
                                    "GiorniTotaliValidi", "MesiValidi", "GiorniValidi"}
            AggiungeColonna(T, Nome, GetType(Integer), 0)
        Next
    End Sub

    ''' <summary>
    ''' Adds to T the columns of Sorgente it lacks (name, type, caption, default, expression); with
    ''' ConChiave also Sorgente's primary key.
    ''' </summary>
    Private Sub CopiaColonne(Sorgente As DataTable, T As DataTable, Optional ConChiave As Boolean = False)
        For Each Colonna As DataColumn In Sorgente.Columns
            AggiungeColonna(T, Colonna.ColumnName, Colonna.DataType, Colonna.DefaultValue).Caption = Colonna.Caption
        Next
        ' Expressions go last, when every column they read is there.
        For Each Colonna As DataColumn In Sorgente.Columns
            If Colonna.Expression <> "" Then T.Columns(Colonna.ColumnName).Expression = Colonna.Expression
        Next
        If ConChiave AndAlso Sorgente.PrimaryKey.Length > 0 Then
            T.PrimaryKey = Array.ConvertAll(Sorgente.PrimaryKey, Function(C) T.Columns(C.ColumnName))
        End If
    End Sub

    Private Function AggiungeColonna(T As DataTable, Nome As String, Tipo As Type, Predefinito As Object, Optional Espressione As String = "") As DataColumn
        If T.Columns.Contains(Nome) Then Return T.Columns(Nome)
        Dim Colonna As New DataColumn(Nome, Tipo)
        If Espressione <> "" Then
            Colonna.Expression = Espressione
        ElseIf Predefinito IsNot Nothing AndAlso Not IsDBNull(Predefinito) Then
            Colonna.DefaultValue = Predefinito
        End If
        T.Columns.Add(Colonna)
        Return Colonna
    End Function
End Class
