Option Strict On
Option Explicit On

Namespace My.Resources

    'Strongly typed access to My\Resources.resx (GALVIREX.v8.Resources); the art is blank placeholders.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GALVIREX.v8.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property GALVIREX() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("GALVIREX"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Button_Default() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Default"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Red"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Complete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Complete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Frame() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Frame"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Frame_Bottom() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Frame_Bottom"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FramelessGlass16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FramelessGlass16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GlassFrame() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GlassFrame"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GlassFrame_Bottom() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GlassFrame_Bottom"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GlassTopper12() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GlassTopper12"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GlassTopper16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GlassTopper16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GlassTopper8() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GlassTopper8"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Incomplete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Incomplete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenFrame_Bottom() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenFrame_Bottom"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pw_holes() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pw_holes"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Raceway() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Raceway"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SlidingClearBottom() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SlidingClearBottom"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SlidingFrostBottom() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SlidingFrostBottom"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SlidingInClear66() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SlidingInClear66"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SlidingInFrost66() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SlidingInFrost66"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SlidingOutClear66() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SlidingOutClear66"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SlidingOutFrost66() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SlidingOutFrost66"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Splash() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Splash"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stack_FramelessGlass_a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stack_FramelessGlass_a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stack_GlassTopper_a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stack_GlassTopper_a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Surface() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Surface"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tack() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tack"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tacked() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tacked"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
