'------------------------------------------------------------------------------
' Strongly typed access to the program's resources (src/My/Resources.resx).
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SolroRex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ZalsaTroicon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ZalsaTroicon"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ZalsaTroicon2() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ZalsaTroicon2"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ZalsaTroicon3() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ZalsaTroicon3"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ZalsaTroicon4() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ZalsaTroicon4"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property add_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addfav() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addfav"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CreditsBackground() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CreditsBackground"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cut"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DocExp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DocExp"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Forward() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Forward"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Globe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Globe"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property history() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("history"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property it_search0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("it_search0"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MNUSILVER() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MNUSILVER"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MNUSILVER2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MNUSILVER2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property music_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("music_icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Paste() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Paste"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property popallowed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("popallowed"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Properties() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Properties"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveas() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveas"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Star2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Star2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zalsatrobannerblue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zalsatrobannerblue"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zalsatrobannerbluered() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zalsatrobannerbluered"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zalsatrobannergreen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zalsatrobannergreen"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zalsatrobannerred() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zalsatrobannerred"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Pop_up_Blocked() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Windows_Pop_up_Blocked")
            End Get
        End Property

    End Module
End Namespace
