Imports System.IO
Imports SelreBex.v8
Imports Xunit

Public Class ProjectPanelTests

    <Fact>
    Public Sub IniFileGetsRootDirAndTheProductsCatalogCode()
        Dim ini As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ini")
        ' The catalog code comes back through the last argument. The first call writes RootDir and
        ' gives HAN. Once Catalog Code is stored as HPT, the same call returns HPT instead.
        Dim pb As New ProjectPanel.v8.PanelBuilder, code As String = Nothing
        pb.CreateIniFile("LORRARIO", "/opt/app/", ini, "LORRARIO", code)
        Assert.Equal("HAN", code)
        Dim c As New cComm
        Assert.Equal("/opt/app/", c.INI_Read("LORRARIO", "RootDir", ini, ""))
        c.INI_Write("LORRARIO", "Catalog Code", "HPT", ini)
        pb.CreateIniFile("LORRARIO", "/opt/app/", ini, "LORRARIO", code)
        Assert.Equal("HPT", code)
        pb.CreateIniFile("GALVIREX", "/opt/app/", ini, "GALVIREX", code)
        Assert.Equal("HHN", code)
        Assert.Equal("ProjectPanel for Compose", pb.SetFormCaption("HHN"))
        Assert.Equal("ProjectPanel for Premise", pb.SetFormCaption("HAN"))
    End Sub

    <Fact>
    Public Sub EachProductReachesItsOwnBuilder()
        Dim pb As New ProjectPanel.v8.PanelBuilder
        ' An unknown product name gives no icon, and its builder does not report closed.
        Assert.NotNull(pb.PanelBuilderIcon("GALVIREX"))
        Assert.NotNull(pb.PanelBuilderBitmap("LORRARIO"))
        Assert.Null(pb.PanelBuilderIcon("OTHER"))
        Assert.False(pb.PanelBuilderClosed("OTHER"))
        Dim c As New cComm
        For Each product In {"GALVIREX", "LORRARIO"}
            ' These five keys are blanked in each product's own INI, so Design starts with no
            ' stored project. The one driver step records the first window's type and closes it.
            For Each key In {"Project Path", "Project Name", "3DSym Path", "SIF Path", "Current Selected Type"}
                c.INI_Write(product, key, "", c.iniPath(product))
            Next
            Dim opened As String = Nothing
            Using drv As New UiDriver(Sub(f)
                                          opened = f.GetType().FullName
                                          f.Close()
                                      End Sub)
                pb.Design(True, product, False, "R1")
            End Using
            ' The builder class lives in a namespace named after the product.
            Assert.Equal(product & ".v8.frmBuilder", opened)
            Assert.True(pb.PanelBuilderClosed(product))
        Next
    End Sub
End Class
