Option Strict Off
Option Explicit On

''' <summary>
''' Tools of the point grade screen: the marker circle of the point being graded, the grainline of
''' the selected piece, and the turn of a piece so its grainline follows the grade reference line.
''' </summary>
Module modPointGradeTools

    ''' <summary>
    ''' Erases the red marker circle on layer 45. Like ErasePoints it leaves nothing selected.
    ''' </summary>
    Friend Sub EraseCircle()
        Dim bResults As Boolean
        Try
            If gActiveCAD.GetLayerHasData(45) = True Then
                gActiveCAD.ClearSelectionFilter()
                bResults = gActiveCAD.DeSelectAll()
                gActiveCAD.SetSelectionFilter(DrawingItemKind.Circle, 45, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bResults = gActiveCAD.SelectAll()
                If gActiveCAD.IsAnythingSelected Then
                    gActiveCAD.EraseTool()
                End If
                bResults = gActiveCAD.DeSelectAll()
                gActiveCAD.ClearSelectionFilter()
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the grainline (a line on the grainline layer) among the selected entities and returns
    ''' its two points. False when the selection holds none.
    ''' </summary>
    Friend Function CheckForGrainLine(ByRef GrainP0 As Point2d, ByRef GrainP1 As Point2d) As Boolean
        Dim lHandle As Long = -1
        Dim bMore As Boolean
        Try
            bMore = gActiveCAD.FirstSelected(lHandle)
            Do While bMore
                If gActiveCAD.GetKind(lHandle) = DrawingItemKind.Line And gActiveCAD.GetLayer(lHandle) = eCameoObjectLayers.grainline Then
                    GetPointBP(lHandle, 0, GrainP0)
                    GetPointBP(lHandle, 1, GrainP1)
                    Return True
                End If
                bMore = gActiveCAD.NextSelected(lHandle)
            Loop
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Turns the selection about GrainP0 until the grainline lies along the grade reference line.
    ''' iDirection is the Tag of the option chosen: 0 counter-clockwise, 1 clockwise; either way the
    ''' turn is less than half a turn, since a line lies along another whichever way it points.
    ''' </summary>
    Friend Sub RotatePatternPointGrade(ByVal iDirection As Integer, ByVal GradeP0 As Point2d, ByVal GradeP1 As Point2d, ByVal GrainP0 As Point2d, ByVal GrainP1 As Point2d)
        Dim dAngle As Double
        Try
            dAngle = Math.Atan2(GradeP1.Y - GradeP0.Y, GradeP1.X - GradeP0.X) - Math.Atan2(GrainP1.Y - GrainP0.Y, GrainP1.X - GrainP0.X)
            dAngle = dAngle Mod Math.PI
            If dAngle < 0 Then dAngle = dAngle + Math.PI
            If iDirection = 1 And dAngle > 0 Then dAngle = dAngle - Math.PI

            gActiveCAD.RotateSelected(GrainP0.X, GrainP0.Y, dAngle * 180 / Math.PI)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
