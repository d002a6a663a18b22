Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Auto-Speichern für My.Settings einschalten"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SH2_Datenordner() As String
            Get
                Return CType(Me("SH2_Datenordner"),String)
            End Get
            Set
                Me("SH2_Datenordner") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Button_Farbverlauf() As Boolean
            Get
                Return CType(Me("Button_Farbverlauf"),Boolean)
            End Get
            Set
                Me("Button_Farbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Button_Rahmen() As Boolean
            Get
                Return CType(Me("Button_Rahmen"),Boolean)
            End Get
            Set
                Me("Button_Rahmen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Legende() As Boolean
            Get
                Return CType(Me("Legende"),Boolean)
            End Get
            Set
                Me("Legende") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Zoomfaktor() As Integer
            Get
                Return CType(Me("Zoomfaktor"),Integer)
            End Get
            Set
                Me("Zoomfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Popup_Reservierungen() As Boolean
            Get
                Return CType(Me("Popup_Reservierungen"),Boolean)
            End Get
            Set
                Me("Popup_Reservierungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Popup_Zimmer() As Boolean
            Get
                Return CType(Me("Popup_Zimmer"),Boolean)
            End Get
            Set
                Me("Popup_Zimmer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Popup_Kalender() As Boolean
            Get
                Return CType(Me("Popup_Kalender"),Boolean)
            End Get
            Set
                Me("Popup_Kalender") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property FensterpositionX() As Integer
            Get
                Return CType(Me("FensterpositionX"),Integer)
            End Get
            Set
                Me("FensterpositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FensterpositionY() As Integer
            Get
                Return CType(Me("FensterpositionY"),Integer)
            End Get
            Set
                Me("FensterpositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1280")>  _
        Public Property Fensterbreite() As Integer
            Get
                Return CType(Me("Fensterbreite"),Integer)
            End Get
            Set
                Me("Fensterbreite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800")>  _
        Public Property Fensterhoehe() As Integer
            Get
                Return CType(Me("Fensterhoehe"),Integer)
            End Get
            Set
                Me("Fensterhoehe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NeueBuchungNachfragen() As Boolean
            Get
                Return CType(Me("NeueBuchungNachfragen"),Boolean)
            End Get
            Set
                Me("NeueBuchungNachfragen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Drucker")>  _
        Public Property AusgabeMedium() As String
            Get
                Return CType(Me("AusgabeMedium"),String)
            End Get
            Set
                Me("AusgabeMedium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BenutzerAnmeldungErforderlich() As Boolean
            Get
                Return CType(Me("BenutzerAnmeldungErforderlich"),Boolean)
            End Get
            Set
                Me("BenutzerAnmeldungErforderlich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ZuletztAngemeldeterBenutzer() As String
            Get
                Return CType(Me("ZuletztAngemeldeterBenutzer"),String)
            End Get
            Set
                Me("ZuletztAngemeldeterBenutzer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SonstigeZahlung() As String
            Get
                Return CType(Me("SonstigeZahlung"),String)
            End Get
            Set
                Me("SonstigeZahlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutomatischZurMitte() As Boolean
            Get
                Return CType(Me("AutomatischZurMitte"),Boolean)
            End Get
            Set
                Me("AutomatischZurMitte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PDFHochkant() As Boolean
            Get
                Return CType(Me("PDFHochkant"),Boolean)
            End Get
            Set
                Me("PDFHochkant") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ZeigeAuslastung() As Boolean
            Get
                Return CType(Me("ZeigeAuslastung"),Boolean)
            End Get
            Set
                Me("ZeigeAuslastung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Programmseriennummer() As String
            Get
                Return CType(Me("Programmseriennummer"),String)
            End Get
            Set
                Me("Programmseriennummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HS3Pfad() As String
            Get
                Return CType(Me("HS3Pfad"),String)
            End Get
            Set
                Me("HS3Pfad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HS3Zusatzoptionen() As Boolean
            Get
                Return CType(Me("HS3Zusatzoptionen"),Boolean)
            End Get
            Set
                Me("HS3Zusatzoptionen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EmailAnlage2() As String
            Get
                Return CType(Me("EmailAnlage2"),String)
            End Get
            Set
                Me("EmailAnlage2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Wochenansicht() As Boolean
            Get
                Return CType(Me("Wochenansicht"),Boolean)
            End Get
            Set
                Me("Wochenansicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EFSTA_StatusFensterAnzeigen() As Boolean
            Get
                Return CType(Me("EFSTA_StatusFensterAnzeigen"),Boolean)
            End Get
            Set
                Me("EFSTA_StatusFensterAnzeigen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EFSTA_IP() As String
            Get
                Return CType(Me("EFSTA_IP"),String)
            End Get
            Set
                Me("EFSTA_IP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EFSTA_Kassennummer() As String
            Get
                Return CType(Me("EFSTA_Kassennummer"),String)
            End Get
            Set
                Me("EFSTA_Kassennummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EFSTA_Land() As Integer
            Get
                Return CType(Me("EFSTA_Land"),Integer)
            End Get
            Set
                Me("EFSTA_Land") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EFSTA_Aktiv() As Boolean
            Get
                Return CType(Me("EFSTA_Aktiv"),Boolean)
            End Get
            Set
                Me("EFSTA_Aktiv") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HS3Steuerfrei() As Boolean
            Get
                Return CType(Me("HS3Steuerfrei"),Boolean)
            End Get
            Set
                Me("HS3Steuerfrei") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TSKennnummer() As String
            Get
                Return CType(Me("TSKennnummer"),String)
            End Get
            Set
                Me("TSKennnummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TSArt() As String
            Get
                Return CType(Me("TSArt"),String)
            End Get
            Set
                Me("TSArt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TSStandort() As String
            Get
                Return CType(Me("TSStandort"),String)
            End Get
            Set
                Me("TSStandort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property APPAktiv() As Boolean
            Get
                Return CType(Me("APPAktiv"),Boolean)
            End Get
            Set
                Me("APPAktiv") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property APPAktivierungskey() As String
            Get
                Return CType(Me("APPAktivierungskey"),String)
            End Get
            Set
                Me("APPAktivierungskey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property APPIntervall() As Integer
            Get
                Return CType(Me("APPIntervall"),Integer)
            End Get
            Set
                Me("APPIntervall") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property APPHotelname() As String
            Get
                Return CType(Me("APPHotelname"),String)
            End Get
            Set
                Me("APPHotelname") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CM_Modulaktivierung() As String
            Get
                Return CType(Me("CM_Modulaktivierung"),String)
            End Get
            Set
                Me("CM_Modulaktivierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CM_Manager() As String
            Get
                Return CType(Me("CM_Manager"),String)
            End Get
            Set
                Me("CM_Manager") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CM_PropertyID() As String
            Get
                Return CType(Me("CM_PropertyID"),String)
            End Get
            Set
                Me("CM_PropertyID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CM_ReduktionProzent() As Double
            Get
                Return CType(Me("CM_ReduktionProzent"),Double)
            End Get
            Set
                Me("CM_ReduktionProzent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CM_ReduktionAbsolut() As Integer
            Get
                Return CType(Me("CM_ReduktionAbsolut"),Integer)
            End Get
            Set
                Me("CM_ReduktionAbsolut") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property CM_PreiseAus() As Integer
            Get
                Return CType(Me("CM_PreiseAus"),Integer)
            End Get
            Set
                Me("CM_PreiseAus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property CM_Intervall() As Integer
            Get
                Return CType(Me("CM_Intervall"),Integer)
            End Get
            Set
                Me("CM_Intervall") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CM_Tourismusabgabeenthalten() As Boolean
            Get
                Return CType(Me("CM_Tourismusabgabeenthalten"),Boolean)
            End Get
            Set
                Me("CM_Tourismusabgabeenthalten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CM_ZimmerNachAnlageOeffnen() As Boolean
            Get
                Return CType(Me("CM_ZimmerNachAnlageOeffnen"),Boolean)
            End Get
            Set
                Me("CM_ZimmerNachAnlageOeffnen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CM_AusLastungUnter() As Integer
            Get
                Return CType(Me("CM_AusLastungUnter"),Integer)
            End Get
            Set
                Me("CM_AusLastungUnter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CM_AusLastungUeber() As Integer
            Get
                Return CType(Me("CM_AusLastungUeber"),Integer)
            End Get
            Set
                Me("CM_AusLastungUeber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CM_AusLastungUnterReduzieren() As Integer
            Get
                Return CType(Me("CM_AusLastungUnterReduzieren"),Integer)
            End Get
            Set
                Me("CM_AusLastungUnterReduzieren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CM_AusLastungUeberErhoehen() As Integer
            Get
                Return CType(Me("CM_AusLastungUeberErhoehen"),Integer)
            End Get
            Set
                Me("CM_AusLastungUeberErhoehen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property CM_BuchungenAbholenIntervall() As Integer
            Get
                Return CType(Me("CM_BuchungenAbholenIntervall"),Integer)
            End Get
            Set
                Me("CM_BuchungenAbholenIntervall") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CM_Logging() As Boolean
            Get
                Return CType(Me("CM_Logging"),Boolean)
            End Get
            Set
                Me("CM_Logging") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1280")>  _
        Public Property Nachricht_top() As Integer
            Get
                Return CType(Me("Nachricht_top"),Integer)
            End Get
            Set
                Me("Nachricht_top") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800")>  _
        Public Property Nachricht_left() As Integer
            Get
                Return CType(Me("Nachricht_left"),Integer)
            End Get
            Set
                Me("Nachricht_left") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NotizZeigen() As Boolean
            Get
                Return CType(Me("NotizZeigen"),Boolean)
            End Get
            Set
                Me("NotizZeigen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EFSTAD_KassennummerTT() As String
            Get
                Return CType(Me("EFSTAD_KassennummerTT"),String)
            End Get
            Set
                Me("EFSTAD_KassennummerTT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DatensicherungsPfad() As String
            Get
                Return CType(Me("DatensicherungsPfad"),String)
            End Get
            Set
                Me("DatensicherungsPfad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property EFSTAD_DruckeQR() As Boolean
            Get
                Return CType(Me("EFSTAD_DruckeQR"),Boolean)
            End Get
            Set
                Me("EFSTAD_DruckeQR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EFSTAD_KassennummerTL() As String
            Get
                Return CType(Me("EFSTAD_KassennummerTL"),String)
            End Get
            Set
                Me("EFSTAD_KassennummerTL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Offlinecounter() As Integer
            Get
                Return CType(Me("Offlinecounter"),Integer)
            End Get
            Set
                Me("Offlinecounter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MinLOS() As Integer
            Get
                Return CType(Me("MinLOS"),Integer)
            End Get
            Set
                Me("MinLOS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StandardZimmerpreisGestaltungIstmanuell() As Boolean
            Get
                Return CType(Me("StandardZimmerpreisGestaltungIstmanuell"),Boolean)
            End Get
            Set
                Me("StandardZimmerpreisGestaltungIstmanuell") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EFSTA_STATE_AnzahlAusgefallen() As Integer
            Get
                Return CType(Me("EFSTA_STATE_AnzahlAusgefallen"),Integer)
            End Get
            Set
                Me("EFSTA_STATE_AnzahlAusgefallen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>  _
        Public Property LetzteDatensicherung() As Date
            Get
                Return CType(Me("LetzteDatensicherung"),Date)
            End Get
            Set
                Me("LetzteDatensicherung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CM_ServerURL() As String
            Get
                Return CType(Me("CM_ServerURL"),String)
            End Get
            Set
                Me("CM_ServerURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property APP_ServerURL() As String
            Get
                Return CType(Me("APP_ServerURL"),String)
            End Get
            Set
                Me("APP_ServerURL") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Simply_Hotel_2.My.MySettings
            Get
                Return Global.Simply_Hotel_2.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
