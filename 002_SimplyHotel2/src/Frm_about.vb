''' <summary>
''' Declares the About form; it adds no members of its own.
''' </summary>
Public Class Frm_about

End Class
