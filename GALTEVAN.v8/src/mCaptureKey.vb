''' <summary>
''' Declares the Win32 GetAsyncKeyState function, a key-state byte buffer and named virtual-key
''' codes for keyboard keys and mouse buttons. GetAsyncKeyState takes one of these codes. Its Short
''' result has the high-order bit set while the key is down. VBFixedArray(255) on kbByte sizes it as
''' 256 elements, indexes 0 to 255, but the array stays unallocated until Initialize runs ReDim
''' kbByte(255). So kbArray.Initialize must be called before kbArray.kbByte is indexed. The S suffix
''' makes each constant a Short; for example, &amp;HA4S is 164.
''' </summary>
Friend Module mCaptureKey
#Region "API Declaration Statements"
    Public Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
#End Region

#Region "Key Array Declaration Statement"
    ' 1. Create an array to store the state of the keys
    Public Structure KeyboardBytes
        <VBFixedArray(255)>
        Public kbByte() As Byte
        Public Sub Initialize()
            ReDim kbByte(255)
        End Sub
    End Structure

    Public kbArray As KeyboardBytes
#End Region

#Region "Virtual Key Constants"
    Public Const KEY_MENU = &H12S
    Public Const KEY_LMENU = &HA4S
    Public Const KEY_RMENU = &HA5S
    Public Const KEY_SHIFT = &H10S
    Public Const KEY_LSHIFT = &HA0S
    Public Const KEY_RSHIFT = &HA1S
    Public Const KEY_CONTROL = &H11S
    Public Const KEY_LCONTROL = &HA2S
    Public Const KEY_RCONTROL = &HA3S
    Public Const KEY_LBUTTON = &H1S
    Public Const KEY_MBUTTON = &H4S
    Public Const KEY_RBUTTON = &H2S
    Public Const KEY_NUMPAD0 = &H60S
    Public Const KEY_NUMPAD1 = &H61S
    Public Const KEY_NUMPAD2 = &H62S
    Public Const KEY_NUMPAD3 = &H63S
    Public Const KEY_NUMPAD4 = &H64S
    Public Const KEY_NUMPAD5 = &H65S
    Public Const KEY_NUMPAD6 = &H66S
    Public Const KEY_NUMPAD7 = &H67S
    Public Const KEY_NUMPAD8 = &H68S
    Public Const KEY_NUMPAD9 = &H69S
    Public Const KEY_F1 = &H70S
    Public Const KEY_F2 = &H71S
    Public Const KEY_F3 = &H72S
    Public Const KEY_F4 = &H73S
    Public Const KEY_F5 = &H74S
    Public Const KEY_F6 = &H75S
    Public Const KEY_F7 = &H76S
    Public Const KEY_F8 = &H77S
    Public Const KEY_F9 = &H78S
    Public Const KEY_F10 = &H79S
    Public Const KEY_F11 = &H7AS
    Public Const KEY_F12 = &H7BS
    Public Const KEY_F13 = &H7CS
    Public Const KEY_F14 = &H7DS
    Public Const KEY_F15 = &H7ES
    Public Const KEY_F16 = &H7FS
    Public Const KEY_F17 = &H80S
    Public Const KEY_F18 = &H81S
    Public Const KEY_F19 = &H82S
    Public Const KEY_F20 = &H83S
    Public Const KEY_F21 = &H84S
    Public Const KEY_F22 = &H85S
    Public Const KEY_F23 = &H86S
    Public Const KEY_F24 = &H87S
    Public Const KEY_ADD = &H6BS
    Public Const KEY_ATTN = &HF6S
    Public Const KEY_BACK = &H8S
    Public Const KEY_CANCEL = &H3S
    Public Const KEY_CAPITAL = &H14S
    Public Const KEY_CLEAR = &HCS
    Public Const KEY_CRSEL = &HF7S
    Public Const KEY_DECIMAL = &H6ES
    Public Const KEY_DELETE = &H2ES
    Public Const KEY_DIVIDE = &H6FS
    Public Const KEY_DOWN = &H28S
    Public Const KEY_END = &H23S
    Public Const KEY_EREOF = &HF9S
    Public Const KEY_ESCAPE = &H1BS
    Public Const KEY_EXECUTE = &H2BS
    Public Const KEY_EXSEL = &HF8S
    Public Const KEY_HELP = &H2FS
    Public Const KEY_HOME = &H24S
    Public Const KEY_INSERT = &H2DS
    Public Const KEY_LEFT = &H25S
    Public Const KEY_MULTIPLY = &H6AS
    Public Const KEY_NEXT = &H22S
    Public Const KEY_NONAME = &HFCS
    Public Const KEY_NUMLOCK = &H90S
    Public Const KEY_OEM_CLEAR = &HFES
    Public Const KEY_PA1 = &HFDS
    Public Const KEY_PAUSE = &H13S
    Public Const KEY_PLAY = &HFAS
    Public Const KEY_PRINT = &H2AS
    Public Const KEY_PRIOR = &H21S
    Public Const KEY_PROCESSKEY = &HE5S
    Public Const KEY_RETURN = &HDS
    Public Const KEY_RIGHT = &H27S
    Public Const KEY_SCROLL = &H91S
    Public Const KEY_SELECT = &H29S
    Public Const KEY_SEPARATOR = &H6CS
    Public Const KEY_SNAPSHOT = &H2CS
    Public Const KEY_SPACE = &H20S
    Public Const KEY_SUBTRACT = &H6DS
    Public Const KEY_TAB = &H9S
    Public Const KEY_UP = &H26S
    Public Const KEY_ZOOM = &HFBS
#End Region
End Module
