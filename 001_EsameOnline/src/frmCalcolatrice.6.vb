Partial Public Class frmCalcolatrice

    ' Layout: 1 standard (the scientific keys hidden), 2 scientific.
    Private Sub Standard_Scientific(modo As Integer)
        pnlScientifica.Visible = (modo = 2)
        StandardToolStripMenuItem.Checked = (modo = 1)
        Menu_Checked = (modo = 1)
    End Sub
End Class
