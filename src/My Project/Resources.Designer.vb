'------------------------------------------------------------------------------
' Strongly typed access to the images in Resources.resx, in the form the resource
' designer generates.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("RalleLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = Value
            End Set
        End Property

        Friend ReadOnly Property Plussen37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plussen37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plussen50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plussen50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plussen76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plussen76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Printer37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Printer37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Printer50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Printer50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Printer76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Printer76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Euro37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Euro37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Euro50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Euro50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Euro76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Euro76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property La37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("La37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property La50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("La50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property La76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("La76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Journaal37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Journaal37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Journaal50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Journaal50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Journaal76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Journaal76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Paww37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Paww37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Paww50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Paww50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Paww76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Paww76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Wg37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Wg37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Wg50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Wg50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Wg76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Wg76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Employee37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Employee37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Employee50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Employee50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Employee76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Employee76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Looncode37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Looncode37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Looncode50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Looncode50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Looncode76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Looncode76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Verwijder37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Verwijder37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Verwijder50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Verwijder50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Verwijder76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Verwijder76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Einde37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Einde37", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Einde50() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Einde50", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Einde76() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Einde76", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
