' Defines a tile control that callers move around with the mouse and mark as placed, stacked and
' complete. Mouse events from the child elements lnTop, lnBottom, lnLeft, lnRight and picOption,
' and from the tile itself, are re-raised through shadowing events. Their sender is always the
' tile, so one set of handlers can follow the cursor over any part of it. Most placement state
' sits in plain backing fields that callers set. Placeable and Complete also change the look: back
' color, background picture and the picOption status image. Each paint raises Paint for
' subscribers first, then draws Caption centred on top.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel


''' <summary>
''' The toolbox bitmap is loaded from the embedded resource dragbutton.bmp, resolved against the
''' namespace of PBDragButton.
''' </summary>
<ToolboxBitmap(GetType(PBDragButton), "dragbutton.bmp")> _
Public Class PBDragButton
    Public TileON_Counter As Integer         'Number of Series ON flags - number of groups of ON pieces
    Public GTable_Counter As Integer
    Public TileON_Level As Integer()
    Public TileOptions As String
    Public TileOptionDescriptions As String
    
    'Default Button Interface Control Events
    Public Shadows Event MouseDown (ByVal sender As Object, ByVal e As MouseEventArgs)
    ''' <summary>
    ''' These Shadows events hide the base control's events of the same names. Code that holds a
    ''' PBDragButton reference subscribes to these, while code that holds a base-type reference
    ''' still gets the base events.
    ''' </summary>
    Public Shadows Event MouseMove (ByVal sender As Object, ByVal e As MouseEventArgs)
    Public Shadows Event MouseUp (ByVal sender As Object, ByVal e As MouseEventArgs)
    Public Shadows Event MouseLeave (ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event Resize (ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event Paint (ByVal sender As Object, ByVal e As PaintEventArgs)

    ''' <summary>
    ''' Enum-typed fields below start at 0, so a new tile begins as None_TL for both locations and
    ''' Place_Default for Placeable.
    ''' </summary>
    Private Tile_Index As Short                                 'Tile Index
    Private Tile_Caption As String                              'Tile Caption
    Private Tile_ACAD_Color As String                           'Color to assign in AutoCAD Drawing
    Private Tile_StackOnLevel As Short                          'Level (Depth) to Stack On if Allowed
    Private Tile_Level As Short                                 'Level Number (Depth)
    Private Tile_PartNumber As String                           'Tile Part Number
    Private Tile_Placed As Boolean                              'Tile Placed
    Private Tile_PlaceLeft As Integer                           'Tile Placed Left
    Private Tile_PlaceTop As Integer                            'Tile Placed Top
    Private Tile_PlaceLevel As Short                            'Tile Level at Placed Location
    ''' <summary>
    ''' Kept separately from Tile_Location, so a tile can remember where it was placed while
    ''' PanelLocation reports where it is now.
    ''' </summary>
    Private Tile_PlaceLocation As PanelLocations                'Tile Location (Tiles Panel, Layout Panel, Etc)
    Private Tile_Location As PanelLocations                     'Tile Location (Tiles Panel, Layout Panel, Etc)
    Private Tile_Placeable As PlacementConstants                'Show Tile Placeable or NotOK
    Private Tile_Placed_Location As Point                       'Tile Placed Location
    Private Tile_Color As Color                                 'Tile Background Color Defaulted
    Private Tile_Image As Image                                 'Tile Image
    Private Tile_StackOnLevelSTR As String                      'Text of StackOnLevel 
    Private Tile_Bottom As Integer                              'TileBottom
    Private Tile_ForeColor As Color = Color.Black               'Tile Foreground Color
    Private Tile_Complete As Boolean                            'Tile Complete

    Private Tile_ToolTipText As String                          'Tile MouseOver ToolTip Text

    ''' <summary>
    ''' None_TL is 0 and therefore the value of any location field that has not been assigned.
    ''' </summary>
    Public Enum PanelLocations As Integer
        None_TL = 0
        Outside = 1
        Inside = 2
    End Enum
    Public Enum PlacementConstants As Integer
        Place_Default = 0
        Place_NotOK = 1
        Place_OK = 2
    End Enum

    ''' <summary>
    ''' Browsable(False) hides these properties from the designer property grid; they are meant to
    ''' be set in code at run time.
    ''' </summary>
    <Browsable(False)> _
    Public Property Complete As Boolean
        Get
            Return Tile_complete
        End Get
        Set(value As Boolean)
            ' Placed must already be set before Complete is assigned: the Placed setter only
            ' stores its value and does not refresh picOption. Setting Complete on an unplaced
            ' tile clears the status image.
            tile_complete = value
            If Placed Then
                If value = False Then picOption.Image = My.Resources.Incomplete Else picOption.Image = My.Resources.Complete
            Else
                picOption.Image = Nothing
            End If
        End Set
    End Property
    <Browsable(False)> _
    Public Property Placeable As PlacementConstants
        Get
            Return Tile_Placeable
        End Get
        Set(value As PlacementConstants)
            ' Place_Default restores the color last given to ButtonColor but does not restore
            ' Picture. The two highlight cases clear Picture so the tint is not hidden under the
            ' background image.
            Tile_Placeable = value
            Select Case value
                Case PlacementConstants.Place_Default
                    Me.BackColor = ButtonColor
                Case PlacementConstants.Place_NotOK
                    ' RGB packs red in the low byte, giving 255 + 128*256 + 128*65536 = 8421631,
                    ' and FromOle unpacks that back to R=255, G=128, B=128, a light red. The OK
                    ' case likewise gives light green.
                    Me.BackColor = ColorTranslator.FromOle(RGB(255, 128, 128))
                    Picture = Nothing
                Case PlacementConstants.Place_OK
                    Me.BackColor = ColorTranslator.FromOle(RGB(128, 255, 128))
                    Picture = Nothing
            End Select
        End Set
    End Property
    Public Property Picture() As Image
        Get
            Return Tile_Image
        End Get
        Set(value As Image)
            ' The image is shown as the control's stretched background; setting Nothing removes
            ' the background image.
            Tile_Image = value
            Me.BackgroundImage = value
            Me.BackgroundImageLayout = ImageLayout.Stretch
        End Set
    End Property
    Public Property ButtonColor() As Color
        Get
            Return Tile_Color
        End Get
        Set(value As Color)
            ' Stored as well as applied, so that Placeable can return the tile to this color after
            ' a red or green highlight.
            Tile_Color = value
            Me.BackColor = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property PanelLocation As PanelLocations
        Get
            Return Tile_Location
        End Get
        Set(value As PanelLocations)
            Tile_Location = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property PlacedLocation As PanelLocations
        Get
            Return Tile_PlaceLocation
        End Get
        Set(value As PanelLocations)
            Tile_PlaceLocation = value
        End Set
    End Property
    Public Property Index() As Short
        Get
            Return Tile_Index
        End Get
        Set(value As Short)
            Tile_Index = value
        End Set
    End Property
    Public Property Caption() As String
        Get
            Return Tile_Caption
        End Get
        Set(value As String)
            Tile_Caption = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property ACADColor() As String
        Get
            Return Tile_ACAD_Color
        End Get
        Set(value As String)
            Tile_ACAD_Color = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property StackOnLevel() As Short
        Get
            Return Tile_StackOnLevel
        End Get
        Set(value As Short)
            ' The label is built only here. If StackOnLevel is never assigned, tStackOnLevelSTR
            ' stays Nothing even though the level reads 0. For example, 0 gives "Base" and 3 gives
            ' "Add-On 3".
            If value = 0 Then
                Tile_StackOnLevelSTR = "Base"
            Else
                Tile_StackOnLevelSTR = "Add-On " & value
            End If
            Tile_StackOnLevel = value
        End Set
    End Property
    <Browsable(False)> _
    Public ReadOnly Property tStackOnLevelSTR() As String
        Get
            Return Tile_StackOnLevelSTR
        End Get
    End Property
    <Browsable(False)> _
    Public Property Level() As Short
        Get
            Return Tile_Level
        End Get
        Set(value As Short)
            Tile_Level = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property PlacedLevel() As Short
        Get
            Return Tile_PlaceLevel
        End Get
        Set(value As Short)
            Tile_PlaceLevel = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property PartNumber() As String
        Get
            Return Tile_PartNumber
        End Get
        Set(value As String)
            Tile_PartNumber = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property Placed() As Boolean
        Get
            Return Tile_Placed
        End Get
        Set(value As Boolean)
            Tile_Placed = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property PlacedLeft() As Integer
        Get
            Return Tile_PlaceLeft
        End Get
        Set(value As Integer)
            Tile_PlaceLeft = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property PlacedTop() As Integer
        Get
            Return Tile_PlaceTop
        End Get
        Set(value As Integer)
            Tile_PlaceTop = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property TileBottom() As Integer
        Get
            Return Tile_Bottom
        End Get
        Set(value As Integer)
            Tile_Bottom = value
        End Set
    End Property

    ''' <summary>
    ''' The color is kept in its own field and not passed to the base ForeColor. In this class it is
    ''' read by RenderText, and setting it does not repaint the tile.
    ''' </summary>
    Public Overrides Property ForeColor() As Color
        Get
            Return Tile_ForeColor
        End Get
        Set(value As Color)
            Tile_ForeColor = value
        End Set
    End Property


    ''' <summary>
    ''' Each child handler re-raises with Me as sender and e unchanged. The X and Y in e are
    ''' therefore relative to the child that received the event, not to the tile.
    ''' </summary>
    Private Sub lnBottom_MouseDown(sender As Object, e As MouseEventArgs) Handles lnBottom.MouseDown
        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub lnLeft_MouseDown(sender As Object, e As MouseEventArgs) Handles lnLeft.MouseDown
        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub lnRight_MouseDown(sender As Object, e As MouseEventArgs) Handles lnRight.MouseDown
        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub lnTop_MouseDown(sender As Object, e As MouseEventArgs) Handles lnTop.MouseDown
        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub picOption_MouseDown(sender As Object, e As MouseEventArgs) Handles picOption.MouseDown
        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub picOption_MouseLeave(sender As Object, e As EventArgs) Handles picOption.MouseLeave
        RaiseEvent MouseLeave(Me, e)
    End Sub

    Private Sub lnBottom_MouseLeave(sender As Object, e As EventArgs) Handles lnBottom.MouseLeave
        RaiseEvent MouseLeave(Me, e)
    End Sub

    Private Sub lnBottom_MouseMove(sender As Object, e As MouseEventArgs) Handles lnBottom.MouseMove
        RaiseEvent MouseMove(Me, e)
    End Sub

    Private Sub lnLeft_MouseLeave(sender As Object, e As EventArgs) Handles lnLeft.MouseLeave
        RaiseEvent MouseLeave(Me, e)
    End Sub

    Private Sub lnLeft_MouseMove(sender As Object, e As MouseEventArgs) Handles lnLeft.MouseMove
        RaiseEvent MouseMove(Me, e)
    End Sub

    Private Sub lnRight_MouseLeave(sender As Object, e As EventArgs) Handles lnRight.MouseLeave
        RaiseEvent MouseLeave(Me, e)
    End Sub

    Private Sub lnRight_MouseMove(sender As Object, e As MouseEventArgs) Handles lnRight.MouseMove
        RaiseEvent MouseMove(Me, e)
    End Sub

    Private Sub lnTop_MouseLeave(sender As Object, e As EventArgs) Handles lnTop.MouseLeave
        RaiseEvent MouseLeave(Me, e)
    End Sub

    Private Sub lnTop_MouseMove(sender As Object, e As MouseEventArgs) Handles lnTop.MouseMove
        RaiseEvent MouseMove(Me, e)
    End Sub

    Private Sub picOption_MouseMove(sender As Object, e As MouseEventArgs) Handles picOption.MouseMove
        RaiseEvent MouseMove(Me, e)
    End Sub

    Private Sub lnBottom_MouseUp(sender As Object, e As MouseEventArgs) Handles lnBottom.MouseUp
        RaiseEvent MouseUp(Me, e)
    End Sub

    Private Sub lnLeft_MouseUp(sender As Object, e As MouseEventArgs) Handles lnLeft.MouseUp
        RaiseEvent MouseUp(Me, e)
    End Sub

    Private Sub lnRight_MouseUp(sender As Object, e As MouseEventArgs) Handles lnRight.MouseUp
        RaiseEvent MouseUp(Me, e)
    End Sub

    Private Sub lnTop_MouseUp(sender As Object, e As MouseEventArgs) Handles lnTop.MouseUp
        RaiseEvent MouseUp(Me, e)
    End Sub

    Private Sub picOption_MouseUp(sender As Object, e As MouseEventArgs) Handles picOption.MouseUp
        RaiseEvent MouseUp(Me, e)
    End Sub

    Public Sub TileButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        RaiseEvent MouseDown(Me, e)
    End Sub
    ''' <summary>
    ''' Here sender is the tile itself, because these handlers listen to MyBase events.
    ''' </summary>
    Public Sub TileButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        RaiseEvent MouseUp(sender, e)
    End Sub
    Public Sub TileButton_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        RaiseEvent MouseMove(sender, e)
    End Sub
    Public Sub TileButton_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        RaiseEvent Resize(sender, e)
    End Sub
    Public Sub TileButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MouseLeave
        RaiseEvent MouseLeave(sender, e)
    End Sub
    ''' <summary>
    ''' Subscribers paint first, so anything they draw ends up under the caption that RenderText
    ''' draws afterwards.
    ''' </summary>
    Public Sub Tilebutton_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        RaiseEvent Paint(sender, e)
        RenderText(e)
    End Sub

    Public Sub RenderText(e As PaintEventArgs)
        Dim w As Integer
        Dim h As Integer
        Dim fontsize As New SizeF
        ' The measured size sets a box exactly the size of the text, and the box is centred in the
        ' control.
        fontsize = e.Graphics.MeasureString(Caption, Font)
        w = CInt(fontsize.Width)
        h = CInt(fontsize.Height)

        Dim tff As TextFormatFlags = TextFormatFlags.Default 'formatting for the text
        ' Worked example: Width 100, Height 40 and a measured 31 by 14 give (100-31)/2 = 34.5.
        ' CInt rounds that to even, 34, and the top is 13. A caption wider than the tile gives a
        ' negative left, so it is clipped on both sides.
        TextRenderer.DrawText(e.Graphics, Caption, Font, New Rectangle(CInt((Width - w) / 2), CInt((Height - h) / 2), w, h), ForeColor, tff)

    End Sub
    ''' <summary>
    ''' The parameters share their names with the Left and Top properties, and VB names are
    ''' case-insensitive. The Me. qualifier is what makes these lines move the control; without it
    ''' they would only assign the parameters. The tile moves in two steps, horizontal first.
    ''' </summary>
    Public Sub TileMove(ByVal left As Integer, ByVal top As Integer)
        Me.Left = left
        Me.Top = top
    End Sub

End Class
