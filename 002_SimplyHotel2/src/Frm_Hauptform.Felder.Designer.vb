Partial Class Frm_Hauptform
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents DEMOVERSIONToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DEMOVERSIONToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents Timer_APP As Timer
    Friend WithEvents PreisvorschauToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZBerichttäglichToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer_CM As Timer
    Friend WithEvents PictureBox_Timer1 As PictureBox
    Friend WithEvents PictureBox_Timer2 As PictureBox
    Friend WithEvents Label_TimmerCM As Label
    Friend WithEvents Label_TimerAPP As Label
    Friend WithEvents Panel_Nachricht As Panel
    Friend WithEvents PictureBox_NotizSchliessen As PictureBox
    Friend WithEvents NotizToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox_Notiz As TextBox
    Friend WithEvents FileSystemWatcherNotiz As IO.FileSystemWatcher
    Friend WithEvents Timer_Kontrolle As Timer
    Friend WithEvents PictureBox_Notiz As PictureBox
    Friend WithEvents ToolStripMenuItemGruppenBuchungsliste As ToolStripMenuItem
    Friend WithEvents Label_FiscalLog As Label
    Friend WithEvents RichTextBox_FiscalLog As RichTextBox
End Class
