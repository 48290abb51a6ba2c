''' <summary>
''' Holds what is needed to read keyboard and mouse-button state through the Win32 API: the
''' GetAsyncKeyState import, a 256-byte buffer with one slot per virtual-key code, and named
''' virtual-key codes to pass to that import. GetAsyncKeyState takes one of these codes and returns
''' a Short whose sign bit is set while the key is held, so a negative result means the key is down.
''' No method here calls the import, and the buffer has to be sized by Initialize before its bytes
''' are used.
''' </summary>
Public Class cCaptureKey
    ''' <summary>
    ''' Takes a virtual-key code from 0 to 255 and reports that key's state at the moment of the
    ''' call rather than from the message queue, so it answers even when this application does not
    ''' have focus.
    ''' </summary>
    Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    Public Structure KeyboardBytes
        ''' <summary>
        ''' The VBFixedArray attribute only declares a length of 256; the field itself stays Nothing
        ''' until Initialize allocates it.
        ''' </summary>
        <VBFixedArray(255)> Dim kbByte() As Byte

        Public Sub Initialize()
            ' An upper bound of 255 gives 256 elements, indices 0 to 255, so any virtual-key code
            ' indexes a slot directly; for example kbByte(KEY_F1) is slot &H70, which is 112.
            ReDim kbByte(255)
        End Sub
    End Structure

    ''' <summary>
    ''' Call kbArray.Initialize() before use, because indexing kbByte before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Public kbArray As KeyboardBytes

    ''' <summary>
    ''' Modifiers come in a generic form and in left and right forms; the generic Alt (MENU), Shift
    ''' and Control codes report the key on either side, while the L and R codes tell the sides
    ''' apart.
    ''' </summary>
    Public Const KEY_MENU          As Short =   &H12
    Public Const KEY_LMENU         As Short =   &HA4
    Public Const KEY_RMENU         As Short =   &HA5
    Public Const KEY_SHIFT         As Short =   &H10
    Public Const KEY_LSHIFT        As Short =   &HA0
    Public Const KEY_RSHIFT        As Short =   &HA1
    Public Const KEY_CONTROL       As Short =   &H11
    Public Const KEY_LCONTROL      As Short =   &HA2
    Public Const KEY_RCONTROL      As Short =   &HA3
    ''' <summary>
    ''' Mouse buttons share the virtual-key code space, so the same import reads them.
    ''' </summary>
    Public Const KEY_LBUTTON       As Short =   &H1
    Public Const KEY_MBUTTON       As Short =   &H4
    Public Const KEY_RBUTTON       As Short =   &H2
    ''' <summary>
    ''' Keypad digits are contiguous, so digit d is KEY_NUMPAD0 + d; for example 7 gives &amp;H60 +
    ''' 7 = &amp;H67.
    ''' </summary>
    Public Const KEY_NUMPAD0       As Short =   &H60
    Public Const KEY_NUMPAD1       As Short =   &H61
    Public Const KEY_NUMPAD2       As Short =   &H62
    Public Const KEY_NUMPAD3       As Short =   &H63
    Public Const KEY_NUMPAD4       As Short =   &H64
    Public Const KEY_NUMPAD5       As Short =   &H65
    Public Const KEY_NUMPAD6       As Short =   &H66
    Public Const KEY_NUMPAD7       As Short =   &H67
    Public Const KEY_NUMPAD8       As Short =   &H68
    Public Const KEY_NUMPAD9       As Short =   &H69
    ''' <summary>
    ''' Function keys are contiguous as well, so Fn is &amp;H6F + n; F10 is &amp;H6F + 10 = &amp;H79
    ''' and F24 is &amp;H87.
    ''' </summary>
    Public Const KEY_F1            As Short =   &H70
    Public Const KEY_F2            As Short =   &H71
    Public Const KEY_F3            As Short =   &H72
    Public Const KEY_F4            As Short =   &H73
    Public Const KEY_F5            As Short =   &H74
    Public Const KEY_F6            As Short =   &H75
    Public Const KEY_F7            As Short =   &H76
    Public Const KEY_F8            As Short =   &H77
    Public Const KEY_F9            As Short =   &H78
    Public Const KEY_F10           As Short =   &H79
    Public Const KEY_F11           As Short =   &H7A
    Public Const KEY_F12           As Short =   &H7B
    Public Const KEY_F13           As Short =   &H7C
    Public Const KEY_F14           As Short =   &H7D
    Public Const KEY_F15           As Short =   &H7E
    Public Const KEY_F16           As Short =   &H7F
    Public Const KEY_F17           As Short =   &H80
    Public Const KEY_F18           As Short =   &H81
    Public Const KEY_F19           As Short =   &H82
    Public Const KEY_F20           As Short =   &H83
    Public Const KEY_F21           As Short =   &H84
    Public Const KEY_F22           As Short =   &H85
    Public Const KEY_F23           As Short =   &H86
    Public Const KEY_F24           As Short =   &H87
    Public Const KEY_ADD           As Short =   &H6B
    Public Const KEY_ATTN          As Short =   &HF6
    Public Const KEY_BACK          As Short =   &H8        ' backspace
    Public Const KEY_CANCEL        As Short =   &H3
    Public Const KEY_CAPITAL       As Short =   &H14       ' caps lock
    Public Const KEY_CLEAR         As Short =   &HC
    Public Const KEY_CRSEL         As Short =   &HF7
    Public Const KEY_DECIMAL       As Short =   &H6E
    Public Const KEY_DELETE        As Short =   &H2E
    Public Const KEY_DIVIDE        As Short =   &H6F
    Public Const KEY_DOWN          As Short =   &H28
    Public Const KEY_END           As Short =   &H23
    Public Const KEY_EREOF         As Short =   &HF9
    Public Const KEY_ESCAPE        As Short =   &H1B       ' esc
    Public Const KEY_EXECUTE       As Short =   &H2B
    Public Const KEY_EXSEL         As Short =   &HF8
    Public Const KEY_HELP          As Short =   &H2F
    Public Const KEY_HOME          As Short =   &H24
    Public Const KEY_INSERT        As Short =   &H2D
    Public Const KEY_LEFT          As Short =   &H25
    Public Const KEY_MULTIPLY      As Short =   &H6A
    ''' <summary>
    ''' NEXT is the Page Down key, the counterpart of PRIOR below.
    ''' </summary>
    Public Const KEY_NEXT          As Short =   &H22
    Public Const KEY_NONAME        As Short =   &HFC
    Public Const KEY_NUMLOCK       As Short =   &H90
    Public Const KEY_OEM_CLEAR     As Short =   &HFE
    Public Const KEY_PA1           As Short =   &HFD
    Public Const KEY_PAUSE         As Short =   &H13       ' break
    Public Const KEY_PLAY          As Short =   &HFA
    Public Const KEY_PRINT         As Short =   &H2A
    Public Const KEY_PRIOR         As Short =   &H21       ' page up
    Public Const KEY_PROCESSKEY    As Short =   &HE5
    Public Const KEY_RETURN        As Short =   &HD
    Public Const KEY_RIGHT         As Short =   &H27
    Public Const KEY_SCROLL        As Short =   &H91       ' scroll lock
    Public Const KEY_SELECT        As Short =   &H29
    Public Const KEY_SEPARATOR     As Short =   &H6C
    Public Const KEY_SNAPSHOT      As Short =   &H2C
    Public Const KEY_SPACE         As Short =   &H20
    Public Const KEY_SUBTRACT      As Short =   &H6D
    Public Const KEY_TAB           As Short =   &H9
    Public Const KEY_UP            As Short =   &H26
    Public Const KEY_ZOOM          As Short =   &HFB
End Class
