' Plain stand-in for the CAD engine control (CADEngine.NET.CADControl). This part: SaveLAS and
' LoadLAS in the stand-in's own plain text format, and SaveDXF as a plain ASCII DXF.
'
' .las format, one record a line, fields separated by tabs (text fields escape \ tab CR LF as
' \\ \t \r \n; numbers in invariant culture):
'   CADLAS    1
'   NEXTHANDLE <next handle>
'   LAYER  <index> <display 0/1> <lock 0/1> <name>
'   SYMBOL <name> <do-not-explode 0/1> <entity count>    (followed by that many ENTITY lines)
'   ENTITY <handle> <kind> <layer> <ARGB colour> <line type> <line width> <selected 0/1>
'          <symbol name> <symbol angle> <text> <text height> <text angle> <font> <justification>
'          <xdata 0> ... <xdata 9> <point count> <x> <y> ... <symbol mirrored 0/1>
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace NET

    Partial Public Class CADControl

        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Private Shared Function Esc(ByVal s As String) As String
            Return If(s, "").Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
        End Function

        Private Shared Function Unesc(ByVal s As String) As String
            Dim sb As New StringBuilder()
            Dim i As Integer = 0
            While i < s.Length
                If s(i) = "\"c AndAlso i + 1 < s.Length Then
                    Select Case s(i + 1)
                        Case "t"c : sb.Append(vbTab)
                        Case "r"c : sb.Append(vbCr)
                        Case "n"c : sb.Append(vbLf)
                        Case Else : sb.Append(s(i + 1))
                    End Select
                    i += 2
                Else
                    sb.Append(s(i))
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        Private Shared Function Num(ByVal d As Double) As String
            Return d.ToString("R", Inv)
        End Function

        Private Shared Function Flag(ByVal b As Boolean) As String
            Return If(b, "1", "0")
        End Function

        Private Shared Function EntityLine(ByVal e As CadEntity) As String
            Dim f As New List(Of String) From {
                "ENTITY", e.Handle.ToString(Inv), e.Kind.ToString(Inv), e.Layer.ToString(Inv),
                e.Color.ToArgb().ToString(Inv), e.LineType.ToString(Inv), Num(e.LineWidth), Flag(e.Selected),
                Esc(e.SymbolName), Num(e.SymAngle), Esc(e.Text), Num(e.TextHeight), Num(e.TextAngle),
                Esc(e.TextFont), e.TextJust.ToString(Inv)}
            For i As Integer = 0 To 9
                f.Add(Esc(e.XData(i)))
            Next
            f.Add(e.Points.Count.ToString(Inv))
            For Each p As PtD In e.Points
                f.Add(Num(p.X))
                f.Add(Num(p.Y))
            Next
            f.Add(Flag(e.SymMirror))
            Return String.Join(vbTab, f)
        End Function

        Private Shared Function ParseEntity(ByVal line As String) As CadEntity
            Dim f As String() = line.Split(ControlChars.Tab)
            If f(0) <> "ENTITY" Then Throw New InvalidDataException("ENTITY expected")
            Dim e As New CadEntity With {
                .Handle = Long.Parse(f(1), Inv), .Kind = Integer.Parse(f(2), Inv), .Layer = Integer.Parse(f(3), Inv),
                .Color = Color.FromArgb(Integer.Parse(f(4), Inv)), .LineType = Integer.Parse(f(5), Inv),
                .LineWidth = Double.Parse(f(6), Inv), .Selected = (f(7) = "1"), .SymbolName = Unesc(f(8)),
                .SymAngle = Double.Parse(f(9), Inv), .Text = Unesc(f(10)), .TextHeight = Double.Parse(f(11), Inv),
                .TextAngle = Double.Parse(f(12), Inv), .TextFont = Unesc(f(13)), .TextJust = Integer.Parse(f(14), Inv)}
            For i As Integer = 0 To 9
                e.XData(i) = Unesc(f(15 + i))
            Next
            Dim n As Integer = Integer.Parse(f(25), Inv)
            For i As Integer = 0 To n - 1
                e.Points.Add(New PtD(Double.Parse(f(26 + 2 * i), Inv), Double.Parse(f(27 + 2 * i), Inv)))
            Next
            If f.Length > 26 + 2 * n Then e.SymMirror = (f(26 + 2 * n) = "1")
            Return e
        End Function

        ''' <summary>Writes the drawing (entities, layers, symbol definitions) to a .las file.</summary>
        Public Function SaveLAS(ByVal path As String) As Boolean
            Try
                Dim sb As New StringBuilder()
                sb.Append("CADLAS" & vbTab & "1" & vbLf)
                sb.Append("NEXTHANDLE" & vbTab & mNextHandle.ToString(Inv) & vbLf)
                For Each kv As KeyValuePair(Of Integer, CadLayer) In mLayers
                    sb.Append(String.Join(vbTab, "LAYER", kv.Key.ToString(Inv), Flag(kv.Value.Display), Flag(kv.Value.Locked), Esc(kv.Value.Name)) & vbLf)
                Next
                For Each d As CadSymbolDef In mSymbols
                    sb.Append(String.Join(vbTab, "SYMBOL", Esc(d.Name), Flag(d.DoNotExplode), d.Entities.Count.ToString(Inv)) & vbLf)
                    For Each e As CadEntity In d.Entities
                        sb.Append(EntityLine(e) & vbLf)
                    Next
                Next
                For Each e As CadEntity In mEntities
                    If Not e.Erased Then sb.Append(EntityLine(e) & vbLf)
                Next
                File.WriteAllText(path, sb.ToString(), New UTF8Encoding(False))
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse
                                       TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                Return False
            End Try
        End Function

        ''' <summary>Replaces the drawing with a .las file; False (drawing unchanged) if it cannot be read.</summary>
        Public Function LoadLAS(ByVal path As String) As Boolean
            Dim entities As New List(Of CadEntity)
            Dim layers As New SortedDictionary(Of Integer, CadLayer)
            Dim symbols As New List(Of CadSymbolDef)
            Dim nextHandle As Long = 1
            Try
                If Not File.Exists(path) Then Return False
                Dim lines As String() = File.ReadAllText(path, Encoding.UTF8).Split(ControlChars.Lf)
                If lines.Length = 0 OrElse Not lines(0).StartsWith("CADLAS" & vbTab) Then Return False
                Dim i As Integer = 1
                While i < lines.Length
                    Dim line As String = lines(i)
                    i += 1
                    If line = "" Then Continue While
                    Dim f As String() = line.Split(ControlChars.Tab)
                    Select Case f(0)
                        Case "NEXTHANDLE"
                            nextHandle = Long.Parse(f(1), Inv)
                        Case "LAYER"
                            layers(Integer.Parse(f(1), Inv)) = New CadLayer With {
                                .Display = (f(2) = "1"), .Locked = (f(3) = "1"), .Name = Unesc(f(4))}
                        Case "SYMBOL"
                            Dim d As New CadSymbolDef With {.Name = Unesc(f(1)), .DoNotExplode = (f(2) = "1")}
                            Dim n As Integer = Integer.Parse(f(3), Inv)
                            For k As Integer = 1 To n
                                d.Entities.Add(ParseEntity(lines(i)))
                                i += 1
                            Next
                            symbols.Add(d)
                        Case "ENTITY"
                            Dim e As CadEntity = ParseEntity(line)
                            entities.Add(e)
                            nextHandle = Math.Max(nextHandle, e.Handle + 1)
                        Case Else
                            Return False
                    End Select
                End While
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse
                                       TypeOf ex Is FormatException OrElse TypeOf ex Is IndexOutOfRangeException OrElse
                                       TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException OrElse
                                       TypeOf ex Is OverflowException
                Return False
            End Try
            ClearDrawing()
            mEntities.AddRange(entities)
            For Each kv As KeyValuePair(Of Integer, CadLayer) In layers
                mLayers(kv.Key) = kv.Value
            Next
            mSymbols.AddRange(symbols)
            mNextHandle = nextHandle
            Invalidate()
            Return True
        End Function

        ''' <summary>Writes a plain ASCII DXF: LINE, ARC, CIRCLE, POINT, TEXT; symbols exploded.</summary>
        Public Function SaveDXF(ByVal path As String) As Boolean
            Try
                Dim sb As New StringBuilder()
                Dim pair = Sub(code As Integer, value As String)
                               sb.Append(code.ToString(Inv)).Append(vbCrLf).Append(value).Append(vbCrLf)
                           End Sub
                pair(0, "SECTION")
                pair(2, "ENTITIES")
                For Each ent As CadEntity In mEntities
                    If ent.Erased Then Continue For
                    Dim layerName As String = ent.Layer.ToString(Inv)
                    Dim l As CadLayer = Nothing
                    If mLayers.TryGetValue(ent.Layer, l) AndAlso l.Name <> "" Then layerName = l.Name
                    For Each e As CadEntity In WorldPrimitives(ent, 0)
                        Select Case e.Kind
                            Case 1
                                pair(0, "LINE") : pair(8, layerName)
                                pair(10, Num(e.Points(0).X)) : pair(20, Num(e.Points(0).Y)) : pair(30, "0")
                                pair(11, Num(e.Points(1).X)) : pair(21, Num(e.Points(1).Y)) : pair(31, "0")
                            Case 2
                                pair(0, "POINT") : pair(8, layerName)
                                pair(10, Num(e.Points(0).X)) : pair(20, Num(e.Points(0).Y)) : pair(30, "0")
                            Case 3
                                pair(0, "CIRCLE") : pair(8, layerName)
                                pair(10, Num(e.Points(0).X)) : pair(20, Num(e.Points(0).Y)) : pair(30, "0")
                                pair(40, Num(Dist(e.Points(0), e.Points(1))))
                            Case 8
                                Dim c As PtD, r As Double, a0 As Double, sw As Double
                                If ArcFrom3(e.Points(0), e.Points(1), e.Points(2), c, r, a0, sw) Then
                                    ' DXF arcs run counter-clockwise from angle 50 to angle 51.
                                    Dim startA As Double = If(sw >= 0, a0, a0 + sw)
                                    Dim endA As Double = If(sw >= 0, a0 + sw, a0)
                                    pair(0, "ARC") : pair(8, layerName)
                                    pair(10, Num(c.X)) : pair(20, Num(c.Y)) : pair(30, "0") : pair(40, Num(r))
                                    pair(50, Num(NormAngle(startA) * 180 / Math.PI)) : pair(51, Num(NormAngle(endA) * 180 / Math.PI))
                                Else
                                    pair(0, "LINE") : pair(8, layerName)
                                    pair(10, Num(e.Points(0).X)) : pair(20, Num(e.Points(0).Y)) : pair(30, "0")
                                    pair(11, Num(e.Points(2).X)) : pair(21, Num(e.Points(2).Y)) : pair(31, "0")
                                End If
                            Case 7
                                Dim just As Integer = If(e.TextJust = 67, 1, If(e.TextJust = 82, 2, 0))
                                pair(0, "TEXT") : pair(8, layerName)
                                pair(10, Num(e.Points(0).X)) : pair(20, Num(e.Points(0).Y)) : pair(30, "0")
                                pair(40, Num(If(e.TextHeight > 0, e.TextHeight, 0.25)))
                                pair(1, e.Text.Replace(vbCr, " ").Replace(vbLf, " "))
                                pair(50, Num(e.TextAngle))
                                If just <> 0 Then
                                    pair(72, just.ToString(Inv))
                                    pair(11, Num(e.Points(0).X)) : pair(21, Num(e.Points(0).Y)) : pair(31, "0")
                                End If
                        End Select
                    Next
                Next
                pair(0, "ENDSEC")
                pair(0, "EOF")
                File.WriteAllText(path, sb.ToString(), Encoding.ASCII)
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse
                                       TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                Return False
            End Try
        End Function

    End Class

End Namespace
