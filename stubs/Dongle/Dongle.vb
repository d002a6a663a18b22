' Stand-in for the USB licence dongle API (LC_open ... LC_write, LC_hardware_info).
' No dongle is present here: LC_open finds no device for any index, so no other call succeeds.

Public Structure LC_hardware_info
    Public serialNumber As Byte()
End Structure

Public Module LC_Dongle
    Private Const LC_GERAET_NICHT_GEFUNDEN As Integer = 1
    Private Const LC_UNGUELTIGES_HANDLE As Integer = 2

    Public Function LC_open(ByVal vendor As Integer, ByVal index As Integer, ByRef handle As Integer) As Integer
        handle = 0
        Return LC_GERAET_NICHT_GEFUNDEN
    End Function

    Public Function LC_close(ByVal handle As Integer) As Integer
        Return LC_UNGUELTIGES_HANDLE
    End Function

    Public Function LC_get_hardware_info(ByVal handle As Integer, ByRef info As LC_hardware_info) As Integer
        Return LC_UNGUELTIGES_HANDLE
    End Function

    Public Function LC_passwd(ByVal handle As Integer, ByVal typ As Integer, ByVal passwort As String) As Integer
        Return LC_UNGUELTIGES_HANDLE
    End Function

    Public Function LC_read(ByVal handle As Integer, ByVal block As Integer, ByRef puffer As Byte) As Integer
        Return LC_UNGUELTIGES_HANDLE
    End Function

    Public Function LC_write(ByVal handle As Integer, ByVal block As Integer, ByRef puffer As Byte) As Integer
        Return LC_UNGUELTIGES_HANDLE
    End Function
End Module
