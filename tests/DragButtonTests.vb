Imports DragButtonLib.v8
Imports Xunit

Public Class DragButtonTests

    <Fact>
    Public Sub PlacementTintsTheTileAndDefaultRestoresItsColour()
        Using tile As New PBDragButton
            tile.ButtonColor = Color.Blue
            tile.Picture = New Bitmap(4, 4)
            ' Place_NotOK tints the tile light red (255,128,128) and drops its picture; Place_OK
            ' tints it light green (128,255,128).
            tile.Placeable = PBDragButton.PlacementConstants.Place_NotOK
            Assert.Equal(Color.FromArgb(255, 128, 128).ToArgb(), tile.BackColor.ToArgb())
            Assert.Null(tile.Picture)
            tile.Placeable = PBDragButton.PlacementConstants.Place_OK
            Assert.Equal(Color.FromArgb(128, 255, 128).ToArgb(), tile.BackColor.ToArgb())
            ' Place_Default brings back the ButtonColor set earlier, Blue here, rather than a
            ' fixed colour.
            tile.Placeable = PBDragButton.PlacementConstants.Place_Default
            Assert.Equal(Color.Blue.ToArgb(), tile.BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub CompleteIconShowsOnlyOnAPlacedTile()
        Using tile As New PBDragButton
            ' Complete on a tile that is not placed shows no icon; once Placed is set, the option
            ' icon shows whether Complete is False or True.
            tile.Complete = True
            Assert.Null(tile.picOption.Image)
            tile.Placed = True
            tile.Complete = False
            Assert.NotNull(tile.picOption.Image)
            tile.Complete = True
            Assert.NotNull(tile.picOption.Image)
        End Using
    End Sub

    <Fact>
    Public Sub StackOnLevelNamesBaseAndAddOns()
        Using tile As New PBDragButton
            tile.StackOnLevel = 0
            ' Level 0 is named Base, and level 3 is named Add-On 3.
            Assert.Equal("Base", tile.tStackOnLevelSTR)
            tile.StackOnLevel = 3
            Assert.Equal("Add-On 3", tile.tStackOnLevelSTR)
        End Using
    End Sub
End Class
