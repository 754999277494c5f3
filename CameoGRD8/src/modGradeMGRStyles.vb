' Grades the selected pattern pieces in the CAD drawing into one copy per size, and supplies the
' measurements that the drafting code works from. StartMGRGrade loads the base-size measurements
' once, then for each piece selects its entities with SelectPieces and hands them to
' GradeMGRPattern. GradeMGRPattern gets sorted handles from GetGradedEntityCounter and, for each
' size, calls GetSizeData to refill ClientValues before it offsets and redraws every entity. The
' Get…BaseValues and Get…ClientValues routines turn BaseValues or ClientValues into derived
' pattern dimensions. The module shares one connection and several globals: giPieceCounter,
' giSizeCounter, glTempHandle, BaseValues and ClientValues.
Imports System.Data.SqlServerCe

Module modGradeMGRStyles

    ''' <summary>
    ''' One connection serves every rule-table query here. SqlCeDataAdapter.Fill opens a closed
    ''' connection and closes it again afterwards, so neither loader has to open or close it.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsGradingData)
    ''' <summary>
    ''' Runs the whole grade. BaseValues must be filled before any piece is processed, and
    ''' giPieceCounter must move forward in step with the loop, because SelectPieces and the ID
    ''' stamping in GradeMGRPattern both key on giPieceCounter + 10.
    ''' </summary>
    Friend Sub StartMGRGrade()
        Dim iPiece As Integer
        Dim bOK As Boolean

        'first, get the base size base values and set the grade dimensions 
        GetBaseSizeData()

        ' Both counters start at zero. Piece 0 therefore matches the XData prefix 10, and the
        ' first size read is index 0 of udtRuleTable.Sizes.
        giPieceCounter = 0
        giSizeCounter = 0
        ' iPiece only counts the passes. The piece that is actually processed is picked through
        ' giPieceCounter, which is bumped at the end of each pass.
        For iPiece = 0 To udtPatterns.NumPieces - 1
            ' The drawing is hidden while the entities for this piece are selected and duplicated,
            ' then shown again and redrawn once the piece is done.
            gActiveCAD.Visible = False
            ' The selection must be in place before grading, because GradeMGRPattern works only on
            ' the entities that are selected at this point.
            SelectPieces()
            GradeMGRPattern()
            ' This increment comes after grading, so the new entities are stamped with this
            ' piece's prefix and the next SelectPieces call finds the next piece.
            giPieceCounter = giPieceCounter + 1
            giNumPoints = 0
            gActiveCAD.Visible = True
            ' The selection is cleared so this piece's entities do not carry into the next pass.
            ' SelectPieces also clears it at its start.
            bOK = gActiveCAD.DeSelectAll()

            gActiveCAD.RedrawTool()
        Next iPiece

        ' The counters are reset afterwards so that later code sees piece 0 and size 0 again.
        giPieceCounter = 0
        giSizeCounter = 0


    End Sub

    ''' <summary>
    ''' For each selected entity, reads its stored points and the XData indices of its grade points,
    ''' then creates one new entity per size. Each new point is the rounded base coordinate plus
    ''' XCoor/YCoor at that index. Every copy gets the size's colour and line type and the entity's
    ''' own layer, and is then tagged with a piece-and-size ID so that SelectPieces can find it
    ''' later.
    ''' </summary>
    Friend Sub GradeMGRPattern()
        Dim FontAngle As Double
        Dim FontName As String
        Dim FontHgt As Double
        Dim JT As Integer
        Dim OldText As String
        Dim k As Integer
        Dim A As Double
        Dim i As Integer
        Dim LT As Long
        Dim ColorNum As Color
        Dim SymName As String
        Dim SymAng As Double
        Dim bOK As Boolean
        Dim lGradedEh As Long
        Dim lOldLayer As Long
        Dim lTempCEH As Long
        Dim lLineType As Long
        Dim lOldColor As Long
        Dim Q As Integer
        Dim i1 As Integer, i2 As Integer, i3 As Integer, i4 As Integer, i5 As Integer, i6 As Integer
        Dim j1 As Integer
        Dim bLineAdded As Boolean
        Dim lNewHandle As Long
        Dim tempP1 As Point2d, P1 As Point2d, P2 As Point2d
        Dim tempP2 As Point2d
        Dim tempP3 As Point2d
        Dim tempP4 As Point2d

        lNewHandle = 0

        Try
            'so the pattern can be restored, save the graded handles to a 
            'temporary array
            bLineAdded = False

            ' Fills glTempHandle with the selected handles in sorted order and returns how many
            ' there are. It returns 0 when nothing is selected or an error occurs, and then the
            ' loop below does nothing.
            Q = GetGradedEntityCounter()

            'flag all arcs, etc.
            gActiveCAD.SetLineWidth(-1, glEWidth)

            ' Each branch follows the same order. Attributes are set with handle -1 before the Add
            ' call, the new entity is fetched with Last, and only then are its XData written,
            ' because the tagging needs the handle of the entity just added.
            For lTempCEH = 0 To Q - 1
                gActiveCAD.SetCurrentEntity(glTempHandle(lTempCEH))
                glEntityType = gActiveCAD.GetKind(glTempHandle(lTempCEH))

                P1.X = 0
                P1.Y = 0
                P2.X = 0
                P2.Y = 0
                tempP3.X = 0
                tempP3.Y = 0
                ' For a line, points 0 and 1 are its ends. XData slots 1 and 2 hold the indices
                ' into XCoor/YCoor that move each end.
                If glEntityType = eCameoObjects.cpLine Then
                    GetPointBP(glTempHandle(lTempCEH), 0, tempP1)
                    GetPointBP(glTempHandle(lTempCEH), 1, tempP2)
                    i1 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 1)
                    i2 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 2)

                    ' The sizes run from 0 to SizeCount - 1. giSizeCounter must be set before
                    ' GetSizeData, which uses it to pick the Size_ column for this size.
                    For k = 0 To udtRuleTable.SizeCount - 1
                        giSizeCounter = k
                        GetSizeData()
                        GetGarmentType()
                        ColorNum = udtSizeRange.Colors(k)
                        gActiveCAD.SetColor(-1, ColorNum)
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)
                        ' The line type comes from the size index, so each size is drawn in its
                        ' own style as well as its own colour from udtSizeRange.Colors(k).
                        lLineType = SetLineType(k)
                        gActiveCAD.SetLineType(-1, lLineType)
                        ' The base point is rounded first and the grade offset is added after. For
                        ' example, X 3.456 becomes 3.46, and with XCoor 0.5 the result is 3.96.
                        P1.X = Math.Round(tempP1.X, 2) + XCoor(i1)
                        P1.Y = Math.Round(tempP1.Y, 2) + YCoor(i1)
                        P2.X = Math.Round(tempP2.X, 2) + XCoor(i2)
                        P2.Y = Math.Round(tempP2.Y, 2) + YCoor(i2)

                        ' A second rounding trims any floating-point residue from the addition, so
                        ' the stored coordinates keep two decimals.
                        P1.X = Math.Round(P1.X, 2)
                        P1.Y = Math.Round(P1.Y, 2)
                        P2.X = Math.Round(P2.X, 2)
                        P2.Y = Math.Round(P2.Y, 2)

                        'Add the line
                        Dim dLL As Double = LINELENGTH(P1, P2)

                        ' When both graded ends coincide the length is 0, no line is drawn and
                        ' the size is skipped.
                        If dLL > 0 Then
                            ' Because of the Continue For in the Else branch, a zero-length size
                            ' gets no entity and no XData, and Last is never called for it.
                            bLineAdded = AddLineBP(P1, P2)
                        Else
                            Continue For
                        End If


                        ' XData slot 5 of the source line is copied to the new line only when it
                        ' is positive. No other entity kind copies this slot.
                        i4 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 5)

                        ' Last returns the handle of the entity just created, which the SetXData
                        ' calls below then tag.
                        gActiveCAD.Last(lNewHandle)
                        gActiveCAD.SetCurrentEntity(lNewHandle)

                        ' Put all points in the same group but modified by the size number
                        Dim p As Integer = giPieceCounter + 10
                        ' The + binds before &, so this is p & (50 + k) joined as text and then
                        ' converted to Integer. For piece 0 and size 2 the result is "10" & "52",
                        ' which is 1052. SelectPieces reads the first two digits, 10, back as the
                        ' piece.
                        Dim iNewID As Integer = p & 50 + k
                        gActiveCAD.SetXData(lNewHandle, 0, iNewID)
                        ' Slot 4 holds the size tag on its own. For example, size index 2 is
                        ' stored as 52.
                        gActiveCAD.SetXData(lNewHandle, 4, 50 + k)

                        If i4 > 0 Then
                            gActiveCAD.SetXData(lNewHandle, 5, i4)

                        End If

                    Next k
                ElseIf glEntityType = eCameoObjects.cpArc Then
                    ' An arc carries three points, 0, 1 and 2, each moved by its own XData index
                    ' from slots 1 to 3.
                    GetPointBP(glTempHandle(lTempCEH), 0, tempP1)
                    GetPointBP(glTempHandle(lTempCEH), 1, tempP2)
                    GetPointBP(glTempHandle(lTempCEH), 2, tempP4)
                    i1 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 1)
                    i2 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 2)
                    i3 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 3)

                    ' This loop repeats the per-size steps of the line branch, with the third
                    ' point graded as well.
                    For k = 0 To udtRuleTable.SizeCount - 1
                        giSizeCounter = k
                        GetSizeData()
                        GetGarmentType()
                        ColorNum = udtSizeRange.Colors(k)
                        gActiveCAD.SetColor(-1, ColorNum)
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)
                        lLineType = SetLineType(k)
                        gActiveCAD.SetLineType(-1, lLineType)
                        P1.X = Math.Round(tempP1.X, 2) + XCoor(i1)
                        P1.Y = Math.Round(tempP1.Y, 2) + YCoor(i1)
                        P2.X = Math.Round(tempP2.X, 2) + XCoor(i2)
                        P2.Y = Math.Round(tempP2.Y, 2) + YCoor(i2)
                        ' The third point goes into tempP3. It is rounded once before and once
                        ' after its offset, just like P1 and P2.
                        tempP3.X = Math.Round(tempP4.X, 2) + XCoor(i3)
                        tempP3.Y = Math.Round(tempP4.Y, 2) + YCoor(i3)

                        P1.X = Math.Round(P1.X, 2)
                        P1.Y = Math.Round(P1.Y, 2)
                        P2.X = Math.Round(P2.X, 2)
                        P2.Y = Math.Round(P2.Y, 2)
                        tempP3.X = Math.Round(tempP3.X, 2)
                        tempP3.Y = Math.Round(tempP3.Y, 2)

                        'Add the line or arc
                        Dim dLL As Double = LENGTHOFARC(P1, P2, tempP3)

                        ' When LENGTHOFARC returns 0 for the graded points, a straight line from
                        ' P1 to the third point is drawn instead. Either way an entity is created
                        ' and then tagged below.
                        If dLL > 0 Then
                            bLineAdded = AddArcBP(P1, P2, tempP3)
                        Else
                            bLineAdded = AddLineBP(P1, tempP3)
                        End If


                        gActiveCAD.Last(lNewHandle)
                        gActiveCAD.SetCurrentEntity(lNewHandle)

                        ' Put all points in the same group but modified by the size number
                        Dim p As Integer = giPieceCounter + 10
                        Dim iNewID As Integer = p & 50 + k
                        gActiveCAD.SetXData(lNewHandle, 0, iNewID)
                        gActiveCAD.SetXData(lNewHandle, 4, 50 + k)

                    Next k
                ElseIf glEntityType = eCameoObjects.cpCircle Then
                    ' For a circle, points 0 and 1 and XData slots 1 and 2 are used. Unlike the
                    ' line and arc branches, the stored points are not rounded before the offset
                    ' is added.
                    GetPointBP(glTempHandle(lTempCEH), 0, tempP1)
                    GetPointBP(glTempHandle(lTempCEH), 1, tempP2)
                    i1 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 1)
                    i2 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 2)

                    For k = 0 To udtRuleTable.SizeCount - 1
                        giSizeCounter = k
                        GetSizeData()
                        GetGarmentType()
                        ColorNum = udtSizeRange.Colors(k)
                        gActiveCAD.SetColor(-1, ColorNum)
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)
                        lLineType = SetLineType(k)
                        gActiveCAD.SetLineType(-1, lLineType)
                        P1.X = tempP1.X + XCoor(i1)
                        P1.Y = tempP1.Y + YCoor(i1)
                        P2.X = tempP2.X + XCoor(i2)
                        P2.Y = tempP2.Y + YCoor(i2)

                        P1.X = Math.Round(P1.X, 2)
                        P1.Y = Math.Round(P1.Y, 2)
                        P2.X = Math.Round(P2.X, 2)
                        P2.Y = Math.Round(P2.Y, 2)
                        'Add the circle
                        bLineAdded = AddCircleBP(P1, P2)
                        ' The new circle is tagged with the same piece-and-size ID scheme as the
                        ' other kinds.
                        gActiveCAD.Last(lNewHandle)
                        gActiveCAD.SetCurrentEntity(lNewHandle)

                        ' Put all points in the same group but modified by the size number
                        Dim p As Integer = giPieceCounter + 10
                        Dim iNewID As Integer = p & 50 + k
                        gActiveCAD.SetXData(lNewHandle, 0, iNewID)
                        gActiveCAD.SetXData(lNewHandle, 4, 50 + k)

                    Next k
                ElseIf glEntityType = eCameoObjects.cpPoint Then
                    ' A point entity has a single position, moved by the index in XData slot 1. No
                    ' line type is applied to it.
                    GetPointBP(glTempHandle(lTempCEH), 0, tempP1)
                    i1 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 1)

                    For k = 0 To udtRuleTable.SizeCount - 1
                        giSizeCounter = k
                        GetSizeData()
                        GetGarmentType()
                        ColorNum = udtSizeRange.Colors(k)
                        gActiveCAD.SetColor(-1, ColorNum)
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)
                        ' The raw position plus the offset is rounded once to two decimals.
                        P1.X = tempP1.X + XCoor(i1)
                        P1.Y = tempP1.Y + YCoor(i1)
                        P1.X = Math.Round(P1.X, 2)
                        P1.Y = Math.Round(P1.Y, 2)
                        'Add the point
                        bLineAdded = AddPointBP(P1)
                        gActiveCAD.Last(lNewHandle)
                        gActiveCAD.SetCurrentEntity(lNewHandle)

                        ' Put all points in the same group but modified by the size number
                        Dim p As Integer = giPieceCounter + 10
                        Dim iNewID As Integer = p & 50 + k
                        gActiveCAD.SetXData(lNewHandle, 0, iNewID)
                        gActiveCAD.SetXData(lNewHandle, 4, 50 + k)

                    Next k
                ElseIf glEntityType = eCameoObjects.cpText Then
                    ' Angle, font, height and justification are read once from the source text.
                    ' The same string is placed for every size, and only its position is graded.
                    GetPointBP(glTempHandle(lTempCEH), 0, tempP1)
                    i1 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 1)
                    FontAngle = gActiveCAD.GetTextAngle(glTempHandle(lTempCEH))
                    FontName = gActiveCAD.GetTextFont(glTempHandle(lTempCEH))
                    FontHgt = gActiveCAD.GetTextHeight(glTempHandle(lTempCEH))
                    JT = gActiveCAD.GetTextJustification(glTempHandle(lTempCEH))
                    OldText = gActiveCAD.GetTextString(glTempHandle(lTempCEH))
                    ' These text attributes do not change between sizes, so they are set once
                    ' before the loop, while colour and layer are set again for each size.
                    gActiveCAD.SetTextAngle(-1, FontAngle)
                    gActiveCAD.SetTextFont(-1, FontName)
                    gActiveCAD.SetTextHeight(-1, FontHgt)
                    gActiveCAD.SetTextJustification(-1, CShort(JT))
                    ' For each size, the text is placed at the graded insertion point and then
                    ' tagged like the other entities.
                    For k = 0 To udtRuleTable.SizeCount - 1
                        giSizeCounter = k
                        GetSizeData()
                        GetGarmentType()
                        ColorNum = udtSizeRange.Colors(k)
                        gActiveCAD.SetColor(-1, ColorNum)
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)

                        P1.X = tempP1.X + XCoor(i1)
                        P1.Y = tempP1.Y + YCoor(i1)

                        P1.X = Math.Round(P1.X, 2)
                        P1.Y = Math.Round(P1.Y, 2)
                        'Add the text
                        bLineAdded = AddTextBP(P1, OldText)
                        gActiveCAD.Last(lNewHandle)
                        gActiveCAD.SetCurrentEntity(lNewHandle)

                        ' Put all points in the same group but modified by the size number
                        Dim p As Integer = giPieceCounter + 10
                        Dim iNewID As Integer = p & 50 + k
                        gActiveCAD.SetXData(lNewHandle, 0, iNewID)
                        gActiveCAD.SetXData(lNewHandle, 4, 50 + k)

                    Next k
                ElseIf glEntityType = eCameoObjects.cpSymbol Then
                    ' A symbol is graded by its insertion point only. Its name and angle come from
                    ' the source symbol.
                    GetPointBP(glTempHandle(lTempCEH), 0, tempP1)

                    i1 = gActiveCAD.GetXData(glTempHandle(lTempCEH), 1)

                    For k = 0 To udtRuleTable.SizeCount - 1
                        giSizeCounter = k
                        GetSizeData()
                        GetGarmentType()
                        ColorNum = udtSizeRange.Colors(k)
                        gActiveCAD.SetColor(-1, ColorNum)
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)

                        P1.X = tempP1.X + XCoor(i1)
                        P1.Y = tempP1.Y + YCoor(i1)

                        P1.X = Math.Round(P1.X, 2)
                        P1.Y = Math.Round(P1.Y, 2)
                        ' The symbol name and angle are read again on every pass through the size
                        ' loop.
                        SymName = gActiveCAD.GetSymbolName(glTempHandle(lTempCEH))
                        SymAng = gActiveCAD.GetSymAngle(glTempHandle(lTempCEH))
                        'set the layer
                        lOldLayer = gActiveCAD.GetLayer(glTempHandle(lTempCEH))
                        gActiveCAD.SetLayer(-1, lOldLayer)
                        'Add the symbol 
                        bLineAdded = AddSymbolBP(SymName, P1)
                        gActiveCAD.Last(lNewHandle)
                        gActiveCAD.SetCurrentEntity(lNewHandle)
                        ' The angle is applied to the new handle after the symbol is inserted, not
                        ' through the -1 defaults.
                        gActiveCAD.SetSymAngle(lNewHandle, SymAng)

                        ' Put all points in the same group but modified by the size number
                        Dim p As Integer = giPieceCounter + 10
                        Dim iNewID As Integer = p & 50 + k
                        gActiveCAD.SetXData(lNewHandle, 0, iNewID)
                        gActiveCAD.SetXData(lNewHandle, 4, 50 + k)
                    Next k

                End If

            Next
        Catch ex As Exception
            ' Any exception is reported under this method's name and ends processing for the
            ' remaining entities of this piece. Copies already added stay in the drawing.
            Dim strP As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strP, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Walks the current selection twice. The first pass adds up giNumPoints by entity kind. The
    ''' second pass stores the handles into glTempHandle. Then the CAD's sorted order replaces the
    ''' first m handles. The selection count is returned.
    ''' </summary>
    Friend Function GetGradedEntityCounter() As Integer

        Dim CEH As Long
        Dim Cnt As Long
        Dim NewLayer As Long
        Dim lLyrCnt As Long
        Dim OldLayer As Long
        Dim tempP As Point2d
        Dim bMarkEntity As Boolean
        Dim GEK As Long
        Dim m As Long
        Dim i As Integer
        Dim k As Integer
        Dim LineP1 As Point2d
        Dim c As Long
        Dim colPts As ArrayList
        Dim pLeft, pRight As Point2d
        Dim lTotalChecked As Long
        Dim X As Long
        Dim s As String
        Dim S1 As String
        Dim bOK As Boolean
        Dim C1 As Long
        Dim Itemp As Integer
        Dim bOldLayerOFF As Boolean

        Dim lSortCheck() As Long
        Dim lTotalNumEntities As Long

        ' The result stays 0 unless the whole body finishes, so on any error the caller grades
        ' nothing.
        GetGradedEntityCounter = 0

        Try


            ' giNumPoints and giNumTextObjects are zeroed so the counts below cover only this
            ' selection.
            CEH = -1
            k = 0
            giNumPoints = 0
            giNumTextObjects = 0
            'get the total count of the selected entities

            bOK = gActiveCAD.First(CEH)

            bOK = gActiveCAD.FirstSelected(CEH)

            ' k is the selection count. It sizes the handle arrays and is the value returned.
            k = gActiveCAD.GetSelectionCount()

            'First, determine how many points there are to create for the graded pattern
            Do While bOK = True
                GEK = gActiveCAD.GetKind(CEH)
                If GEK = eCameoObjects.cpLine Then
                    giNumPoints = giNumPoints + 2
                ElseIf GEK = eCameoObjects.cpArc Then
                    giNumPoints = giNumPoints + 3
                ElseIf GEK = eCameoObjects.cpCircle Then
                    giNumPoints = giNumPoints + 2
                ElseIf GEK = eCameoObjects.cpSymbol Then
                    giNumPoints = giNumPoints + 1
                ElseIf GEK = eCameoObjects.cpPoint Then
                    giNumPoints = giNumPoints + 1
                ElseIf GEK = eCameoObjects.cpText Then
                    giNumPoints = giNumPoints + 1
                End If

                bOK = gActiveCAD.NextSelected(CEH)
            Loop
            ' ReDim glTempHandle(k) gives k + 1 slots, 0 to k. Only 0 to k - 1 are filled, and
            ' callers loop to Q - 1.
            ReDim glTempHandle(k)
            bOK = gActiveCAD.First(CEH)

            bOK = gActiveCAD.FirstSelected(CEH)

            ' The second walk restarts at the first selected entity and records one handle per
            ' selected entity, in selection order.
            For Cnt = 0 To k - 1

                'get the entity handle
                gActiveCAD.GetCurrentEntity(CEH)
                glTempHandle(Cnt) = CEH
                bOK = gActiveCAD.NextSelected(CEH)

            Next Cnt

            ' glTempEHandles is resized to the same bound and emptied each time this runs.
            ReDim glTempEHandles(k)
            'sort the entity handles
            colPts = gActiveCAD.SortSelected(m)
            ' SortSelected reports its count through m. When m is 0 the selection-order handles
            ' are kept. When it is positive, only the first m slots are replaced with the sorted
            ' handles.
            If m > 0 Then
                For i = 0 To m - 1
                    glTempHandle(i) = colPts(i)
                Next i
            End If

            'For counting entities, it is the handle array (required to un-do multiple grades
            GetGradedEntityCounter = k

        Catch ex As Exception
            Dim strP As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strP, ex)

        End Try

    End Function

    ''' <summary>
    ''' Fills ClientValues for the size at giSizeCounter. Each table row names a measurement, and
    ''' the value is read from that row's "Size_" column for this size and divided by
    ''' udtGlobal.dUnits. GradeMGRPattern calls this once per size, so ClientValues always describes
    ''' the size currently being drawn.
    ''' </summary>
    Friend Sub GetSizeData()

        'This code will be specific to Grading Rules 7.0 - programmers of other
        'software, e.g., Optitex, Gerber, Lectra, etc will write code specific to
        'respective packages (the programming concepts remain the same) 
        ReDim ClientValues(18)
        Dim S, S1 As String
        ' ClientValues has just been re-created with 19 zeroed slots, so any measurement missing
        ' from the table reads as 0. Slot 18 is never assigned here.
        Dim dt As DataTable = New DataTable
        Dim row As DataRow 'Row in the table
        Dim rw As Integer

        Try
            'first, get the information needed from the base size record of 'tblRuleTable' 

            S1 = "SELECT * FROM " & udtRuleTable.TableName
            ' The table name comes from udtRuleTable.TableName, and the whole table is read on
            ' every call.
            Dim dAdapter As New SqlCeDataAdapter(S1, Conn)
            dAdapter.Fill(dt)

            For Each row In dt.Rows
                ' rw starts at 0 and rises by one each pass, so this fetches the same row that For
                ' Each has just supplied.
                row = dt.Rows.Item(rw)
                If CStr(row("Measurement")) = "Chest Circumference" Then
                    ' Example: with Sizes(giSizeCounter) equal to "12", the column is Size_12. A
                    ' cell of 91.44 with dUnits 2.54 stores 36. A null cell makes CDbl throw, and
                    ' the rows after it are not read.
                    ClientValues(0) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If

                If CStr(row("Measurement")) = "Center Back Length" Then
                    ClientValues(1) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Back Shoulder Width" Then
                    ClientValues(2) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Neck Circumference" Then
                    ClientValues(3) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Waist Circumference" Then
                    ClientValues(4) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Hip Circumference" Then
                    ClientValues(5) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Crotch Length" Then
                    ClientValues(6) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Shoulder to Wrist" Then
                    ClientValues(7) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Bicep Circumference" Then
                    ClientValues(8) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Height" Then
                    ClientValues(9) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                End If
                ' Slots 10 to 17 are filled only when BodyType is 0. Otherwise they keep the zeros
                ' from the ReDim. If a name appears twice, the later row wins.
                If udtGlobal.BodyType = 0 Then
                    If CStr(row("Measurement")) = "Bra Cup Size" Then
                        ClientValues(10) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Depth" Then
                        ClientValues(11) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Point" Then
                        ClientValues(12) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bra Bust Circumference" Then
                        ClientValues(13) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bra Bust Point" Then
                        ClientValues(14) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Mound" Then
                        ClientValues(15) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Curve" Then
                        ClientValues(16) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Radius" Then
                        ClientValues(17) = CDbl(row("Size_" & udtRuleTable.Sizes(giSizeCounter))) / udtGlobal.dUnits
                    End If
                End If
                rw = rw + 1
            Next

        Catch ex As Exception
            Dim strP As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strP, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Works like GetSizeData, but reads the Size_ column named by udtRuleTable.BaseSizeName into
    ''' BaseValues. StartMGRGrade calls it once before any piece is graded.
    ''' </summary>
    Friend Sub GetBaseSizeData()
        'Here are the base size values populated in the order of the IDs from the XML file
        Dim dt As DataTable = New DataTable
        Dim S As String
        Dim row As DataRow 'Row in the table
        Dim rw As Integer
        ' BaseValues is re-created with 19 zeroed slots, so measurements that are not found read
        ' as 0.
        ReDim BaseValues(18)

        Try
            'first, get the information needed from the base size record of 'tblRuleTable'

            S = "SELECT * FROM " & udtRuleTable.TableName
            ' This uses the same shared connection and full-table query as GetSizeData.
            Dim dAdapter As New SqlCeDataAdapter(S, Conn)
            dAdapter.Fill(dt)

            ' The slot numbers match GetSizeData, so BaseValues(n) and ClientValues(n) hold the
            ' same measurement for the base size and for the current size.
            For Each row In dt.Rows
                row = dt.Rows.Item(rw)
                If CStr(row("Measurement")) = "Chest Circumference" Then
                    BaseValues(0) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If

                If CStr(row("Measurement")) = "Center Back Length" Then
                    BaseValues(1) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Back Shoulder Width" Then
                    BaseValues(2) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Neck Circumference" Then
                    BaseValues(3) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Waist Circumference" Then
                    BaseValues(4) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Hip Circumference" Then
                    BaseValues(5) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Crotch Length" Then
                    BaseValues(6) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Shoulder to Wrist" Then
                    BaseValues(7) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Bicep Circumference" Then
                    BaseValues(8) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                If CStr(row("Measurement")) = "Height" Then
                    BaseValues(9) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                End If
                ' As in GetSizeData, the body-specific measurements are read only when BodyType is
                ' 0.
                If udtGlobal.BodyType = 0 Then

                    If CStr(row("Measurement")) = "Bra Cup Size" Then
                        BaseValues(10) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Depth" Then
                        BaseValues(11) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Point" Then
                        BaseValues(12) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bra Bust Circumference" Then
                        BaseValues(13) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bra Bust Point" Then
                        BaseValues(14) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Mound" Then
                        BaseValues(15) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Curve" Then
                        BaseValues(16) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If
                    If CStr(row("Measurement")) = "Bust Radius" Then
                        BaseValues(17) = CDbl(row("Size_" & udtRuleTable.BaseSizeName)) / udtGlobal.dUnits
                    End If

                End If

                rw = rw + 1
            Next

        Catch ex As Exception
            Dim strP As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strP, ex)


        End Try

    End Sub

    ''' <summary>
    ''' Clears the selection, then walks every entity in the drawing and selects those whose XData
    ''' slot 0 starts with the two digits giPieceCounter + 10. This includes the copies
    ''' GradeMGRPattern tagged for that piece.
    ''' </summary>
    Friend Sub SelectPieces()
        Dim bOK As Boolean
        Dim s As Long
        Dim CEH As Long
        Dim intSizeCheck As Integer
        CEH = -1
        Try
            'de-select everthing
            gActiveCAD.DeSelectAll()
            ' The entities are visited through First/Next, so the whole drawing is scanned, not
            ' just a selection.
            bOK = gActiveCAD.First(CEH)
            Do While bOK = True
                ' The XData value is held as a Long. Mid converts it to text to take its first two
                ' characters.
                s = gActiveCAD.GetXData(CEH, 0)
                ' Example: the ID 1052 gives "10", which is 10 and matches piece 0. A one-digit ID
                ' such as 5 gives "5". Text that is not numeric makes the conversion throw, and
                ' the scan stops at the Catch.
                intSizeCheck = Mid(s, 1, 2)

                If intSizeCheck = (giPieceCounter + 10) Then
                    gActiveCAD.SetSelected(CEH, True)

                End If
                bOK = gActiveCAD.Next(CEH)
            Loop
        Catch ex As Exception
            Dim strP As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strP, ex)

        End Try

    End Sub

#Region "New Functions for Multiple-Size Styles"
    'Women's Base Values
    Friend Sub GetWomenBaseValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double,
                                  ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double,
                                  ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double,
                                  ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double,
                                  ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double,
                                  ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double,
                                  ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double,
                                  ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        'First, get specific, base size dimensions
        'or the assignment of actual values may be determined in
        'the pattern making outlines at
        'the end of the BPA file prior to grading

        ChestCir = BaseValues(0)
        ' Women's base-size set: reads BaseValues slots 0 to 12 into the ByRef outputs and derives
        ' the other dimensions from them with fixed offsets and ratios. Example with Cb 16, BWidth
        ' 15 and NeckCir 14: Cf 14.5, BSlope 16.5, FSlope 17, FWidth 14.5, ShLth about 4.40.
        Cb = BaseValues(1)
        BWidth = BaseValues(2)
        NeckCir = BaseValues(3)
        WaistCir = BaseValues(4)
        HipCir = BaseValues(5)
        CrotchLength = BaseValues(6)
        ShWrist = BaseValues(7)
        BicepCir = BaseValues(8)
        Dim Height As Double = BaseValues(9)
        ' Underbust, BustDepth and BustApex come from slots 10 to 12, which GetBaseSizeData fills
        ' only when BodyType is 0. Otherwise they are 0.
        Underbust = BaseValues(10)
        BustDepth = BaseValues(11)
        BustApex = BaseValues(12)

        'Now we can compute additional pattern parameters
        'I did not use the 2.0" methodology- instead, I scaled accordingly

        Cf = Cb - 1.5
        ' The slopes are built from Cb: BSlope is Cb + 0.5 and FSlope is BSlope + 0.5. With Cb 16
        ' that gives 16.5 and 17.
        BSlope = Cb + 0.5
        FSlope = BSlope + 0.5
        FWidth = BWidth - 0.5
        ' The neck circumference is turned into a width by dividing by π. With FWidth 14.5 and
        ' NeckCir 14: (14.5 − 4.456) / 2 − 0.625 ≈ 4.40.
        ShLth = ((FWidth - (NeckCir / Math.PI)) / 2) - 0.625
        Outseam = Height
        ' Example with Height 60: HipDepth = 60 / 3.8 × 0.6 ≈ 9.47, and KneeDepth is 30.
        HipDepth = Outseam / 3.8 * 0.6
        KneeDepth = Outseam / 2
        ' Example with CrotchLength 28 and HipCir 40: (28 − 5) / 1.95 ≈ 11.79.
        Crotch = ((CrotchLength - (HipCir * 0.125)) / 1.95)
        WristCir = BicepCir / 2
        ' FShHt is found by Pythagoras from FSlope and half of FWidth. With 17 and 7.25: √(289 −
        ' 52.56) ≈ 15.38.
        FShHt = Math.Sqrt(Math.Pow(FSlope, 2) - Math.Pow((FWidth / 2), 2))
        Ff = Cf + 2.75
        FSw = FWidth / 2
        ' With Ff = 14.5 + 2.75 = 17.25, FF1 ≈ 1.87 and S2 ≈ 19.33 − 3.51 ≈ 15.83. FShRise = 7.25
        ' − 3.98 ≈ 3.27. There is no guard here, so a negative S2 yields NaN from Math.Sqrt.
        Dim FF1 As Double = Ff - FShHt
        Dim S2 As Double = Math.Pow(ShLth, 2) - Math.Pow(FF1, 2)
        FShRise = FSw - (Math.Sqrt(S2))
        Depth = ((Cf / 3) * 2)
        CbWaist = Depth + 1 - (Cb / 2)
        ' With Depth ≈ 9.67, CbWaist = 9.67 + 1 − 8 ≈ 2.67. BShHt adds √(16.5² − 7.5²) ≈ 14.70,
        ' giving ≈ 17.36.
        BShHt = CbWaist + (Math.Sqrt(Math.Pow(BSlope, 2) - Math.Pow((BWidth / 2), 2)))

        'Find the rotation angle constant
        gdRAngle = DEG2RAD(90)
    End Sub

    ''' <summary>
    ''' Same formulas as GetWomenBaseValues, but reads ClientValues, so the results follow whichever
    ''' size GetSizeData loaded last. It must be called after GetSizeData for the intended size.
    ''' </summary>
    Friend Sub GetWomenClientValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double,
                                  ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double,
                                  ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double,
                                  ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double,
                                  ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double,
                                  ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double,
                                  ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double,
                                  ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        'First, get specific, base size dimensions
        'or the assignment of actual values may be determined in
        'the pattern making outlines at
        'the end of the BPA file prior to grading

        ChestCir = ClientValues(0)
        Cb = ClientValues(1)
        BWidth = ClientValues(2)
        NeckCir = ClientValues(3)
        WaistCir = ClientValues(4)
        HipCir = ClientValues(5)
        CrotchLength = ClientValues(6)
        ShWrist = ClientValues(7)
        BicepCir = ClientValues(8)
        Dim Height As Double = ClientValues(9)
        ' As with the base set, these bust values are non-zero only when GetSizeData ran with
        ' BodyType 0.
        Underbust = ClientValues(10)
        BustDepth = ClientValues(11)
        BustApex = ClientValues(12)

        'Now we can compute additional pattern parameters
        'I did not use the 2.0" methodology- instead, I scaled accordingly

        Cf = Cb - 1.5
        ' The derivation below matches the base-size version line for line, so a change to one of
        ' them has to be made in the other too.
        BSlope = Cb + 0.5
        FSlope = BSlope + 0.5
        FWidth = BWidth - 0.5
        ShLth = ((FWidth - (NeckCir / Math.PI)) / 2) - 0.625
        Outseam = Height
        HipDepth = Outseam / 3.8 * 0.6
        KneeDepth = Outseam / 2
        Crotch = ((CrotchLength - (HipCir * 0.125)) / 1.95)
        WristCir = BicepCir / 2
        FShHt = Math.Sqrt(Math.Pow(FSlope, 2) - Math.Pow((FWidth / 2), 2))
        Ff = Cf + 2.75
        FSw = FWidth / 2
        Dim FF1 As Double = Ff - FShHt
        Dim S2 As Double = Math.Pow(ShLth, 2) - Math.Pow(FF1, 2)
        FShRise = FSw - (Math.Sqrt(S2))
        Depth = ((Cf / 3) * 2)
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = CbWaist + (Math.Sqrt(Math.Pow(BSlope, 2) - Math.Pow((BWidth / 2), 2)))

        'Find the rotation angle constant
        gdRAngle = DEG2RAD(90)
    End Sub

    'For Men's Style
    Friend Sub GetMenBaseValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double,
                                  ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double,
                                  ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double,
                                  ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double,
                                  ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double,
                                  ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double,
                                  ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double,
                                  ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        'First, get specific, base size dimensions
        'or the assignment of actual values may be determined in
        'the pattern making outlines at
        'the end of the BPA file prior to grading

        ChestCir = BaseValues(0)
        ' Men's base-size set: reads BaseValues slots 0 to 9 only and computes the bust-related
        ' outputs instead of reading them. The other formulas match the women's version.
        Cb = BaseValues(1)
        BWidth = BaseValues(2)
        NeckCir = BaseValues(3)
        WaistCir = BaseValues(4)
        HipCir = BaseValues(5)
        CrotchLength = BaseValues(6)
        ShWrist = BaseValues(7)
        BicepCir = BaseValues(8)
        Dim Height As Double = BaseValues(9)

        'Now we can compute additional pattern parameters
        'I did not use the 2.0" methodology- instead, I scaled accordingly

        Cf = Cb - 1.5
        BSlope = Cb + 0.5
        FSlope = BSlope + 0.5
        FWidth = BWidth - 0.5
        ShLth = ((FWidth - (NeckCir / Math.PI)) / 2) - 0.625
        ' Example with Cf 14.5 and ChestCir 40: BustDepth 10.15, BustApex 8, Underbust 34.
        BustDepth = Cf * 0.7
        BustApex = ChestCir * 0.2
        Underbust = ChestCir - 6
        Outseam = Height
        HipDepth = Outseam / 3.8 * 0.6
        KneeDepth = Outseam / 2
        Crotch = ((CrotchLength - (HipCir * 0.125)) / 1.95)
        WristCir = BicepCir / 2
        FShHt = Math.Sqrt(Math.Pow(FSlope, 2) - Math.Pow((FWidth / 2), 2))
        Ff = Cf + 2.75
        FSw = FWidth / 2
        Dim FF1 As Double = Ff - FShHt
        Dim S2 As Double = Math.Pow(ShLth, 2) - Math.Pow(FF1, 2)
        FShRise = FSw - (Math.Sqrt(S2))
        Depth = ((Cf / 3) * 2)
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = CbWaist + (Math.Sqrt(Math.Pow(BSlope, 2) - Math.Pow((BWidth / 2), 2)))

        'Find the rotation angle constant
        gdRAngle = DEG2RAD(90)
    End Sub

    ''' <summary>
    ''' Client-size counterpart of GetMenBaseValues. It reads ClientValues 0 to 9, so it reflects
    ''' the size loaded by the most recent GetSizeData call.
    ''' </summary>
    Friend Sub GetMenClientValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double,
                                  ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double,
                                  ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double,
                                  ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double,
                                  ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double,
                                  ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double,
                                  ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double,
                                  ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        'First, get specific, base size dimensions
        'or the assignment of actual values may be determined in
        'the pattern making outlines at
        'the end of the BPA file prior to grading

        ChestCir = ClientValues(0)
        Cb = ClientValues(1)
        BWidth = ClientValues(2)
        NeckCir = ClientValues(3)
        WaistCir = ClientValues(4)
        HipCir = ClientValues(5)
        CrotchLength = ClientValues(6)
        ShWrist = ClientValues(7)
        BicepCir = ClientValues(8)
        Dim Height As Double = ClientValues(9)


        'Now we can compute additional pattern parameters
        'I did not use the 2.0" methodology- instead, I scaled accordingly

        Cf = Cb - 1.5
        BSlope = Cb + 0.5
        FSlope = BSlope + 0.5
        FWidth = BWidth - 0.5
        ShLth = ((FWidth - (NeckCir / Math.PI)) / 2) - 0.625
        ' These bust dimensions are derived from Cf and ChestCir here, never read from slots 10 to
        ' 12.
        BustDepth = Cf * 0.7
        BustApex = ChestCir * 0.2
        Underbust = ChestCir - 6
        Outseam = Height
        HipDepth = Outseam / 3.8 * 0.6
        KneeDepth = Outseam / 2
        Crotch = ((CrotchLength - (HipCir * 0.125)) / 1.95)
        WristCir = BicepCir / 2
        FShHt = Math.Sqrt(Math.Pow(FSlope, 2) - Math.Pow((FWidth / 2), 2))
        Ff = Cf + 2.75
        FSw = FWidth / 2
        Dim FF1 As Double = Ff - FShHt
        Dim S2 As Double = Math.Pow(ShLth, 2) - Math.Pow(FF1, 2)
        FShRise = FSw - (Math.Sqrt(S2))
        Depth = ((Cf / 3) * 2)
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = CbWaist + (Math.Sqrt(Math.Pow(BSlope, 2) - Math.Pow((BWidth / 2), 2)))

        'Find the rotation angle constant
        gdRAngle = DEG2RAD(90)
    End Sub

    ''' <summary>
    ''' Children's base-size set: the same inputs and derived bust values as the men's version. Most
    ''' results are rounded to two decimals, and it does not set gdRAngle, which keeps whatever
    ''' value it already had.
    ''' </summary>
    Friend Sub GetChildrenBaseValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double,
                                  ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double,
                                  ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double,
                                  ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double,
                                  ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double,
                                  ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double,
                                  ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double,
                                  ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        'First, get specific, base size dimensions
        'or the assignment of actual values may be determined in
        'the pattern making outlines at
        'the end of the BPA file prior to grading

        ChestCir = BaseValues(0)
        Cb = BaseValues(1)
        BWidth = BaseValues(2)
        NeckCir = BaseValues(3)
        WaistCir = BaseValues(4)
        HipCir = BaseValues(5)
        CrotchLength = BaseValues(6)
        ShWrist = BaseValues(7)
        BicepCir = BaseValues(8)
        Dim Height As Double = BaseValues(9)

        'Now we can compute additional pattern parameters
        'I did not use the 2.0" methodology- instead, I scaled accordingly

        Cf = Cb - 1.5
        BSlope = Cb + 0.5
        FSlope = BSlope + 0.5
        FWidth = BWidth - 0.5
        ' The shoulder length is rounded here, and that rounded value feeds into S2 below.
        ShLth = Math.Round(((FWidth - (NeckCir / Math.PI)) / 2) - 0.625, 2)
        Underbust = ChestCir - 6
        BustDepth = Math.Round((Cf * 0.7), 2)
        BustApex = ChestCir * 0.2
        Outseam = Height
        HipDepth = Math.Round(Outseam / 3.8 * 0.6, 2)
        KneeDepth = Math.Round(Outseam / 2, 2)
        Crotch = Math.Round(((CrotchLength - (HipCir * 0.125)) / 1.95), 2)
        WristCir = BicepCir / 2
        FShHt = Math.Round((Math.Sqrt(Math.Pow(FSlope, 2) - Math.Pow((FWidth / 2), 2))), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        Dim FF1 As Double = Ff - FShHt
        Dim S2 As Double = Math.Round((Math.Pow(ShLth, 2) - Math.Pow(FF1, 2)), 2)
        ' A negative S2 is replaced by 0.5, so Math.Sqrt gets a valid input (√0.5 ≈ 0.71) and
        ' FShRise stays a real number.
        If S2 < 0 Then S2 = 0.5
        FShRise = Math.Round((FSw - Math.Sqrt(S2)), 2)
        Depth = ((Cf / 3) * 2)
        CbWaist = Depth + 1 - (Cb / 2)
        ' BShHt is rounded to two decimals. Depth and CbWaist above are left unrounded.
        BShHt = Math.Round((CbWaist + Math.Sqrt(Math.Pow(BSlope, 2) - Math.Pow((BWidth / 2), 2))), 2)

    End Sub

    ''' <summary>
    ''' Client-size counterpart of GetChildrenBaseValues. It reads ClientValues 0 to 9 and applies
    ''' the same rounding and the same guard on S2.
    ''' </summary>
    Friend Sub GetChildrenClientValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double,
                                  ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double,
                                  ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double,
                                  ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double,
                                  ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double,
                                  ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double,
                                  ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double,
                                  ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        'First, get specific, base size dimensions
        'or the assignment of actual values may be determined in
        'the pattern making outlines at
        'the end of the BPA file prior to grading

        ChestCir = ClientValues(0)
        Cb = ClientValues(1)
        BWidth = ClientValues(2)
        NeckCir = ClientValues(3)
        WaistCir = ClientValues(4)
        HipCir = ClientValues(5)
        CrotchLength = ClientValues(6)
        ShWrist = ClientValues(7)
        BicepCir = ClientValues(8)
        Dim Height As Double = ClientValues(9)

        'Now we can compute additional pattern parameters
        'I did not use the 2.0" methodology- instead, I scaled accordingly

        Cf = Cb - 1.5
        BSlope = Cb + 0.5
        FSlope = BSlope + 0.5
        FWidth = BWidth - 0.5
        ShLth = Math.Round(((FWidth - (NeckCir / Math.PI)) / 2) - 0.625, 2)
        Underbust = ChestCir - 6
        BustDepth = Math.Round((Cf * 0.7), 2)
        BustApex = ChestCir * 0.2
        Outseam = Height
        HipDepth = Math.Round(Outseam / 3.8 * 0.6, 2)
        KneeDepth = Math.Round(Outseam / 2, 2)
        Crotch = Math.Round(((CrotchLength - (HipCir * 0.125)) / 1.95), 2)
        WristCir = BicepCir / 2
        FShHt = Math.Round((Math.Sqrt(Math.Pow(FSlope, 2) - Math.Pow((FWidth / 2), 2))), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        Dim FF1 As Double = Ff - FShHt
        Dim S2 As Double = Math.Round((Math.Pow(ShLth, 2) - Math.Pow(FF1, 2)), 2)
        ' As in the base version, a negative S2 is set to 0.5 before the square root is taken.
        If S2 < 0 Then S2 = 0.5
        FShRise = Math.Round((FSw - Math.Sqrt(S2)), 2)
        Depth = ((Cf / 3) * 2)
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = Math.Round((CbWaist + Math.Sqrt(Math.Pow(BSlope, 2) - Math.Pow((BWidth / 2), 2))), 2)

    End Sub

#End Region

End Module
