Partial Class MdiInizio
    Inherits System.Windows.Forms.Form

End Class
