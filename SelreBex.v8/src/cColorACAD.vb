''' <summary>
''' Holds the program's fixed panel and tile colors, fills the shared ACAD_Color index table, and
''' wraps one frmColorPicker dialog. FindACAD_Color turns a Color into a three-character index code
''' by searching that table, so the table must be filled first, which the constructor does.
''' LoadColorPicker pushes a caller's space-separated color and label lists into the ColorPal arrays
''' and the picker's txtColor swatches, shows the dialog modally and, on OK, copies the ten swatches
''' back into ColorPal. After it returns, callers read the outcome through ColorToChangeTo,
''' OkToChangeColor and PreviouseColor, which read the same picker instance live rather than stored
''' copies.
''' </summary>
Public Class cColorACAD
    ' PANEL COLORS
    Public panelColordefault As Color = Color.White

    ''' <summary>
    ''' Public color constants given as OLE integers; ColorTranslator.FromOle reads such an integer
    ''' with red in the low byte, then green, then blue, and each field is converted once when the
    ''' instance is built.
    ''' </summary>
    Public Color_1 As Color = System.Drawing.ColorTranslator.FromOle(13670504)
    Public Color_2 As Color = System.Drawing.ColorTranslator.FromOle(13658216)
    Public Color_3 As Color = System.Drawing.ColorTranslator.FromOle(13658264)
    Public Color_4 As Color = System.Drawing.ColorTranslator.FromOle(13658320)
    Public Color_5 As Color = System.Drawing.ColorTranslator.FromOle(9988304)
    Public Color_6 As Color = System.Drawing.ColorTranslator.FromOle(6868176)
    Public Color_7 As Color = System.Drawing.ColorTranslator.FromOle(6868120)
    Public Color_8 As Color = System.Drawing.ColorTranslator.FromOle(6868072)
    Public Color_9 As Color = System.Drawing.ColorTranslator.FromOle(10013800)
    Public Color_10 As Color = System.Drawing.ColorTranslator.FromOle(13683816)

    ''' <summary>
    ''' RGB packs red into the low byte, green next and blue above, which is the layout FromOle
    ''' expects, so each of these yields a Color with exactly the listed components. Several equal
    ''' entries of the table filled below, so FindACAD_Color can code them: tileColorWood (128, 64,
    ''' 0) is entry 36 and gives "036", while tileColorWhiteboard (245, 245, 245) and
    ''' tileColorTackable (104, 152, 248) match no entry and give "999".
    ''' </summary>
    Public tileColorSteel As Color = System.Drawing.ColorTranslator.FromOle(RGB(216, 216, 216))
    Public tileColorOpen As Color = System.Drawing.ColorTranslator.FromOle(RGB(248, 248, 255))
    Public tileColorWood As Color = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 0))
    Public tileColorLaminate As Color = System.Drawing.ColorTranslator.FromOle(RGB(152, 116, 0))
    Public tileColorPerforated As Color = System.Drawing.ColorTranslator.FromOle(RGB(192, 192, 192))
    Public tileColorWhiteboard As Color = System.Drawing.ColorTranslator.FromOle(RGB(245, 245, 245))
    Public tileColorNone As Color = System.Drawing.ColorTranslator.FromOle(RGB(48, 52, 48))
    Public tileColorGlazed As Color = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 255))
    Public tileColorTackable As Color = System.Drawing.ColorTranslator.FromOle(RGB(104, 152, 248))
    Public tileColorSpecial As Color = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 128))
    Public tileColorFabric As Color = System.Drawing.ColorTranslator.FromOle(RGB(104, 152, 208))
    Public tileColorGrasscloth As Color = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 0))
    Public tileColorFundation As Color = System.Drawing.ColorTranslator.FromOle(RGB(165, 136, 135))

    ''' <summary>
    ''' Same components as colorLaminate below; (214, 212, 200) is not in the ACAD_Color table, so
    ''' FindACAD_Color returns "999" for either.
    ''' </summary>
    Public panelColorLaminate As Color = System.Drawing.ColorTranslator.FromOle(RGB(214, 212, 200))


    ''' <summary>
    ''' colorSteel repeats tileColorSteel and table entry 254, and colorWood repeats tileColorWood
    ''' and entry 36; they are separate fields, so reassigning one of them leaves the others
    ''' unchanged.
    ''' </summary>
    Public colorSteel As Color = System.Drawing.ColorTranslator.FromOle(RGB(216, 216, 216))  ' PANEL, LIP COLOR
    Public colorLaminate As Color = System.Drawing.ColorTranslator.FromOle(RGB(214, 212, 200))  ' PANEL, LIP COLOR
    Public colorWood As Color = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 0))   ' PANEL, LIP COLOR


    ''' <summary>
    ''' Bounds 0 to 10 give eleven slots, but LoadColorPicker writes from slot 1 upward, shifting
    ''' each zero-based list token up by one, so slot 0 keeps its default value in the shown code.
    ''' </summary>
    Public ColorPal_Color(0 To 10) As Color
    Public ColorPal_Label(0 To 10) As String
    Public ColorPal_Code(0 To 10) As String

    ''' <summary>
    ''' Color_Load backs ColorToLoad and is overwritten on each LoadColorPicker call.
    ''' </summary>
    Dim Color_Load As Color
    Dim Color_ChangeTo As Color

    ''' <summary>
    ''' One picker form per instance, created with the object and reused by every LoadColorPicker
    ''' call; a form closed after ShowDialog is hidden rather than disposed, so it can be shown
    ''' again and its controls keep their values between calls.
    ''' </summary>
    Dim ColorPicker As New frmColorPicker()

    ''' <summary>
    ''' The table is filled here, so FindACAD_Color works before the picker has been opened.
    ''' </summary>
    Public Sub New()
        ' Because the table is shared, each new instance rewrites every entry with the same
        ' values.
        SetACADColors()
    End Sub

    ''' <summary>
    ''' Fills the shared ACAD_Color table that FindACAD_Color searches.
    ''' </summary>
    Public Sub SetACADColors()
        ' These seven named assignments do not index ACAD_Color in the shown code, and
        ' FindACAD_Color starts at index 8 regardless, so pure red (255, 0, 0) is found at entry
        ' 10 and reported as "010".
        ACAD_Color_Red = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        ACAD_Color_Yellow = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 0))
        ACAD_Color_Green = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
        ACAD_Color_Cyan = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 255))
        ACAD_Color_Blue = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 255))
        ACAD_Color_Magenta = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 255))
        ACAD_Color_White = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        ' From here every index from 8 to 255 is assigned, which FindACAD_Color relies on; an
        ' index left unassigned would hold an empty Color, whose text matches no filled entry.
        mDeclare.ACAD_Color(8) = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 128))
        mDeclare.ACAD_Color(9) = System.Drawing.ColorTranslator.FromOle(RGB(192, 192, 192))
        ' Entries 10 to 19 show the grouping used here: even indices step the red channel down
        ' through 255, 208, 152, 128 and 80, and each odd index after them keeps that red with
        ' green and blue raised, e.g. 10 (255, 0, 0) then 11 (255, 128, 128).
        mDeclare.ACAD_Color(10) = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        mDeclare.ACAD_Color(11) = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 128))
        mDeclare.ACAD_Color(12) = System.Drawing.ColorTranslator.FromOle(RGB(208, 0, 0))
        mDeclare.ACAD_Color(13) = System.Drawing.ColorTranslator.FromOle(RGB(208, 104, 104))
        mDeclare.ACAD_Color(14) = System.Drawing.ColorTranslator.FromOle(RGB(152, 0, 0))
        mDeclare.ACAD_Color(15) = System.Drawing.ColorTranslator.FromOle(RGB(152, 76, 80))
        mDeclare.ACAD_Color(16) = System.Drawing.ColorTranslator.FromOle(RGB(128, 0, 0))
        mDeclare.ACAD_Color(17) = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 64))
        mDeclare.ACAD_Color(18) = System.Drawing.ColorTranslator.FromOle(RGB(80, 0, 0))
        mDeclare.ACAD_Color(19) = System.Drawing.ColorTranslator.FromOle(RGB(80, 40, 40))
        mDeclare.ACAD_Color(20) = System.Drawing.ColorTranslator.FromOle(RGB(255, 64, 0))
        mDeclare.ACAD_Color(21) = System.Drawing.ColorTranslator.FromOle(RGB(255, 160, 128))
        mDeclare.ACAD_Color(22) = System.Drawing.ColorTranslator.FromOle(RGB(208, 52, 0))
        mDeclare.ACAD_Color(23) = System.Drawing.ColorTranslator.FromOle(RGB(208, 128, 104))
        mDeclare.ACAD_Color(24) = System.Drawing.ColorTranslator.FromOle(RGB(152, 40, 0))
        mDeclare.ACAD_Color(25) = System.Drawing.ColorTranslator.FromOle(RGB(152, 96, 80))
        mDeclare.ACAD_Color(26) = System.Drawing.ColorTranslator.FromOle(RGB(128, 32, 0))
        mDeclare.ACAD_Color(27) = System.Drawing.ColorTranslator.FromOle(RGB(128, 80, 64))
        mDeclare.ACAD_Color(28) = System.Drawing.ColorTranslator.FromOle(RGB(80, 20, 0))
        mDeclare.ACAD_Color(29) = System.Drawing.ColorTranslator.FromOle(RGB(80, 48, 40))
        mDeclare.ACAD_Color(30) = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 0))
        mDeclare.ACAD_Color(31) = System.Drawing.ColorTranslator.FromOle(RGB(255, 192, 128))
        mDeclare.ACAD_Color(32) = System.Drawing.ColorTranslator.FromOle(RGB(208, 104, 0))
        mDeclare.ACAD_Color(33) = System.Drawing.ColorTranslator.FromOle(RGB(208, 152, 104))
        mDeclare.ACAD_Color(34) = System.Drawing.ColorTranslator.FromOle(RGB(152, 76, 0))
        mDeclare.ACAD_Color(35) = System.Drawing.ColorTranslator.FromOle(RGB(152, 116, 80))
        mDeclare.ACAD_Color(36) = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 0))
        mDeclare.ACAD_Color(37) = System.Drawing.ColorTranslator.FromOle(RGB(128, 96, 64))
        mDeclare.ACAD_Color(38) = System.Drawing.ColorTranslator.FromOle(RGB(80, 40, 0))
        mDeclare.ACAD_Color(39) = System.Drawing.ColorTranslator.FromOle(RGB(80, 56, 40))
        mDeclare.ACAD_Color(40) = System.Drawing.ColorTranslator.FromOle(RGB(255, 192, 0))
        mDeclare.ACAD_Color(41) = System.Drawing.ColorTranslator.FromOle(RGB(255, 224, 128))
        mDeclare.ACAD_Color(42) = System.Drawing.ColorTranslator.FromOle(RGB(208, 152, 0))
        mDeclare.ACAD_Color(43) = System.Drawing.ColorTranslator.FromOle(RGB(208, 180, 104))
        mDeclare.ACAD_Color(44) = System.Drawing.ColorTranslator.FromOle(RGB(152, 116, 0))
        mDeclare.ACAD_Color(45) = System.Drawing.ColorTranslator.FromOle(RGB(152, 132, 80))
        mDeclare.ACAD_Color(46) = System.Drawing.ColorTranslator.FromOle(RGB(128, 96, 0))
        mDeclare.ACAD_Color(47) = System.Drawing.ColorTranslator.FromOle(RGB(128, 112, 64))
        mDeclare.ACAD_Color(48) = System.Drawing.ColorTranslator.FromOle(RGB(80, 56, 0))
        mDeclare.ACAD_Color(49) = System.Drawing.ColorTranslator.FromOle(RGB(80, 68, 40))
        mDeclare.ACAD_Color(50) = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 0))
        mDeclare.ACAD_Color(51) = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 128))
        mDeclare.ACAD_Color(52) = System.Drawing.ColorTranslator.FromOle(RGB(208, 204, 0))
        mDeclare.ACAD_Color(53) = System.Drawing.ColorTranslator.FromOle(RGB(208, 204, 104))
        mDeclare.ACAD_Color(54) = System.Drawing.ColorTranslator.FromOle(RGB(152, 152, 0))
        mDeclare.ACAD_Color(55) = System.Drawing.ColorTranslator.FromOle(RGB(152, 152, 80))
        mDeclare.ACAD_Color(56) = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 0))
        mDeclare.ACAD_Color(57) = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 64))
        mDeclare.ACAD_Color(58) = System.Drawing.ColorTranslator.FromOle(RGB(80, 76, 0))
        mDeclare.ACAD_Color(59) = System.Drawing.ColorTranslator.FromOle(RGB(80, 76, 40))
        mDeclare.ACAD_Color(60) = System.Drawing.ColorTranslator.FromOle(RGB(192, 255, 0))
        mDeclare.ACAD_Color(61) = System.Drawing.ColorTranslator.FromOle(RGB(224, 255, 128))
        mDeclare.ACAD_Color(62) = System.Drawing.ColorTranslator.FromOle(RGB(152, 204, 0))
        mDeclare.ACAD_Color(63) = System.Drawing.ColorTranslator.FromOle(RGB(176, 204, 104))
        mDeclare.ACAD_Color(64) = System.Drawing.ColorTranslator.FromOle(RGB(112, 152, 0))
        mDeclare.ACAD_Color(65) = System.Drawing.ColorTranslator.FromOle(RGB(136, 152, 80))
        mDeclare.ACAD_Color(66) = System.Drawing.ColorTranslator.FromOle(RGB(96, 128, 0))
        mDeclare.ACAD_Color(67) = System.Drawing.ColorTranslator.FromOle(RGB(112, 128, 64))
        mDeclare.ACAD_Color(68) = System.Drawing.ColorTranslator.FromOle(RGB(56, 76, 0))
        mDeclare.ACAD_Color(69) = System.Drawing.ColorTranslator.FromOle(RGB(64, 76, 40))
        mDeclare.ACAD_Color(70) = System.Drawing.ColorTranslator.FromOle(RGB(128, 225, 0))
        mDeclare.ACAD_Color(71) = System.Drawing.ColorTranslator.FromOle(RGB(192, 255, 128))
        mDeclare.ACAD_Color(72) = System.Drawing.ColorTranslator.FromOle(RGB(104, 204, 0))
        mDeclare.ACAD_Color(73) = System.Drawing.ColorTranslator.FromOle(RGB(152, 204, 104))
        mDeclare.ACAD_Color(74) = System.Drawing.ColorTranslator.FromOle(RGB(80, 152, 0))
        mDeclare.ACAD_Color(75) = System.Drawing.ColorTranslator.FromOle(RGB(112, 152, 80))
        mDeclare.ACAD_Color(76) = System.Drawing.ColorTranslator.FromOle(RGB(64, 128, 0))
        mDeclare.ACAD_Color(77) = System.Drawing.ColorTranslator.FromOle(RGB(96, 128, 64))
        mDeclare.ACAD_Color(78) = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 0))
        mDeclare.ACAD_Color(79) = System.Drawing.ColorTranslator.FromOle(RGB(56, 76, 40))
        mDeclare.ACAD_Color(80) = System.Drawing.ColorTranslator.FromOle(RGB(64, 255, 0))
        mDeclare.ACAD_Color(81) = System.Drawing.ColorTranslator.FromOle(RGB(160, 255, 128))
        mDeclare.ACAD_Color(82) = System.Drawing.ColorTranslator.FromOle(RGB(48, 204, 0))
        mDeclare.ACAD_Color(83) = System.Drawing.ColorTranslator.FromOle(RGB(128, 204, 104))
        mDeclare.ACAD_Color(84) = System.Drawing.ColorTranslator.FromOle(RGB(40, 152, 0))
        mDeclare.ACAD_Color(85) = System.Drawing.ColorTranslator.FromOle(RGB(96, 152, 80))
        mDeclare.ACAD_Color(86) = System.Drawing.ColorTranslator.FromOle(RGB(32, 128, 0))
        mDeclare.ACAD_Color(87) = System.Drawing.ColorTranslator.FromOle(RGB(80, 128, 64))
        mDeclare.ACAD_Color(88) = System.Drawing.ColorTranslator.FromOle(RGB(16, 76, 0))
        mDeclare.ACAD_Color(89) = System.Drawing.ColorTranslator.FromOle(RGB(48, 76, 40))
        mDeclare.ACAD_Color(90) = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
        mDeclare.ACAD_Color(91) = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 128))
        mDeclare.ACAD_Color(92) = System.Drawing.ColorTranslator.FromOle(RGB(0, 204, 0))
        mDeclare.ACAD_Color(93) = System.Drawing.ColorTranslator.FromOle(RGB(104, 204, 104))
        mDeclare.ACAD_Color(94) = System.Drawing.ColorTranslator.FromOle(RGB(0, 152, 0))
        mDeclare.ACAD_Color(95) = System.Drawing.ColorTranslator.FromOle(RGB(80, 152, 80))
        mDeclare.ACAD_Color(96) = System.Drawing.ColorTranslator.FromOle(RGB(0, 128, 0))
        mDeclare.ACAD_Color(97) = System.Drawing.ColorTranslator.FromOle(RGB(64, 128, 64))
        mDeclare.ACAD_Color(98) = System.Drawing.ColorTranslator.FromOle(RGB(0, 76, 0))
        mDeclare.ACAD_Color(99) = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 40))
        mDeclare.ACAD_Color(100) = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 64))
        mDeclare.ACAD_Color(101) = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 160))
        mDeclare.ACAD_Color(102) = System.Drawing.ColorTranslator.FromOle(RGB(0, 204, 48))
        mDeclare.ACAD_Color(103) = System.Drawing.ColorTranslator.FromOle(RGB(104, 204, 128))
        mDeclare.ACAD_Color(104) = System.Drawing.ColorTranslator.FromOle(RGB(0, 152, 40))
        mDeclare.ACAD_Color(105) = System.Drawing.ColorTranslator.FromOle(RGB(80, 152, 96))
        mDeclare.ACAD_Color(106) = System.Drawing.ColorTranslator.FromOle(RGB(0, 128, 32))
        mDeclare.ACAD_Color(107) = System.Drawing.ColorTranslator.FromOle(RGB(64, 128, 80))
        mDeclare.ACAD_Color(108) = System.Drawing.ColorTranslator.FromOle(RGB(0, 76, 16))
        mDeclare.ACAD_Color(109) = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 48))
        mDeclare.ACAD_Color(110) = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 128))
        mDeclare.ACAD_Color(111) = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 192))
        mDeclare.ACAD_Color(112) = System.Drawing.ColorTranslator.FromOle(RGB(0, 204, 104))
        mDeclare.ACAD_Color(113) = System.Drawing.ColorTranslator.FromOle(RGB(104, 204, 152))
        mDeclare.ACAD_Color(114) = System.Drawing.ColorTranslator.FromOle(RGB(0, 152, 80))
        mDeclare.ACAD_Color(115) = System.Drawing.ColorTranslator.FromOle(RGB(80, 152, 112))
        mDeclare.ACAD_Color(116) = System.Drawing.ColorTranslator.FromOle(RGB(0, 128, 64))
        mDeclare.ACAD_Color(117) = System.Drawing.ColorTranslator.FromOle(RGB(64, 128, 96))
        mDeclare.ACAD_Color(118) = System.Drawing.ColorTranslator.FromOle(RGB(0, 76, 40))
        mDeclare.ACAD_Color(119) = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 56))
        mDeclare.ACAD_Color(120) = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 192))
        mDeclare.ACAD_Color(121) = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 224))
        mDeclare.ACAD_Color(122) = System.Drawing.ColorTranslator.FromOle(RGB(0, 204, 152))
        mDeclare.ACAD_Color(123) = System.Drawing.ColorTranslator.FromOle(RGB(104, 204, 176))
        mDeclare.ACAD_Color(124) = System.Drawing.ColorTranslator.FromOle(RGB(0, 152, 112))
        mDeclare.ACAD_Color(125) = System.Drawing.ColorTranslator.FromOle(RGB(80, 152, 136))
        mDeclare.ACAD_Color(126) = System.Drawing.ColorTranslator.FromOle(RGB(0, 128, 96))
        mDeclare.ACAD_Color(127) = System.Drawing.ColorTranslator.FromOle(RGB(64, 128, 112))
        mDeclare.ACAD_Color(128) = System.Drawing.ColorTranslator.FromOle(RGB(0, 76, 56))
        mDeclare.ACAD_Color(129) = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 64))
        mDeclare.ACAD_Color(130) = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 255))
        mDeclare.ACAD_Color(131) = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 255))
        mDeclare.ACAD_Color(132) = System.Drawing.ColorTranslator.FromOle(RGB(0, 204, 208))
        mDeclare.ACAD_Color(133) = System.Drawing.ColorTranslator.FromOle(RGB(104, 204, 208))
        mDeclare.ACAD_Color(134) = System.Drawing.ColorTranslator.FromOle(RGB(0, 152, 152))
        mDeclare.ACAD_Color(135) = System.Drawing.ColorTranslator.FromOle(RGB(80, 152, 152))
        mDeclare.ACAD_Color(136) = System.Drawing.ColorTranslator.FromOle(RGB(0, 128, 128))
        mDeclare.ACAD_Color(137) = System.Drawing.ColorTranslator.FromOle(RGB(64, 128, 128))
        mDeclare.ACAD_Color(138) = System.Drawing.ColorTranslator.FromOle(RGB(0, 76, 80))
        mDeclare.ACAD_Color(139) = System.Drawing.ColorTranslator.FromOle(RGB(40, 76, 80))
        mDeclare.ACAD_Color(140) = System.Drawing.ColorTranslator.FromOle(RGB(0, 192, 255))
        mDeclare.ACAD_Color(141) = System.Drawing.ColorTranslator.FromOle(RGB(128, 224, 255))
        mDeclare.ACAD_Color(142) = System.Drawing.ColorTranslator.FromOle(RGB(0, 152, 208))
        mDeclare.ACAD_Color(143) = System.Drawing.ColorTranslator.FromOle(RGB(104, 180, 208))
        mDeclare.ACAD_Color(144) = System.Drawing.ColorTranslator.FromOle(RGB(0, 116, 152))
        mDeclare.ACAD_Color(145) = System.Drawing.ColorTranslator.FromOle(RGB(80, 132, 152))
        mDeclare.ACAD_Color(146) = System.Drawing.ColorTranslator.FromOle(RGB(0, 96, 128))
        mDeclare.ACAD_Color(147) = System.Drawing.ColorTranslator.FromOle(RGB(64, 112, 128))
        mDeclare.ACAD_Color(148) = System.Drawing.ColorTranslator.FromOle(RGB(0, 56, 80))
        mDeclare.ACAD_Color(149) = System.Drawing.ColorTranslator.FromOle(RGB(40, 68, 80))
        mDeclare.ACAD_Color(150) = System.Drawing.ColorTranslator.FromOle(RGB(0, 128, 255))
        mDeclare.ACAD_Color(151) = System.Drawing.ColorTranslator.FromOle(RGB(128, 192, 255))
        mDeclare.ACAD_Color(152) = System.Drawing.ColorTranslator.FromOle(RGB(0, 104, 208))
        mDeclare.ACAD_Color(153) = System.Drawing.ColorTranslator.FromOle(RGB(104, 152, 208))
        mDeclare.ACAD_Color(154) = System.Drawing.ColorTranslator.FromOle(RGB(0, 76, 152))
        mDeclare.ACAD_Color(155) = System.Drawing.ColorTranslator.FromOle(RGB(80, 116, 152))
        mDeclare.ACAD_Color(156) = System.Drawing.ColorTranslator.FromOle(RGB(0, 64, 128))
        mDeclare.ACAD_Color(157) = System.Drawing.ColorTranslator.FromOle(RGB(64, 96, 128))
        mDeclare.ACAD_Color(158) = System.Drawing.ColorTranslator.FromOle(RGB(0, 40, 80))
        mDeclare.ACAD_Color(159) = System.Drawing.ColorTranslator.FromOle(RGB(40, 56, 80))
        mDeclare.ACAD_Color(160) = System.Drawing.ColorTranslator.FromOle(RGB(0, 64, 255))
        mDeclare.ACAD_Color(161) = System.Drawing.ColorTranslator.FromOle(RGB(128, 160, 255))
        mDeclare.ACAD_Color(162) = System.Drawing.ColorTranslator.FromOle(RGB(0, 52, 208))
        mDeclare.ACAD_Color(163) = System.Drawing.ColorTranslator.FromOle(RGB(104, 128, 208))
        mDeclare.ACAD_Color(164) = System.Drawing.ColorTranslator.FromOle(RGB(0, 40, 152))
        mDeclare.ACAD_Color(165) = System.Drawing.ColorTranslator.FromOle(RGB(80, 96, 152))
        mDeclare.ACAD_Color(166) = System.Drawing.ColorTranslator.FromOle(RGB(0, 32, 128))
        mDeclare.ACAD_Color(167) = System.Drawing.ColorTranslator.FromOle(RGB(64, 80, 128))
        mDeclare.ACAD_Color(168) = System.Drawing.ColorTranslator.FromOle(RGB(0, 20, 80))
        mDeclare.ACAD_Color(169) = System.Drawing.ColorTranslator.FromOle(RGB(40, 48, 80))
        mDeclare.ACAD_Color(170) = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 255))
        mDeclare.ACAD_Color(171) = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 255))
        mDeclare.ACAD_Color(172) = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 208))
        mDeclare.ACAD_Color(173) = System.Drawing.ColorTranslator.FromOle(RGB(104, 104, 208))
        mDeclare.ACAD_Color(174) = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 152))
        mDeclare.ACAD_Color(175) = System.Drawing.ColorTranslator.FromOle(RGB(80, 76, 152))
        mDeclare.ACAD_Color(176) = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 128))
        mDeclare.ACAD_Color(177) = System.Drawing.ColorTranslator.FromOle(RGB(64, 64, 128))
        mDeclare.ACAD_Color(178) = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 80))
        mDeclare.ACAD_Color(179) = System.Drawing.ColorTranslator.FromOle(RGB(40, 40, 80))
        mDeclare.ACAD_Color(180) = System.Drawing.ColorTranslator.FromOle(RGB(64, 0, 255))
        mDeclare.ACAD_Color(181) = System.Drawing.ColorTranslator.FromOle(RGB(160, 128, 255))
        mDeclare.ACAD_Color(182) = System.Drawing.ColorTranslator.FromOle(RGB(48, 0, 208))
        mDeclare.ACAD_Color(183) = System.Drawing.ColorTranslator.FromOle(RGB(128, 104, 208))
        mDeclare.ACAD_Color(184) = System.Drawing.ColorTranslator.FromOle(RGB(40, 0, 152))
        mDeclare.ACAD_Color(185) = System.Drawing.ColorTranslator.FromOle(RGB(96, 76, 152))
        mDeclare.ACAD_Color(186) = System.Drawing.ColorTranslator.FromOle(RGB(32, 0, 128))
        mDeclare.ACAD_Color(187) = System.Drawing.ColorTranslator.FromOle(RGB(80, 64, 128))
        mDeclare.ACAD_Color(188) = System.Drawing.ColorTranslator.FromOle(RGB(16, 0, 80))
        mDeclare.ACAD_Color(189) = System.Drawing.ColorTranslator.FromOle(RGB(48, 40, 80))
        mDeclare.ACAD_Color(190) = System.Drawing.ColorTranslator.FromOle(RGB(128, 0, 255))
        mDeclare.ACAD_Color(191) = System.Drawing.ColorTranslator.FromOle(RGB(192, 128, 225))
        mDeclare.ACAD_Color(192) = System.Drawing.ColorTranslator.FromOle(RGB(104, 0, 208))
        mDeclare.ACAD_Color(193) = System.Drawing.ColorTranslator.FromOle(RGB(152, 104, 208))
        mDeclare.ACAD_Color(194) = System.Drawing.ColorTranslator.FromOle(RGB(80, 0, 152))
        mDeclare.ACAD_Color(195) = System.Drawing.ColorTranslator.FromOle(RGB(112, 76, 152))
        mDeclare.ACAD_Color(196) = System.Drawing.ColorTranslator.FromOle(RGB(64, 0, 128))
        mDeclare.ACAD_Color(197) = System.Drawing.ColorTranslator.FromOle(RGB(96, 64, 128))
        mDeclare.ACAD_Color(198) = System.Drawing.ColorTranslator.FromOle(RGB(40, 0, 80))
        mDeclare.ACAD_Color(199) = System.Drawing.ColorTranslator.FromOle(RGB(56, 40, 80))
        mDeclare.ACAD_Color(200) = System.Drawing.ColorTranslator.FromOle(RGB(192, 0, 255))
        mDeclare.ACAD_Color(201) = System.Drawing.ColorTranslator.FromOle(RGB(224, 128, 255))
        mDeclare.ACAD_Color(202) = System.Drawing.ColorTranslator.FromOle(RGB(152, 0, 208))
        mDeclare.ACAD_Color(203) = System.Drawing.ColorTranslator.FromOle(RGB(176, 104, 208))
        mDeclare.ACAD_Color(204) = System.Drawing.ColorTranslator.FromOle(RGB(112, 0, 152))
        mDeclare.ACAD_Color(205) = System.Drawing.ColorTranslator.FromOle(RGB(136, 76, 152))
        mDeclare.ACAD_Color(206) = System.Drawing.ColorTranslator.FromOle(RGB(96, 0, 128))
        mDeclare.ACAD_Color(207) = System.Drawing.ColorTranslator.FromOle(RGB(112, 64, 128))
        mDeclare.ACAD_Color(208) = System.Drawing.ColorTranslator.FromOle(RGB(56, 0, 80))
        mDeclare.ACAD_Color(209) = System.Drawing.ColorTranslator.FromOle(RGB(64, 40, 80))
        mDeclare.ACAD_Color(210) = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 255))
        mDeclare.ACAD_Color(211) = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 255))
        mDeclare.ACAD_Color(212) = System.Drawing.ColorTranslator.FromOle(RGB(208, 0, 208))
        mDeclare.ACAD_Color(213) = System.Drawing.ColorTranslator.FromOle(RGB(208, 104, 208))
        mDeclare.ACAD_Color(214) = System.Drawing.ColorTranslator.FromOle(RGB(152, 0, 152))
        mDeclare.ACAD_Color(215) = System.Drawing.ColorTranslator.FromOle(RGB(152, 76, 152))
        mDeclare.ACAD_Color(216) = System.Drawing.ColorTranslator.FromOle(RGB(128, 0, 128))
        mDeclare.ACAD_Color(217) = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 128))
        mDeclare.ACAD_Color(218) = System.Drawing.ColorTranslator.FromOle(RGB(80, 0, 80))
        mDeclare.ACAD_Color(219) = System.Drawing.ColorTranslator.FromOle(RGB(80, 40, 80))
        mDeclare.ACAD_Color(220) = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 192))
        mDeclare.ACAD_Color(221) = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 224))
        mDeclare.ACAD_Color(222) = System.Drawing.ColorTranslator.FromOle(RGB(208, 0, 152))
        mDeclare.ACAD_Color(223) = System.Drawing.ColorTranslator.FromOle(RGB(208, 104, 176))
        mDeclare.ACAD_Color(224) = System.Drawing.ColorTranslator.FromOle(RGB(152, 0, 112))
        mDeclare.ACAD_Color(225) = System.Drawing.ColorTranslator.FromOle(RGB(152, 76, 136))
        mDeclare.ACAD_Color(226) = System.Drawing.ColorTranslator.FromOle(RGB(128, 0, 96))
        mDeclare.ACAD_Color(227) = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 112))
        mDeclare.ACAD_Color(228) = System.Drawing.ColorTranslator.FromOle(RGB(80, 0, 56))
        mDeclare.ACAD_Color(229) = System.Drawing.ColorTranslator.FromOle(RGB(80, 40, 64))
        mDeclare.ACAD_Color(230) = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 128))
        mDeclare.ACAD_Color(231) = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 192))
        mDeclare.ACAD_Color(232) = System.Drawing.ColorTranslator.FromOle(RGB(208, 0, 104))
        mDeclare.ACAD_Color(233) = System.Drawing.ColorTranslator.FromOle(RGB(208, 104, 152))
        mDeclare.ACAD_Color(234) = System.Drawing.ColorTranslator.FromOle(RGB(152, 0, 80))
        mDeclare.ACAD_Color(235) = System.Drawing.ColorTranslator.FromOle(RGB(152, 76, 112))
        mDeclare.ACAD_Color(236) = System.Drawing.ColorTranslator.FromOle(RGB(128, 0, 64))
        mDeclare.ACAD_Color(237) = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 96))
        mDeclare.ACAD_Color(238) = System.Drawing.ColorTranslator.FromOle(RGB(80, 0, 40))
        mDeclare.ACAD_Color(239) = System.Drawing.ColorTranslator.FromOle(RGB(80, 40, 56))
        mDeclare.ACAD_Color(240) = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 64))
        mDeclare.ACAD_Color(241) = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 160))
        mDeclare.ACAD_Color(242) = System.Drawing.ColorTranslator.FromOle(RGB(208, 0, 48))
        mDeclare.ACAD_Color(243) = System.Drawing.ColorTranslator.FromOle(RGB(208, 104, 128))
        mDeclare.ACAD_Color(244) = System.Drawing.ColorTranslator.FromOle(RGB(152, 0, 40))
        mDeclare.ACAD_Color(245) = System.Drawing.ColorTranslator.FromOle(RGB(152, 76, 96))
        mDeclare.ACAD_Color(246) = System.Drawing.ColorTranslator.FromOle(RGB(128, 0, 32))
        mDeclare.ACAD_Color(247) = System.Drawing.ColorTranslator.FromOle(RGB(128, 64, 80))
        mDeclare.ACAD_Color(248) = System.Drawing.ColorTranslator.FromOle(RGB(80, 0, 16))
        mDeclare.ACAD_Color(249) = System.Drawing.ColorTranslator.FromOle(RGB(80, 40, 48))
        ' Entries 250 to 255 are greys and whites; 250, 253 and 254 have the components of
        ' tileColorNone, tileColorOpen and tileColorSteel, so those tile colors code as "250",
        ' "253" and "254".
        mDeclare.ACAD_Color(250) = System.Drawing.ColorTranslator.FromOle(RGB(48, 52, 48))
        mDeclare.ACAD_Color(251) = System.Drawing.ColorTranslator.FromOle(RGB(88, 92, 88))
        mDeclare.ACAD_Color(252) = System.Drawing.ColorTranslator.FromOle(RGB(136, 132, 136))
        mDeclare.ACAD_Color(253) = System.Drawing.ColorTranslator.FromOle(RGB(248, 248, 255))
        mDeclare.ACAD_Color(254) = System.Drawing.ColorTranslator.FromOle(RGB(216, 216, 216))
        mDeclare.ACAD_Color(255) = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Returns the lowest table index from 8 to 255 whose Color text equals that of ColorToCheck,
    ''' padded to three characters, or "999" when nothing matches. The test compares ToString
    ''' output, not ARGB values, so two Colors with equal components match only if they also print
    ''' the same way; a named Color prints its name instead of its components. Colors built here
    ''' with FromOle(RGB(...)) and table entries are made by the same call, so they print alike.
    ''' </summary>
    Public Function FindACAD_Color(ColorToCheck As Color) As String

        ' Indices below 8 are never examined; the Int16 counter easily holds 255.
        For i As Int16 = 8 To 255
            If ColorToCheck.ToString() = ACAD_Color(i).ToString() Then
                ' Codes are padded to three digits; because the loop starts at 8, this first
                ' branch only ever handles 8 and 9, e.g. tileColorPerforated (192, 192, 192) is
                ' entry 9 and gives "009".
                If i >= 0 And i <= 9 Then
                    Return "00" & i
                ElseIf i >= 10 And i <= 99 Then
                    Return "0" & i
                ElseIf i > 99 Then
                    ' For 100 to 255 the Int16 is converted implicitly to its digits, e.g.
                    ' tileColorFabric (104, 152, 208) is entry 153 and gives "153". Every index
                    ' reaching the If falls into one of the three branches, so a match always
                    ' returns.
                    Return i
                End If
            End If
        Next

        ' No-match result; it cannot equal a real code because indices stop at 255, so callers can
        ' tell a miss from a hit by this value alone.
        Return "999"

    End Function

    ''' <summary>
    ''' Preconditions: colorArray holds at most ten space-separated tokens, each convertible to an
    ''' Integer, and colorTextArray holds at least as many tokens. More than ten color tokens index
    ''' past slot 10 and a shorter label list indexes past its end, both raising
    ''' IndexOutOfRangeException. Split does not merge repeated spaces, so a double space yields an
    ''' empty token, and an empty colorArray yields one empty token; neither converts to an Integer.
    ''' </summary>
    Public Sub LoadColorPicker(loadColor As Color, colorArray As String, colorTextArray As String)
        Dim intLoop As Integer
        Dim ColorList As String() = Split(colorArray, " ")
        Dim ColorTextList As String() = Split(colorTextArray, " ")

        ' Split returns a zero-based array, so lb is 0 and ub is the token count minus one; three
        ' tokens give 0 to 2 and fill slots 1 to 3.
        Dim lb As Integer = ColorList.GetLowerBound(0)
        Dim ub As Integer = ColorList.GetUpperBound(0)

        ' Stored so ColorToLoad reports the starting color after this call returns.
        ColorToLoad = loadColor
        ColorPicker.SetControlArray()
        ' The label starts as the load color; ColorToChangeTo reads this same label after the
        ' dialog closes, so if the dialog leaves it alone ColorToChangeTo returns loadColor
        ' unchanged.
        ColorPicker.lblCurrentColor.BackColor = ColorToLoad

        For intLoop = lb To ub
            ' Token intLoop fills slot intLoop + 1, keeping the palette one-based; the token
            ' string is converted implicitly to the Integer FromOle takes.
            ColorPal_Color(intLoop + 1) = System.Drawing.ColorTranslator.FromOle(ColorList(intLoop))
            ColorPal_Label(intLoop + 1) = ColorTextList(intLoop)
            ' Each swatch control gets the same color and text as its palette slot, so the dialog
            ' opens showing the caller's list; palette slots past the token count are not touched
            ' by this loop.
            txtColor(intLoop + 1).BackColor = System.Drawing.ColorTranslator.FromOle(ColorList(intLoop))
            txtColor(intLoop + 1).Text = ColorTextList(intLoop)
        Next

        ' Blocks until the picker closes; everything after this reads state the form left behind.
        ColorPicker.ShowDialog()

        ' On OK all ten swatches are copied back, not only the ones loaded, so slots 1 to 10 all
        ' reflect the dialog. Without OK, ColorPal keeps the values written by the loop above, not
        ' the values it held before this call.
        If ColorPicker.ColorOk Then
            For intLoop = 1 To 10
                ColorPal_Color(intLoop) = txtColor(intLoop).BackColor
                ColorPal_Label(intLoop) = txtColor(intLoop).Text
            Next
        End If
    End Sub
    ''' <summary>
    ''' Starting color of the last LoadColorPicker call, or whatever a caller last assigned; setting
    ''' it does not touch the picker form.
    ''' </summary>
    Public Property ColorToLoad() As Color
        Get
            Return Color_Load
        End Get
        Set(ByVal Value As Color)
            Color_Load = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the picker label live rather than a stored copy, so it reflects the most recent
    ''' dialog; before any LoadColorPicker call it returns the label's initial BackColor.
    ''' </summary>
    Public ReadOnly Property ColorToChangeTo() As Color
        Get
            Return ColorPicker.lblCurrentColor.BackColor
        End Get
    End Property
    ''' <summary>
    ''' Reports ColorOk as the last dialog left it; check it before applying ColorToChangeTo, since
    ''' that property returns the label color whether or not the dialog ended with OK.
    ''' </summary>
    Public Function OkToChangeColor() As Boolean
        Return ColorPicker.ColorOk
    End Function
    ''' <summary>
    ''' Passes through the picker's PreColor; nothing in this class sets it, so its value comes
    ''' entirely from the form.
    ''' </summary>
    Public ReadOnly Property PreviouseColor() As Color
        Get
            Return ColorPicker.PreColor
        End Get
    End Property

End Class
