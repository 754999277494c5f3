' Plain stand-in for the CAD engine control's entity-kind constants (CADEngine.NET), as returned
' by CADControl.GetKind. "Imports CADEngine.NET" brings them in unqualified.
Namespace NET

    Public Module EntityKinds
        ''' <summary>A bounded line (segment): the stand-in's line entity.</summary>
        Public Const gBoundLine As Integer = 1
        Public Const gPoint As Integer = 2
        Public Const gCircle As Integer = 3
        Public Const gString As Integer = 7
        Public Const gArc As Integer = 8
        Public Const gSymbolInstance As Integer = 14
        ' Kinds the stand-in never creates.
        Public Const gEllipse As Integer = 4
        Public Const gCurve As Integer = 5
        Public Const gInvisibleLine As Integer = 6
    End Module

End Namespace
