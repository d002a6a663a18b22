Namespace IDEALSoftware.VpeProfessional
    Public Class VpeControl
        Inherits System.Windows.Forms.Control
    End Class
End Namespace
