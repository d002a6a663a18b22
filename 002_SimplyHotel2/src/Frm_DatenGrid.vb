''' <summary>
''' Declares the Frm_DatenGrid class, whose body here adds no fields, methods or handlers.
''' </summary>
Public Class Frm_DatenGrid

End Class
