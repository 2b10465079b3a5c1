' Typed access to the program's resources (Resources.resx), in the form the designer writes it.
Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Reaktionstest.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Ampel_Gelb_Gruen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ampel_Gelb_Gruen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ampel_Rot_Gruen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ampel_Rot_Gruen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Eichhoernchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Eichhoernchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ergebnis_Screen_Only() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ergebnis_Screen_Only", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ergebnis_Screen_kl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ergebnis_Screen_kl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hase() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hase", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hase1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hase1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hirsch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hirsch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hirsch1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hirsch1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hirsch2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hirsch2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Keiler1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Keiler1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kinder_StVO_1956_svg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kinder_StVO_1956_svg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_Grau_600() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_Grau_600", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LogobigblackHeld() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LogobigblackHeld", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rehbock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rehbock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rehsprung() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rehsprung", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Steinbock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Steinbock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CarCrash() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CarCrash", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property held_nfk_icon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("held_nfk_icon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property TypeType___TT_Backwards_Sans_Bold() As Byte()
            Get
                Return CType(ResourceManager.GetObject("TypeType___TT_Backwards_Sans_Bold", resourceCulture), Byte())
            End Get
        End Property
    End Module
End Namespace
