' Stands in for JRO.JetEngine (Microsoft Jet and Replication Objects): CompactDatabase writes a compacted copy of a
' closed database file to a new file.
Namespace Global.JRO
    Public Class JetEngine
        Public Sub CompactDatabase(quelle As String, ziel As String)
            Dim datei = Global.System.Data.OleDb.OleDbConnection.FindeDatei(Global.System.Data.OleDb.OleDbConnection.Wert(ziel, "Data Source"))
            If Global.System.IO.File.Exists(datei) Then Throw New Global.System.Data.OleDb.OleDbException("Database already exists.")
            Using verbindung As New Global.System.Data.OleDb.OleDbConnection(quelle)
                verbindung.Open()
                Using befehl As New Global.System.Data.OleDb.OleDbCommand("VACUUM INTO '" & datei.Replace("'", "''") & "'", verbindung)
                    befehl.ExecuteNonQuery()
                End Using
            End Using
            Global.System.Data.OleDb.OleDbConnection.SetzeKennwort(datei, ziel)
        End Sub
    End Class
End Namespace
