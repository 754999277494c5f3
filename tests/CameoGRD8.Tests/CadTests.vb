Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports CameoGRD8
Imports CADEngine.NET
Imports Xunit

''' <summary>
''' The CAD engine stand-in and the drawing helpers of modFunctionCalls: entities added through the
''' helpers are walked back, a drawing survives a .las save and load, the geometry helpers give
''' known values, and symbols made from a selection explode back into their entities.
''' </summary>
Public Class CadTests

    ''' <summary>
    ''' Builds a Point2d by setting its two fields on a fresh value, so the BP helpers can be called
    ''' with points written inline.
    ''' </summary>
    Private Shared Function Bp(ByVal x As Double, ByVal y As Double) As Point2d
        Dim p As Point2d
        p.X = x
        p.Y = y
        Return p
    End Function

    ''' <summary>
    ''' Replaces the shared gActiveCAD with an empty control and returns it. The BP helpers draw
    ''' into gActiveCAD, so each test calls this first; otherwise it would see entities left by
    ''' earlier tests.
    ''' </summary>
    Private Shared Function NewDrawing() As CADControl
        gActiveCAD = New CADControl()
        Return gActiveCAD
    End Function

    ''' <summary>
    ''' Reads point i of an entity through GetPointBP and fails the test at once if the call returns
    ''' False, so later asserts never compare an unset point.
    ''' </summary>
    Private Shared Function PointOf(ByVal lHandle As Long, ByVal i As Integer) As Point2d
        Dim p As Point2d
        Assert.True(GetPointBP(lHandle, i, p))
        Return p
    End Function

    ''' <summary>
    ''' Compares both coordinates to 9 decimal places, which absorbs rounding from square roots and
    ''' trigonometry in the arc and offset helpers.
    ''' </summary>
    Private Shared Sub AssertPoint(ByVal dX As Double, ByVal dY As Double, ByVal p As Point2d)
        Assert.Equal(dX, p.X, 9)
        Assert.Equal(dY, p.Y, 9)
    End Sub

    <Fact>
    Public Sub HelpersDrawEntitiesThatWalkBack()
        Dim cad As CADControl = NewDrawing()
        ' Layer and colour are set on handle -1 before drawing, so every entity added afterwards
        ' takes layer 4, as the later check over all five handles shows.
        cad.SetLayer(-1, 4)
        cad.SetColor(-1, Color.Red)
        Assert.True(AddLineBP(Bp(0, 0), Bp(3, 4)))
        ' The three points lie on the circle of radius 2 about the origin: (2,0), (√2,√2) at 45
        ' degrees, and (0,2). Together they make a quarter circle of length pi.
        Assert.True(AddArcBP(Bp(2, 0), Bp(Math.Sqrt(2), Math.Sqrt(2)), Bp(0, 2)))
        Assert.True(AddCircleBP(Bp(5, 5), Bp(6, 5)))
        Assert.True(AddPointBP(Bp(7, 1)))
        ' Height and justification set on -1 before AddTextBP go to the new text; the number 12
        ' passed as content reads back as the string "12".
        cad.SetTextHeight(-1, 0.5)
        cad.SetTextJustification(-1, 67)
        Assert.True(AddTextBP(Bp(1, 8), 12))
        ' Three points on one line make no arc, and an undefined symbol cannot be placed.
        Assert.False(AddArcBP(Bp(0, 0), Bp(1, 1), Bp(2, 2)))
        Assert.False(AddSymbolBP("NoSuchSymbol", Bp(0, 0)))

        ' Five handles, not seven: the two failed calls added nothing, and the rest come back in
        ' the order they were drawn.
        Dim lHandles As List(Of Long) = AllHandles(cad)
        Assert.Equal(5, lHandles.Count)
        Assert.Equal({1, 8, 3, 2, 7}, lHandles.Select(Function(h) cad.GetKind(h)).ToArray())
        ' The numeric kinds on the line above and these named constants give the same list, so
        ' each constant equals its code.
        Assert.Equal({gBoundLine, gArc, gCircle, gPoint, gString}, lHandles.Select(Function(h) cad.GetKind(h)).ToArray())
        Assert.All(lHandles, Sub(h) Assert.Equal(4, cad.GetLayer(h)))

        ' Point indices depend on kind: a line's end is point 1, an arc's end is point 2 after its
        ' middle point 1, a circle's point 1 is the rim point it was drawn through, and a point
        ' entity's location is point 0.
        AssertPoint(3, 4, PointOf(lHandles(0), 1))
        AssertPoint(0, 2, PointOf(lHandles(1), 2))
        AssertPoint(6, 5, PointOf(lHandles(2), 1))
        AssertPoint(7, 1, PointOf(lHandles(3), 0))
        Assert.Equal("12", cad.GetTextString(lHandles(4)))
        Assert.Equal(0.5, cad.GetTextHeight(lHandles(4)))
        Assert.Equal(67, cad.GetTextJustification(lHandles(4)))

        ' Last is the entity just added and becomes the current one.
        Dim lLast As Long
        Dim lCurrent As Long
        Assert.True(cad.Last(lLast))
        Assert.Equal(lHandles(4), lLast)
        Assert.True(cad.GetCurrentEntity(lCurrent))
        Assert.Equal(lLast, lCurrent)

        Dim dLength As Double
        ' Line (0,0)-(3,4) is 5 long, the radius-2 quarter arc is 2·2·pi/4 = pi, and the circle of
        ' radius 1 about (5,5) is 2·pi. A point has no length, so EntityLength returns False for
        ' it.
        Assert.True(cad.EntityLength(lHandles(0), dLength))
        Assert.Equal(5, dLength, 9)
        Assert.True(cad.EntityLength(lHandles(1), dLength))
        Assert.Equal(Math.PI, dLength, 9)
        Assert.True(cad.EntityLength(lHandles(2), dLength))
        Assert.Equal(2 * Math.PI, dLength, 9)
        Assert.False(cad.EntityLength(lHandles(3), dLength))
    End Sub

    <Fact>
    Public Sub GeometryHelpersGiveKnownValues()
        Assert.Equal(5, LINELENGTH(Bp(0, 0), Bp(3, 4)), 12)
        ' (1,1) to (-2,-3) differs by (-3,-4), so the length is again 5.
        Assert.Equal(5, LINELENGTH(Bp(1, 1), Bp(-2, -3)), 12)

        ' A quarter of a circle of radius 2 is pi long, whichever way it runs.
        Dim r2 As Double = Math.Sqrt(2)
        Assert.Equal(Math.PI, LENGTHOFARC(Bp(2, 0), Bp(r2, r2), Bp(0, 2)), 9)
        Assert.Equal(Math.PI, LENGTHOFARC(Bp(0, 2), Bp(r2, r2), Bp(2, 0)), 9)
        ' Three quarters: from (2,0) the long way round through (0,-2) to (0,2).
        Assert.Equal(3 * Math.PI, LENGTHOFARC(Bp(2, 0), Bp(0, -2), Bp(0, 2)), 9)
        ' Collinear points define no circle, and LENGTHOFARC returns 0 for them.
        Assert.Equal(0, LENGTHOFARC(Bp(0, 0), Bp(1, 1), Bp(2, 2)))

        Assert.Equal(Math.PI / 2, DEG2RAD(90), 12)

        ' LinePt: the point 2 from (1,1), square off the direction toward (4,1).
        Dim pt As Point2d
        ' The direction (1,1) to (4,1) runs along +x; turned 90 degrees and taken 2 long from
        ' (1,1), it reaches (1,3).
        LinePt(Bp(1, 1), Bp(4, 1), 2, DEG2RAD(90), pt)
        AssertPoint(1, 3, pt)
        ' As modNotchTools calls it, with the same variable as direction and result.
        Dim pt3 As Point2d = Bp(2, 0)
        Dim pt4 As Point2d = Bp(2.5, 0)
        ' Here pt4 is both the direction and the result, so the helper must read it before
        ' overwriting it: +x from (2,0), turned 90 degrees, 0.5 long, gives (2,0.5).
        LinePt(pt3, pt4, 0.5, DEG2RAD(90), pt4)
        AssertPoint(2, 0.5, pt4)
        ' With angle 0 the distance runs straight along the direction: 10 along the unit vector
        ' (0.6,0.8) gives (6,8).
        LinePt(Bp(0, 0), Bp(3, 4), 10, 0, pt)
        AssertPoint(6, 8, pt)

        ' Locate goes the given distance from the first point toward the second, even past it: 10
        ' along the 5-long direction (3,4) doubles it to (6,8).
        Locate(Bp(0, 0), Bp(3, 4), 10, pt)
        AssertPoint(6, 8, pt)
        Locate(Bp(1, 1), Bp(1, 5), 2, pt)
        AssertPoint(1, 3, pt)

        ' LocatePt along a line, from either end.
        Dim cad As CADControl = NewDrawing()
        ' The line is drawn on the control directly, not through a helper, so LocatePt needs only
        ' the handle and a start point.
        Dim lLine As Long = cad.AddLine(0, 0, 10, 0)
        Assert.True(LocatePt(lLine, Bp(0, 0), 3, pt))
        AssertPoint(3, 0, pt)
        ' Starting at the far end (10,0), the distance is measured back along the line, so 3 gives
        ' (7,0).
        Assert.True(LocatePt(lLine, Bp(10, 0), 3, pt))
        AssertPoint(7, 0, pt)
        ' Along a quarter arc of radius 2: half way is at 45 degrees; its full length from the
        ' end (0,2) reaches the start (2,0).
        Dim lArc As Long = cad.AddArc3Points(2, 0, r2, r2, 0, 2)
        ' Half of the pi-long arc is pi/2, which from (2,0) lands at 45 degrees, (√2,√2).
        Assert.True(LocatePt(lArc, Bp(2, 0), Math.PI / 2, pt))
        AssertPoint(r2, r2, pt)
        Assert.True(LocatePt(lArc, Bp(0, 2), Math.PI, pt))
        AssertPoint(2, 0, pt)
        ' A point entity has nothing to walk along, so LocatePt returns False.
        Assert.False(LocatePt(cad.AddPoint(1, 1), Bp(1, 1), 1, pt))
    End Sub

    <Fact>
    Public Sub SaveLasAndLoadLasKeepTheDrawing()
        Dim cad As CADControl = NewDrawing()
        ' Only layer 52 carries entities. The name on 52, the hidden 53 and the locked 54 can only
        ' come back if the file holds the layer table as well as the entities.
        cad.SetLayerName(52, "SizeM")
        cad.SetLayerDisplay(53, False)
        cad.SetLayerLock(54, True)
        cad.SetLayer(-1, 52)
        cad.SetColor(-1, Color.FromArgb(10, 20, 30))
        cad.SetLineType(-1, 8)
        cad.SetLineWidth(-1, 2)
        AddLineBP(Bp(0, 0), Bp(1.1, 2.2))
        Dim lLine As Long
        cad.Last(lLine)
        cad.SetXData(lLine, 0, 1352)
        cad.SetXData(lLine, 4, 52)
        ' Slot 0 and slot 4 are set from numbers. Slot 9 holds a tab and a backslash, which must
        ' come back from the file unchanged.
        cad.SetXData(lLine, 9, "a" & vbTab & "b\c")
        cad.SetTextFont(-1, "Courier New")
        cad.SetTextAngle(-1, 30)
        cad.SetTextHeight(-1, 0.3)
        ' Text that contains CR LF must load back as a single entity with the line break kept.
        AddTextBP(Bp(5, 5), "Style Number:" & vbCrLf & "42")
        ' A symbol made of an arc and a point, placed twice, the second turned.
        AddArcBP(Bp(2, 0), Bp(1.5, 1.5), Bp(0, 2))
        Dim lArc As Long
        cad.Last(lArc)
        cad.SetXData(lArc, 1, 7)
        cad.SetSelected(lArc, True)
        AddPointBP(Bp(3, 3))
        Dim lPoint As Long
        cad.Last(lPoint)
        cad.SetSelected(lPoint, True)
        ' The selected arc and point become the definition Notch, with reference point (1,1). The
        ' DoNotExplode flag is part of what the round trip must carry.
        Assert.True(cad.SymbolCreate("Notch", 1, 1))
        cad.SetDoNotExplodeDef("Notch", True)
        Assert.True(AddSymbolBP("Notch", Bp(10, 10)))
        Dim lSym As Long
        cad.Last(lSym)
        ' The instance is turned 90 degrees and left selected. The arc and point went into the
        ' definition, so the loaded drawing should report exactly one selected entity.
        cad.SetSymAngle(lSym, 90)
        cad.SetSelected(lSym, True)

        ' A GUID in the name keeps repeated or parallel runs from sharing a file. The second name
        ' receives the re-save of the loaded drawing.
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "cadcheck" & Guid.NewGuid.ToString("N") & ".las")
        Dim sFile2 As String = sFile & "2.las"
        Try
            Assert.True(cad.SaveLAS(sFile))

            Dim cad2 As New CADControl()
            ' cad2 already holds a line before loading. The handle lists must still match exactly,
            ' so LoadLAS replaces the drawing rather than adding to it.
            cad2.AddLine(9, 9, 8, 8)
            Assert.True(cad2.LoadLAS(sFile))

            Dim h1 As List(Of Long) = AllHandles(cad)
            Dim h2 As List(Of Long) = AllHandles(cad2)
            ' Handles are kept by the file, so the same handle names the matching entity in both
            ' drawings.
            Assert.Equal(h1, h2)
            For Each h As Long In h1
                Assert.Equal(cad.GetKind(h), cad2.GetKind(h))
                Assert.Equal(cad.GetLayer(h), cad2.GetLayer(h))
                ' Every entity is checked on slots 0 to 9 and points 0 to 2, whatever its kind.
                ' GetPoint's return value is compared as well, so a missing point must be missing
                ' in both drawings.
                For i As Integer = 0 To 9
                    Assert.Equal(cad.GetXData(h, i), cad2.GetXData(h, i))
                Next
                For i As Integer = 0 To 2
                    Dim x1, y1, x2, y2 As Double
                    Assert.Equal(cad.GetPoint(h, i, x1, y1), cad2.GetPoint(h, i, x2, y2))
                    Assert.Equal(x1, x2)
                    Assert.Equal(y1, y2)
                Next
                Assert.Equal(cad.GetTextString(h), cad2.GetTextString(h))
                Assert.Equal(cad.GetTextFont(h), cad2.GetTextFont(h))
                Assert.Equal(cad.GetTextAngle(h), cad2.GetTextAngle(h))
                Assert.Equal(cad.GetTextHeight(h), cad2.GetTextHeight(h))
                Assert.Equal(cad.GetSymbolName(h), cad2.GetSymbolName(h))
                Assert.Equal(cad.GetSymAngle(h), cad2.GetSymAngle(h))
            Next
            Assert.Equal("1352", cad2.GetXData(h2(0), 0))
            Assert.Equal("a" & vbTab & "b\c", cad2.GetXData(h2(0), 9))
            Assert.Equal("Style Number:" & vbCrLf & "42", cad2.GetTextString(h2(1)))
            Assert.Equal(1, cad2.GetSelectionCount())
            Assert.True(cad2.GetLayerHasData(52))
            Assert.False(cad2.GetLayerDisplay(53))
            Assert.True(cad2.GetLayerDisplay(52))
            Assert.Equal(1, cad2.GetSymbolDefinitionCount())
            Assert.Equal("Notch", cad2.GetFirstSymbolDefName())
            ' The loaded drawing writes out the same file again: nothing was lost or changed.
            Assert.True(cad2.SaveLAS(sFile2))
            Assert.Equal(File.ReadAllText(sFile), File.ReadAllText(sFile2))
            ' New entities after loading get fresh lHandles.
            Dim lNew As Long = cad2.AddPoint(0, 0)
            Assert.DoesNotContain(lNew, h2)
        Finally
            File.Delete(sFile)
            File.Delete(sFile2)
        End Try
        ' The Finally block has deleted the file by now, and LoadLAS reports that with False
        ' instead of throwing.
        Assert.False(New CADControl().LoadLAS(sFile))
    End Sub

    <Fact>
    Public Sub SymbolFromSelectionExplodesBackToItsEntities()
        Dim cad As CADControl = NewDrawing()
        ' The line and the arc go on layer 1 and the text on layer 2. Only the line and the arc
        ' are selected, and the current layer then moves to 52 for the symbol instance.
        cad.SetLayer(-1, 1)
        AddLineBP(Bp(1, 1), Bp(4, 1))
        Dim lA As Long
        cad.Last(lA)
        cad.SetXData(lA, 0, 1001)
        AddArcBP(Bp(4, 1), Bp(5, 2), Bp(4, 3))
        Dim lB As Long
        cad.Last(lB)
        cad.SetXData(lB, 3, 17)
        cad.SetLayer(-1, 2)
        AddTextBP(Bp(0, 0), "not in the symbol")

        cad.SetSelected(lA, True)
        cad.SetSelected(lB, True)
        cad.SetLayer(-1, 52)
        Dim sName As String = cad.GetNewUniqueSymbolName()
        ' The reference point is the lower left of the selection. Line (1,1)-(4,1) and the arc
        ' from (4,1) through (5,2) to (4,3) give (1,1).
        Assert.True(cad.SymbolCreateAutoRefPoint(sName))

        ' The two entities are now one symbol on the current layer, placed at their lower left.
        Dim lHandles As List(Of Long) = AllHandles(cad)
        ' Two handles remain, the text and the new instance. The line and the arc now exist only
        ' inside the definition.
        Assert.Equal(2, lHandles.Count)
        Dim lSym As Long
        cad.Last(lSym)
        Assert.Equal(gSymbolInstance, cad.GetKind(lSym))
        Assert.Equal(sName, cad.GetSymbolName(lSym))
        Assert.Equal(52, cad.GetLayer(lSym))
        AssertPoint(1, 1, PointOf(lSym, 0))
        Assert.False(cad.IsAnythingSelected())
        Dim minX, minY, maxX, maxY As Double
        ' The extents come from the definition's entities at the instance's place: x from 1 to 5,
        ' and y up to 3 from the arc's end (4,3).
        Assert.True(cad.GetEntityExtents(lSym, minX, minY, maxX, maxY))
        Assert.Equal(1, minX, 9)
        Assert.Equal(5, maxX, 9)
        Assert.Equal(3, maxY, 9)
        Assert.NotEqual(sName, cad.GetNewUniqueSymbolName())

        ' Moved 10 to the right, selected by name and exploded, the entities come back there.
        cad.SetSelected(lSym, True)
        ' Moving the selection from (1,1) to (11,1) shifts the instance by 10 in x.
        cad.MoveSelected(1, 1, 11, 1)
        cad.DeSelectAll()
        Assert.Equal(1, cad.SelectSymbolsByName(sName))
        ' ExplodeTool acts on the selected instance. After the purge only the text and the two
        ' restored entities remain, so the now unused definition can be unloaded.
        cad.ExplodeTool()
        cad.PurgeErased()
        cad.UnloadUnusedSymbolDefinitions()
        Assert.Equal(0, cad.GetSymbolDefinitionCount())

        lHandles = AllHandles(cad)
        Assert.Equal(3, lHandles.Count)
        Dim lLine As Long = lHandles.Single(Function(h) cad.GetKind(h) = 1)
        Dim lArc As Long = lHandles.Single(Function(h) cad.GetKind(h) = 8)
        ' Line (1,1)-(4,1) moved by 10 is (11,1)-(14,1), and the arc's middle point (5,2) becomes
        ' (15,2).
        AssertPoint(11, 1, PointOf(lLine, 0))
        AssertPoint(14, 1, PointOf(lLine, 1))
        AssertPoint(15, 2, PointOf(lArc, 1))
        Assert.Equal("1001", cad.GetXData(lLine, 0))
        Assert.Equal("17", cad.GetXData(lArc, 3))
        ' Exploded entities keep their own layer 1, not the instance's layer 52.
        Assert.Equal(1, cad.GetLayer(lLine))
        ' An empty slot reads as 0.
        Assert.Equal("0", cad.GetXData(lLine, 5))

        ' A definition marked DoNotExplode stays whole.
        cad.DeSelectAll()
        cad.SetSelected(lLine, True)
        ' This time the reference point is given explicitly as (11,1), the line's start.
        Assert.True(cad.SymbolCreate("Slit0", 11, 1))
        cad.SetDoNotExplodeDef("Slit0", True)
        ' SelectAll takes in the Slit0 instance too, yet after explode and purge it is still found
        ' by name.
        cad.SelectAll()
        cad.ExplodeTool()
        cad.PurgeErased()
        Assert.Equal(1, cad.SelectSymbolsByName("Slit0"))
    End Sub

    <Fact>
    Public Sub SlitNotchIsDrawnSquareOffTheEdgeAsASymbol()
        Dim cad As CADControl = NewDrawing()
        ' DrawSlitNotch reads its context from these globals: the size colour list, size layer 0,
        ' piece 3, the edge line along x, the start point (0,0) and a right angle.
        udtSizeRange.Colors = {Color.Blue}
        giEditSizeLayer = 0
        giEditPieceNum = 3
        glEHandle0 = cad.AddLine(0, 0, 10, 0)
        gdpP0 = Bp(0, 0)
        gdRAngle = DEG2RAD(90)

        ' With depth 0.5 and distance 2, the notch sits 2 along the edge from (0,0) at (2,0) and
        ' runs 0.5 square off it. Its extents are therefore x = 2, y from 0 to 0.5.
        DrawSlitNotch(0.5, 2)

        Dim lSym As Long
        cad.Last(lSym)
        Assert.Equal(14, cad.GetKind(lSym))
        Assert.Equal("Slit0", cad.GetSymbolName(lSym))
        ' With piece 3 and size layer 0, slot 0 reads "1350", which is (3 + 10) & (50 + 0), the
        ' same form used for the graded piece tags.
        Assert.Equal("1350", cad.GetXData(lSym, 0))
        Assert.Equal("50", cad.GetXData(lSym, 4))
        AssertPoint(2, 0, PointOf(lSym, 0))
        Dim minX, minY, maxX, maxY As Double
        cad.GetEntityExtents(lSym, minX, minY, maxX, maxY)
        Assert.Equal(2, minX, 9)
        Assert.Equal(2, maxX, 9)
        Assert.Equal(0, minY, 9)
        Assert.Equal(0.5, maxY, 9)
    End Sub

End Class
