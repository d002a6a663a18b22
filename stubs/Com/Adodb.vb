' Stand-in for the COM class "ADODB.Stream" (late bound by EFSTABackupV2): a binary buffer that
' is saved to a file.

<System.Runtime.InteropServices.ProgId("ADODB.Stream")>
Public Class AdodbStream
    Private Puffer As IO.MemoryStream
    Public Property Type As Integer = 2

    Public Sub Open()
        Puffer = New IO.MemoryStream()
    End Sub

    Public Sub Write(ByVal buffer As Byte())
        If Type <> 1 Then Throw New InvalidOperationException("ADODB.Stream: Write verlangt Type = 1 (binär).")
        Puffer.Write(buffer, 0, buffer.Length)
    End Sub

    ' Like adSaveCreateNotExist: an existing file is not overwritten.
    Public Sub SaveToFile(ByVal FileName As String)
        Using datei As New IO.FileStream(FileName, IO.FileMode.CreateNew)
            Puffer.WriteTo(datei)
        End Using
    End Sub

    Public Sub Close()
        Puffer = Nothing
    End Sub
End Class
