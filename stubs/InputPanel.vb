' Stand-in for the Windows CE soft input panel (Microsoft.WindowsCE.Forms), which is not to be
' had off the device: only the constructor that frmOptions' designer calls. It shows nothing.
Namespace Global.Microsoft.WindowsCE.Forms
    Public Class InputPanel
        Inherits System.ComponentModel.Component
    End Class
End Namespace
