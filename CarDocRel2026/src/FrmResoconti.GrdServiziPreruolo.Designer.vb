Partial Class FrmResoconti
    Inherits System.Windows.Forms.Form

    Private WithEvents GrdServiziPreruolo As System.Windows.Forms.DataGridView

End Class
