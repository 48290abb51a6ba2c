Option Strict On
Option Explicit On

Namespace My.Resources

    'Strongly typed access to My\Resources.resx (LORRARIO.v8.Resources); the art is blank placeholders.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("LORRARIO.v8.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Acustical() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Acustical"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AttachedToppers_16F() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AttachedToppers_16F"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Default() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Default"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Canopy_Outside() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Canopy_Outside"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Canopy_inside() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Canopy_inside"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Complete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Complete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DoorIn() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DoorIn"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DoorInk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DoorInk"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DoorOut() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DoorOut"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DoorOutk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DoorOutk"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FabHrd_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FabHrd_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fabric() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Fabric"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GlazedFrame() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GlazedFrame"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame32a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame32a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame42() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame42"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame42a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame42a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame48a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame48a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame53() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame53"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame53a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame53a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame64a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame64a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame80() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame80"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HW_Frame80a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HW_Frame80a"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Incomplete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Incomplete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Off_Modular_Acust() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Off_Modular_Acust"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenBaseLag() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenBaseLag"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PAD_Port_Acu_10() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PAD_Port_Acu_10"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pad_Off_Modular_Fb() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pad_Off_Modular_Fb"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pad_Port_Acu_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pad_Port_Acu_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Topper_Trans() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Topper_Trans"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property monolithicFrame() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("monolithicFrame"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property splash() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("splash"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property surface() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("surface"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PBHW() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PBHW"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
