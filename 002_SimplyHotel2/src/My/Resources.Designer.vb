Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Simply_Hotel_2.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _491() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_491", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property abbruch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("abbruch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property abbruch_12() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("abbruch_12", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property aktualisieren1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("aktualisieren1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property aufzaehlungszeichen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("aufzaehlungszeichen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bett() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bett", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bezahlung_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bezahlung_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_neuefunktionen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_neuefunktionen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CultSwitchLogo300() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CultSwitchLogo300", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dnTSE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dnTSE", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dongleUSBEinstecken() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dongleUSBEinstecken", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property druckicon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("druckicon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property emailabrufengruen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("emailabrufengruen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fernwartung_icon6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fernwartung_icon6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppyicon16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppyicon16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppyicon16_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppyicon16_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Format() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Format", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hcapp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hcapp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_delete_rot_weisserhintergrund() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_delete_rot_weisserhintergrund", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_mail_gruenerhintergrund() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_mail_gruenerhintergrund", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_mail_weisserhintergrund() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_mail_weisserhintergrund", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kalendersymbol() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kalendersymbol", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kreditkarten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kreditkarten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lupe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lupe", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MappingMasterLogo300() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MappingMasterLogo300", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RestaurantGloche() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RestaurantGloche", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SH2Lizenzkarte() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SH2Lizenzkarte", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Signaturkarteklein1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Signaturkarteklein1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property timer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("timer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property User_schwarz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("User_schwarz", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zahnrad() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zahnrad", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
