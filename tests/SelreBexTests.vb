Imports System.IO
Imports System.Reflection
Imports SelreBex.v8
Imports Xunit

Public Class SelreBexTests

    Private Shared Function TempPath(name As String) As String
        ' The name is a GUID followed by the given suffix. An empty suffix gives a path with no
        ' extension.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & name)
    End Function

    <Fact>
    Public Sub IniWriteReadRoundTripWithDefaults()
        Dim c As New cComm, f As String = TempPath(".ini")
        Assert.Equal("dflt", c.INI_Read("List", "Count", f, "dflt"))
        c.INI_Write("List", "Count", 3, f)
        c.INI_Write("Print", "Notes", True, f)
        c.INI_Write("List", 1, "C:\a.prj", f)
        ' The section name "list" reaches [List], so section names match without regard to case,
        ' and Count becomes 4. The integer key 1 is stored as "1", and True as "True".
        c.INI_Write("list", "Count", 4, f)
        Assert.Equal("4", c.INI_Read("List", "Count", f, ""))
        Assert.Equal("C:\a.prj", c.INI_Read("LIST", "1", f, ""))
        Assert.Equal("True", c.INI_Read("Print", "Notes", f, "False"))
        Assert.Equal("x", c.INI_Read("Print", "Missing", f, "x"))
        Assert.Equal("x", c.INI_Read("Nope", "Count", f, "x"))
        ' The file is read as ASCII with CR removed. Sections keep the order of their first write,
        ' and so do keys; the overwrite of Count keeps its place.
        Assert.Equal("[List]" & vbLf & "Count=4" & vbLf & "1=C:\a.prj" & vbLf & "[Print]" & vbLf & "Notes=True" & vbLf, Text.Encoding.ASCII.GetString(File.ReadAllBytes(f)).Replace(vbCr, ""))
        File.Delete(f)
    End Sub

    <Fact>
    Public Sub StringConversionsFollowTheBuilders()
        Dim c As New cComm
        ' Text that is not a number gives 0. Of the two boolean strings, "yes" gives False and "1"
        ' gives True.
        Assert.Equal(0, c.ConvertStrToInt("abc"))
        Assert.Equal(2.5, c.ConvertStrToDbl("2.5"))
        Assert.True(c.ConvertStrToBool("true"))
        Assert.False(c.ConvertStrToBool("yes"))
        Assert.True(c.ConvertStrToBool("1"))
        Assert.Equal("B", c.LastChar("HB"))
        ' Leading and trailing spaces are dropped, and "/" and "." each become "_".
        Assert.Equal("My_Type_1", cValidation.ValidPanelTypeName(" My/Type.1 "))
    End Sub

    <Fact>
    Public Sub AcadColourIndexIsFoundWithoutOpeningThePicker()
        Dim c As New cColorACAD
        Assert.Equal("010", c.FindACAD_Color(ColorTranslator.FromOle(RGB(255, 0, 0))))
        Assert.Equal("250", c.FindACAD_Color(c.tileColorNone))
        Assert.Equal("999", c.FindACAD_Color(c.tileColorTackable))
        Assert.Equal({"158", "245"}, {c.FindACAD_Color(ColorTranslator.FromOle(RGB(0, 40, 80))), c.FindACAD_Color(ColorTranslator.FromOle(RGB(152, 76, 96)))})
    End Sub

    <Fact>
    Public Sub ColourPickerReturnsThePickedSlotAndPalettesRoundTrip()
        Dim c As New cColorACAD, f As String = TempPath(".pbp")
        ' The palette string lists three OLE colours with their labels. Slot 3 matches the third
        ' entry, 16711680, and the third label, BLUE. Answering gets Nothing as its middle action.
        Answering(Sub() c.LoadColorPicker(Color.White, "255 65280 16711680", "RED GREEN BLUE"), Nothing,
            Sub(frm)
                Assert.Equal("frmColorPicker", frm.Name)
                Dim slot As Control = frm.Controls.Find("txtColor_3", True)(0)
                Raise(slot, "OnClick", EventArgs.Empty)
                ' SaveColorPalette and LoadColorPalette are private, so they are called by
                ' reflection. The slot text is changed between the two calls, so the load has to
                ' restore it before OK is pressed.
                frm.GetType().GetMethod("SaveColorPalette", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {f})
                slot.Text = "CHANGED"
                frm.GetType().GetMethod("LoadColorPalette", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {f})
                CType(frm.Controls.Find("btnOk", True)(0), Button).PerformClick()
            End Sub)
        Assert.True(c.OkToChangeColor())
        Assert.Equal(ColorTranslator.FromOle(16711680).ToArgb(), c.ColorToChangeTo.ToArgb())
        Assert.Equal("BLUE", c.ColorPal_Label(3))
        ' The palette file is in INI form, with each slot under Palette Colors as Color_n.
        Assert.Equal("16711680", New cComm().INI_Read("Palette Colors", "Color_3", f, ""))
        File.Delete(f)
    End Sub

    <Fact>
    Public Sub CatalogLookupFillsOptionTables()
        Dim x As String = cCatalogReader.TmpFile(), y As String = cCatalogReader.TmpFile()
        ' Chr(160) separates the option values BK and E2, which end up in slots 1 and 2 of row 1.
        ' Row 2, slot 1 has no value and reads "?".
        cCatalogReader.WriteOptionToTempFile("BK" & Chr(160) & "E2", y)
        cCatalogReader.GetCatalogReader("HAN", "HAN-3636", x, y)
        Dim onCount As Integer = cCatalogReader.OptionCount(x), gCount As Integer = cCatalogReader.GTableCount(x)
        Assert.Equal(3, onCount)
        Assert.Equal(2, gCount)
        cCatalogReader.ReadCatalogTempFile(0, x, y, onCount, gCount)
        Assert.Equal("HAN-3636", cCatalogReader.PN)
        ' ReadCatalogTempFile fills PN, the counters and the option table, and deletes the first
        ' temp file, x.
        Assert.Equal({0, 2, 1}, cCatalogReader.ON_G_Counter)
        Assert.Equal("BK", cCatalogReader.ONs(1, 1))
        Assert.Equal("E2", cCatalogReader.ONs(1, 2))
        Assert.Equal("?", cCatalogReader.ONs(2, 1))
        Assert.False(File.Exists(x))

        x = cCatalogReader.TmpFile() : y = cCatalogReader.TmpFile()
        ' An unknown part number, with the extra True argument, gives no options and no G tables.
        ' Both files are then deleted by hand.
        cCatalogReader.GetCatalogReader("HAN", "NOPE", x, y, True)
        Assert.Equal(0, cCatalogReader.OptionCount(x))
        Assert.Equal(0, cCatalogReader.GTableCount(x))
        File.Delete(x) : File.Delete(y)
    End Sub

    <Fact>
    Public Sub ScreenCaptureReturnsTheControlsPicture()
        Using frm As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(10, 10), .Size = New Size(200, 150)}
            Dim pnl As New Panel With {.BackColor = Color.Red, .Dock = DockStyle.Fill}
            frm.Controls.Add(pnl)
            frm.Show()
            ' The loop pumps messages for about 400 ms so the panel is painted before it is
            ' captured.
            For i As Integer = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            Using bmp As Bitmap = New cCaptureScreen().GetFormImage(pnl)
                Assert.Equal(pnl.ClientSize, bmp.Size)
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(bmp.Width \ 2, bmp.Height \ 2).ToArgb())
            End Using
            ' A control with no client area, as in a minimized form, gives a 1-pixel picture.
            pnl.Dock = DockStyle.None : pnl.Size = Size.Empty
            Using bmp As Bitmap = New cCaptureScreen().GetFormImage(pnl)
                Assert.Equal(New Size(1, 1), bmp.Size)
            End Using
        End Using
    End Sub
    <Fact>
    Public Sub DeletingSelectedTypesRemovesTheirFilesAndListEntries()
        Dim d As String = TempPath("")
        ' The files include 24T1.sif, 36T1.sif and 24AT1.sif, and only T1.pty is selected.
        ' Afterwards 24AT1.sif is still there while the other two are gone, so a .sif goes only
        ' when it is a number followed by the type name.
        For Each f In {"T1.pty", "3DSYM/T1.msb", "SIFFILES/T1.Jpeg", "SIFFILES/24T1.sif", "SIFFILES/36T1.sif", "SIFFILES/24AT1.sif", "T2.pty"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(d, f)))
            File.WriteAllText(Path.Combine(d, f), "")
        Next
        Using lst As New ListBox With {.SelectionMode = SelectionMode.MultiExtended}, frm As New Form
            frm.Controls.Add(lst)
            lst.Items.AddRange({"T1.pty", "T2.pty"})
            lst.SetSelected(0, True)
            Using New UiDriver(UiDriver.Click("Yes"))
                ' The driver answers the one "Yes" confirmation. The method returns True and
                ' removes the selected entry from the list.
                Assert.True(New cComm().DeletPanelTypeSelected(lst, d, d & "\3DSYM", d & "\SIFFILES", ".pty"))
            End Using
            Assert.Equal({"T2.pty"}, lst.Items.Cast(Of String))
        End Using
        Assert.Equal({"24AT1.sif", "T2.pty"}, Directory.GetFiles(d, "*", SearchOption.AllDirectories).Select(AddressOf Path.GetFileName).OrderBy(Function(x) x))
    End Sub
End Class
