' Plain stand-in for the CAD engine control (CADEngine.NET.CADControl): the in-memory drawing
' model behind it (entities, layers, symbol definitions) and the plane geometry it needs.
Imports System.Collections.Generic
Imports System.Drawing

Namespace NET

    ''' <summary>A point of the drawing, in drawing units.</summary>
    Friend Structure PtD
        Public X As Double
        Public Y As Double

        Public Sub New(ByVal x As Double, ByVal y As Double)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    ''' <summary>
    ''' One entity of the drawing or of a symbol definition. Kind 1 line (2 points), 2 point (1),
    ''' 3 circle (centre, point on the circle), 7 text (insertion point), 8 arc (start, a point on
    ''' the arc, end), 14 symbol instance (insertion point). Angles are in degrees.
    ''' </summary>
    Friend Class CadEntity
        Public Handle As Long
        Public Kind As Integer
        Public Layer As Integer
        Public Color As Color = Color.Black
        Public LineType As Integer
        Public LineWidth As Double
        Public Points As New List(Of PtD)
        Public Text As String = ""
        Public TextHeight As Double
        Public TextAngle As Double
        Public TextFont As String = ""
        Public TextJust As Integer
        Public XData As String() = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        Public SymbolName As String = ""
        Public SymAngle As Double
        ''' <summary>A symbol instance drawn mirrored: its definition is mirrored about its own X axis
        ''' before it is turned by SymAngle.</summary>
        Public SymMirror As Boolean
        Public Selected As Boolean
        Public Erased As Boolean

        Public Function Clone() As CadEntity
            Dim c As CadEntity = DirectCast(MemberwiseClone(), CadEntity)
            c.Points = New List(Of PtD)(Points)
            c.XData = CType(XData.Clone(), String())
            Return c
        End Function

        ''' <summary>Rotates about the origin by angleDeg, then moves by (dx, dy).</summary>
        Public Sub Transform(ByVal dx As Double, ByVal dy As Double, ByVal angleDeg As Double)
            Dim a As Double = angleDeg * Math.PI / 180.0
            Dim c As Double = Math.Cos(a)
            Dim s As Double = Math.Sin(a)
            For i As Integer = 0 To Points.Count - 1
                Dim p As PtD = Points(i)
                Points(i) = New PtD(p.X * c - p.Y * s + dx, p.X * s + p.Y * c + dy)
            Next
            If angleDeg <> 0 Then
                If Kind = 7 Then TextAngle += angleDeg
                If Kind = 14 Then SymAngle += angleDeg
            End If
        End Sub

        ''' <summary>
        ''' Mirrors about the line through (x1,y1) and (x2,y2). Text stays readable (only its point
        ''' moves); a symbol instance is mirrored through SymMirror and its angle.
        ''' </summary>
        Public Sub Mirror(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            Dim dx As Double = x2 - x1, dy As Double = y2 - y1
            Dim l2 As Double = dx * dx + dy * dy
            If l2 = 0 Then Return
            For i As Integer = 0 To Points.Count - 1
                Dim p As PtD = Points(i)
                Dim t As Double = ((p.X - x1) * dx + (p.Y - y1) * dy) / l2
                Points(i) = New PtD(2 * (x1 + t * dx) - p.X, 2 * (y1 + t * dy) - p.Y)
            Next
            If Kind = 14 Then
                SymAngle = 2 * Math.Atan2(dy, dx) * 180.0 / Math.PI - SymAngle
                SymMirror = Not SymMirror
            End If
        End Sub

        ''' <summary>
        ''' Scales by (sx, sy) about (x, y). Text and symbol instances keep their size; only their
        ''' point moves.
        ''' </summary>
        Public Sub Scale(ByVal x As Double, ByVal y As Double, ByVal sx As Double, ByVal sy As Double)
            For i As Integer = 0 To Points.Count - 1
                Points(i) = New PtD(x + (Points(i).X - x) * sx, y + (Points(i).Y - y) * sy)
            Next
        End Sub
    End Class

    Friend Class CadLayer
        Public Name As String = ""
        Public Display As Boolean = True
        Public Locked As Boolean
    End Class

    ''' <summary>A named symbol: entities placed relative to its reference point (0, 0).</summary>
    Friend Class CadSymbolDef
        Public Name As String = ""
        Public DoNotExplode As Boolean
        Public Entities As New List(Of CadEntity)
    End Class

    Friend Module CadGeometry

        Friend Function Dist(ByVal a As PtD, ByVal b As PtD) As Double
            Return Math.Sqrt((b.X - a.X) ^ 2 + (b.Y - a.Y) ^ 2)
        End Function

        ''' <summary>Angle in [0, 2 pi).</summary>
        Friend Function NormAngle(ByVal a As Double) As Double
            Dim t As Double = a Mod (2 * Math.PI)
            If t < 0 Then t += 2 * Math.PI
            Return t
        End Function

        ''' <summary>
        ''' The circle through three points and the sweep from p0 through p1 to p2 (positive =
        ''' counter-clockwise, radians). False when the points are collinear or coincide.
        ''' </summary>
        Friend Function ArcFrom3(ByVal p0 As PtD, ByVal p1 As PtD, ByVal p2 As PtD, ByRef centre As PtD,
                                 ByRef radius As Double, ByRef startAngle As Double, ByRef sweep As Double) As Boolean
            Dim ax As Double = p1.X - p0.X, ay As Double = p1.Y - p0.Y
            Dim bx As Double = p2.X - p0.X, by As Double = p2.Y - p0.Y
            Dim cross As Double = ax * by - ay * bx
            Dim la As Double = Math.Sqrt(ax * ax + ay * ay)
            Dim lb As Double = Math.Sqrt(bx * bx + by * by)
            If la = 0 OrElse lb = 0 OrElse Math.Abs(cross) <= 0.000000001 * la * lb Then Return False
            Dim d As Double = 2 * cross
            Dim a2 As Double = ax * ax + ay * ay
            Dim b2 As Double = bx * bx + by * by
            centre = New PtD(p0.X + (by * a2 - ay * b2) / d, p0.Y + (ax * b2 - bx * a2) / d)
            radius = Dist(centre, p0)
            startAngle = Math.Atan2(p0.Y - centre.Y, p0.X - centre.X)
            Dim s01 As Double = NormAngle(Math.Atan2(p1.Y - centre.Y, p1.X - centre.X) - startAngle)
            Dim s02 As Double = NormAngle(Math.Atan2(p2.Y - centre.Y, p2.X - centre.X) - startAngle)
            If s01 <= s02 Then
                sweep = s02
            Else
                sweep = -(2 * Math.PI - s02)
            End If
            Return True
        End Function

        ''' <summary>True when angle a lies on the arc that starts at a0 and sweeps by sweep.</summary>
        Friend Function AngleOnArc(ByVal a As Double, ByVal a0 As Double, ByVal sweep As Double) As Boolean
            If sweep >= 0 Then Return NormAngle(a - a0) <= sweep
            Return NormAngle(a0 - a) <= -sweep
        End Function

        Friend Function SegmentDistance(ByVal p As PtD, ByVal a As PtD, ByVal b As PtD) As Double
            Dim dx As Double = b.X - a.X, dy As Double = b.Y - a.Y
            Dim l2 As Double = dx * dx + dy * dy
            If l2 = 0 Then Return Dist(p, a)
            Dim t As Double = ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / l2
            t = Math.Max(0, Math.Min(1, t))
            Return Dist(p, New PtD(a.X + t * dx, a.Y + t * dy))
        End Function

        ''' <summary>Rough text box: 0.6 x height per character, placed by justification
        ''' (76 L, 67 C, 82 R) and turned by the text angle. Returns its four corners.</summary>
        Friend Function TextCorners(ByVal e As CadEntity) As PtD()
            Dim h As Double = If(e.TextHeight > 0, e.TextHeight, 0.25)
            Dim w As Double = 0.6 * h * Math.Max(1, If(e.Text, "").Length)
            Dim x0 As Double = 0
            If e.TextJust = 67 Then x0 = -w / 2
            If e.TextJust = 82 Then x0 = -w
            Dim a As Double = e.TextAngle * Math.PI / 180.0
            Dim c As Double = Math.Cos(a), s As Double = Math.Sin(a)
            Dim ins As PtD = e.Points(0)
            Dim local As PtD() = {New PtD(x0, 0), New PtD(x0 + w, 0), New PtD(x0 + w, h), New PtD(x0, h)}
            Dim result(3) As PtD
            For i As Integer = 0 To 3
                result(i) = New PtD(ins.X + local(i).X * c - local(i).Y * s, ins.Y + local(i).X * s + local(i).Y * c)
            Next
            Return result
        End Function

        ''' <summary>Adds a primitive's (not a symbol's) extents to the box; False if it has none.</summary>
        Friend Function AddPrimitiveExtents(ByVal e As CadEntity, ByRef minP As PtD, ByRef maxP As PtD, ByRef any As Boolean) As Boolean
            Dim pts As New List(Of PtD)
            Select Case e.Kind
                Case 1, 2
                    pts.AddRange(e.Points)
                Case 3
                    Dim r As Double = Dist(e.Points(0), e.Points(1))
                    pts.Add(New PtD(e.Points(0).X - r, e.Points(0).Y - r))
                    pts.Add(New PtD(e.Points(0).X + r, e.Points(0).Y + r))
                Case 8
                    Dim c As PtD, r As Double, a0 As Double, sw As Double
                    pts.Add(e.Points(0))
                    pts.Add(e.Points(2))
                    If ArcFrom3(e.Points(0), e.Points(1), e.Points(2), c, r, a0, sw) Then
                        For k As Integer = 0 To 3
                            Dim a As Double = k * Math.PI / 2
                            If AngleOnArc(a, a0, sw) Then pts.Add(New PtD(c.X + r * Math.Cos(a), c.Y + r * Math.Sin(a)))
                        Next
                    Else
                        pts.Add(e.Points(1))
                    End If
                Case 7
                    pts.AddRange(TextCorners(e))
                Case Else
                    Return False
            End Select
            For Each p As PtD In pts
                If Not any Then
                    minP = p
                    maxP = p
                    any = True
                Else
                    minP = New PtD(Math.Min(minP.X, p.X), Math.Min(minP.Y, p.Y))
                    maxP = New PtD(Math.Max(maxP.X, p.X), Math.Max(maxP.Y, p.Y))
                End If
            Next
            Return True
        End Function

        ''' <summary>Distance from p to a primitive (not a symbol).</summary>
        Friend Function PrimitiveDistance(ByVal e As CadEntity, ByVal p As PtD) As Double
            Select Case e.Kind
                Case 1
                    Return SegmentDistance(p, e.Points(0), e.Points(1))
                Case 2
                    Return Dist(p, e.Points(0))
                Case 3
                    Return Math.Abs(Dist(p, e.Points(0)) - Dist(e.Points(0), e.Points(1)))
                Case 8
                    Dim c As PtD, r As Double, a0 As Double, sw As Double
                    If Not ArcFrom3(e.Points(0), e.Points(1), e.Points(2), c, r, a0, sw) Then
                        Return SegmentDistance(p, e.Points(0), e.Points(2))
                    End If
                    If AngleOnArc(Math.Atan2(p.Y - c.Y, p.X - c.X), a0, sw) Then Return Math.Abs(Dist(p, c) - r)
                    Return Math.Min(Dist(p, e.Points(0)), Dist(p, e.Points(2)))
                Case 7
                    Dim minP As PtD, maxP As PtD, any As Boolean
                    AddPrimitiveExtents(e, minP, maxP, any)
                    Dim dx As Double = Math.Max(0, Math.Max(minP.X - p.X, p.X - maxP.X))
                    Dim dy As Double = Math.Max(0, Math.Max(minP.Y - p.Y, p.Y - maxP.Y))
                    Return Math.Sqrt(dx * dx + dy * dy)
            End Select
            Return Double.MaxValue
        End Function

    End Module

End Namespace
