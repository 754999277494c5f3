' Grades pattern pieces in the CAD drawing by adding one copy of each entity per size in the rule
' table, with each base point moved by offsets read from a SQL Server Compact grade-rule table.
' StartCGRGrade drives the run: it names the size layers, then for each piece selects it by its
' XData piece prefix and calls GradeCGRPattern. For each line, arc, circle, point, text or symbol,
' GradeCGRPattern calls GetRule1 to GetRule3, which fill the module's shared X and Y offset arrays
' that it then reads, so each GetRule call must come before the loop that uses its arrays. The
' XData slots used here are 0 for piece id, 1 to 3 for rule numbers, 4 for size layer and 5 for
' colour. ShowGradeRules labels ungraded entities with their rule numbers.
Imports CameoGRD8.modStructures
Imports CameoGRD8.modFunctionCalls
Imports System.Data.SqlServerCe
Imports CameoGRD8.modErrorCodes

Module modGradeCGRStyles

    ''' <summary>
    ''' Shared by the three GetRule methods; each data adapter fills its table through this
    ''' connection, and Fill opens and closes it when it is closed, so it is never opened explicitly
    ''' here.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsGradingData)
    ''' <summary>
    ''' Per-size offsets for base point 0, indexed like udtRuleTable.Sizes; with bounds 0 to 20 they
    ''' hold at most 21 sizes. GetRule1 writes them and GradeCGRPattern reads them, and the 2 and 3
    ''' pairs below work the same way for base points 1 and 2.
    ''' </summary>
    Private ReadOnly XCoor1(20) As Double
    Private ReadOnly YCoor1(20) As Double
    Private ReadOnly XCoor2(20) As Double
    Private ReadOnly YCoor2(20) As Double
    Private ReadOnly XCoor3(20) As Double
    Private ReadOnly YCoor3(20) As Double

    ''' <summary>
    ''' Runs one grading pass per piece; giPieceCounter names the piece being processed and is
    ''' advanced only after SelectPieces and GradeCGRPattern have both used it, so both see the same
    ''' piece prefix.
    ''' </summary>
    Friend Sub StartCGRGrade()

        Call SetSizeLayers()
        Dim iCount As Integer
        ' Runs udtPatterns.NumPieces times; the piece handled comes from giPieceCounter, not from
        ' iCount.
        For iCount = 0 To udtPatterns.NumPieces - 1

            Call SelectPieces()

            'Grade with CGR Commands
            'Add grade rule commands to patterns
            Call GradeCGRPattern()
            giPieceCounter += 1
            ' Cleared per piece so the next piece starts with no point count carried over.
            giNumPoints = 0
        Next iCount
        ' Clears the selection on the grading form's CAD control once all pieces are done.
        frmGradeStyle.CAD1.DeSelectAll()

    End Sub
    ''' <summary>
    ''' Names and shows one layer per size starting at layer 50: size index i maps to layer 50 + i,
    ''' the same number GradeCGRPattern stores in XData slot 4. For example, a size "m" at index 2
    ''' gives layer 52 named "SizeM".
    ''' </summary>
    Friend Sub SetSizeLayers()

        Try

            Dim iNumSizes = udtRuleTable.SizeCount
            Dim sLayerName As String

            For iCount = 0 To iNumSizes - 1
                sLayerName = "Size" & UCase(udtRuleTable.Sizes(iCount).ToString)
                gActiveCAD.SetLayerName(50 + iCount, sLayerName)
                gActiveCAD.SetLayerDisplay(50 + iCount, True)
            Next iCount

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the X and Y grade offsets for base point 0: the rule number comes from XData slot 1,
    ''' and every row with that Rules value is read. An "X" row fills XCoor1 and a "Y" row fills
    ''' YCoor1, one value per size from its Size_ column divided by udtGlobal.dUnits. The arrays are
    ''' not cleared first, so a rule with no X or Y row leaves the previous entity's values in
    ''' place.
    ''' </summary>
    Private Sub GetRule1(ByVal HandleIndex As Long)

        Dim iCount, Counter As Integer
        Dim Cmd As String
        Dim RuleNum As Integer
        Dim RuleNumDT As New DataTable

        ' Slot 1 holds the rule number for base point 0, used as the @Rule query value.
        RuleNum = gActiveCAD.GetXData(HandleIndex, 1)

        Try
            Cmd = "SELECT * FROM " & udtRuleTable.TableName & " WHERE Rules = @Rule"

            Using DA As New SqlCeDataAdapter(Cmd, Conn), SelCmd As SqlCeCommand = DA.SelectCommand
                DA.SelectCommand.Parameters.AddWithValue("@Rule", RuleNum)

                DA.Fill(RuleNumDT)
            End Using
            For Each ROWS As DataRow In RuleNumDT.Rows
                ROWS = RuleNumDT.Rows(Counter)
                ' A row whose XY is neither "X" nor "Y" is ignored; if several rows share the same
                ' XY value, the last one read wins.
                If CStr(ROWS("XY")) = "X" Then
                    For iCount = 0 To udtRuleTable.SizeCount - 1
                        ' With a Size_M value of 5 and dUnits of 10, XCoor1 for that size becomes
                        ' 0.5; a size column missing from the table, or a null cell, raises an
                        ' error that goes to GeneralError.
                        XCoor1(iCount) = CDbl(ROWS("Size_" & udtRuleTable.Sizes(iCount))) / udtGlobal.dUnits
                    Next
                End If

                If CStr(ROWS("XY")) = "Y" Then
                    For iCount = 0 To udtRuleTable.SizeCount - 1
                        YCoor1(iCount) = CDbl(ROWS("Size_" & udtRuleTable.Sizes(iCount))) / udtGlobal.dUnits
                    Next
                End If

                Counter += 1
            Next
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            RuleNumDT.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as GetRule1 for base point 1, taking the rule number from XData slot 2 and
    ''' filling XCoor2 and YCoor2.
    ''' </summary>
    Private Sub GetRule2(ByVal HandleIndex As Long)

        Dim iCount, Counter, Total As Integer
        Dim Cmd As String
        Dim RuleNum As Integer
        Dim RuleNumDT As New DataTable

        RuleNum = gActiveCAD.GetXData(HandleIndex, 2)

        Try
            Cmd = "SELECT * FROM " & udtRuleTable.TableName & " WHERE Rules = @Rule"

            Using DA As New SqlCeDataAdapter(Cmd, Conn), SelCmd As SqlCeCommand = DA.SelectCommand
                DA.SelectCommand.Parameters.AddWithValue("@Rule", RuleNum)

                DA.Fill(RuleNumDT)
            End Using
            Total = RuleNumDT.Rows.Count

            For Each ROWS As DataRow In RuleNumDT.Rows
                ROWS = RuleNumDT.Rows(Counter)
                If CStr(ROWS("XY")) = "X" Then
                    For iCount = 0 To udtRuleTable.SizeCount - 1
                        XCoor2(iCount) = CDbl(ROWS("Size_" & udtRuleTable.Sizes(iCount))) / udtGlobal.dUnits
                    Next
                End If

                If CStr(ROWS("XY")) = "Y" Then
                    For iCount = 0 To udtRuleTable.SizeCount - 1
                        YCoor2(iCount) = CDbl(ROWS("Size_" & udtRuleTable.Sizes(iCount))) / udtGlobal.dUnits
                    Next
                End If

                Counter += 1
            Next
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            RuleNumDT.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as GetRule1 for base point 2, used only for arcs; the rule number comes from
    ''' XData slot 3 and fills XCoor3 and YCoor3.
    ''' </summary>
    Private Sub GetRule3(ByVal HandleIndex As Long)

        Dim iCount, Counter, Total As Integer
        Dim Cmd As String
        Dim RuleNum As Integer
        Dim RuleNumDT As New DataTable

        RuleNum = gActiveCAD.GetXData(HandleIndex, 3)

        Try
            Cmd = "SELECT * FROM " & udtRuleTable.TableName & " WHERE Rules = @Rule"

            Using DA As New SqlCeDataAdapter(Cmd, Conn), SelCmd As SqlCeCommand = DA.SelectCommand
                DA.SelectCommand.Parameters.AddWithValue("@Rule", RuleNum)

                DA.Fill(RuleNumDT)
            End Using
            Total = RuleNumDT.Rows.Count

            For Each ROWS As DataRow In RuleNumDT.Rows
                ROWS = RuleNumDT.Rows(Counter)
                If CStr(ROWS("XY")) = "X" Then
                    For iCount = 0 To udtRuleTable.SizeCount - 1
                        XCoor3(iCount) = CDbl(ROWS("Size_" & udtRuleTable.Sizes(iCount))) / udtGlobal.dUnits
                    Next
                End If

                If CStr(ROWS("XY")) = "Y" Then
                    For iCount = 0 To udtRuleTable.SizeCount - 1
                        YCoor3(iCount) = CDbl(ROWS("Size_" & udtRuleTable.Sizes(iCount))) / udtGlobal.dUnits
                    Next
                End If

                Counter += 1
            Next
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            RuleNumDT.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the graded copies for the entities whose handles are in glTempHandle, up to the count
    ''' returned by GetCGRCounter. For each size, every base point is moved by its offset divided by
    ''' udtRuleTable.GradeUnits. The copy is drawn in that size's colour and line type on the source
    ''' entity's layer, and the new entity is tagged in XData with the piece id and size layer.
    ''' </summary>
    Friend Sub GradeCGRPattern()

        Dim Kind As Long
        Dim iSize As Integer
        Dim Layer As Long
        Dim scolor As Color
        Dim LinePattern As Integer
        Dim Last As Long = -1
        Dim iNewID As Integer
        Dim HandleIndex As Long
        Dim PieceNum As Long
        Dim NewIDFlag As Integer
        Dim p1, p2, p3 As Point2d
        Dim Point1 As Point2d
        Dim Point2 As Point2d
        Dim Point3 As Point2d
        Dim SymAngle As Double
        Dim SymName As String
        Dim Color As Long
        Dim TextAngle As Double
        Dim TextJust As Integer
        Dim TextHeight As Double
        Dim TextString As String
        Dim TextFont As String

        Try

            'Get all point, arcs, text and symbols on pieces
            giEntityCount = GetCGRCounter()

            gActiveCAD.SetLineWidth(-1, glEWidth)

            For ipass = 0 To giEntityCount - 1
                HandleIndex = glTempHandle(ipass)
                gActiveCAD.SetCurrentEntity(HandleIndex)
                PieceNum = gActiveCAD.GetXData(HandleIndex, 0)
                Kind = gActiveCAD.GetKind(HandleIndex)
                Layer = gActiveCAD.GetLayer(HandleIndex)
                ' Colour tag from XData slot 5; only line copies carry it forward, and only when
                ' it is positive.
                Color = gActiveCAD.GetXData(HandleIndex, 5)
                p1.x = 0
                p1.y = 0
                p2.x = 0
                p2.y = 0
                p3.x = 0
                p3.y = 0
                ' Lines need two rules and two base points; each GetRule call is made just before
                ' GetPointBP and the size loop that read its arrays.
                If Kind = eCameoObjects.cpLine Then
                    'get rule numbers and base points for line
                    Call GetRule1(HandleIndex)
                    Call GetPointBP(HandleIndex, 0, Point1)
                    Call GetRule2(HandleIndex)
                    Call GetPointBP(HandleIndex, 1, Point2)

                    For iSize = 0 To udtRuleTable.SizeCount - 1
                        ' Example: a base x of 10.0, an XCoor1 of 0.5 and a GradeUnits of 2 give
                        ' 10.25 for this size.
                        p1.x = Point1.x + (XCoor1(iSize) / udtRuleTable.GradeUnits)
                        p1.y = Point1.y + (YCoor1(iSize) / udtRuleTable.GradeUnits)
                        p2.x = Point2.x + (XCoor2(iSize) / udtRuleTable.GradeUnits)
                        p2.y = Point2.y + (YCoor2(iSize) / udtRuleTable.GradeUnits)
                        scolor = udtSizeRange.Colors(iSize)
                        LinePattern = SetLineType(iSize)
                        ' Copies go on the source entity's layer, not on size layer 50 + iSize;
                        ' the size is recorded only in XData slot 4.
                        gActiveCAD.SetLayer(-1, Layer)
                        gActiveCAD.SetColor(-1, scolor)
                        gActiveCAD.SetLineType(-1, LinePattern)
                        Dim linelen As Double = LINELENGTH(p1, p2)
                        ' A zero-length line is not drawn; Continue For also skips the tagging
                        ' below, which would otherwise write onto whatever entity Last returns,
                        ' the previously added one.
                        If linelen > 0 Then
                            Call AddLineBP(p1, p2)
                        Else
                            Continue For
                        End If
                        ' Last returns the handle of the entity just added, which is then made
                        ' current and tagged.
                        gActiveCAD.Last(Last)
                        gActiveCAD.SetCurrentEntity(Last)
                        NewIDFlag = giPieceCounter + 10
                        ' The piece flag and size layer are joined as text and converted back to
                        ' Integer: a piece counter of 3 gives flag 13, size index 2 gives layer
                        ' 52, and the id is 1352. SelectPieces and ShowGradeRules read the first
                        ' two digits back, so this holds only while giPieceCounter + 10 has two
                        ' digits.
                        iNewID = NewIDFlag & (50 + iSize)
                        gActiveCAD.SetXData(Last, 0, iNewID)
                        ' Size layer goes in slot 4; ShowGradeRules treats values of 50 or more as
                        ' graded copies and skips them.
                        gActiveCAD.SetXData(Last, 4, 50 + iSize)
                        If Color > 0 Then
                            gActiveCAD.SetXData(Last, 5, Color)
                        End If
                    Next iSize

                ElseIf Kind = eCameoObjects.cpArc Then
                    'get rule numbers and base points for arc
                    Call GetRule1(HandleIndex)
                    Call GetPointBP(HandleIndex, 0, Point1)
                    Call GetRule2(HandleIndex)
                    Call GetPointBP(HandleIndex, 1, Point2)
                    ' Arcs use a third rule and base point, filled by GetRule3 from XData slot 3.
                    Call GetRule3(HandleIndex)
                    Call GetPointBP(HandleIndex, 2, Point3)
                    For iSize = 0 To udtRuleTable.SizeCount - 1
                        p1.x = Point1.x + XCoor1(iSize) / udtRuleTable.GradeUnits
                        p1.y = Point1.y + YCoor1(iSize) / udtRuleTable.GradeUnits
                        p2.x = Point2.x + XCoor2(iSize) / udtRuleTable.GradeUnits
                        p2.y = Point2.y + YCoor2(iSize) / udtRuleTable.GradeUnits
                        p3.x = Point3.x + XCoor3(iSize) / udtRuleTable.GradeUnits
                        p3.y = Point3.y + YCoor3(iSize) / udtRuleTable.GradeUnits
                        scolor = udtSizeRange.Colors(iSize)
                        LinePattern = SetLineType(iSize)
                        gActiveCAD.SetLayer(-1, Layer)
                        gActiveCAD.SetColor(-1, scolor)
                        gActiveCAD.SetLineType(-1, LinePattern)
                        ' Arcs whose computed length is not positive are skipped, for the same
                        ' reason as zero-length lines.
                        Dim arclen As Double = LENGTHOFARC(p1, p2, p3)
                        If arclen > 0 Then
                            Call AddArcBP(p1, p2, p3)
                        Else
                            Continue For
                        End If
                        gActiveCAD.Last(Last)
                        gActiveCAD.SetCurrentEntity(Last)
                        NewIDFlag = giPieceCounter + 10
                        iNewID = NewIDFlag & (50 + iSize)
                        gActiveCAD.SetXData(Last, 0, iNewID)
                        gActiveCAD.SetXData(Last, 4, 50 + iSize)
                    Next iSize

                ElseIf Kind = eCameoObjects.cpCircle Then
                    'get rule numbers
                    Call GetRule1(HandleIndex)
                    Call GetPointBP(HandleIndex, 0, Point1)
                    Call GetRule2(HandleIndex)
                    Call GetPointBP(HandleIndex, 1, Point2)
                    For iSize = 0 To udtRuleTable.SizeCount - 1
                        p1.x = Point1.x + XCoor1(iSize) / udtRuleTable.GradeUnits
                        p1.y = Point1.y + YCoor1(iSize) / udtRuleTable.GradeUnits
                        p2.x = Point2.x + XCoor2(iSize) / udtRuleTable.GradeUnits
                        p2.y = Point2.y + YCoor2(iSize) / udtRuleTable.GradeUnits
                        scolor = udtSizeRange.Colors(iSize)
                        LinePattern = SetLineType(iSize)
                        gActiveCAD.SetLayer(-1, Layer)
                        gActiveCAD.SetColor(-1, scolor)
                        gActiveCAD.SetLineType(-1, LinePattern)
                        ' Circles have no length check, so a copy is added for every size.
                        Call AddCircleBP(p1, p2)
                        gActiveCAD.Last(Last)
                        gActiveCAD.SetCurrentEntity(Last)
                        NewIDFlag = giPieceCounter + 10
                        iNewID = NewIDFlag & (50 + iSize)
                        gActiveCAD.SetXData(Last, 0, iNewID)
                        gActiveCAD.SetXData(Last, 4, 50 + iSize)
                    Next iSize

                ElseIf Kind = eCameoObjects.cpPoint Then
                    ' Points are moved by the first rule only, and no line type is set for them.
                    Call GetRule1(HandleIndex)
                    Call GetPointBP(HandleIndex, 0, Point1)
                    For iSize = 0 To udtRuleTable.SizeCount - 1
                        p1.x = Point1.x + XCoor1(iSize) / udtRuleTable.GradeUnits
                        p1.y = Point1.y + YCoor1(iSize) / udtRuleTable.GradeUnits
                        scolor = udtSizeRange.Colors(iSize)
                        gActiveCAD.SetLayer(-1, Layer)
                        gActiveCAD.SetColor(-1, scolor)
                        Call AddPointBP(p1)
                        gActiveCAD.Last(Last)
                        gActiveCAD.SetCurrentEntity(Last)
                        NewIDFlag = giPieceCounter + 10
                        iNewID = NewIDFlag & (50 + iSize)
                        gActiveCAD.SetXData(Last, 0, iNewID)
                        gActiveCAD.SetXData(Last, 4, 50 + iSize)
                    Next iSize

                ElseIf Kind = eCameoObjects.cpText Then
                    ' Text is not graded: each size gets a copy at the same base point that
                    ' differs only in colour. Its angle, font, height and justification are read
                    ' once and set with handle -1 before the size loop.
                    Call GetPointBP(HandleIndex, 0, Point1)
                    TextAngle = gActiveCAD.GetTextAngle(HandleIndex)
                    TextFont = gActiveCAD.GetTextFont(HandleIndex)
                    TextHeight = gActiveCAD.GetTextHeight(HandleIndex)
                    TextJust = gActiveCAD.GetTextJustification(HandleIndex)
                    TextString = gActiveCAD.GetTextString(HandleIndex)
                    gActiveCAD.SetTextAngle(-1, TextAngle)
                    gActiveCAD.SetTextFont(-1, TextFont)
                    gActiveCAD.SetTextHeight(-1, TextHeight)
                    gActiveCAD.SetTextJustification(-1, TextJust)
                    For iSize = 0 To udtRuleTable.SizeCount - 1
                        p1.x = Point1.x
                        p1.y = Point1.y
                        scolor = udtSizeRange.Colors(iSize)
                        gActiveCAD.SetLayer(-1, Layer)
                        gActiveCAD.SetColor(-1, scolor)
                        Call AddTextBP(p1, TextString)
                        gActiveCAD.Last(Last)
                        gActiveCAD.SetCurrentEntity(Last)
                        NewIDFlag = giPieceCounter + 10
                        iNewID = NewIDFlag & (50 + iSize)
                        gActiveCAD.SetXData(Last, 0, iNewID)
                        gActiveCAD.SetXData(Last, 4, 50 + iSize)
                    Next iSize

                ElseIf Kind = eCameoObjects.cpSymbol Then
                    'get rule number
                    Call GetRule1(HandleIndex)
                    Call GetPointBP(HandleIndex, 0, Point1)

                    For iSize = 0 To udtRuleTable.SizeCount - 1
                        p1.x = Point1.x + XCoor1(iSize) / udtRuleTable.GradeUnits
                        p1.y = Point1.y + YCoor1(iSize) / udtRuleTable.GradeUnits
                        ' Name and angle are re-read from the source entity for each size; the
                        ' angle is applied to the new symbol after it is added, and no size colour
                        ' is set for symbols.
                        SymName = gActiveCAD.GetSymbolName(HandleIndex)
                        SymAngle = gActiveCAD.GetSymAngle(HandleIndex)
                        gActiveCAD.SetLayer(-1, Layer)
                        Call AddSymbolBP(SymName, p1)
                        gActiveCAD.Last(Last)
                        gActiveCAD.SetCurrentEntity(Last)
                        gActiveCAD.SetSymAngle(Last, SymAngle)
                        NewIDFlag = giPieceCounter + 10
                        iNewID = NewIDFlag & (50 + iSize)
                        gActiveCAD.SetXData(Last, 0, iNewID)
                        gActiveCAD.SetXData(Last, 4, 50 + iSize)
                    Next iSize
                End If
            Next ipass
            ' The current layer goes back to 1 after grading, then the view is zoomed to the whole
            ' drawing.
            gActiveCAD.SetLayer(-1, 1)
            gActiveCAD.ZoomAllTool()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Selects every entity whose id in XData slot 0 begins with the two digits giPieceCounter +
    ''' 10, after clearing any earlier selection. Graded copies share that prefix, so they are
    ''' selected too: with a giPieceCounter of 3, ids 13 and 1352 both start with "13" and match.
    ''' </summary>
    Friend Sub SelectPieces()

        Dim HandleIndex As Long
        Dim Index As Integer
        Dim PieceNumber As Integer
        Dim NewIDFlag As Integer

        gActiveCAD.DeSelectAll()
        If gActiveCAD.First(HandleIndex) Then
            Do
                Index = gActiveCAD.GetXData(HandleIndex, 0)
                ' Mid works on the decimal text of the id, taking its first two digits as the
                ' piece prefix.
                PieceNumber = Mid(Index, 1, 2)
                NewIDFlag = giPieceCounter + 10
                If PieceNumber = NewIDFlag Then
                    gActiveCAD.SetSelected(HandleIndex, True)
                End If
            Loop Until Not gActiveCAD.Next(HandleIndex)
        End If

    End Sub
    ''' <summary>
    ''' Draws each rule number as text at the base point it grades, on layer 47, for pieces 0 to
    ''' giPieceCounter - 1. Each piece rescans the whole drawing, so the work grows with pieces
    ''' times entities. Text entities and any other unlisted kind get no label, and layer 47 stays
    ''' current afterwards.
    ''' </summary>
    Friend Sub ShowGradeRules()

        Dim HandleIndex As Long
        Dim bMore As Boolean
        Dim ValueRule1 As Integer
        Dim ValueRule2 As Integer
        Dim ValueRule3 As Integer
        Dim Kind As Long
        Dim Index As Integer
        Dim PieceNumber As Integer
        Dim p1, p2, p3 As Point2d


        Try


            gActiveCAD.SetLayer(-1, 47)

            For PieceNumber = 0 To giPieceCounter - 1
                bMore = gActiveCAD.First(HandleIndex)
                Do While bMore
                    Index = gActiveCAD.GetXData(HandleIndex, 0)
                    ' Keeps the first two digits of the id, which is the piece prefix written as
                    ' the piece number + 10.
                    Index = Mid(Index, 1, 2)
                    ' Graded copies (a size layer in XData slot 4) carry no rule numbers.
                    If Index = PieceNumber + 10 And gActiveCAD.GetXData(HandleIndex, 4) < 50 Then
                        Kind = gActiveCAD.GetKind(HandleIndex)
                        Select Case Kind
                            Case eCameoObjects.cpLine, eCameoObjects.cpCircle
                                Call GetPointBP(HandleIndex, 0, p1)
                                Call GetPointBP(HandleIndex, 1, p2)
                                ValueRule1 = gActiveCAD.GetXData(HandleIndex, 1)
                                ValueRule2 = gActiveCAD.GetXData(HandleIndex, 2)
                                ' Rule numbers are passed as integers and placed as text at their
                                ' base points, in the same slot order that GradeCGRPattern reads
                                ' them.
                                Call AddTextBP(p1, ValueRule1)
                                Call AddTextBP(p2, ValueRule2)
                            Case eCameoObjects.cpArc
                                Call GetPointBP(HandleIndex, 0, p1)
                                Call GetPointBP(HandleIndex, 1, p2)
                                Call GetPointBP(HandleIndex, 2, p3)
                                ValueRule1 = gActiveCAD.GetXData(HandleIndex, 1)
                                ValueRule2 = gActiveCAD.GetXData(HandleIndex, 2)
                                ValueRule3 = gActiveCAD.GetXData(HandleIndex, 3)
                                Call AddTextBP(p1, ValueRule1)
                                Call AddTextBP(p2, ValueRule2)
                                Call AddTextBP(p3, ValueRule3)
                            Case eCameoObjects.cpSymbol, eCameoObjects.cpPoint
                                Call GetPointBP(HandleIndex, 0, p1)
                                ValueRule1 = gActiveCAD.GetXData(HandleIndex, 1)
                                Call AddTextBP(p1, ValueRule1)
                        End Select
                    End If
                    bMore = gActiveCAD.Next(HandleIndex)
                Loop
            Next PieceNumber

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Module
