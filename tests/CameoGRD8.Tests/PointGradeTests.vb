Imports System.IO
Imports System.Windows.Forms
Imports CameoGRD8
Imports CADEngine.NET
Imports Xunit

''' <summary>
''' Point grading on frmPointGrade, opened as grade setup's Next opens it for Point grade: Start,
''' Attach and Grade draw one copy per size at point + offset / GradeUnits; a saved rule loads back
''' into the grid; Skip grades with the zero rule; Rotate turns a piece's grainline along the
''' grade reference line.
''' </summary>
Public Class PointGradeTests
    ''' <summary>
    ''' Shared across test instances so the size range, rule table and style are inserted once per
    ''' run, because the constructor runs again before every test against the same data folder.
    ''' </summary>
    Private Shared bDataAdded As Boolean

    Public Sub New()
        StartProgramForTest()
        If Not bDataAdded Then
            ' Size range PGRange has sizes S, M and L with base size M, which is index 1.
            InsertSizeRange("PGRange", "M", "S", "M", "L")
            ' Rule table PGRules uses base index 1 (M) and grade units 8, so every grid offset is
            ' divided by 8 when grading.
            InsertCGRTable("PGRules", "PGRange", 1, 8, "S", "M", "L")
            InsertStyle("PG100", "Dress", "Spring", "2026-01-01")
            bDataAdded = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the drawing that addEntities makes as style PG100's base pattern and opens the point
    ''' grade screen on it.
    ''' </summary>
    Private Shared Function OpenPointGrade(ByVal addEntities As Action(Of CADControl)) As frmPointGrade
        Dim cad As New CADControl()
        ' Entities added by addEntities land on layer 1, the layer that the Entities lookups in
        ' the tests search.
        cad.SetLayer(-1, 1)
        addEntities(cad)
        udtGlobal.PatternType = 1
        ' PatternType is set first, and gsFilePath is read right after GetPatternFilePath to name
        ' the saved base pattern.
        GetPatternFilePath()
        cad.SaveLAS(gsFilePath & "PG100" & gsFileExt)

        udtStyle.StyleNum = "PG100"
        LoadStyleRecord()
        udtPatterns.NumPieces = 0
        udtRuleTable.TableName = "PGRules"
        ' The table is loaded with GradeMethod 2, the value InsertCGRTable writes to its master
        ' row, and is then set to 3 before the screen opens.
        udtRuleTable.GradeMethod = 2
        LoadCGRRuleTable()
        udtRuleTable.GradeMethod = 3
        ' The size range comes from the loaded rule table, so the screen's size labels read S, M
        ' and L.
        udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
        LoadSizeRangeRecord()
        ' As an MDI child of frmMain, the screen is disposed by the next test's
        ' StartProgramForTest if Done does not close it.
        Screens.frmPointGrade.MdiParent = Screens.frmMain
        Screens.frmPointGrade.Show()
        Return Screens.frmPointGrade
    End Function

    Private Shared Sub CloseScreen(ByVal frm As frmPointGrade)
        ' Retail mode is switched off before Done, so a test that turned it on does not carry it
        ' into the next test.
        gbRetailMode = False
        frm.btnDone.PerformClick()
    End Sub

    Private Shared Function Entities(ByVal cad As CADControl, ByVal iKind As Integer, ByVal iLayer As Integer) As List(Of Long)
        ' Both conditions are evaluated because And does not short-circuit; the result keeps the
        ' drawing's First/Next order.
        Return AllHandles(cad).FindAll(Function(h) cad.GetKind(h) = iKind And cad.GetLayer(h) = iLayer)
    End Function

    Private Shared Sub AssertPoint(ByVal cad As CADControl, ByVal lHandle As Long, ByVal i As Integer, ByVal dX As Double, ByVal dY As Double)
        Dim x As Double, y As Double
        ' GetPoint must succeed for index i, and each coordinate is compared to 6 decimal places.
        Assert.True(cad.GetPoint(lHandle, i, x, y))
        Assert.Equal(dX, x, 6)
        Assert.Equal(dY, y, 6)
    End Sub

    Private Shared Sub SetGrid(ByVal frm As frmPointGrade, ByVal sX() As String, ByVal sY() As String)
        For i As Integer = 0 To sX.Length - 1
            ' Controls are found by name through nested containers; index i is the size's column
            ' in size-range order, and an empty string leaves that cell blank.
            frm.Controls.Find("txtXCoor" & i, True)(0).Text = sX(i)
            frm.Controls.Find("txtYCoor" & i, True)(0).Text = sY(i)
        Next
    End Sub

    <Fact>
    Public Sub StartAttachGradeDrawsOneCopyPerSizeAndSaveNeedsRetail()
        Dim frm As frmPointGrade = OpenPointGrade(Sub(cad)
                                                      cad.AddLine(1, 1, 5, 1)
                                                      ' Slot 0 of the arc's XData is set to 1001, and the
                                                      ' copies later keep its thousands.
                                                      cad.SetXData(cad.AddArc3Points(10, 0, 12, 2, 14, 0), 0, 1001)
                                                  End Sub)
        ' The module flag is saved so Finally can restore it after the save step turns it on.
        Dim bGRD As Boolean = udtModules.GRD
        Try
            Dim cad As CADControl = frm.CAD1
            Assert.Same(frm.lblCmd, modControlArrays.lblCmd)
            Assert.Equal({"S", "M", "L"}, {lblSize(0).Text, lblSize(1).Text, lblSize(2).Text})
            ' Taking (0) works because the drawing holds one line; copies added by Grade come
            ' after it in the walk.
            Dim lLine As Long = Entities(cad, gBoundLine, 1)(0)
            Dim lArc As Long = Entities(cad, gArc, 1)(0)

            ' A line: S moves by (-8, 4) / 8, L by (8, -4) / 8; the base size M stays.
            cad.SetSelected(lLine, True)
            frm.btnStart.PerformClick()
            Assert.Single(Entities(cad, gCircle, 45))
            ' The L column's X cell is left blank, so Attach must refuse and add no layer-44
            ' points.
            SetGrid(frm, {"-8", "0", ""}, {"4", "0", "-4"})
            ' The answer is queued before the click because the message box is modal and
            ' PerformClick returns only after its timer clicks OK.
            AnswerNextDialog("OK")
            frm.btnAttach.PerformClick()
            Assert.Equal("Please enter the grade rules.", sLastMessage)
            Assert.Empty(Entities(cad, gPoint, 44))
            SetGrid(frm, {"-8", "0", "8"}, {"4", "0", "-4"})
            frm.btnAttach.PerformClick()
            ' One attach point per size (S, M, L) shows on layer 44 for the line's first point.
            Assert.Equal(3, Entities(cad, gPoint, 44).Count)
            ' This second Attach takes the line's second point with the same grid values.
            frm.btnAttach.PerformClick()
            frm.btnGrade.PerformClick()
            ' Skip(1) drops the original, leaving copies in size order S, M, L.
            Dim lCopies As List(Of Long) = Entities(cad, gBoundLine, 1).Skip(1).ToList
            Assert.Equal(3, lCopies.Count)
            ' S offset is (-8, 4) / 8 = (-1, 0.5), so (1, 1) becomes (0, 1.5) and (5, 1) becomes
            ' (4, 1.5); M's zero offset leaves (5, 1); L's (1, -0.5) gives (2, 0.5) and (6, 0.5).
            AssertPoint(cad, lCopies(0), 0, 0, 1.5)
            AssertPoint(cad, lCopies(0), 1, 4, 1.5)
            AssertPoint(cad, lCopies(1), 1, 5, 1)
            AssertPoint(cad, lCopies(2), 0, 2, 0.5)
            AssertPoint(cad, lCopies(2), 1, 6, 0.5)
            ' XData slot 4 of each copy holds 50 plus its size index.
            Assert.Equal({"50", "51", "52"}, lCopies.Select(Function(h) cad.GetXData(h, 4)).ToArray)
            Assert.Empty(Entities(cad, gPoint, 44))
            Assert.Empty(Entities(cad, gCircle, 45))

            ' An arc: its three points move; the copies carry the piece band of the original.
            cad.SetSelected(lArc, True)
            ' The grid still holds the line's values, and three Attach clicks cover the arc's
            ' three points.
            frm.btnStart.PerformClick()
            For i As Integer = 0 To 2
                frm.btnAttach.PerformClick()
            Next
            frm.btnGrade.PerformClick()
            lCopies = Entities(cad, gArc, 1).Skip(1).ToList
            Assert.Equal(3, lCopies.Count)
            ' S: (10, 0) + (-1, 0.5) = (9, 0.5) and (12, 2) becomes (11, 2.5); L: (14, 0) + (1,
            ' -0.5) = (15, -0.5).
            AssertPoint(cad, lCopies(0), 0, 9, 0.5)
            AssertPoint(cad, lCopies(0), 1, 11, 2.5)
            AssertPoint(cad, lCopies(2), 2, 15, -0.5)
            ' Each copy keeps the 1000 of the original's 1001 and adds 50 plus its size index.
            Assert.Equal({"1050", "1051", "1052"}, lCopies.Select(Function(h) cad.GetXData(h, 0)).ToArray)

            AnswerNextDialog("OK")
            frm.btnSave.PerformClick()
            ' In evaluation mode Save only shows a message and writes nothing.
            Assert.Contains("evaluation mode", sLastMessage)
            gbRetailMode = True
            udtModules.GRD = True
            AnswerNextDialog("No")
            ' With retail mode and the GRD module on, the follow-up question is answered No, and
            ' the graded pattern is written under Styles\Graded.
            frm.btnSave.PerformClick()
            Assert.True(File.Exists(Path.Combine(gsSystemPath, "Styles", "Graded", "PG100.las")))
        Finally
            udtModules.GRD = bGRD
            CloseScreen(frm)
        End Try
    End Sub

    <Fact>
    Public Sub AddedRuleAppearsInTheComboAndLoadsBackIntoTheGrid()
        Dim frm As frmPointGrade = OpenPointGrade(Sub(cad) cad.AddLine(0, 0, 1, 0))
        Try
            ' The base column M is given 5 in both rows.
            SetGrid(frm, {"-3", "5", "3"}, {"2", "5", "-2"})
            ' Add shows frmInput modally for the rule name, so this timer polls every 20 ms, types
            ' the name and clicks Select, stopping first so it acts only once.
            Dim tmr As New Timer With {.Interval = 20}
            AddHandler tmr.Tick, Sub()
                                     For Each frmOpen As Form In Application.OpenForms
                                         If TypeOf frmOpen Is frmInput Then
                                             tmr.Stop()
                                             frmOpen.Controls.Find("txtInput", True)(0).Text = "Sleeve"
                                             CType(frmOpen.Controls.Find("btnSelect", True)(0), Button).PerformClick()
                                             Exit For
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            ' This queued OK answers the confirmation that follows the name dialog; both helpers
            ' are armed before the blocking click.
            AnswerNextDialog("OK")
            frm.btnAdd.PerformClick()
            ' The rule takes number 1 after the zero rule 0, and its name is reported in capitals.
            Assert.Equal("Rule number 1 SLEEVE has been added to the table.", sLastMessage)
            Assert.Equal({"0 Zero", "1 Sleeve"}, frm.cboRules.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)

            ' Choosing the zero rule fills the grid with zeros.
            frm.cboRules.SelectedIndex = 0
            Assert.Equal("0", frm.txtXCoor0.Text)
            frm.cboRules.SelectedIndex = 1
            ' The base size's offsets were set to 0 before saving.
            Assert.Equal({"-3", "0", "3", "2", "0", "-2"}, {frm.txtXCoor0.Text, frm.txtXCoor1.Text, frm.txtXCoor2.Text, frm.txtYCoor0.Text, frm.txtYCoor1.Text, frm.txtYCoor2.Text})
        Finally
            CloseScreen(frm)
        End Try
    End Sub

    <Fact>
    Public Sub SkipGradesEverySelectedEntityWithTheZeroRule()
        Dim frm As frmPointGrade = OpenPointGrade(Sub(cad)
                                                      cad.AddPoint(2, 3)
                                                      cad.AddLine(1, 1, 4, 5)
                                                  End Sub)
        Try
            Dim cad As CADControl = frm.CAD1
            AnswerNextDialog("OK")
            ' With nothing selected, Skip refuses.
            frm.btnSkip.PerformClick()
            Assert.Equal("Please select an object.", sLastMessage)

            ' Nonzero offsets are entered only to show that Skip ignores the grid: every copy
            ' lands exactly on its original.
            SetGrid(frm, {"8", "0", "8"}, {"8", "0", "8"})
            cad.SelectAll()
            AnswerNextDialog("OK")
            frm.btnSkip.PerformClick()
            Dim lPoints As List(Of Long) = Entities(cad, gPoint, 1)
            ' Four points: the original plus one copy per size; the line below counts the same
            ' way.
            Assert.Equal(4, lPoints.Count)
            Assert.All(lPoints, Sub(h) AssertPoint(cad, h, 0, 2, 3))
            Dim lLines As List(Of Long) = Entities(cad, gBoundLine, 1)
            Assert.Equal(4, lLines.Count)
            Assert.All(lLines, Sub(h)
                                   AssertPoint(cad, h, 0, 1, 1)
                                   AssertPoint(cad, h, 1, 4, 5)
                               End Sub)
            ' lPoints(1) is the first copy, size S, whose slot 4 holds 50.
            Assert.Equal("50", cad.GetXData(lPoints(1), 4))
        Finally
            CloseScreen(frm)
        End Try
    End Sub

    <Fact>
    Public Sub RotateTurnsTheGrainlineAlongTheReferenceLineOnlyWhenThereIsOne()
        Dim frm As frmPointGrade = OpenPointGrade(Sub(cad)
                                                      ' The line starting at (20, 0) runs at 30 degrees
                                                      ' with length 4 and becomes the first reference
                                                      ' line.
                                                      cad.AddLine(20, 0, 20 + 4 * Math.Cos(Math.PI / 6), 4 * Math.Sin(Math.PI / 6))
                                                      ' A level line for the later clockwise case.
                                                      cad.AddLine(30, 0, 34, 0)
                                                      ' A piece line on layer 1 that turns together with
                                                      ' the grainline.
                                                      cad.AddLine(1, 0, 1, 10)
                                                      cad.SetLayer(-1, eCameoObjectLayers.grainline)
                                                      ' The grainline from (0, 0) to (0, 10) points at 90
                                                      ' degrees.
                                                      cad.AddLine(0, 0, 0, 10)
                                                  End Sub)
        Try
            Dim cad As CADControl = frm.CAD1
            Dim lLines As List(Of Long) = Entities(cad, gBoundLine, 1)
            Dim lGrain As Long = Entities(cad, gBoundLine, eCameoObjectLayers.grainline)(0)

            ' Reference line at 30 degrees; the piece without its grainline is not turned.
            cad.SetSelected(lLines(0), True)
            ' Set takes the selected line as the grade reference line.
            frm.btnSet.PerformClick()
            cad.SetSelected(lLines(2), True)
            AnswerNextDialog("OK")
            frm.btnRotate.PerformClick()
            ' With only piece lines selected and no grainline, Rotate refuses and leaves the
            ' line's end at (1, 10).
            Assert.StartsWith("Grainline is not present", sLastMessage)
            AssertPoint(cad, lLines(2), 1, 1, 10)

            ' Counter-clockwise (the default) the grainline at 90 degrees turns by 120 about its start.
            cad.SetSelected(lGrain, True)
            frm.btnRotate.PerformClick()
            ' The turn is 120 degrees counter-clockwise about (0, 0): the end (0, 10) goes to 210
            ' degrees, on the reference line's direction reversed, and the piece line's start (1,
            ' 0) goes to (cos 120, sin 120).
            AssertPoint(cad, lGrain, 1, -10 * Math.Sin(Math.PI * 2 / 3), 10 * Math.Cos(Math.PI * 2 / 3))
            AssertPoint(cad, lLines(2), 0, Math.Cos(Math.PI * 2 / 3), Math.Sin(Math.PI * 2 / 3))
            ' After a rotation, Rotate is disabled.
            Assert.False(frm.btnRotate.Enabled)

            ' Clockwise along a level reference line: from 210 degrees back by 30.
            cad.DeSelectAll()
            cad.SetSelected(lLines(1), True)
            frm.btnSet.PerformClick()
            ' OnClick is protected, so it is invoked through reflection to run the direction
            ' option's Click handlers as a user's click would.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optDirection1, {EventArgs.Empty})
            cad.SetSelected(lGrain, True)
            frm.btnRotate.PerformClick()
            ' The grainline's end at 210 degrees, turned clockwise by 30 to 180 degrees, becomes
            ' (-10, 0).
            AssertPoint(cad, lGrain, 1, -10, 0)
        Finally
            CloseScreen(frm)
        End Try
    End Sub
End Class
