<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Hauptform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Boolean field starts as False when the form is created. Being Private in a Partial class,
    ''' it can be read and set by every part of Frm_Hauptform but by no other type.
    ''' </summary>
    Private KommtVonContextMenue As Boolean
    ''' <summary>
    ''' Point is a structure, so this field starts at (0,0). Assigning it to another variable copies
    ''' X and Y instead of sharing them, so changing that copy leaves this field as it was.
    ''' </summary>
    Private PanelPos As Point
    ''' <summary>
    ''' Public and mutable, so any code with a reference to this form can read or overwrite it.
    ''' </summary>
    Public TaskMeldungen As String
    ''' <summary>
    ''' Like TaskMeldungen, this is a plain public field, not a property. It starts as False, and a
    ''' write from outside the form raises no event and runs no code here.
    ''' </summary>
    Public IstInRefresh As Boolean
    ''' <summary>
    ''' Holds the form's non-control components so they can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so Handles clauses bind to these controls. Assigning another object to
    ''' one of these fields moves its Handles-bound handlers to that object, and assigning Nothing
    ''' detaches them. Each field stays Nothing until assigned, so no code may read one before the
    ''' controls are created. The Windows Forms designer rewrites these declarations, so hand edits
    ''' here can be lost when the form is saved in the designer.
    ''' </summary>
    Friend WithEvents Panel_Buchungsflaeche As Panel
    ''' <summary>
    ''' DateChanged is raised whenever the selected range changes, including when code sets
    ''' SelectionStart, SelectionEnd or SelectionRange. A handler bound with Handles therefore also
    ''' runs for changes made by code.
    ''' </summary>
    Friend WithEvents MonthCalendar1 As MonthCalendar
    Friend WithEvents Panel_ZeitleisteOben As Panel
    ''' <summary>
    ''' Declaring the menu item fields below places nothing in a menu. An item appears only once it
    ''' is added to this strip's Items or to another item's DropDownItems.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    ''' <summary>
    ''' Items added to this item's DropDownItems open as its submenu. Its own Click is still raised
    ''' when it is clicked, even if it has a submenu.
    ''' </summary>
    Friend WithEvents DateiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Dragging the thumb only reaches Maximum - LargeChange + 1, not Maximum. With Maximum 100 and
    ''' LargeChange 10 the mouse stops at 91, while code may still set Value to 100.
    ''' </summary>
    Friend WithEvents VScrollBar1 As VScrollBar
    Friend WithEvents Panel_NavigationUnterBuchungen As Panel
    Friend WithEvents Panel_ganzunten As Panel
    Friend WithEvents lbl_globaleProgramminfos As Label
    Friend WithEvents lbl_Datenordner As Label
    Friend WithEvents lbl_UserInfoUnten As Label
    ''' <summary>
    ''' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so a computed
    ''' progress count has to stay within that range before it is assigned.
    ''' </summary>
    Friend WithEvents ProgressBar_LadeAlles As ProgressBar
    ''' <summary>
    ''' Click is raised by a mouse click, by PerformClick, and by the Enter key when the button is
    ''' the form's AcceptButton. A Handles-bound handler cannot tell these apart from the event
    ''' alone.
    ''' </summary>
    Friend WithEvents Btn_einstellungen As Button
    ''' <summary>
    ''' TextChanged is raised on every edit and also when code assigns Text. A handler bound to it
    ''' therefore runs once per keystroke as well as for assignments made by code.
    ''' </summary>
    Friend WithEvents Textbox_Suche As TextBox
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel1 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Button_Gast As Button
    Friend WithEvents Button_Sofortverkauf As Button
    Friend WithEvents Button_AppSync As Button
    Friend WithEvents Panel_LinkerZimmerBereich As Panel
    ''' <summary>
    ''' Controls that overlap inside the same parent draw in z-order. The control nearer the front
    ''' of the parent's Controls collection covers the others, and BringToFront or SendToBack
    ''' changes that order.
    ''' </summary>
    Friend WithEvents Panel_OverlayLinksUnten As Panel
    Friend WithEvents Button_Plus1Woche As Button
    Friend WithEvents Button_Kalender As Button
    Friend WithEvents Button_imHaus As Button
    Friend WithEvents Button_Minus1Monat As Button
    Friend WithEvents Button_Plus1Monat As Button
    Friend WithEvents Button_Heute As Button
    Friend WithEvents Button_Minus1Woche As Button
    Friend WithEvents Button_Anreisen As Button
    Friend WithEvents Button_Abreisen As Button
    ''' <summary>
    ''' A panel receives mouse events only where it is visible and not covered by a sibling. While a
    ''' panel lies on top of other controls, it takes their clicks in that area.
    ''' </summary>
    Friend WithEvents Panel_Fadenkreuz As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents ZoomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents KleinerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents STRGMausradStufenlosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button_Berichte As Button
    ''' <summary>
    ''' Setting Visible to False on a panel also hides every control it contains. Hidden child
    ''' controls get no mouse or keyboard input until the panel is shown again.
    ''' </summary>
    Friend WithEvents Panel_ZimmerPopup As Panel
    Friend WithEvents Label_ZimmerStatusTitel As Label
    Friend WithEvents Label_ZimmerStatusSauberkeit As Label
    Friend WithEvents Panel_FadenkreuzOben As Panel
    Friend WithEvents Label_NeuerBalken As Label
    Friend WithEvents FarbgestaltungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EinfarbigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RahmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label_ZimmerAusstattung As Label
    Friend WithEvents Panel_KalenderPopup As Panel
    Friend WithEvents Label_KalenderPopupTitel As Label
    Friend WithEvents lbl_KalenderPopupInhalt As Label
    ''' <summary>
    ''' ToolStripMenuItem has no built-in grouping. Setting Checked on one of these status items
    ''' does not clear the others, and CheckOnClick toggles only the item that was clicked.
    ''' </summary>
    Friend WithEvents Status1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LegendeEinblendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel_BuchungsPopup As Panel
    Friend WithEvents Label_BuchungsPopup As Label
    Friend WithEvents PopupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜberDenReservierungsbalkenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜberDenZimmernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜberDemKalenderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel_Kalender As Panel
    Friend WithEvents Label_KalenderTitel As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    ''' <summary>
    ''' MonthCalendar1 and MonthCalendar2 are separate instances with their own selection. Choosing
    ''' a date in one leaves the other unchanged unless code copies the value across.
    ''' </summary>
    Friend WithEvents MonthCalendar2 As MonthCalendar
    Friend WithEvents Button_Plus1Tag As Button
    Friend WithEvents Button_KalenderAktuell As Button
    Friend WithEvents Button_Minus1Tag As Button
    Friend WithEvents Panel_RundumKalenderRichText As Panel
    ''' <summary>
    ''' Color holds the user's choice only after ShowDialog returns DialogResult.OK. On Cancel it
    ''' keeps its previous value.
    ''' </summary>
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Panel_RundumWochenansicht As Panel
    Friend WithEvents Button_KalenderZeigeTag As Button
    ''' <summary>
    ''' The seven day labels and seven day text boxes are separate fields, not an array. Code that
    ''' walks over them must name each field or find them through a parent's Controls collection.
    ''' </summary>
    Friend WithEvents Label_Tag7 As Label
    Friend WithEvents Label_Tag6 As Label
    Friend WithEvents Label_Tag5 As Label
    Friend WithEvents Label_Tag4 As Label
    Friend WithEvents Label_Tag3 As Label
    Friend WithEvents Label_Tag2 As Label
    Friend WithEvents Label_Tag1 As Label
    Friend WithEvents TextBox_Tag7 As TextBox
    Friend WithEvents TextBox_Tag6 As TextBox
    Friend WithEvents TextBox_Tag5 As TextBox
    Friend WithEvents TextBox_Tag4 As TextBox
    Friend WithEvents TextBox_Tag3 As TextBox
    Friend WithEvents TextBox_Tag2 As TextBox
    Friend WithEvents TextBox_Tag1 As TextBox
    Friend WithEvents Label_StatusLinks As Label
    Friend WithEvents GrundeinstellungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel_KalenderOben As Panel
    Friend WithEvents Button_KalenderZeigeWoche As Button
    Friend WithEvents GästekarteiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ErweiterteBelegsucheToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents DatensicherungDurchführenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents NullbelegErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FinanzexportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SofortverkaufToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SammelrechnungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnlineBenutzerhandbuchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnlineUpdateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FernwartungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents SysteminformationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BenutzerAbUndAnmeldenToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' SelectedPath holds the user's choice only after ShowDialog returns DialogResult.OK. On
    ''' Cancel it keeps whatever value it had before.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Button_Auslastung As Button
    Friend WithEvents AusgeblendeteBuchungenAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label_PopupStatus As Label
    ''' <summary>
    ''' A ContextMenuStrip opens only when it is assigned to a control's ContextMenuStrip property
    ''' or shown with Show. When it opens from a control, SourceControl reports which control that
    ''' was, and its Opening event can be cancelled.
    ''' </summary>
    Friend WithEvents ContextMenuStripReinigung As ContextMenuStrip
    Friend WithEvents SauberToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZuReinigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EndreinigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TechnischesProblemToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Each item in this strip raises its own Click. Closing the strip without choosing an item
    ''' raises Closed but no item Click, so nothing bound to the items runs in that case.
    ''' </summary>
    Friend WithEvents ContextMenuStrip_EinAusChecken As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents AbbrechenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel_StreifenInBuchungsPopup As Panel
    Friend WithEvents Panel_StreifenInZimmerPopup As Panel
    Friend WithEvents Panel_BalkenInKalenderPopup As Panel
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents AbbrechenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ZahlbelegeToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous image. An image created
    ''' in code stays alive until it is disposed or no longer referenced.
    ''' </summary>
    Friend WithEvents PictureBox_Suche As PictureBox
    Friend WithEvents TextBox_Kalendertag As TextBox
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
End Class
