<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_VPE
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RTF = New IDEALSoftware.VpeProfessional.VpeControl()
        Me.SuspendLayout()
        '
        'RTF
        '
        Me.RTF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RTF.DocFileReadOnly = False
        Me.RTF.EnableHelpRouting = False
        Me.RTF.EnablePrintSetupDialog = True
        Me.RTF.ExternalWindow = True
        Me.RTF.GridMode = IDEALSoftware.VpeProfessional.GridMode.InForeground
        Me.RTF.GridVisible = False
        Me.RTF.Location = New System.Drawing.Point(37, 31)
        Me.RTF.Name = "RTF"
        Me.RTF.PageFormat = IDEALSoftware.VpeProfessional.PageFormat.A4
        Me.RTF.PageHeight = 29.7R
        Me.RTF.PageOrientation = IDEALSoftware.VpeProfessional.PageOrientation.Portrait
        Me.RTF.PageScroller = True
        Me.RTF.PageScrollerTracking = True
        Me.RTF.PageWidth = 21.0R
        Me.RTF.PaperView = True
        Me.RTF.PreviewCtrl = IDEALSoftware.VpeProfessional.PreviewCtrl.JumpTop
        Me.RTF.Rulers = True
        Me.RTF.RulersMeasure = IDEALSoftware.VpeProfessional.RulersMeasure.Centimeter
        Me.RTF.Size = New System.Drawing.Size(304, 88)
        Me.RTF.StatusBar = True
        Me.RTF.StatusSegment = True
        Me.RTF.SwapFileName = Nothing
        Me.RTF.TabIndex = 1
        Me.RTF.TabStop = False
        Me.RTF.tbAbout = True
        Me.RTF.tbClose = True
        Me.RTF.tbGrid = False
        Me.RTF.tbHelp = True
        Me.RTF.tbMail = True
        Me.RTF.tbNavigate = True
        Me.RTF.tbOpen = True
        Me.RTF.tbPrint = True
        Me.RTF.tbSave = True
        Me.RTF.tbScale = True
        Me.RTF.Text = "Rich Text Format Demo"
        Me.RTF.ToolBar = True
        '
        'Frm_VPE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 140)
        Me.Controls.Add(Me.RTF)
        Me.Name = "Frm_VPE"
        Me.Text = "Frm_VPE"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RTF As IDEALSoftware.VpeProfessional.VpeControl
End Class
