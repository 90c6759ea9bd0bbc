' Segnaposto: frmDomande (la prova) non entra ancora in questa build; questa parte vuota basta perché l'attesa
' la apra. Da togliere quando frmDomande entra nella build.
Partial Class frmDomande
    Inherits System.Windows.Forms.Form
End Class
