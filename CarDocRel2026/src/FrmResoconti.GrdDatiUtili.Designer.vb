Partial Class FrmResoconti
    Inherits System.Windows.Forms.Form

    Private WithEvents GrdDatiUtili As System.Windows.Forms.DataGridView
End Class
