Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports CameoGRD8
Imports CADEngine.NET
Imports Xunit

''' <summary>
''' The grading screen: a style's base drawing (a line with rules 1-2 and an arc with rules 2-3-1
''' per piece) graded with a 3-size CGR rule table or MGR size table, its rules shown, a
''' selection measured, and the graded nest saved as one symbol per piece and size.
''' </summary>
Public Class GradeStyleTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so the program is started fresh before every test
    ''' here.
    ''' </summary>
    Public Sub New()
        StartProgramForTest()
    End Sub

    ''' <summary>Offsets per size S, M, L of rules 1-3 in drawing units (table values / 16).</summary>
    Private ReadOnly dRuleX()() As Double = {New Double() {-1, 0, 1}, New Double() {-0.5, 0, 0.5}, New Double() {0, 0, 0}}
    ''' <summary>
    ''' Row r holds rule r + 1 and column i holds size i (S, M, L). The M column is all zero because
    ''' M is the base size. For example, rule 3 moves only along Y, by -1 for S and +1 for L.
    ''' </summary>
    Private ReadOnly dRuleY()() As Double = {New Double() {-0.5, 0, 0.5}, New Double() {0, 0, 0}, New Double() {-1, 0, 1}}

    ''' <summary>
    ''' Each piece p gets a line from (0, 10p) to (10, 10p) and an arc through (10, 10p), (15, 10p +
    ''' 5) and (20, 10p). It is then saved as the style's base drawing file.
    ''' </summary>
    Private Sub InsertStyleWithDrawing(ByVal sStyleNum As String, ByVal ParamArray sPieces() As String)
        InsertStyle(sStyleNum, "Top", "Spring", "2026-01-15", sPieces)
        ' PatternType must be set before GetPatternFilePath, whose gsFilePath and gsFileExt name
        ' the file saved at the end.
        udtGlobal.PatternType = 1
        GetPatternFilePath()
        Dim cad As New CADControl()
        cad.SetLayer(-1, 1)
        For p As Integer = 0 To sPieces.Length - 1
            Dim lLine As Long = cad.AddLine(0, 10 * p, 10, 10 * p)
            Dim lArc As Long = cad.AddArc3Points(10, 10 * p, 15, 10 * p + 5, 20, 10 * p)
            For Each lHandle As Long In {lLine, lArc}
                ' Slot 0 is a string concatenation: piece 0 gets "101" and piece 1 gets "111".
                ' After grading, the copies of piece 0 are expected to read "1050" to "1052".
                cad.SetXData(lHandle, 0, (p + 10) & "1")
            Next
            ' Slots 1 to 3 hold the rule number of each point in turn. The arc starts on rule 2,
            ' like the line's end, and ends on rule 1, like the line's start.
            cad.SetXData(lLine, 1, 1)
            cad.SetXData(lLine, 2, 2)
            cad.SetXData(lArc, 1, 2)
            cad.SetXData(lArc, 2, 3)
            cad.SetXData(lArc, 3, 1)
        Next
        Assert.True(cad.SaveLAS(gsFilePath & sStyleNum & gsFileExt))
    End Sub

    Private Sub InsertCGRTableWithRules(ByVal sTableName As String, ByVal sSizeRange As String)
        InsertSizeRange(sSizeRange, "M", "S", "M", "L")
        InsertCGRTable(sTableName, sSizeRange, 1, 16, "S", "M", "L")
        For r As Integer = 0 To 2
            ' The table stores offsets × 16, so the grader's division by 16 gives back dRuleX and
            ' dRuleY. For example, rule 1 at size L is stored as X 16 and Y 8.
            InsertCGRRule(sTableName, r + 1, "Rule " & (r + 1), dRuleX(r).Select(Function(d) d * 16).ToArray, dRuleY(r).Select(Function(d) d * 16).ToArray)
        Next
    End Sub

    ''' <summary>Opens the screen on the records as frmGradeSetup's Next leaves them.</summary>
    Private Function OpenGradeStyle(ByVal sStyleNum As String) As frmGradeStyle
        ' The order follows the real flow: the style record, then the CGR table named by the
        ' caller's udtRuleTable.TableName, then the size range that table points to.
        udtStyle.StyleNum = sStyleNum
        LoadStyleRecord()
        ' For MGR the caller fills udtRuleTable itself, since no CGR table is loaded here.
        If udtRuleTable.GradeMethod = enGradeMethod.CGR Then LoadCGRRuleTable()
        udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
        LoadSizeRangeRecord()
        udtGlobal.PatternType = 1
        Dim frm As frmGradeStyle = Screens.frmGradeStyle
        frm.MdiParent = Screens.frmMain
        ' The form is shown as an MDI child, and DoEvents lets its load handlers run before the
        ' test starts clicking.
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The graded copies of one kind for size i (XData slot 4 = 50 + i).</summary>
    Private Shared Function Copies(ByVal cad As CADControl, ByVal iKind As Integer, ByVal i As Integer) As List(Of Long)
        ' Kind 1 is matched to lines and kind 8 to arcs in these tests. For size L (i = 2) the
        ' copies carry "52" in slot 4.
        Return AllHandles(cad).Where(Function(h) cad.GetKind(h) = iKind AndAlso cad.GetXData(h, 4) = CStr(50 + i)).ToList
    End Function

    ''' <summary>
    ''' GetPoint must succeed, and the coordinates must match to nine decimals.
    ''' </summary>
    Private Shared Sub AssertPoint(ByVal cad As CADControl, ByVal lHandle As Long, ByVal iPoint As Integer, ByVal dX As Double, ByVal dY As Double)
        Dim x, y As Double
        Assert.True(cad.GetPoint(lHandle, iPoint, x, y))
        Assert.Equal(dX, x, 9)
        Assert.Equal(dY, y, 9)
    End Sub

    <Fact>
    Public Sub CGRGradeShowRulesMeasureAndSaveInEvaluationMode()
        InsertCGRTableWithRules("CGRScreen", "CGRScreenRange")
        InsertStyleWithDrawing("STY100", "Front")
        udtRuleTable.TableName = "CGRScreen"
        udtRuleTable.GradeMethod = enGradeMethod.CGR
        Dim frm As frmGradeStyle = OpenGradeStyle("STY100")
        Dim cad As CADControl = frm.CAD1

        ' Opening the screen makes its CAD control the active one and registers its rule list in
        ' the shared control arrays.
        Assert.Same(cad, gActiveCAD)
        Assert.Same(frm.lstRules, modControlArrays.lstRules)
        ' The list starts with a "0 Zero" entry, followed by each rule as "number name".
        Assert.Equal({"0 Zero", "1 Rule 1", "2 Rule 2", "3 Rule 3"}, frm.lstRules.Items.Cast(Of String).ToArray)
        Assert.Equal(2, AllHandles(cad).Count)

        frm.btnGrade.PerformClick()
        ' Line (0,0)-(10,0) with rules 1, 2; arc (10,0)-(15,5)-(20,0) with rules 2, 3, 1.
        For i As Integer = 0 To 2
            Dim lLine As Long = Assert.Single(Copies(cad, 1, i))
            AssertPoint(cad, lLine, 0, dRuleX(0)(i), dRuleY(0)(i))
            AssertPoint(cad, lLine, 1, 10 + dRuleX(1)(i), dRuleY(1)(i))
            Dim lArc As Long = Assert.Single(Copies(cad, 8, i))
            AssertPoint(cad, lArc, 0, 10 + dRuleX(1)(i), dRuleY(1)(i))
            AssertPoint(cad, lArc, 1, 15 + dRuleX(2)(i), 5 + dRuleY(2)(i))
            AssertPoint(cad, lArc, 2, 20 + dRuleX(0)(i), dRuleY(0)(i))
            Assert.Equal("10" & (50 + i), cad.GetXData(lLine, 0))
            Assert.Equal("10" & (50 + i), cad.GetXData(lArc, 0))
        Next
        ' The count is 2 base entities plus 3 sizes × 2 copies, which gives 8. The Grade button is
        ' then disabled so the same style cannot be graded twice.
        Assert.Equal(8, AllHandles(cad).Count)
        Assert.False(frm.btnGrade.Enabled)

        ' Show Rules labels the base points (not the graded copies) on layer 47 with their rule
        ' numbers; a text height choice resizes the labels; Hide Rules erases them.
        frm.btnShowRules.PerformClick()
        ' There are five labels, one per base point: 1 and 2 on the line, and 2, 3 and 1 on the
        ' arc. Sorted, these read 1, 1, 2, 2, 3.
        Dim lLabels As List(Of Long) = AllHandles(cad).Where(Function(h) cad.GetLayer(h) = 47).ToList
        Assert.Equal({"1", "1", "2", "2", "3"}, lLabels.Select(Function(h) cad.GetTextString(h)).OrderBy(Function(s) s).ToArray)
        ' Text height index 2 must give 0.5 on every label that already exists.
        frm.cboTextHeight.SelectedIndex = 2
        Assert.All(lLabels, Sub(h) Assert.Equal(0.5, cad.GetTextHeight(h)))
        frm.btnHideRules.PerformClick()
        Assert.False(cad.GetLayerHasData(47))

        ' A click on the size L line copy selects it and shows its length.
        Dim lLarge As Long = Copies(cad, 1, 2)(0)
        ' Zooming to the L copy while it is selected puts it in the middle of the view. It is then
        ' deselected, so that the simulated click at the centre does the selecting.
        cad.SetSelected(lLarge, True)
        cad.ZoomSelectedTool()
        cad.DeSelectAll()
        ' OnMouseDown is protected, so it is called by reflection with a left click at the centre
        ' of the client area.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cad, {New MouseEventArgs(MouseButtons.Left, 1, cad.ClientSize.Width \ 2, cad.ClientSize.Height \ 2, 0)})
        ' The L copy runs from (1, 0.5) to (10.5, 0), so its length is √(9.5² + 0.5²), which
        ' rounds to 9.513. It reports size 52 and UID 1052.
        Assert.Equal("Line   " & Math.Round(Math.Sqrt(9.5 ^ 2 + 0.5 ^ 2), 3).ToString & " Layer: 1 Size: 52 UID: 1052", frm.lblMeasure.Caption)

        ' By default the program is in evaluation mode, so Save only shows the message and writes
        ' no graded file.
        AnswerNextDialog("OK")
        frm.btnSave.PerformClick()
        Assert.Contains("evaluation mode", sLastMessage)
        Assert.False(File.Exists(gsSystemPath & "\Styles\Graded\STY100.las"))

        ' Done closes and disposes the screen and returns to the welcome hub.
        frm.btnDone.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.True(Screens.frmWelcome.Visible)
    End Sub

    <Fact>
    Public Sub MGRGradeReadsBaseAndSizeValues()
        InsertSizeRange("MGRScreenRange", "M", "S", "M", "L")
        ' The size table holds one FLOAT column per size name, with M as the base. Only two
        ' measurement rows are present.
        ExecuteSQL("CREATE TABLE MGRScreen (ID INTEGER PRIMARY KEY, Measurement TEXT, Size_S FLOAT, Size_M FLOAT, Size_L FLOAT)")
        ExecuteSQL("INSERT INTO MGRScreen VALUES (NULL, 'Chest Circumference', 34, 36, 38.5)")
        ExecuteSQL("INSERT INTO MGRScreen VALUES (NULL, 'Center Back Length', 15.5, 16, 16.25)")
        InsertStyleWithDrawing("STY200", "Front")
        With udtRuleTable
            .TableName = "MGRScreen"
            .GradeMethod = enGradeMethod.MGR
            .SizeRangeName = "MGRScreenRange"
            .BaseSizeName = "M"
            .iBaseSize = 1
            .SizeCount = 3
            .Sizes = {"S", "M", "L"}
            .GradeUnits = 1
        End With
        Dim frm As frmGradeStyle = OpenGradeStyle("STY200")
        Dim cad As CADControl = frm.CAD1
        ' An MGR table has no rules, so the rule list stays empty.
        Assert.Empty(frm.lstRules.Items)

        frm.btnGrade.PerformClick()
        ' BaseValues come from the base size column M. ClientValues are reloaded for each size, so
        ' after grading they hold the L column.
        Assert.Equal(36.0, BaseValues(0))
        Assert.Equal(16.0, BaseValues(1))
        ' ClientValues holds the last size graded, L.
        Assert.Equal(38.5, ClientValues(0))
        Assert.Equal(16.25, ClientValues(1))
        For i As Integer = 0 To 2
            Dim lLine As Long = Assert.Single(Copies(cad, 1, i))
            Dim lArc As Long = Assert.Single(Copies(cad, 8, i))
            Assert.Equal("10" & (50 + i), cad.GetXData(lLine, 0))
            Assert.Equal("10" & (50 + i), cad.GetXData(lArc, 0))
        Next
        ' The size L line runs between the base points moved by the offsets of rules 1 and 2.
        Dim lLastLine As Long = Copies(cad, 1, 2)(0)
        ' The expected points are the base points moved by the measurement offsets of points 1 and
        ' 2, rounded to two decimals.
        AssertPoint(cad, lLastLine, 0, Math.Round(XCoor(1), 2), Math.Round(YCoor(1), 2))
        AssertPoint(cad, lLastLine, 1, Math.Round(10 + XCoor(2), 2), Math.Round(YCoor(2), 2))
        ' With a single piece, the piece counter ends at 0.
        Assert.Equal(0, giPieceCounter)

        frm.btnShowRules.PerformClick()
        ' Show Rules also labels the points on layer 47 for MGR grading.
        Assert.True(cad.GetLayerHasData(47))
        frm.btnDone.PerformClick()
    End Sub

    <Fact>
    Public Sub SaveMakesOneSymbolPerPieceAndSizeAndTheFileLoadsBack()
        InsertCGRTableWithRules("CGRSave", "CGRSaveRange")
        InsertStyleWithDrawing("STY300", "Front", "Back")
        udtRuleTable.TableName = "CGRSave"
        udtRuleTable.GradeMethod = enGradeMethod.CGR
        Dim frm As frmGradeStyle = OpenGradeStyle("STY300")
        Dim cad As CADControl = frm.CAD1
        frm.btnGrade.PerformClick()

        ' Saving needs retail mode and the GRD module. The previous GRD value is restored in
        ' Finally so that later tests keep it.
        Dim bGRD As Boolean = udtModules.GRD
        gbRetailMode = True
        udtModules.GRD = True
        Try
            ' A Yes is queued for the question that Save asks.
            AnswerNextDialog("Yes")
            frm.btnSave.PerformClick()
        Finally
            gbRetailMode = False
            udtModules.GRD = bGRD
        End Try

        ' The base patterns are erased and each piece in each size is one symbol on its size layer.
        Dim sNames() As String = {"BackL", "BackM", "BackS", "FrontL", "FrontM", "FrontS"}
        ' After saving, only kind 14 entities remain: the base entities and the loose copies have
        ' been replaced.
        Assert.All(AllHandles(cad), Sub(h) Assert.Equal(14, cad.GetKind(h)))
        Assert.Equal(sNames, AllHandles(cad).Select(Function(h) cad.GetSymbolName(h)).OrderBy(Function(s) s).ToArray)
        ' The layer comes from the last letter of the symbol name. For example, FrontL has L at
        ' index 2, which gives layer 52.
        Assert.All(AllHandles(cad), Sub(h) Assert.Equal(50 + Array.IndexOf({"S", "M", "L"}, cad.GetSymbolName(h).Substring(cad.GetSymbolName(h).Length - 1)), cad.GetLayer(h)))

        Dim cadLoaded As New CADControl()
        Assert.True(cadLoaded.LoadLAS(gsSystemPath & "\Styles\Graded\STY300.las"))
        Assert.Equal(sNames, AllHandles(cadLoaded).Select(Function(h) cadLoaded.GetSymbolName(h)).OrderBy(Function(s) s).ToArray)
        ' There are 6 definitions, one for each piece and size (2 pieces × 3 sizes).
        Assert.Equal(6, cadLoaded.GetSymbolDefinitionCount())
        ' Exploding FrontL gives back its line and arc of size L.
        cadLoaded.SelectSymbolsByName("FrontL")
        cadLoaded.ExplodeTool()
        ' Exploding FrontL gives back one line (kind 1) and one arc (kind 8), both with UID 1052,
        ' which is piece 0 at size L.
        Assert.Equal({1, 8}, AllHandles(cadLoaded).Where(Function(h) cadLoaded.GetXData(h, 0) = "1052").Select(Function(h) cadLoaded.GetKind(h)).OrderBy(Function(k) k).ToArray)

        ' The saved grading sets the CGR done flag in the database. The MGR flag stays False.
        LoadStyleRecord()
        Assert.True(udtStyle.CGRGradingDone)
        Assert.False(udtStyle.MGRGradingDone)
        frm.btnDone.PerformClick()
    End Sub
End Class
