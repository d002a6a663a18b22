' Stands in for ADOX.Catalog (Microsoft ADO Ext. for DDL and Security), which the program gets through
' CreateObject("ADOX.Catalog"): Create makes a new, empty database file.
Namespace Global.ADOX
    <Global.System.Runtime.InteropServices.ProgId("ADOX.Catalog")>
    Public Class Catalog
        Public Sub Create(verbindung As String)
            Dim datei = Global.System.Data.OleDb.OleDbConnection.FindeDatei(Global.System.Data.OleDb.OleDbConnection.Wert(verbindung, "Data Source"))
            If Global.System.IO.File.Exists(datei) Then Throw New Global.System.Data.OleDb.OleDbException("Database already exists.")
            Global.System.Data.OleDb.OleDbConnection.SetzeKennwort(datei, verbindung)
        End Sub
    End Class
End Namespace
