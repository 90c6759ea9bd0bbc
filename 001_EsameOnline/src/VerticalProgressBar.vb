Imports System.Runtime.InteropServices

<ComVisible(True)> _
<System.ComponentModel.Description("Vertical ProgressBar.")> _
<System.ComponentModel.Browsable(True)> _
Public NotInheritable Class VerticalProgressBar
    Inherits ProgressBar

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds the PBS_VERTICAL window style (&H4) so the native bar fills bottom to top.
            cp.Style = (cp.Style Or &H4)
            Return cp
        End Get
    End Property
End Class
