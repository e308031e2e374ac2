Partial Class DtsCopiaArchivi
    Partial Public Class ServiziPreruoloDataTable
    End Class

    Partial Public Class TipoScuolaDataTable

    End Class

End Class
