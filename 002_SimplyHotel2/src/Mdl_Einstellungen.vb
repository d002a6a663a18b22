''' <summary>
''' Backs up every user setting to text files in a data folder and restores them from there. Export
''' writes each setting as a line "type;name;value" twice, once to a file named after this machine
''' and once to a shared file. Import prefers the machine file and falls back to the shared one.
''' Colors are written as ARGB integers and other values as invariant-culture text, which is the
''' form the import parses back, so the two methods must change together.
''' </summary>
Public Module mdl_Einstellungen
    Public Sub ExportSettings(Optional Datenordner As String = "")
        ' An empty folder means the application's own directory; ImportSettings uses the same
        ' default, so both methods work on the same files.
        If Datenordner = "" Then Datenordner = My.Application.Info.DirectoryPath
        Try
            ' One Try covers both files, so a write failure ends the whole export with the message
            ' below, and if the first file fails the second is not written.
            Dim pfad As String = IO.Path.Combine(Datenordner, "sh2client_" & Environment.MachineName & ".config")
            Dim trennzeichen As String = ";"
            ' Datei in Verzeichnis schreiben
            Using file As New IO.StreamWriter(pfad)
                For Each p As Configuration.SettingsPropertyValue In My.Settings.PropertyValues
                    If p.Property.PropertyType.ToString = "System.Drawing.Color" Then
                        ' ImportSettings rebuilds colors with Color.FromArgb(CInt(...)), so a
                        ' color is stored as one signed integer; opaque red, for example, becomes
                        ' -65536.
                        file.WriteLine(p.Property.PropertyType.ToString & trennzeichen & p.Name & trennzeichen & CType(p.PropertyValue, Drawing.Color).ToArgb().ToString())
                    Else
                        ' Invariant culture writes a Double such as 1.5 with a dot, which is the
                        ' decimal separator Val expects on import.
                        file.WriteLine(p.Property.PropertyType.ToString & trennzeichen & p.Name & trennzeichen & Convert.ToString(p.PropertyValue, Globalization.CultureInfo.InvariantCulture))
                    End If
                Next
            End Using
            pfad = IO.Path.Combine(Datenordner, "sh2client.config")
            trennzeichen = ";"
            ' Datei in Verzeichnis schreiben
            Using file As New IO.StreamWriter(pfad)
                For Each p As Configuration.SettingsPropertyValue In My.Settings.PropertyValues
                    If p.Property.PropertyType.ToString = "System.Drawing.Color" Then
                        file.WriteLine(p.Property.PropertyType.ToString & trennzeichen & p.Name & trennzeichen & CType(p.PropertyValue, Drawing.Color).ToArgb().ToString())
                    Else
                        file.WriteLine(p.Property.PropertyType.ToString & trennzeichen & p.Name & trennzeichen & Convert.ToString(p.PropertyValue, Globalization.CultureInfo.InvariantCulture))
                    End If
                Next
            End Using
        Catch ex As Exception
            MsgBox("Dateien im Ordner '" & Datenordner & "' sind schreibgeschützt/blockiert. Bitte starten Sie den Server und Client neu!" & vbNewLine & vbNewLine & ex.Message)
        End Try
    End Sub

    Public Sub ImportSettings(Optional Datenordner As String = "")
        If Datenordner = "" Then Datenordner = My.Application.Info.DirectoryPath
        Dim path As String = IO.Path.Combine(Datenordner, "sh2client_" & Environment.MachineName & ".config")
        ' The machine file wins whenever it exists. Without either file nothing is imported, and
        ' the settings stay as they are.
        If System.IO.File.Exists(path) = False Then
            path = IO.Path.Combine(Datenordner, "sh2client.config")
            If System.IO.File.Exists(path) = False Then
                Exit Sub
            End If
        End If
        Dim trennzeichen As String = ";"

        Try
            Using file As New IO.StreamReader(path)
                ' Peek returns -1 at the end of the file, which ends the loop.
                Do While file.Peek > 0
                    Dim zeile As String = file.ReadLine
                    ' A line with fewer than two separators has no values(2), so reading it throws
                    ' and ends the import in the Catch.
                    Dim values() As String = zeile.Split(trennzeichen.ToCharArray(), 3)
                    ' The third field is the rest of the line, so a value may hold the separator.
                    ' Lines with a type not listed here are skipped.
                    Select Case values(0)
                        Case "System.Boolean"
                            My.Settings(values(1)) = CBool(values(2))
                        Case "System.String"
                            My.Settings(values(1)) = values(2)
                        Case "System.Int32"
                            My.Settings(values(1)) = CInt(values(2))
                        Case "System.Double"
                            ' Val reads the dot-formatted text from the export the same way under
                            ' any current culture.
                            My.Settings(values(1)) = Val(values(2))
                        Case "System.Drawing.Color"
                            My.Settings(values(1)) = Drawing.Color.FromArgb(CInt(values(2)))
                    End Select
                Loop
            End Using
            ' Save runs only when every line succeeded. After an exception, values already
            ' assigned stay in memory but are not saved here.
            My.Settings.Save()
        Catch
            ' Any failure lands here, including a stored name that no longer exists as a setting,
            ' which the settings indexer rejects with an exception.
            MessageBox.Show("Backup-Einstellungen konnten nicht vollständig importiert werden oder die Konfiguration hat sich nach einem Programmupdate geändert!" & vbNewLine & vbNewLine & _
                            "(Kein Fehler - nur ein Hinweis)", "Import der Backup-Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Module
