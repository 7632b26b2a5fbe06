Option Strict On
Option Explicit On


Namespace My.Resources

    'Bilder für das Panel unter den Logos (Resources.resx)
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("EasyUp.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ConnectionError() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ConnectionError"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KundenError() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KundenError"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZugangsError() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZugangsError"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
