Option Strict Off
Option Explicit On

Module modPointGradeTools
    Friend Sub EraseCircle()
    End Sub
    Friend Function CheckForGrainLine(ByRef GrainP0 As Point2d, ByRef GrainP1 As Point2d) As Boolean
    End Function
    Friend Sub RotatePatternPointGrade(ByVal iDirection As Integer, ByVal GradeP0 As Point2d, ByVal GradeP1 As Point2d, ByVal GrainP0 As Point2d, ByVal GrainP1 As Point2d)
    End Sub
End Module
