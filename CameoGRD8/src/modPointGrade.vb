' Drives a step-by-step point-grading workflow on the active CAD drawing. One selected item's key
' points are offset for each size from a grade rule table, shown as previews, and then redrawn as
' new graded copies. FillPointGradeChart prepares the size labels and fixes the base size at zero
' offset. StartPointGrade takes the first selected item and marks its first key point with a red
' circle on layer 45. Each ApplyPoints call reads the offsets for the current key point, drops
' per-size preview points on layer 44 and stores their positions, advancing until the item's last
' point is captured. GradePoints builds the copies from those positions, and ClearPointGradeGrid
' returns the buttons and the gbStart, gbAttach and gbGrade flags to the start state.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting

Module modPointGrade

    ''' <summary>
    ''' Scratch points shared by the routines here. dpP0 usually holds the selected item's current
    ''' key point, while dpP1 and dpP2 hold derived or stored points, and each routine overwrites
    ''' them before use.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    ''' <summary>
    ''' Shared message text and dialog result for CustomBox prompts; ClearPointGradeGrid treats a
    ''' result of 2 as the user agreeing.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0

    ''' <summary>
    ''' Per-size graded positions, indexed by size and filled by ApplyPoints, grouped by item kind:
    ''' 0 and 1 are a line's two points, 2 to 4 an arc's three, 5 and 6 a circle's two, 7 a symbol,
    ''' 8 text and 9 a point. GradePoints reads only the group for the selected kind.
    ''' </summary>
    Friend PointX0() As Double
    Friend PointY0() As Double
    Friend PointX1() As Double
    Friend PointY1() As Double
    Friend PointX2() As Double
    Friend PointY2() As Double
    Friend PointX3() As Double
    Friend PointY3() As Double
    Friend PointX4() As Double
    Friend PointY4() As Double
    Friend PointX5() As Double
    Friend PointY5() As Double
    Friend PointX6() As Double
    Friend PointY6() As Double
    Friend PointX7() As Double
    Friend PointY7() As Double
    Friend PointX8() As Double
    Friend PointY8() As Double
    Friend PointX9() As Double
    Friend PointY9() As Double

    ''' <summary>
    ''' Loads the rule table and shows one size label per size. Metric drawings force GradeUnits to
    ''' 3, the divisor ApplyPoints uses on every offset. The base size's offsets are fixed at 0 and
    ''' locked, so its graded point lands on the original.
    ''' </summary>
    Friend Sub FillPointGradeChart()

        LoadCGRRuleTable()

        For i = 0 To udtRuleTable.SizeCount - 1
            lblSize(i).Text = udtRuleTable.Sizes(i).ToString
        Next

        If udtGlobal.iUnits = Units.Metric Then
            udtRuleTable.GradeUnits = 3
        End If

        txtXCoor(udtRuleTable.iBaseSize).Text = "0"
        txtYCoor(udtRuleTable.iBaseSize).Text = "0"
        txtXCoor(udtRuleTable.iBaseSize).Enabled = False
        txtYCoor(udtRuleTable.iBaseSize).Enabled = False

    End Sub

    ''' <summary>
    ''' Begins a grading pass on the first selected item. Layers 44 and 45 are made visible, and
    ''' giPointCounter is reset to 0 so ApplyPoints starts from the item's first key point.
    ''' </summary>
    Friend Sub StartPointGrade()

        Dim nParentDrawingItemSelectedHandle As Long = -1
        Dim iPointCount As Integer

        Try

            ' With nothing selected, the user is told and the routine returns before any state or
            ' button changes.
            If gActiveCAD.IsAnythingSelected = 0 Then
                sMsg = "Please select an object to grade."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                gActiveCAD.ClearSelectionFilter()
                Exit Sub
            End If

            gActiveCAD.SetLayerDisplay(44, True)
            gActiveCAD.SetLayerDisplay(45, True)

            giPointCounter = 0

            ' First and then FirstSelected both write the handle variable; the one kept comes from
            ' FirstSelected and is stored in giSelectedHandle for ApplyPoints and GradePoints.
            gActiveCAD.First(nParentDrawingItemSelectedHandle)
            gActiveCAD.FirstSelected(nParentDrawingItemSelectedHandle)
            giSelectedHandle = nParentDrawingItemSelectedHandle
            gActiveCAD.GetKind(giSelectedHandle)

            ' iPointCount is 0 here, so dpP0 becomes the item's first key point.
            GetPointBP(giSelectedHandle, iPointCount, dpP0)

            ' The marker is a red circle through a point offset 0.25 in X and Y from the key
            ' point. It is drawn on layer 45, apart from the layer 44 previews, and the layer goes
            ' back to 1 so later drawing is not affected.
            gActiveCAD.SetLayer(-1, 45)
            gActiveCAD.SetColor(-1, Drawing.Color.Red)
            dpP1.X = dpP0.X + 0.25
            dpP1.Y = dpP0.Y + 0.25
            AddCircleBP(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 1)

            giStartFlag = 1

            ' Only Attach is left usable, so the next step must be ApplyPoints.
            frmPointGrade.btnStart.Enabled = False
            frmPointGrade.btnAttach.Enabled = True
            gbStart = False
            gbAttach = True

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Captures the graded positions of the current key point for every size. Each array is resized
    ''' with Preserve to SizeCount+1 entries, so values stored for earlier key points survive
    ''' between calls.
    ''' </summary>
    Friend Sub ApplyPoints()
        Dim i As Integer
        Dim ColorInt As System.Drawing.Color
        Dim nGetKind As Long = -1

        ReDim Preserve PointX0(udtRuleTable.SizeCount)
        ReDim Preserve PointY0(udtRuleTable.SizeCount)
        ReDim Preserve PointX1(udtRuleTable.SizeCount)
        ReDim Preserve PointY1(udtRuleTable.SizeCount)
        ReDim Preserve PointX2(udtRuleTable.SizeCount)
        ReDim Preserve PointY2(udtRuleTable.SizeCount)
        ReDim Preserve PointX3(udtRuleTable.SizeCount)
        ReDim Preserve PointY3(udtRuleTable.SizeCount)
        ReDim Preserve PointX4(udtRuleTable.SizeCount)
        ReDim Preserve PointY4(udtRuleTable.SizeCount)
        ReDim Preserve PointX5(udtRuleTable.SizeCount)
        ReDim Preserve PointY5(udtRuleTable.SizeCount)
        ReDim Preserve PointX6(udtRuleTable.SizeCount)
        ReDim Preserve PointY6(udtRuleTable.SizeCount)
        ReDim Preserve PointX7(udtRuleTable.SizeCount)
        ReDim Preserve PointY7(udtRuleTable.SizeCount)
        ReDim Preserve PointX8(udtRuleTable.SizeCount)
        ReDim Preserve PointY8(udtRuleTable.SizeCount)
        ReDim Preserve PointX9(udtRuleTable.SizeCount)
        ReDim Preserve PointY9(udtRuleTable.SizeCount)

        Try

            frmPointGrade.btnClear.Enabled = True

            ' Every size needs both offsets. A blank one stops the routine with a message and
            ' leaves the counter unchanged, so the same key point can be tried again. CDbl throws
            ' on non-numeric text, which lands in the Catch.
            For i = 0 To udtRuleTable.SizeCount - 1
                If txtXCoor(i).Text = "" Or txtYCoor(i).Text = "" Then
                    sMsg = "Please enter grade rules."
                    iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                    Exit Sub
                End If

                gdXCoor(i) = CDbl(txtXCoor(i).Text)
                gdYCoor(i) = CDbl(txtYCoor(i).Text)
            Next

            If udtGlobal.iUnits = Units.Metric Then
                udtRuleTable.GradeUnits = 3
            End If

            'get selected point
            gActiveCAD.SetLayer(-1, 44)
            ' giPointCounter picks which key point of the selected item is read. The preview
            ' points that follow go on layer 44, the layer ErasePoints clears.
            GetPointBP(giSelectedHandle, giPointCounter, dpP0)

            For i = 0 To udtRuleTable.SizeCount - 1
                ' Entered offsets are divided by GradeUnits. With GradeUnits 3, an X entry of 6
                ' moves the point 2 drawing units from the original.
                dpP1.X = dpP0.X + (gdXCoor(i) / udtRuleTable.GradeUnits)
                dpP1.Y = dpP0.Y + (gdYCoor(i) / udtRuleTable.GradeUnits)

                ' Each size gets its own color from udtSizeRange, the same colors GradePoints uses
                ' for the final copies.
                ColorInt = udtSizeRange.Colors(i)
                gActiveCAD.SetColor(-1, ColorInt)
                AddPointBP(dpP1)

                'get kind of selected object
                nGetKind = gActiveCAD.GetKind(giSelectedHandle)

                ' The counter tells which key point this is. Reaching the kind's last point (1 for
                ' lines and circles, 2 for arcs, 0 for symbols, text and points) enables Grade and
                ' disables Attach.
                If nGetKind = DrawingItemKind.Line Then
                    If giPointCounter = 0 Then
                        PointX0(i) = dpP1.X
                        PointY0(i) = dpP1.Y
                    ElseIf giPointCounter = 1 Then
                        PointX1(i) = dpP1.X
                        PointY1(i) = dpP1.Y

                        frmPointGrade.btnGrade.Enabled = True
                        frmPointGrade.btnAttach.Enabled = False
                        gbGrade = True
                        gbAttach = False
                    End If

                ElseIf nGetKind = DrawingItemKind.Arc Then
                    If giPointCounter = 0 Then
                        PointX2(i) = dpP1.X
                        PointY2(i) = dpP1.Y
                    ElseIf giPointCounter = 1 Then
                        PointX3(i) = dpP1.X
                        PointY3(i) = dpP1.Y
                    ElseIf giPointCounter = 2 Then
                        PointX4(i) = dpP1.X
                        PointY4(i) = dpP1.Y

                        frmPointGrade.btnGrade.Enabled = True
                        frmPointGrade.btnAttach.Enabled = False
                        gbGrade = True
                        gbAttach = False
                    End If

                ElseIf nGetKind = DrawingItemKind.Circle Then
                    If giPointCounter = 0 Then
                        PointX5(i) = dpP1.X
                        PointY5(i) = dpP1.Y
                    ElseIf giPointCounter = 1 Then
                        PointX6(i) = dpP1.X
                        PointY6(i) = dpP1.Y

                        frmPointGrade.btnGrade.Enabled = True
                        frmPointGrade.btnAttach.Enabled = False
                        gbGrade = True
                        gbAttach = False
                    End If

                ElseIf nGetKind = DrawingItemKind.Symbol Then
                    If giPointCounter = 0 Then
                        PointX7(i) = dpP1.X
                        PointY7(i) = dpP1.Y

                        frmPointGrade.btnGrade.Enabled = True
                        frmPointGrade.btnAttach.Enabled = False
                        gbGrade = True
                        gbAttach = False
                    End If

                ElseIf nGetKind = DrawingItemKind.Text Then
                    If giPointCounter = 0 Then
                        PointX8(i) = dpP1.X
                        PointY8(i) = dpP1.Y

                        frmPointGrade.btnGrade.Enabled = True
                        frmPointGrade.btnAttach.Enabled = False
                        gbGrade = True
                        gbAttach = False
                    End If

                ElseIf nGetKind = DrawingItemKind.Point Then
                    If giPointCounter = 0 Then
                        PointX9(i) = dpP1.X
                        PointY9(i) = dpP1.Y

                        frmPointGrade.btnGrade.Enabled = True
                        frmPointGrade.btnAttach.Enabled = False
                        gbGrade = True
                        gbAttach = False
                    End If
                End If
            Next

            EraseCircle()
            gActiveCAD.RedrawTool()

            ' Symbols and points have a single key point, so the counter is put back to 0 for them
            ' here.
            If nGetKind = DrawingItemKind.Symbol Or nGetKind = DrawingItemKind.Point Then
                giPointCounter = 0
            End If

            ' Once gbGrade is set the routine returns. Otherwise the counter advances, and the
            ' next key point is highlighted and marked for the user.
            If gbGrade = True Then
                Exit Sub
            Else
                giPointCounter = giPointCounter + 1

                'highlight selected object and change the color so user
                'knows that it's selected and to pick the next point
                gActiveCAD.SetCurrentEntity(giSelectedHandle)
                gActiveCAD.SetSelected(giSelectedHandle, True)

                ' Reads the next key point and marks it the same way StartPointGrade marked the
                ' first: a red circle on layer 45, then back to layer 1.
                GetPointBP(giSelectedHandle, giPointCounter, dpP0)

                dpP1.X = dpP0.X + 0.25
                dpP1.Y = dpP0.Y + 0.25
                gActiveCAD.SetColor(-1, Drawing.Color.Red)
                gActiveCAD.SetLayer(-1, 45)
                AddCircleBP(dpP0, dpP1)
                gActiveCAD.SetLayer(-1, 1)

                gActiveCAD.RedrawTool()

            End If

            ' Focus moves to the first enabled X box so the next offsets can be typed; the base
            ' size's disabled box is skipped. Twenty boxes are checked whatever SizeCount is.
            For i = 0 To 19
                If txtXCoor(i).Enabled = True Then
                    txtXCoor(i).Focus()
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a description through frmInput, which returns its text in gsInputBox; an empty
    ''' reply is taken as cancel.
    ''' </summary>
    Friend Sub AddPointGradeRule()

        Dim sRuleDesc As String
        Dim iLastRule As Integer

        gsInputBoxLabel = "Enter a description for this grade rule."
        frmInput.ShowDialog()

        sRuleDesc = gsInputBox

        'exit if the user clicked the “cancel” button
        If Len(sRuleDesc) = 0 Then
            Exit Sub
        End If

        ' The new rule takes the next number after the highest stored one, so 7 follows 6.
        iLastRule = GetLastRuleNum()
        iLastRule = iLastRule + 1

        SaveNewPGRGradeRule(sRuleDesc, iLastRule)
        sMsg = "Rule number " & CStr(iLastRule) & " " & UCase(sRuleDesc) & " has been added to the table."
        iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)

        ' The combo is then set to the index equal to the new rule number, so combo positions must
        ' line up with rule numbers.
        txtXCoor(0).Focus()

        'set the last comboBox item as the selected one
        cboPGRRules.SelectedIndex = iLastRule

    End Sub

    ''' <summary>
    ''' Saves the current entries over the rule at the combo's selected index. The message quotes
    ''' the combo text rather than a number.
    ''' </summary>
    Friend Sub UpdatePointGradeRule()
        Dim iSelectedIndex As Integer
        Dim rulename As String

        iSelectedIndex = cboPGRRules.SelectedIndex
        rulename = cboPGRRules.Text

        UpdatePGRGradeRule(iSelectedIndex)

        sMsg = "Rule number " & rulename & " updated."
        iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)

        txtXCoor(0).Focus()

    End Sub

    ''' <summary>
    ''' Only a result of 2 from the yes/no box clears; any other answer returns with nothing
    ''' changed. Clearing removes the marker circle and preview points, sets the layer back to 1 and
    ''' restores the start buttons and flags. Stored PointX and PointY values stay until they are
    ''' overwritten.
    ''' </summary>
    Friend Sub ClearPointGradeGrid()

        Try
            sMsg = "Clear all points and reset to start?"
            iResponse = CustomBox(sMsg, eMsgType.eYesNo)
            If iResponse = 2 Then
                EraseCircle()
                ErasePoints()

                frmPointGrade.CAD1.SetLayer(-1, 1)
                frmPointGrade.btnStart.Enabled = True
                frmPointGrade.btnGrade.Enabled = False
                frmPointGrade.btnAttach.Enabled = False

                frmPointGrade.CAD1.RedrawTool()

                gbStart = True
                gbGrade = False
                gbAttach = False
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one graded copy of the selected item per size from the positions ApplyPoints stored,
    ''' on the original's layer. It then removes the previews and resets the workflow to its start
    ''' state.
    ''' </summary>
    Friend Sub GradePoints()

        Dim ColorInt As System.Drawing.Color
        Dim nNewItemHandle As Long = -1
        Dim i As Integer
        Dim nGetKind As Long
        Dim iLine, iLayer, iBand, iRDC, iID As Integer
        Dim iNewXData As Integer
        Dim sText2 As String
        Dim iJust As Integer
        Dim dH As Double
        Dim sFont As String
        Dim sSymbName As String
        Dim dDegrees As Double
        Dim dAngle As Double

        Try

            gActiveCAD.SetLineWidth(-1, glEWidth)

            nGetKind = gActiveCAD.GetKind(giSelectedHandle)

            gActiveCAD.SetCurrentEntity(giSelectedHandle)

            'set up indexes
            iID = gActiveCAD.GetXData(giSelectedHandle, XDataIndex.ID)
            ' The band is the first two digits of the original's ID read as text, so ID 1203 gives
            ' band 12.
            iBand = CInt(Mid(CStr(iID), 1, 2))
            iLayer = gActiveCAD.GetLayer(giSelectedHandle)
            ' The rule description number is copied onto new lines and symbols, and only when it
            ' is above 0.
            iRDC = gActiveCAD.GetXData(giSelectedHandle, XDataIndex.RuleDescNum)

            For i = 0 To udtRuleTable.SizeCount - 1
                If nGetKind = DrawingItemKind.Line Then
                    dpP0.X = PointX0(i)
                    dpP0.Y = PointY0(i)
                    dpP1.X = PointX1(i)
                    dpP1.Y = PointY1(i)

                    ColorInt = udtSizeRange.Colors(i)
                    gActiveCAD.SetLayer(-1, iLayer)
                    gActiveCAD.SetColor(-1, ColorInt)
                    ' SetLineType maps the size index to a line type, so sizes differ by both
                    ' color and line type.
                    iLine = SetLineType(i)
                    gActiveCAD.SetLineType(-1, iLine)

                    AddLineBP(dpP0, dpP1)

                    ' Last returns the item just added, which then receives the new XData.
                    gActiveCAD.Last(nNewItemHandle)

                    'set new ID and rule description number X-Data
                    gActiveCAD.SetCurrentEntity(nNewItemHandle)
                    ' The new ID joins the band and 50 plus the size index as text: band 12 and
                    ' size 3 give 1253. XData slot 4 gets the 50+i value alone.
                    iNewXData = CInt(CStr(iBand) & CStr(50 + i))
                    gActiveCAD.SetXData(nNewItemHandle, XDataIndex.ID, iNewXData)
                    gActiveCAD.SetXData(nNewItemHandle, 4, 50 + i)
                    If iRDC > 0 Then
                        gActiveCAD.SetXData(nNewItemHandle, XDataIndex.RuleDescNum, iRDC)
                    End If

                ElseIf nGetKind = DrawingItemKind.Arc Then
                    dpP0.X = PointX2(i)
                    dpP0.Y = PointY2(i)
                    dpP1.X = PointX3(i)
                    dpP1.Y = PointY3(i)
                    dpP2.X = PointX4(i)
                    dpP2.Y = PointY4(i)

                    ColorInt = udtSizeRange.Colors(i)
                    gActiveCAD.SetColor(-1, ColorInt)
                    gActiveCAD.SetLayer(-1, iLayer)
                    iLine = SetLineType(i)
                    gActiveCAD.SetLineType(-1, iLine)

                    AddArcBP(dpP0, dpP1, dpP2)

                    gActiveCAD.Last(nNewItemHandle)

                    'set new ID and rule description number X-Data
                    gActiveCAD.SetCurrentEntity(nNewItemHandle)
                    iNewXData = CInt(CStr(iBand) & CStr(50 + i))
                    gActiveCAD.SetXData(nNewItemHandle, XDataIndex.ID, iNewXData)
                    gActiveCAD.SetXData(nNewItemHandle, 4, 50 + i)

                ElseIf nGetKind = DrawingItemKind.Circle Then
                    dpP0.X = PointX5(i)
                    dpP0.Y = PointY5(i)
                    dpP1.X = PointX6(i)
                    dpP1.Y = PointY6(i)

                    ColorInt = udtSizeRange.Colors(i)
                    gActiveCAD.SetColor(-1, ColorInt)
                    gActiveCAD.SetLayer(-1, iLayer)
                    iLine = SetLineType(i)
                    gActiveCAD.SetLineType(-1, iLine)

                    AddCircleBP(dpP0, dpP1)

                    gActiveCAD.Last(nNewItemHandle)

                    'set new ID and rule description number X-Data
                    gActiveCAD.SetCurrentEntity(nNewItemHandle)
                    iNewXData = CInt(CStr(iBand) & CStr(50 + i))
                    gActiveCAD.SetXData(nNewItemHandle, XDataIndex.ID, iNewXData)
                    gActiveCAD.SetXData(nNewItemHandle, 4, 50 + i)

                ElseIf nGetKind = DrawingItemKind.Symbol Then
                    dpP0.X = PointX7(i)
                    dpP0.Y = PointY7(i)

                    ' A symbol copy reuses the original's symbol name and angle; this branch sets
                    ' no color for it.
                    sSymbName = gActiveCAD.GetSymbolName(giSelectedHandle)
                    dDegrees = gActiveCAD.GetSymAngle(giSelectedHandle)

                    gActiveCAD.SetLayer(-1, iLayer)
                    AddSymbolBP(sSymbName, dpP0)
                    gActiveCAD.Last(nNewItemHandle)
                    gActiveCAD.SetCurrentEntity(nNewItemHandle)
                    gActiveCAD.SetSymAngle(nNewItemHandle, dDegrees)

                    'set new ID and rule description number X-Data
                    iNewXData = CInt(CStr(iBand) & CStr(50 + i))
                    gActiveCAD.SetXData(nNewItemHandle, XDataIndex.ID, iNewXData)
                    gActiveCAD.SetXData(nNewItemHandle, 4, 50 + i)
                    If iRDC > 0 Then
                        gActiveCAD.SetXData(nNewItemHandle, XDataIndex.RuleDescNum, iRDC)
                    End If

                ElseIf nGetKind = DrawingItemKind.Text Then
                    dpP0.X = PointX8(i)
                    dpP0.Y = PointY8(i)

                    gActiveCAD.SetLayer(-1, iLayer)

                    'save text parameters before adding rotated text to the drawing
                    dAngle = gActiveCAD.GetTextAngle(giSelectedHandle)
                    ' Angle, font, height, justification and string are read from the original and
                    ' set as defaults on -1 before AddTextBP, so each copy matches the original's
                    ' text style.
                    sFont = gActiveCAD.GetTextFont(giSelectedHandle)
                    dH = gActiveCAD.GetTextHeight(giSelectedHandle)
                    iJust = gActiveCAD.GetTextJustification(giSelectedHandle)
                    sText2 = gActiveCAD.GetTextString(giSelectedHandle)

                    'set text parameters
                    gActiveCAD.SetTextAngle(-1, dAngle)
                    gActiveCAD.SetTextFont(-1, sFont)
                    gActiveCAD.SetTextHeight(-1, dH)
                    gActiveCAD.SetTextJustification(-1, iJust)

                    ColorInt = udtSizeRange.Colors(i)
                    gActiveCAD.SetColor(-1, ColorInt)

                    'add text
                    AddTextBP(dpP0, sText2)

                    gActiveCAD.Last(nNewItemHandle)
                    gActiveCAD.SetCurrentEntity(nNewItemHandle)

                    'set new ID and rule description number X-Data
                    iNewXData = CInt(CStr(iBand) & CStr(50 + i))
                    gActiveCAD.SetXData(nNewItemHandle, XDataIndex.ID, iNewXData)
                    gActiveCAD.SetXData(nNewItemHandle, 4, 50 + i)

                ElseIf nGetKind = DrawingItemKind.Point Then
                    dpP0.X = PointX9(i)
                    dpP0.Y = PointY9(i)

                    ColorInt = udtSizeRange.Colors(i)
                    gActiveCAD.SetLayer(-1, iLayer)
                    gActiveCAD.SetColor(-1, ColorInt)
                    AddPointBP(dpP0)

                    gActiveCAD.Last(nNewItemHandle)
                    gActiveCAD.SetCurrentEntity(nNewItemHandle)

                    'set new ID and rule description number X-Data
                    iNewXData = CInt(CStr(iBand) & CStr(50 + i))
                    gActiveCAD.SetXData(nNewItemHandle, XDataIndex.ID, iNewXData)
                    gActiveCAD.SetXData(nNewItemHandle, 4, 50 + i)
                End If
            Next

            EraseCircle()
            ErasePoints()

            gActiveCAD.SetLayer(-1, 1)

            frmPointGrade.btnStart.Enabled = True
            frmPointGrade.btnGrade.Enabled = False
            frmPointGrade.btnAttach.Enabled = False
            gbStart = True
            gbGrade = False
            gbAttach = False

            ' When a For loop finishes, i is one past the last index, so this holds once every
            ' size was processed. With SizeCount 0 the loop body is skipped and i stays 0, which
            ' also matches.
            If i = udtRuleTable.SizeCount Then
                frmPointGrade.btnLabels.Enabled = True
            End If
            ' gbLabels is set whatever the comparison above gives.
            gbLabels = True

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Removes everything on layer 44, the preview points ApplyPoints draws, by limiting selection
    ''' to that layer, selecting all and erasing. The filter and selection are cleared afterwards so
    ''' later picks are unfiltered. The current layer is left at 44, so callers set it back to 1.
    ''' </summary>
    Friend Sub ErasePoints()

        Dim bResults As Boolean

        If gActiveCAD.GetLayerHasData(44) = True Then
            gActiveCAD.SetLayer(-1, 44)
            gActiveCAD.ClearSelectionFilter()
            bResults = gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, 44, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bResults = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.EraseTool()
            End If
            bResults = gActiveCAD.DeSelectAll()
            gActiveCAD.ClearSelectionFilter()
        End If

    End Sub

End Module
