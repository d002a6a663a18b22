' Builds the settings form by running the designer setup in its constructor, disposes the designer
' components before the base form, and declares public counters and a string grid.
Imports System.Data.OleDb

Partial Public Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public DragDropListviewQuelle As Integer = 0
    Public DragDropListviewZiel As Integer = 0

    Public LetztesArrangementIndex As Integer = 0
    Private CSVImportFile As String = ""

    Public GesamtImportZeilen As Integer = 0
    Public GesamtImportSpalten As Integer = 0
    ''' <summary>
    ''' Starts as a 2 by 2 grid, since New String(1, 1) gives indices 0 to 1 in each dimension.
    ''' </summary>
    Public ImportDaten(,) As String = New String(1, 1) {}

    Public MaxImportAnzahl As Integer = 30000


    Private Property CTRLX As New Microsoft.VisualBasic.Devices.Keyboard

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only when disposing is True, not when it is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
