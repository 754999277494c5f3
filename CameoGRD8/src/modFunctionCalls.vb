Option Strict Off
Option Explicit On

''' <summary>
''' Drawing helpers on Point2d: they read points from and add entities to gActiveCAD, and work out
''' the plane geometry the grading and notch code needs. Angles passed in are radians (see DEG2RAD)
''' and turn counter-clockwise.
''' </summary>
Module modFunctionCalls

    ''' <summary>
    ''' Reads point iPointIndex of an entity into bpPoint: a line has points 0-1, an arc 0-2 (start,
    ''' a point on the arc, end), a circle 0-1 (centre, a point on the circle), and a point, text or
    ''' symbol has point 0. bpPoint is left as it was when the entity has no such point.
    ''' </summary>
    Friend Function GetPointBP(ByVal lHandle As Long, ByVal iPointIndex As Integer, ByRef bpPoint As Point2d) As Boolean
        Dim dX As Double
        Dim dY As Double
        Try
            If gActiveCAD.GetPoint(lHandle, iPointIndex, dX, dY) Then
                bpPoint.X = dX
                bpPoint.Y = dY
                Return True
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Each Add...BP call draws with the current layer, colour, line type and width of gActiveCAD.
    ''' The new entity becomes the last one, so Last returns it. False when nothing was added.
    ''' </summary>
    Friend Function AddLineBP(ByVal bpP1 As Point2d, ByVal bpP2 As Point2d) As Boolean
        Try
            Return gActiveCAD.AddLine(bpP1.X, bpP1.Y, bpP2.X, bpP2.Y) > 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>The arc from bpP1 through bpP2 to bpP3. Three points on one line add nothing.</summary>
    Friend Function AddArcBP(ByVal bpP1 As Point2d, ByVal bpP2 As Point2d, ByVal bpP3 As Point2d) As Boolean
        Try
            Return gActiveCAD.AddArc3Points(bpP1.X, bpP1.Y, bpP2.X, bpP2.Y, bpP3.X, bpP3.Y) > 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>The circle with centre bpCentre that passes through bpOnCircle.</summary>
    Friend Function AddCircleBP(ByVal bpCentre As Point2d, ByVal bpOnCircle As Point2d) As Boolean
        Try
            Return gActiveCAD.AddCircle(bpCentre.X, bpCentre.Y, bpOnCircle.X, bpOnCircle.Y) > 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    Friend Function AddPointBP(ByVal bpP As Point2d) As Boolean
        Try
            Return gActiveCAD.AddPoint(bpP.X, bpP.Y) > 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Text at bpP with the current text height, angle, font and justification. vText may be a
    ''' string or a number (rule numbers are passed as Integers); a number is written as its digits.
    ''' </summary>
    Friend Function AddTextBP(ByVal bpP As Point2d, ByVal vText As Object) As Boolean
        Dim sText As String
        Try
            If vText Is Nothing Then
                sText = ""
            Else
                sText = CStr(vText)
            End If
            Return gActiveCAD.AddText(bpP.X, bpP.Y, sText) > 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>An instance of the defined symbol sName at bpP. False when no such symbol is defined.</summary>
    Friend Function AddSymbolBP(ByVal sName As String, ByVal bpP As Point2d) As Boolean
        Try
            Return gActiveCAD.AddSymbol(sName, bpP.X, bpP.Y) > 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    Friend Function LINELENGTH(ByVal bpP1 As Point2d, ByVal bpP2 As Point2d) As Double
        Try
            Return Math.Sqrt((bpP2.X - bpP1.X) ^ 2 + (bpP2.Y - bpP1.Y) ^ 2)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Finds the circle through three points: its centre, radius, the angle of bpP1 and the sweep
    ''' from bpP1 through bpP2 to bpP3 (positive counter-clockwise, radians). False when the points
    ''' lie on one line or two of them coincide.
    ''' </summary>
    Private Function ArcThrough(ByVal bpP1 As Point2d, ByVal bpP2 As Point2d, ByVal bpP3 As Point2d,
                                ByRef bpCentre As Point2d, ByRef dRadius As Double,
                                ByRef dStartAngle As Double, ByRef dSweep As Double) As Boolean
        Dim dAX As Double = bpP2.X - bpP1.X
        Dim dAY As Double = bpP2.Y - bpP1.Y
        Dim dBX As Double = bpP3.X - bpP1.X
        Dim dBY As Double = bpP3.Y - bpP1.Y
        Dim dCross As Double = dAX * dBY - dAY * dBX
        Dim dLenA As Double = Math.Sqrt(dAX * dAX + dAY * dAY)
        Dim dLenB As Double = Math.Sqrt(dBX * dBX + dBY * dBY)
        Dim dA2 As Double
        Dim dB2 As Double
        Dim dTo2 As Double
        Dim dTo3 As Double

        If dLenA = 0 Or dLenB = 0 Then Return False
        If Math.Abs(dCross) <= 0.000000001 * dLenA * dLenB Then Return False

        dA2 = dAX * dAX + dAY * dAY
        dB2 = dBX * dBX + dBY * dBY
        bpCentre.X = bpP1.X + (dBY * dA2 - dAY * dB2) / (2 * dCross)
        bpCentre.Y = bpP1.Y + (dAX * dB2 - dBX * dA2) / (2 * dCross)
        dRadius = LINELENGTH(bpCentre, bpP1)

        dStartAngle = Math.Atan2(bpP1.Y - bpCentre.Y, bpP1.X - bpCentre.X)
        dTo2 = NormalAngle(Math.Atan2(bpP2.Y - bpCentre.Y, bpP2.X - bpCentre.X) - dStartAngle)
        dTo3 = NormalAngle(Math.Atan2(bpP3.Y - bpCentre.Y, bpP3.X - bpCentre.X) - dStartAngle)
        ' Going counter-clockwise from the start, the arc passes its middle point before its end;
        ' otherwise it runs clockwise.
        If dTo2 <= dTo3 Then
            dSweep = dTo3
        Else
            dSweep = -(2 * Math.PI - dTo3)
        End If
        Return True
    End Function

    ''' <summary>An angle brought into 0 to 2 pi.</summary>
    Private Function NormalAngle(ByVal dAngle As Double) As Double
        Dim dResult As Double = dAngle Mod (2 * Math.PI)
        If dResult < 0 Then dResult = dResult + 2 * Math.PI
        Return dResult
    End Function

    ''' <summary>
    ''' Length of the arc that starts at bpP1, passes through bpP2 and ends at bpP3. Three points on
    ''' one line (or coinciding) make no arc and give 0, which callers take as "draw a line instead".
    ''' </summary>
    Friend Function LENGTHOFARC(ByVal bpP1 As Point2d, ByVal bpP2 As Point2d, ByVal bpP3 As Point2d) As Double
        Dim bpCentre As Point2d
        Dim dRadius As Double
        Dim dStart As Double
        Dim dSweep As Double
        Try
            If ArcThrough(bpP1, bpP2, bpP3, bpCentre, dRadius, dStart, dSweep) Then
                Return dRadius * Math.Abs(dSweep)
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return 0
    End Function

    Friend Function DEG2RAD(ByVal dDegrees As Double) As Double
        Return dDegrees * Math.PI / 180
    End Function

    ''' <summary>
    ''' The point dDist from bpP1 in the direction from bpP1 to bpP2 turned by dAngle radians
    ''' (counter-clockwise). With dAngle = DEG2RAD(90) it is the point square off the line at bpP1.
    ''' bpP2 may be the same variable as bpResult. When the two points coincide the direction is
    ''' the X axis turned by dAngle.
    ''' </summary>
    Friend Sub LinePt(ByVal bpP1 As Point2d, ByVal bpP2 As Point2d, ByVal dDist As Double, ByVal dAngle As Double, ByRef bpResult As Point2d)
        Dim dLen As Double
        Dim dUX As Double = 1
        Dim dUY As Double = 0
        Try
            dLen = LINELENGTH(bpP1, bpP2)
            If dLen > 0 Then
                dUX = (bpP2.X - bpP1.X) / dLen
                dUY = (bpP2.Y - bpP1.Y) / dLen
            End If
            bpResult.X = bpP1.X + dDist * (dUX * Math.Cos(dAngle) - dUY * Math.Sin(dAngle))
            bpResult.Y = bpP1.Y + dDist * (dUX * Math.Sin(dAngle) + dUY * Math.Cos(dAngle))
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The point dDist from bpFrom toward bpToward (a negative distance goes the other way). When
    ''' the two points coincide the result is bpFrom.
    ''' </summary>
    Friend Sub Locate(ByVal bpFrom As Point2d, ByVal bpToward As Point2d, ByVal dDist As Double, ByRef bpResult As Point2d)
        Dim dLen As Double
        Try
            dLen = LINELENGTH(bpFrom, bpToward)
            If dLen = 0 Then
                bpResult = bpFrom
            Else
                bpResult.X = bpFrom.X + (bpToward.X - bpFrom.X) * dDist / dLen
                bpResult.Y = bpFrom.Y + (bpToward.Y - bpFrom.Y) * dDist / dLen
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The point dDist along the entity lHandle, measured from bpStart (normally one of its ends,
    ''' where the user snapped) toward its other end. On a line past its end the point lies on the
    ''' line extended; on an arc it follows the arc's circle. A circle is walked counter-clockwise
    ''' from bpStart. Other kinds give False and leave bpResult as it was.
    ''' </summary>
    Friend Function LocatePt(ByVal lHandle As Long, ByVal bpStart As Point2d, ByVal dDist As Double, ByRef bpResult As Point2d) As Boolean
        Dim bpA As Point2d
        Dim bpB As Point2d
        Dim bpC As Point2d
        Dim bpCentre As Point2d
        Dim dLen As Double
        Dim dT As Double
        Dim dRadius As Double
        Dim dStart As Double
        Dim dSweep As Double
        Dim dAngle As Double
        Dim dDirection As Double

        Try
            Select Case gActiveCAD.GetKind(lHandle)
                Case eCameoObjects.cpLine
                    GetPointBP(lHandle, 0, bpA)
                    GetPointBP(lHandle, 1, bpB)
                    dLen = LINELENGTH(bpA, bpB)
                    If dLen = 0 Then Return False
                    ' dT is where bpStart falls along the line from bpA; the walk runs toward the
                    ' end that is farther away.
                    dT = ((bpStart.X - bpA.X) * (bpB.X - bpA.X) + (bpStart.Y - bpA.Y) * (bpB.Y - bpA.Y)) / dLen
                    If dT <= dLen / 2 Then
                        dT = dT + dDist
                    Else
                        dT = dT - dDist
                    End If
                    bpResult.X = bpA.X + (bpB.X - bpA.X) * dT / dLen
                    bpResult.Y = bpA.Y + (bpB.Y - bpA.Y) * dT / dLen
                    Return True

                Case eCameoObjects.cpArc
                    GetPointBP(lHandle, 0, bpA)
                    GetPointBP(lHandle, 1, bpB)
                    GetPointBP(lHandle, 2, bpC)
                    If Not ArcThrough(bpA, bpB, bpC, bpCentre, dRadius, dStart, dSweep) Then
                        ' A flat arc is walked like the line from its start to its end.
                        Locate(bpA, bpC, LINELENGTH(bpA, bpStart) + dDist, bpResult)
                        Return True
                    End If
                    ' From the start end the walk follows the arc's sweep; from the far end it runs
                    ' back against it.
                    dDirection = Math.Sign(dSweep)
                    If LINELENGTH(bpStart, bpC) < LINELENGTH(bpStart, bpA) Then dDirection = -dDirection
                    dAngle = Math.Atan2(bpStart.Y - bpCentre.Y, bpStart.X - bpCentre.X) + dDirection * dDist / dRadius
                    bpResult.X = bpCentre.X + dRadius * Math.Cos(dAngle)
                    bpResult.Y = bpCentre.Y + dRadius * Math.Sin(dAngle)
                    Return True

                Case eCameoObjects.cpCircle
                    GetPointBP(lHandle, 0, bpCentre)
                    GetPointBP(lHandle, 1, bpB)
                    dRadius = LINELENGTH(bpCentre, bpB)
                    If dRadius = 0 Then Return False
                    dAngle = Math.Atan2(bpStart.Y - bpCentre.Y, bpStart.X - bpCentre.X) + dDist / dRadius
                    bpResult.X = bpCentre.X + dRadius * Math.Cos(dAngle)
                    bpResult.Y = bpCentre.Y + dRadius * Math.Sin(dAngle)
                    Return True
            End Select

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The corners of the drawing area now shown: upper right into the first argument, lower left
    ''' into the second. After ZoomAllTool or ZoomSelectedTool they are the corners of the extents.
    ''' </summary>
    Friend Sub GetCurrentZoomBP(ByRef bpUpperRight As Point2d, ByRef bpLowerLeft As Point2d)
        Dim dMinX As Double
        Dim dMinY As Double
        Dim dMaxX As Double
        Dim dMaxY As Double
        Try
            If gActiveCAD.GetCurrentZoom(dMinX, dMinY, dMaxX, dMaxY) Then
                bpUpperRight.X = dMaxX
                bpUpperRight.Y = dMaxY
                bpLowerLeft.X = dMinX
                bpLowerLeft.Y = dMinY
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the handles of the selected entities, in drawing order, into glTempHandle and returns
    ''' how many there are. As in GetGradedEntityCounter, the array gets one slot more than the
    ''' count; slots 0 to count - 1 are filled.
    ''' </summary>
    Friend Function GetCGRCounter() As Integer
        Dim iCount As Integer
        Dim i As Integer
        Dim lHandle As Long = -1
        Dim bOk As Boolean

        Try
            iCount = gActiveCAD.GetSelectionCount()
            ReDim glTempHandle(iCount)
            bOk = gActiveCAD.FirstSelected(lHandle)
            Do While bOk And i < iCount
                glTempHandle(i) = lHandle
                i = i + 1
                bOk = gActiveCAD.NextSelected(lHandle)
            Loop
            Return i
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
        Return 0
    End Function

End Module
