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
                    resourceMan = New Global.System.Resources.ResourceManager("GalviTec.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property foldericonleer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("foldericonleer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property foldericon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("foldericon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppyicon16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppyicon16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bonitlogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bonitlogo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property usbdd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("usbdd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
