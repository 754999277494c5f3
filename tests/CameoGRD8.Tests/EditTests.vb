Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports CameoGRD8
Imports Xunit

''' <summary>
''' Editing a graded nest: edit setup opens it, a size is isolated, a piece is ungrouped and
''' regrouped, erase and undo, a notch, the selection's properties, saving.
''' </summary>
Public Class EditTests

    ''' <summary>
    ''' The flag is shared across test instances, so the E100 database rows are inserted once per
    ''' run. The drawing and the saved nest are rebuilt on every call.
    ''' </summary>
    Private Shared bStyleMade As Boolean

    Public Sub New()
        ' xUnit builds a new instance for each test, so program start-up runs before every test.
        StartProgramForTest()
    End Sub

    ''' <summary>
    ''' Style E100 graded with CGR table EditRules in sizes S, M, L: pieces FRONT and BACK are
    ''' rectangles (4 x 6 and 3 x 5 in size S) that grow by 0.5 a size, tagged and grouped into one
    ''' symbol per piece and size by the program's CreateGradedBlocks and saved as the graded nest.
    ''' </summary>
    Private Shared Sub MakeGradedStyle()
        If Not bStyleMade Then
            InsertSizeRange("EditRange", "M", "S", "M", "L")
            InsertCGRTable("EditRules", "EditRange", 1, 16, "S", "M", "L")
            InsertStyle("E100", "Dress", "Spring", "2024-01-15", "FRONT", "BACK")
            ExecuteSQL("UPDATE Styles SET CGRTableName = @p0, SizeRange = @p1 WHERE StyleNum = @p2", "EditRules", "EditRange", "E100")
            udtStyle.StyleNum = "E100"
            LoadStyleRecord()
            udtStyle.CGRGradingDone = True
            UpdateStyleGradingDone()
            bStyleMade = True
        End If
        ' These lines run on every call and reset the pattern record and size list that an earlier
        ' test may have changed.
        udtStyle.StyleNum = "E100"
        LoadPatternRecord()
        udtRuleTable.SizeCount = 3
        udtRuleTable.Sizes = {"S", "M", "L"}
        gActiveCAD = New CADEngine.NET.CADControl()
        For p As Integer = 0 To 1
            For s As Integer = 0 To 2
                ' Piece p starts at x = p·10, and each size adds 0.5 to width and height. FRONT in
                ' S is 4 x 6; BACK in L is (4-1+1) x (6-1+1) = 4 x 6.
                Dim dX As Double = p * 10
                Dim dW As Double = 4 - p + s * 0.5
                Dim dH As Double = 6 - p + s * 0.5
                ' Each size is drawn on its own layer, 50 + s, which lstSizes later shows or
                ' hides.
                gActiveCAD.SetLayer(-1, 50 + s)
                For Each dLine As Double() In New Double()() {New Double() {dX, 0, dX + dW, 0}, New Double() {dX + dW, 0, dX + dW, dH}, New Double() {dX + dW, dH, dX, dH}, New Double() {dX, dH, dX, 0}}
                    Dim lHandle As Long = gActiveCAD.AddLine(dLine(0), dLine(1), dLine(2), dLine(3))
                    ' Slot 0 joins piece and layer as text, so FRONT in S (p=0, s=0) gives "1050".
                    ' Slot 4 holds the layer number.
                    gActiveCAD.SetXData(lHandle, 0, (p + 10) & (50 + s))
                    gActiveCAD.SetXData(lHandle, 4, 50 + s)
                Next
            Next
        Next
        ' CreateGradedBlocks groups the tagged lines into six symbols named piece plus size, such
        ' as FRONTS.
        CreateGradedBlocks()
        udtGlobal.PatternType = 4
        GetPatternFilePath()
        gActiveCAD.SaveLAS(gsFilePath & "E100" & gsFileExt)
    End Sub

    ''' <summary>
    ''' From the welcome screen through edit setup to the edit screen on style E100.
    ''' </summary>
    Private Shared Function OpenEdit() As frmEdit
        MakeGradedStyle()
        ' The test drives the real screens. The welcome button opens edit setup, choosing E100
        ' fills the rule table box, and Next disposes setup and opens the edit form.
        Screens.frmWelcome.btnEdit.PerformClick()
        Dim frmSetup As frmEditSetup = Screens.frmEditSetup
        frmSetup.lstStyles.SelectedIndex = frmSetup.lstStyles.Items.IndexOf("E100")
        Assert.Equal("EditRules", frmSetup.cboRuleTable.Text)
        frmSetup.btnNext.PerformClick()
        Assert.True(frmSetup.IsDisposed)
        Return Screens.frmEdit
    End Function

    ''' <summary>Size S isolated and piece FRONT clicked in the piece tree.</summary>
    Private Shared Function OpenFrontSizeS() As frmEdit
        Dim frm As frmEdit = OpenEdit()
        frm.lstSizes.SelectedIndex = 0
        ' OnNodeMouseClick is protected, so it is called through reflection with a left click on
        ' the first node, FRONT.
        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.tvPatterns, {New TreeNodeMouseClickEventArgs(frm.tvPatterns.Nodes(0), MouseButtons.Left, 1, 0, 0)})
        Return frm
    End Function

    Private Shared Function EntitiesOf(ByVal frm As frmEdit, ByVal iKind As Integer) As List(Of Long)
        Return AllHandles(frm.CAD1).FindAll(Function(h) frm.CAD1.GetKind(h) = iKind)
    End Function

    ''' <summary>
    ''' Finds the one line whose start and end match exactly, in that direction. Single fails the
    ''' test if no line or several lines match.
    ''' </summary>
    Private Shared Function LineAt(ByVal frm As frmEdit, ByVal dX1 As Double, ByVal dY1 As Double, ByVal dX2 As Double, ByVal dY2 As Double) As Long
        Return EntitiesOf(frm, 1).Single(Function(h)
                                          Dim p0, p1 As Point2d
                                          GetPointBP(h, 0, p0)
                                          GetPointBP(h, 1, p1)
                                          Return p0.X = dX1 AndAlso p0.Y = dY1 AndAlso p1.X = dX2 AndAlso p1.Y = dY2
                                      End Function)
    End Function

    <Fact>
    Public Sub EditSetupOpensTheNestAndASizeIsIsolated()
        Dim frm As frmEdit = OpenEdit()
        Try
            Assert.Same(Screens.frmMain, frm.MdiParent)
            Assert.Equal(4, udtGlobal.PatternType)
            Assert.Equal({"Size S", "Size M", "Size L"}, DirectCast(frm.lstSizes, ListBox).Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"FRONT", "BACK"}, frm.tvPatterns.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
            ' On opening, the nest shows only the six symbol instances and no loose lines.
            Assert.Equal(6, EntitiesOf(frm, 14).Count)
            Assert.Empty(EntitiesOf(frm, 1))

            ' Choosing size S shows layer 50 and hides 51 and 52. With no piece clicked yet, the
            ' nest and line tools stay disabled.
            frm.lstSizes.SelectedIndex = 0
            Assert.True(frm.CAD1.GetLayerDisplay(50))
            Assert.False(frm.CAD1.GetLayerDisplay(51))
            Assert.False(frm.CAD1.GetLayerDisplay(52))
            Assert.False(frm.btnNest.Enabled)
            Assert.False(frm.btnLine.Enabled)

            frm.btnBack.PerformClick()
            Assert.True(Screens.frmEditSetup.Visible)
            Assert.Equal(FormWindowState.Maximized, Screens.frmEditSetup.WindowState)
        Finally
            ' Back may already have closed the edit form, so Done is pressed only if it is still
            ' open.
            If Not frm.IsDisposed Then frm.btnDone.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub UngroupAndRegroupKeepThePieceTags()
        Dim frm As frmEdit = OpenFrontSizeS()
        Try
            Assert.True(frm.btnLine.Enabled)
            Assert.True(frm.btnNotches.Enabled)
            ' Clicking FRONT ungroups its size S symbol into four loose lines, each carrying the
            ' symbol's tags.
            Dim lLines As List(Of Long) = EntitiesOf(frm, 1)
            Assert.Equal(4, lLines.Count)
            Assert.All(lLines, Sub(h)
                                   Assert.Equal("1050", frm.CAD1.GetXData(h, 0))
                                   Assert.Equal("50", frm.CAD1.GetXData(h, 4))
                               End Sub)

            ' Style text added while the piece is ungrouped is not part of it.
            udtPrintInfo.StyleNum = True
            ' The print flag is set only around AddStyleText and cleared again, so other tests see
            ' it off.
            AddStyleText()
            udtPrintInfo.StyleNum = False
            Assert.Single(EntitiesOf(frm, 7))
            ' Reset regroups the loose lines into FRONTS at (0,0) with the same tags. The style
            ' text stays outside the symbol, and the line tool turns off.
            frm.btnReset.PerformClick()
            Assert.Empty(EntitiesOf(frm, 1))
            Dim lFront As Long = EntitiesOf(frm, 14).Single(Function(h) frm.CAD1.GetSymbolName(h) = "FRONTS")
            Assert.Equal("1050", frm.CAD1.GetXData(lFront, 0))
            Assert.Equal("50", frm.CAD1.GetXData(lFront, 4))
            Dim bpAt As Point2d
            GetPointBP(lFront, 0, bpAt)
            Assert.Equal(0.0, bpAt.X)
            Assert.Equal(0.0, bpAt.Y)
            Assert.False(frm.btnLine.Enabled)
        Finally
            frm.btnDone.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub CustomBlocksTagEachPieceWithItsOwnUID()
        ' This test works on gActiveCAD without the edit form. Lines tagged 1050 and 1150 become
        ' two symbols, each keeping its own tag, in piece order.
        gActiveCAD = New CADEngine.NET.CADControl()
        udtPatterns.NumPieces = 2
        udtPatterns.PieceNames = {"FRONT", "BACK"}
        For p As Integer = 0 To 1
            gActiveCAD.SetXData(gActiveCAD.AddLine(p * 10, 0, p * 10 + 4, 0), 0, (p + 10) & "50")
        Next
        CreateCustomBlocks()
        Assert.Equal({"1050", "1150"}, AllHandles(gActiveCAD).FindAll(Function(h) gActiveCAD.GetKind(h) = 14).Select(Function(h) gActiveCAD.GetXData(h, 0)).ToArray)
    End Sub

    <Fact>
    Public Sub UndoAfterEraseBringsTheLineBack()
        Dim frm As frmEdit = OpenFrontSizeS()
        Try
            frm.CAD1.DeSelectAll()
            ' Erasing the bottom edge (0,0)-(4,0) leaves three lines. Undo restores it with its
            ' tag and returns giUndoLevel to 0.
            frm.CAD1.SetSelected(LineAt(frm, 0, 0, 4, 0), True)
            frm.btnDelete.PerformClick()
            Assert.Equal(3, EntitiesOf(frm, 1).Count)

            frm.btnUndo.PerformClick()
            Assert.Equal(4, EntitiesOf(frm, 1).Count)
            Assert.Equal("1050", frm.CAD1.GetXData(LineAt(frm, 0, 0, 4, 0), 0))
            Assert.Equal(0, giUndoLevel)
        Finally
            frm.btnDone.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub SlitNotchLandsAtTheDistanceAlongTheEdgeAndPointsIn()
        Dim frm As frmEdit = OpenFrontSizeS()
        Try
            ' FRONT's top edge in size S is drawn from (4,6) to (0,6), so its end is (0,6).
            Dim lEdge As Long = LineAt(frm, 4, 6, 0, 6)
            frm.CAD1.DeSelectAll()
            frm.CAD1.SetSelected(lEdge, True)
            frm.btnNotches.PerformClick()
            Assert.StartsWith("Notches: Snap", frm.lblCmd.Text)
            ' The click snaps to the edge's end at (0, 6); the distance runs from there.
            CADMouseDown(0, 6)
            Assert.True(gbShowDocker)
            Dim frmPanel As frmDocker = Screens.frmDocker
            Assert.Equal("Notches", frmPanel.Text)
            ' The click opens the docker panel titled Notches. Choice 0 with depth 0.5 and
            ' distance 1.5 produces a Slit0 symbol.
            frmPanel.cboChoice.SelectedIndex = 0
            frmPanel.txtValue1.Text = "0.5"
            frmPanel.txtValue3.Text = "1.5"
            frmPanel.btnApply.PerformClick()

            Dim bpLocated As Point2d
            ' gdpP0 was set by the snapped click, so LocatePt gives the expected spot on its own:
            ' 1.5 from (0,6) toward (4,6) is (1.5,6).
            LocatePt(lEdge, gdpP0, 1.5, bpLocated)
            Dim lNotch As Long = EntitiesOf(frm, 14).Single(Function(h) frm.CAD1.GetSymbolName(h) = "Slit0")
            Dim bpAt As Point2d
            GetPointBP(lNotch, 0, bpAt)
            Assert.Equal(bpLocated.X, bpAt.X, 9)
            Assert.Equal(bpLocated.Y, bpAt.Y, 9)
            Assert.Equal(1.5, bpAt.X, 9)
            Assert.Equal("1050", frm.CAD1.GetXData(lNotch, 0))
            ' The slit goes 0.5 into the piece, down from the top edge.
            Dim dMinX, dMinY, dMaxX, dMaxY As Double
            frm.CAD1.GetEntityExtents(lNotch, dMinX, dMinY, dMaxX, dMaxY)
            Assert.Equal(5.5, dMinY, 9)
            Assert.Equal(6, dMaxY, 9)
            Assert.Equal(4, frm.CAD1.GetLayer(lNotch))
            ' Closing the panel clears gbShowDocker and resets glCurrUserTool to 0.
            frmPanel.btnClose.PerformClick()
            Assert.False(gbShowDocker)
            Assert.Equal(0, glCurrUserTool)
        Finally
            frm.btnDone.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub SelectedObjectPropertiesForALineAndForSeveral()
        Dim frm As frmEdit = OpenFrontSizeS()
        Try
            frm.CAD1.DeSelectAll()
            frm.CAD1.SetSelected(LineAt(frm, 0, 0, 4, 0), True)
            ' With one line selected, the label gives its kind and its length of 4.
            GetSelectedObjectProperties()
            Assert.Equal("Object: Line, Length: 4", frm.lblCmd.Text)

            ' A text among the selection adds nothing to the total.
            frm.CAD1.SetSelected(LineAt(frm, 4, 0, 4, 6), True)
            frm.CAD1.SetSelected(frm.CAD1.AddText(1, 1, "FRONT"), True)
            GetSelectedObjectProperties()
            Assert.Equal("Length of selected objects = 10", frm.lblCmd.Text)
        Finally
            frm.btnDone.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub SaveWritesTheNestThatLoadsBack()
        Dim frm As frmEdit = OpenFrontSizeS()
        Try
            ' In evaluation mode the save is refused with a message box, and AnswerNextDialog
            ' answers it with OK.
            AnswerNextDialog("OK")
            frm.btnSave.PerformClick()
            Assert.Equal("This program is running in evaluation mode.  This feature has been disabled.", sLastMessage)

            ' With retail mode and the GRD module on, the save writes E100.las under
            ' Styles\Graded. The file is deleted first, so a successful load shows this save wrote
            ' it.
            gbRetailMode = True
            udtModules.GRD = True
            Dim sFile As String = gsSystemPath & "\Styles\Graded\E100.las"
            File.Delete(sFile)
            frm.btnSave.PerformClick()
            Dim cad As New CADEngine.NET.CADControl()
            Assert.True(cad.LoadLAS(sFile))
            gActiveCAD = cad
            ' The sorted symbol names show all six piece-and-size symbols in the saved file,
            ' including the regrouped FRONTS.
            Assert.Equal({"BACKL", "BACKM", "BACKS", "FRONTL", "FRONTM", "FRONTS"}, AllHandles(cad).Select(Function(h) cad.GetSymbolName(h)).OrderBy(Function(x) x).ToArray)
        Finally
            ' The flags are reset so that later tests run in evaluation mode again.
            gbRetailMode = False
            udtModules.GRD = False
            frm.btnDone.PerformClick()
        End Try
    End Sub

End Class
