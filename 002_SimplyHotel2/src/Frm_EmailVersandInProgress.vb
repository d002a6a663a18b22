''' <summary>
''' Declares the class without members; it holds no fields, methods or event handlers.
''' </summary>
Public Class Frm_EmailVersandInProgress

End Class
