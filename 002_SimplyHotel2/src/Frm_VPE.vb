''' <summary>
''' Declares Frm_VPE as a class whose body defines no members.
''' </summary>
Public Class Frm_VPE

End Class
