' Exports query results as tab-separated text. ExportAccessTabelleinCSV runs an SQL query against
' an Access database through Jet OLE DB and binds the resulting table to the grid on
' Frm_DatenGrid. It then writes an XML copy next to the target file and passes that grid to
' ExportDataGridContentToCSVFile. That routine takes header names from the grid's columns but cell
' values from the DataTable the grid is bound to, so the grid must be bound before the call.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.IO
Imports System.IO.StreamReader
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Module mdl_CSVExport

    Public Sub ExportDataGridContentToCSVFile(DatenContainer As System.Windows.Forms.DataGridView, Filename As String)
        ' Despite its name this holds the last column index, so a 3-column grid loops 0 to 2 and
        ' gets delimiters only between fields, never after the last one.
        Dim RowCount As Integer = DatenContainer.ColumnCount - 1
        Dim DGVDatenTable As DataTable = DatenContainer.DataSource

        Dim DelimiterStr As String = Chr(9)
        If DelimiterStr = "Tab" Then DelimiterStr = Chr(9)
        Try
            ' Overwrites any existing file with UTF-16 text; only IOException is caught here, so
            ' other errors go to the caller.
            Using FStr As New StreamWriter(Filename, False, Encoding.Unicode)
                For i As Integer = 0 To RowCount
                    FStr.Write(DatenContainer.Columns(i).Name.Replace(vbCrLf, " "))
                    If i < RowCount Then FStr.Write(DelimiterStr)
                Next
                FStr.Write(FStr.NewLine)
                For Each DRow As DataRow In DGVDatenTable.Rows
                    For ie As Integer = 0 To RowCount
                        ' DBNull cells leave an empty field, and line breaks inside values become
                        ' spaces so each record stays on one line.
                        If Not Convert.IsDBNull(DRow(ie)) Then FStr.Write(DRow(ie).ToString.Replace(vbCrLf, " "))
                        If ie < RowCount Then FStr.Write(DelimiterStr)
                    Next
                    FStr.Write(FStr.NewLine)
                Next
            End Using

        Catch ex As IOException
            MessageBox.Show(ex.Message, "Exportfehler")
        End Try
    End Sub

    Public Sub ExportAccessTabelleinCSV(DatenbankName As String, SQLString As String, CSVDatei As String, dbPasswort As String, Optional Zusatzinfo As String = "BONiteasy")
        Try
            Dim ConnectionString As String
            Dim AccessConnection As OleDbConnection
            Dim OleDbDatenAdapter As OleDbDataAdapter

            Dim ADOTable As DataTable

            ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & DatenbankName & "; Jet OLEDB:Database Password=" & dbPasswort & ";"

            AccessConnection = New OleDbConnection(ConnectionString)
            OleDbDatenAdapter = New OleDbDataAdapter(SQLString, AccessConnection)
            ADOTable = New DataTable(Zusatzinfo)

            Dim ds As New DataSet
            ' Fill opens and closes the connection itself when it starts closed.
            OleDbDatenAdapter.Fill(ADOTable)
            ' The CSV export at the end reads this grid's DataSource, so this binding must come
            ' before that call.
            Frm_DatenGrid.DataGridView1.DataSource = ADOTable

            ds.Tables.Add(ADOTable)
            ds.DataSetName = "SimplyHotel2_XML_Export_" & Now.ToString("dd.MM.yyyy_HH.mm")

            ds.Tables(0).TableName = Zusatzinfo
            ' Only the extension changes, so export.csv becomes export.xml beside it.
            Dim TleinCSV As String = Path.ChangeExtension(CSVDatei, "xml")
            ds.WriteXml(TleinCSV, XmlWriteMode.IgnoreSchema)
            AccessConnection.Close()
            ds.Dispose()
            ADOTable.Dispose()
            OleDbDatenAdapter.Dispose()
            AccessConnection.Dispose()
            ExportDataGridContentToCSVFile(Frm_DatenGrid.DataGridView1, CSVDatei)
        Catch
            MessageBox.Show("Diese Datenbankabfrage brachte einen Fehler, daher kann kein Ergebnis angezeigt werden!" & vbCrLf & vbCrLf & SQLString, "SQL-Fehler in der Abfrage", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub

End Module
