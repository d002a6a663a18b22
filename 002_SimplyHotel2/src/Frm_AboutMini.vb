''' <summary>
''' An about form whose class body here adds no members or handlers.
''' </summary>
Public Class Frm_AboutMini

End Class
