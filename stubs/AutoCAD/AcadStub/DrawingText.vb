' Stands in for AutoCAD's DWG files: the stand-in's drawings are plain text, read by Database.ReadDwgFile (and the
' host's OPEN) and written by the host's DUMP. One item a line; a line starting with # is a comment:
'   LAYER <name> <colour number> [FROZEN] [OFF] [LOCKED]
'   BLOCK <name> [<base point x,y,z>]      a block definition, up to END; the lines between are its entities
'   END
'   INSERT <block> <x,y,z> [<rotation in degrees> [<layer>]]     (DUMP adds #<handle>, which reading skips)
'     [HIDDEN] ATTRIB <tag> <text>         an attribute of the INSERT above it
'   ATTDEF <tag> <default text>            an attribute definition (in a block)
'   POINT <x,y,z> [<layer>]
' Entities outside a BLOCK are in model space.
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices

Friend Module DrawingText

    Friend Sub Read(db As Database, path As String)
        db.Build()
        Dim space = DirectCast(db.Blocks(BlockTableRecord.ModelSpace).Obj, BlockTableRecord), block = space
        Dim ref As BlockReference = Nothing, n = 0
        Dim fail = Function(what As String) New Autodesk.AutoCAD.Runtime.Exception(path & " line " & n & ": " & what)
        For Each line In IO.File.ReadLines(path)
            n += 1
            Dim w = line.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
            If w.Length = 0 OrElse w(0).StartsWith("#") Then Continue For
            Dim hidden = w(0).ToUpperInvariant() = "HIDDEN"
            If hidden Then w = w.Skip(1).ToArray()
            Dim arg = Function(i As Integer) If(i < w.Length, w(i), Nothing)
            Dim point = Function(i As Integer)
                            Dim p As Point3d
                            If Not Point3d.TryParse(arg(i), p) Then Throw fail("no point " & arg(i))
                            Return p
                        End Function
            Dim rest = String.Join(" ", w.Skip(2))
            Select Case w(0).ToUpperInvariant()
                Case "LAYER"
                    If Not db.Layers.Has(w(1)) Then db.Layers.Add(New LayerTableRecord With {.Name = w(1), .LinetypeObjectId = db.Linetypes("Continuous")})
                    With DirectCast(db.Layers(w(1)).Obj, LayerTableRecord)
                        .Color = Color.FromColorIndex(ColorMethod.ByAci, Short.Parse(w(2)))
                        .IsFrozen = w.Contains("FROZEN") : .IsOff = w.Contains("OFF") : .IsLocked = w.Contains("LOCKED")
                    End With
                Case "BLOCK"
                    block = New BlockTableRecord With {.Name = w(1), .Origin = If(w.Length > 2, point(2), Nothing)}
                    db.Blocks.Add(block)
                Case "END"
                    block = space
                Case "INSERT"
                    ref = New BlockReference(point(2), db.Blocks(w(1))) With {.Layer = If(arg(4), "0"),
                        .Rotation = Double.Parse(If(arg(3), "0"), Globalization.CultureInfo.InvariantCulture) * Math.PI / 180}
                    block.AppendEntity(ref)
                Case "ATTRIB"
                    If ref Is Nothing Then Throw fail("ATTRIB without INSERT")
                    ref.AttributeCollection.AppendAttribute(New AttributeReference With {.Tag = w(1), .TextString = rest, .Position = ref.Position,
                                                                               .Layer = ref.Layer, .Visible = Not hidden})
                Case "ATTDEF"
                    block.AppendEntity(New AttributeDefinition With {.Tag = w(1), .TextString = rest})
                Case "POINT"
                    block.AppendEntity(New DBPoint With {.Position = point(1), .Layer = If(arg(2), "0")})
                Case Else
                    Throw fail("unknown " & w(0))
            End Select
        Next
    End Sub

    Friend Sub Write(db As Database, out As IO.TextWriter)
        For Each l In db.Layers.Live.Cast(Of LayerTableRecord)
            out.WriteLine("LAYER " & l.Name & " " & l.Color?.ColorIndex & If(l.IsFrozen, " FROZEN", "") & If(l.IsOff, " OFF", "") & If(l.IsLocked, " LOCKED", ""))
        Next
        For Each b In db.Blocks.Live.Cast(Of BlockTableRecord).Where(Function(x) Not x.Name.StartsWith("*"))
            out.WriteLine("BLOCK " & b.Name & If(b.Origin = Nothing, "", " " & b.Origin.ToString()))
            WriteEntities(b, out, "  ")
            out.WriteLine("END")
        Next
        WriteEntities(db.Blocks(BlockTableRecord.ModelSpace).Obj, out, "")
    End Sub

    Private Sub WriteEntities(owner As DBObject, out As IO.TextWriter, indent As String)
        For Each e In owner.Live
            If TypeOf e Is BlockReference Then
                Dim r = DirectCast(e, BlockReference)
                out.WriteLine(indent & "INSERT " & r.Name & " " & r.Position.ToString() & " " & Math.Round(r.Rotation * 180 / Math.PI, 6).ToString(Globalization.CultureInfo.InvariantCulture) & " " & r.Layer & " #" & r.Handle)
                For Each a In r.Live.Cast(Of AttributeReference)
                    out.WriteLine(indent & If(a.Visible, "  ", "  HIDDEN ") & "ATTRIB " & a.Tag & " " & a.TextString)
                Next
            ElseIf TypeOf e Is AttributeDefinition Then
                Dim d = DirectCast(e, AttributeDefinition)
                out.WriteLine(indent & "ATTDEF " & d.Tag & " " & d.TextString)
            ElseIf TypeOf e Is DBPoint Then
                out.WriteLine(indent & "POINT " & DirectCast(e, DBPoint).Position.ToString() & " " & DirectCast(e, Entity).Layer)
            End If
        Next
    End Sub

End Module
