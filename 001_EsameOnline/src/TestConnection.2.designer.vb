Partial Class TestConnection
    Inherits System.Windows.Forms.Form

End Class
