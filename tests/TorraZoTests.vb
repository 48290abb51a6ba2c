Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Compression
Imports SelreBex.v8
Imports TorraZo.v8
Imports Xunit

''' <summary>
''' TorraZo's jobs on two panel types handed over as 007/008 do (cPanelTypePreview.LoadPrintPreview, DoPrint).
''' </summary>
<Collection("TorraZo")>
Public Class TorraZoTests
    ''' <summary>
    ''' Each test gets its own folder under a new GUID, so the .pty files, exports and INI of one
    ''' test never meet another's; the INI sits beside the Demo folder, not inside it.
    ''' </summary>
    Private ReadOnly prj As String = Path.Combine(Path.GetTempPath(), "tz" & Guid.NewGuid().ToString("N"), "Demo")
    Private ReadOnly ini As String = prj & ".ini"
    ''' <summary>
    ''' One fill colour per panel type; the print test finds the colour of type i on page i, which
    ''' shows that the pages are not swapped.
    ''' </summary>
    Private Shared ReadOnly Colours As Color() = {Color.LightBlue, Color.LightGreen}

    ''' <summary>Writes T1.pty and T2.pty and opens the preview with their bitmaps, notes and options.</summary>
    Private Function Open(Optional inProjectSpec As Boolean = False) As frmPrintPreview
        ' Each type file starts with a single old note, so the save test can show that the whole
        ' [Notes] section is rewritten.
        Directory.CreateDirectory(prj)
        ' VB array bounds are upper bounds, so each array holds two types, and notes holds three
        ' notes for each type.
        Dim names(1) As String, bmps(1) As Bitmap, opts(1) As cPanelBuilder.PanelOptionPreviewType
        Dim notes(1, 2) As String, fab(1, 1) As String
        For i = 0 To 1
            names(i) = prj & "\T" & (i + 1) & ".pty"
            File.WriteAllLines(names(i), {"[PanelBuilder Info]", "Name=GALVIREX", "[Notes]", "Notes_0=old"})
            ' The 300x200 size is what the other tests measure: bitmap export keeps it, Word at
            ' 50% gives 150x100, and Excel at 25% gives 75x50.
            bmps(i) = New Bitmap(300, 200)
            Using g = Graphics.FromImage(bmps(i)) : g.Clear(Colours(i)) : End Using
            notes(i, 0) = "note" & i
            fab(i, 0) = "Red=Color1,Grey=Color6" : fab(i, 1) = fab(i, 0)
            opts(i) = New cPanelBuilder.PanelOptionPreviewType With {.ItemCount = 1, .PN = {"P1", "P2"}, .OC = {"A", "B"},
                .OD = {"Top", "Base"}, .UL = {"5", "9"}, .Side = {"Out", "In"}, .IndexLevel = {0, 1}}
        Next
        ' The call must report success; a False here stops every test before any window is driven.
        Assert.True(New cPanelTypePreview().LoadPrintPreview(bmps, "10|10;10|10", "Red|Blue;Red|Blue", names, fab, 760, New Bitmap(400, 40),
            notes, 9, 2, {"First", "Second"}, opts, SystemIcons.Application, ini, inProjectSpec, 530, False))
        ' Pumping messages lets the preview form finish loading and show before the test touches
        ' it; Last picks the newest preview when Open is called again after a Close.
        For k = 1 To 5 : Application.DoEvents() : Next
        Return Application.OpenForms.OfType(Of frmPrintPreview).Last()
    End Function

    ''' <summary>Runs act; each step answers the next modal window, also one that an earlier step opens.</summary>
    Private Shared Sub Answering(act As Action, ParamArray steps As Action(Of Form)())
        ' With no onFail handler, a failing step only closes its window, and its error is raised
        ' once act returns; steps left unused also fail the test.
        Ui.Answering(act, Nothing, steps)
    End Sub

    Private Function PrintSetting(key As String) As String
        ' Reads a key from the [Print] section of this test's INI, with an empty string when the
        ' key is absent.
        Return New cComm().INI_Read("Print", key, ini, "")
    End Function

    <Fact>
    Public Sub PreviewPagesThroughTheTypes()
        Dim f = Open(inProjectSpec:=True)
        Assert.False(f.ACAD.Enabled)
        ' The first page shows type T1 with its own first note.
        Assert.Equal({"T1", "note0", "1", "2"}, {f.lblPanelType.Text, f.txtNote_1.Text, f.lblM.Text, f.lblN.Text})
        ' With the notes shown, the option grid ends inside the page.
        Assert.InRange(f.pnlOptions.Bottom, f.pnlNote.Bottom, f.pnlBackGround.ClientSize.Height)
        f.NextPage.PerformClick()
        Assert.Equal({"T2", "Second", "note1"}, {f.lblPanelType.Text, f.lblTypeDesc.Text, f.txtNote_1.Text})
        ' Going to the last page opens one modal window, which is answered with OK; any other
        ' window would be cancelled and the step queue would not empty.
        Answering(Sub() f.Last.PerformClick(), UiDriver.Click("OK"))
        f.First.PerformClick()
        Assert.Equal("T1", f.lblPanelType.Text)
        f.mnuExit.PerformClick()
        ' Leaving through the Exit menu records PrintClosed=True in the INI.
        Assert.Equal("True", PrintSetting("PrintClosed"))
    End Sub

    <Fact>
    Public Sub SavedNotesReplaceTheNotesSection()
        Dim f = Open()
        f.NextPage.PerformClick()
        f.txtNote_1.Text = "a" : f.txtNote_2.Text = "b" : f.txtNote_3.Text = "c"
        f.mnuSave.PerformClick()
        ' The notes typed on page T2 replace the single old note of T2.pty, and the lines before
        ' [Notes] stay as they were.
        Assert.Equal({"[PanelBuilder Info]", "Name=GALVIREX", "[Notes]", "Notes_0=a", "Notes_1=b", "Notes_2=c"}, File.ReadAllLines(prj & "/T2.pty"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintAndPreviewDrawEachTypeOnItsPage()
        Dim f = Open()
        ' The preview's document is taken through a non-public instance property, so that its
        ' PrintController can be swapped below.
        Dim doc = CType(GetType(frmPrintPreview).GetProperty("myPrintDocument", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), PrintDocument)
        ' A second preview still shows both pages; Print sets the controller, so the pages are caught after its dialogs.
        For k = 1 To 2
            Answering(Sub() f.mnuPrintPreview.PerformClick(), UiDriver.Click("OK"), UiDriver.Click("No"),
                      Sub(p)
                          ' The preview dialog is found among the controls of the third modal
                          ' window, which opens after the OK and No answers.
                          Dim c = UiDriver.FindAll(p).OfType(Of PrintPreviewControl).First()
                          ' Refresh makes the control build its pages before the private page list
                          ' is counted: two pages, one per type.
                          c.Refresh()
                          Assert.Equal(2, CType(GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c), Array).Length)
                          p.Close()
                      End Sub)
        Next
        ' A PreviewPrintController renders each page to an image instead of a printer, so the
        ' printed output can be inspected.
        Dim pages As New PreviewPrintController
        Answering(Sub() f.mnuPrint.PerformClick(), UiDriver.Click("OK"), Sub(m)
                                                                           ' The controller is swapped inside the last step,
                                                                           ' just before Yes lets printing go on.
                                                                           doc.PrintController = pages
                                                                           UiDriver.Click("Yes")(m)
                                                                       End Sub)
        Dim shots = pages.GetPreviewPageInfo()
        Assert.Equal(2, shots.Length)
        For i = 0 To 1
            Dim page = CType(shots(i).Image, Bitmap)
            ' The pixel sampled halfway across and a fifth of the way down must carry the type's
            ' colour: LightBlue on page 0 and LightGreen on page 1.
            Assert.Equal(Colours(i).ToArgb(), page.GetPixel(page.Width \ 2, page.Height \ 5).ToArgb())
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub SaveAsBitmapWritesOneImagePerType()
        ' A folder written with "\", as the project folders the builders hand over are.
        Dim f = Open(), dir = prj & "\bmp"
        Directory.CreateDirectory(dir)
        ' UiDriver cancels a message the save may show, so that a failed save fails here.
        Using New UiDriver(Sub(d)
                               ' The path is typed into the dialog before OK, so each type's image
                               ' is written to that folder.
                               CType(d, frmSaveAsBmp).txtPath.Text = dir
                               UiDriver.Click("OK")(d)
                           End Sub)
            f.mnuBitmap.PerformClick()
        End Using
        For Each t In {"T1", "T2"}
            ' Each file must decode at the source size of 300x200; Using releases the file handle
            ' before the folder is removed.
            Using b As New Bitmap(prj & "/bmp/" & t & ".bmp")
                Assert.Equal(New Size(300, 200), b.Size)
            End Using
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub PdfExportWritesOnePdfPerType()
        Dim f = Open()
        f.mnuPDF.PerformClick()
        For Each t In {"T1", "T2"}
            ' Reading the bytes as ASCII is enough to find the PDF header and an image object
            ' marker in each file.
            Dim pdf = Text.Encoding.ASCII.GetString(File.ReadAllBytes(prj & "/" & t & ".pdf"))
            Assert.StartsWith("%PDF", pdf)
            Assert.Contains("/Subtype/Image", pdf)
        Next
        f.Close()
    End Sub

    ''' <summary>The entries of a saved document/workbook and the pixel size of each picture.</summary>
    Private Shared Function Pictures(file As String) As String()
        ' Every entry of the saved file is decoded as a picture and reported as its name with its
        ' width and height.
        Using zip = ZipFile.OpenRead(file)
            Return zip.Entries.Select(Function(e)
                                          ' The entry stream is copied to memory first, so the
                                          ' Bitmap gets a stream that can seek.
                                          Dim m As New MemoryStream()
                                          e.Open().CopyTo(m)
                                          Using b As New Bitmap(m)
                                              Return e.FullName & " " & b.Width & "x" & b.Height
                                          End Using
                                      End Function).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub WordAndExcelGetTheCheckedTypesAtTheChosenSize()
        Dim f = Open(), docName = "", bookName = ""
        Answering(Sub() f.mnuWord.PerformClick(),
                  Sub(d)
                      Dim w = CType(d, frmExportToWord)
                      ' Only T2 (index 1) is checked; after it is exported at 50% it is unchecked,
                      ' so the later OK adds nothing more.
                      w.bntNew.PerformClick()
                      w.lstPanelTypes.SetItemChecked(1, True)
                      ' A size box left empty ("%" once it loses the focus) is refused by a message.
                      w.cmbSize.Text = "%"
                      w.bntOk.PerformClick()
                      w.cmbSize.Text = "50%"
                      w.bntOk.PerformClick()
                      w.lstPanelTypes.SetItemChecked(1, False)
                      w.bntOk.PerformClick()
                      w.bntSave.PerformClick()
                      docName = w.txtDoc.Text
                      w.Close()
                  End Sub,
                  Sub(m)
                      Assert.Equal("Export to Word", m.Text)
                      UiDriver.Click("OK")(m)
                  End Sub,
                  Sub(m)
                      Assert.Equal("Export to Word", m.Text)
                      UiDriver.Click("OK")(m)
                  End Sub)
        ' 50% of 300x200 gives exactly one 150x100 picture.
        Assert.Equal({"word/media/image1.png 150x100"}, Pictures(prj & "/" & docName))
        Answering(Sub() f.mnuExcel.PerformClick(),
                  Sub(d)
                      Dim x = CType(d, frmExportToExcel)
                      ' Here OK is pressed before any type is checked, and again with the bare
                      ' "%"; the two message steps below must answer exactly two windows.
                      x.bntNew.PerformClick()
                      x.bntOk.PerformClick()
                      x.lstPanelTypes.SetItemChecked(0, True)
                      x.lstPanelTypes.SetItemChecked(1, True)
                      x.cmbSize.Text = "%"
                      x.bntOk.PerformClick()
                      x.cmbSize.Text = "25%"
                      x.bntOk.PerformClick()
                      x.bntSave.PerformClick()
                      bookName = x.txtBook.Text
                      x.Close()
                  End Sub,
                  Sub(m)
                      Assert.Equal("Export to Excel", m.Text)
                      UiDriver.Click("OK")(m)
                  End Sub,
                  Sub(m)
                      Assert.Equal("Export to Excel", m.Text)
                      UiDriver.Click("OK")(m)
                  End Sub)
        ' Both types at 25% give 75x50, numbered 1 and 2 in checked order.
        Assert.Equal({"Sheet1/1_A1.png 75x50", "Sheet1/2_A2.png 75x50"}, Pictures(prj & "/" & bookName))
        ' Reopened from the project folder ("Exist ..."), the document and the book take one more picture there.
        For Each job In {(f.mnuWord, prj & "/" & docName, "word/media/image2.png 300x200"), (f.mnuExcel, prj & "/" & bookName, "Sheet1/3_A1.png 300x200")}
            Answering(Sub() job.Item1.PerformClick(),
                      Sub(d)
                          ' This click opens a file dialog while the step is still running;
                          ' Answering hands that nested window to the second step.
                          CType(d.Controls.Find("bntExist", True)(0), Button).PerformClick()
                          CType(d.Controls.Find("lstPanelTypes", True)(0), CheckedListBox).SetItemChecked(0, True)
                          UiDriver.Click("Export")(d)
                          UiDriver.Click("Save")(d)
                          d.Close()
                      End Sub,
                      Sub(o)
                          ' The first empty combo box in the open dialog is taken as the file-name
                          ' box, and the saved file's path is typed into it.
                          UiDriver.FindAll(o).OfType(Of ComboBox).First(Function(c) c.Text = "").Text = job.Item2
                          UiDriver.Click("Open")(o)
                      End Sub)
            Assert.Equal(job.Item3, Pictures(job.Item2).Last())
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSelectionReturnsTheCheckedTypesAndMinusOneOnCancel()
        Directory.CreateDirectory(prj)
        ' The plain .txt file must not appear in the list, which shows that only the .pty files
        ' are offered.
        File.WriteAllText(prj & "/T1.pty", "") : File.WriteAllText(prj & "/T2.pty", "") : File.WriteAllText(prj & "/notes.txt", "")
        Dim p As New cPanelTypePreview, n As Integer
        Answering(Sub() n = p.DoPrint(prj, SystemIcons.Application),
                  Sub(d)
                      Dim s = CType(d, frmPrintSelection)
                      ' The items are sorted before comparing, so the order of the folder listing
                      ' does not matter.
                      Assert.Equal({"T1.pty", "T2.pty"}, s.chklstPanelType.Items.Cast(Of String).OrderBy(Function(x) x))
                      s.chklstPanelType.SetItemChecked(s.chklstPanelType.Items.IndexOf("T2.pty"), True)
                      s.chklstPanelType.SetItemChecked(s.chklstPanelType.Items.IndexOf("T1.pty"), False)
                      UiDriver.Click("OK")(d)
                  End Sub)
        ' After checking T2 and unchecking T1, DoPrint returns 1, and SelectedTypesToPrint holds
        ' T2 among empty slots.
        Assert.Equal(1, n)
        Assert.Equal({"T2.pty"}, p.SelectedTypesToPrint.Where(Function(t) t IsNot Nothing))
        ' Cancel gives -1 whatever was chosen before.
        Answering(Sub() n = p.DoPrint(prj, SystemIcons.Application), UiDriver.Click("Cancel"))
        Assert.Equal(-1, n)
    End Sub

    <Fact>
    Public Sub CopyAndViewTogglesChangeThePageAndPersist()
        Dim f = Open()
        ' Putting text on the clipboard first means ContainsImage can only pass if the Copy menu
        ' item put the page there as an image.
        Clipboard.SetText("x")
        f.mnuCopy.PerformClick()
        Assert.True(Clipboard.ContainsImage())
        f.mnuSurface.PerformClick()
        f.mnuNoteBox.PerformClick()
        f.mnuCharge.PerformClick()
        ' Each toggle hides its part of the page: the surface panel, the note panel, and grid
        ' column 4 of the options.
        Assert.Equal({False, False, False}, {f.pnlSurface.Visible, f.pnlNote.Visible, f.grdOption.Columns(4).Visible})
        ' With the panels above it hidden, the legend moves up to the top of its container.
        Assert.Equal(0, f.pnlLegend.Top)
        ' Each toggle is written to the INI; Fabric Color was not touched and stays True.
        Assert.Equal({"False", "True", "False", "False"}, {"Surface Color", "Fabric Color", "Note TextBox", "Charge"}.Select(AddressOf PrintSetting))
        f.Close()
        ' A new preview reads the same INI, so the hidden surface and note settings are still in
        ' effect.
        f = Open()
        Assert.Equal({False, False}, {f.mnuSurface.Checked, f.pnlNote.Visible})
        f.Close()
    End Sub
End Class

''' <summary>Runs TorraZo's window tests alone: Mono's drawing (libgdiplus/Pango) is not safe across test threads.</summary>
<CollectionDefinition("TorraZo", DisableParallelization:=True)>
Public Class TorraZoCollection
End Class
