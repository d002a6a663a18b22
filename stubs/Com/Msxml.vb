' Stand-in for the COM class "MSXML2.XMLHTTP.3.0" (late bound by EFSTABackupV2): a synchronous
' HTTP request through System.Net.

<System.Runtime.InteropServices.ProgId("MSXML2.XMLHTTP.3.0")>
Public Class MsxmlXmlHttp
    Private Methode As String
    Private Adresse As String
    Public ReadOnly Property Status As Integer
    Public ReadOnly Property responseBody As Byte()

    Public Sub Open(ByVal bstrMethod As String, ByVal bstrUrl As String, ByVal varAsync As Boolean)
        Methode = bstrMethod
        Adresse = bstrUrl
    End Sub

    ' Like MSXML, an HTTP error status is reported in Status; only a failed connection raises.
    Public Sub Send()
        Dim anfrage As System.Net.WebRequest = System.Net.WebRequest.Create(Adresse)
        anfrage.Method = Methode
        Dim antwort As System.Net.HttpWebResponse
        Try
            antwort = anfrage.GetResponse()
        Catch ex As System.Net.WebException When ex.Response IsNot Nothing
            antwort = ex.Response
        End Try
        Using antwort
            Dim puffer As New IO.MemoryStream()
            antwort.GetResponseStream().CopyTo(puffer)
            _Status = antwort.StatusCode
            _responseBody = puffer.ToArray()
        End Using
    End Sub
End Class
