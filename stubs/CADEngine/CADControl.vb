' Plain stand-in for the CAD engine control (CADEngine.NET.CADControl). It keeps the drawing in
' memory so the program's code runs and computes real results; no real CAD behaviour beyond what
' the program's callers need is rebuilt. This part: the drawing data, entity access, selection,
' symbols and the commands that act at once.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Linq

Namespace NET

    Partial Public Class CADControl
        Inherits System.Windows.Forms.UserControl

        ' Tool ids reported by GetCurrentToolId for the engine's own interactive tools.
        Private Const ToolArc As Integer = 2004
        Private Const ToolAutoPan As Integer = 2010
        Private Const ToolBreakEntity As Integer = 2020
        Private Const ToolErase As Integer = 2070
        Private Const ToolExplode As Integer = 2080
        Private Const ToolTrim As Integer = 2110
        Private Const ToolLine As Integer = 2120
        Private Const ToolMovePoint As Integer = 2135
        Private Const ToolRotate As Integer = 2185
        Private Const ToolZoomWindow As Integer = 2273

        Private ReadOnly mEntities As New List(Of CadEntity)
        Private ReadOnly mLayers As New SortedDictionary(Of Integer, CadLayer)
        Private ReadOnly mSymbols As New List(Of CadSymbolDef)
        Private mNextHandle As Long = 1

        ' Settings that new entities take (the -1 "handle" of the Set... calls).
        Private mCurLayer As Integer
        Private mCurColor As Color = Color.Black
        Private mCurLineType As Integer
        Private mCurLineWidth As Double = 1
        Private mCurTextHeight As Double = 0.25
        Private mCurTextAngle As Double
        Private mCurTextFont As String = "Arial"
        Private mCurTextJust As Integer = 76

        Private mCurrentHandle As Long
        Private mWalkIndex As Integer = -1
        Private mSelWalkIndex As Integer = -1
        Private mDefWalkIndex As Integer = -1

        ' Selection filter: -1 = any. Colour is compared as R + G*256 + B*65536.
        Private mFilterKind As Integer = -1
        Private mFilterLayer As Integer = -1
        Private mFilterColor As Integer = -1
        Private mFilterLineType As Integer = -1
        Private mFilterLineWidth As Integer = -1
        Private mFilterActive As Boolean

        Private mToolId As Integer
        Private mUserTool As Integer
        Private mCommandLine As String = ""
        Private mInOperation As Boolean
        Private mConstructionPoints As Boolean
        Private mHandlePoints As Boolean
        Private mPreviewMode As Boolean
        Private mAutoFocus As Boolean
        Private mInterceptCommand As Boolean
        Private mShowScrollBars As Boolean
        Private mUseToolDialogs As Boolean = True
        Private mAddToSelection As Boolean
        Private mIgnoreMouse As Integer
        Private mBitmapPixelsPerInch As Integer = 96
        Private mDirectDistance As Double

        Public Event DeSelectAllEvent()
        Public Event DeleteKey()
        Public Event DirectDistance(ByVal distance As Double)
        Public Event EnterKey()
        Public Event EscapeKey()
        Public Event NewCommand(ByVal commandId As Long)
        Public Event NewCommandLine()
        Public Event NewMessage()
        Public Event SelectObjectEvent()
        Public Event SpaceBar()
        Public Event ToolComplete(ByVal toolId As Long)
        Public Event UserToolLButtonDown(ByVal x As Double, ByVal y As Double)

        Public Sub New()
            SetStyle(System.Windows.Forms.ControlStyles.Selectable, True)
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
            TabStop = True
        End Sub

#Region "Lookup helpers"

        Private Function Find(ByVal handle As Long) As CadEntity
            If handle <= 0 Then Return Nothing
            For Each e As CadEntity In mEntities
                If e.Handle = handle AndAlso Not e.Erased Then Return e
            Next
            Return Nothing
        End Function

        Private Function FindDef(ByVal name As String) As CadSymbolDef
            If name Is Nothing Then Return Nothing
            For Each d As CadSymbolDef In mSymbols
                If String.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase) Then Return d
            Next
            Return Nothing
        End Function

        Private Function Layer(ByVal index As Integer) As CadLayer
            Dim l As CadLayer = Nothing
            If Not mLayers.TryGetValue(index, l) Then
                l = New CadLayer()
                mLayers(index) = l
            End If
            Return l
        End Function

        Private Function LayerShown(ByVal index As Integer) As Boolean
            Dim l As CadLayer = Nothing
            Return Not mLayers.TryGetValue(index, l) OrElse l.Display
        End Function

        Private Function LayerLocked(ByVal index As Integer) As Boolean
            Dim l As CadLayer = Nothing
            Return mLayers.TryGetValue(index, l) AndAlso l.Locked
        End Function

        Private Function Selected() As List(Of CadEntity)
            Return mEntities.Where(Function(e) e.Selected AndAlso Not e.Erased).ToList()
        End Function

        Private Shared Function ColorKey(ByVal c As Color) As Integer
            Return c.R + c.G * 256 + c.B * 65536
        End Function

        ''' <summary>Whether user selection (SelectAll, picking) may take the entity.</summary>
        Private Function Selectable(ByVal e As CadEntity) As Boolean
            If e.Erased OrElse Not LayerShown(e.Layer) OrElse LayerLocked(e.Layer) Then Return False
            If Not mFilterActive Then Return True
            If mFilterKind <> -1 AndAlso e.Kind <> mFilterKind Then Return False
            If mFilterLayer <> -1 AndAlso e.Layer <> mFilterLayer Then Return False
            If mFilterColor <> -1 AndAlso ColorKey(e.Color) <> mFilterColor Then Return False
            If mFilterLineType <> -1 AndAlso e.LineType <> mFilterLineType Then Return False
            If mFilterLineWidth <> -1 AndAlso CInt(e.LineWidth) <> mFilterLineWidth Then Return False
            Return True
        End Function

        ''' <summary>
        ''' The entity in drawing coordinates as primitives (lines, points, circles, text, arcs): a
        ''' symbol instance is replaced by its definition's entities, placed and turned.
        ''' </summary>
        Private Function WorldPrimitives(ByVal e As CadEntity, ByVal depth As Integer) As List(Of CadEntity)
            Dim result As New List(Of CadEntity)
            If e.Kind <> 14 Then
                result.Add(e)
                Return result
            End If
            Dim d As CadSymbolDef = FindDef(e.SymbolName)
            If d Is Nothing OrElse depth > 16 Then Return result
            For Each child As CadEntity In d.Entities
                result.AddRange(WorldPrimitives(Placed(child, e), depth + 1))
            Next
            Return result
        End Function

        ''' <summary>A copy of a definition's entity placed by a symbol instance.</summary>
        Private Shared Function Placed(ByVal child As CadEntity, ByVal inst As CadEntity) As CadEntity
            Dim c As CadEntity = child.Clone()
            If inst.SymMirror Then c.Mirror(0, 0, 1, 0)
            c.Transform(inst.Points(0).X, inst.Points(0).Y, inst.SymAngle)
            Return c
        End Function

        Private Function Extents(ByVal list As IEnumerable(Of CadEntity), ByRef minP As PtD, ByRef maxP As PtD) As Boolean
            Dim any As Boolean = False
            For Each e As CadEntity In list
                Dim prims As List(Of CadEntity) = WorldPrimitives(e, 0)
                For Each p As CadEntity In prims
                    AddPrimitiveExtents(p, minP, maxP, any)
                Next
                ' A symbol with nothing in it has the extent of its insertion point.
                If e.Kind = 14 AndAlso prims.Count = 0 Then
                    Dim pt As New CadEntity With {.Kind = 2}
                    pt.Points.Add(e.Points(0))
                    AddPrimitiveExtents(pt, minP, maxP, any)
                End If
            Next
            Return any
        End Function

        Private Function NewEntity(ByVal kind As Integer) As CadEntity
            Dim e As New CadEntity With {
                .Handle = mNextHandle, .Kind = kind, .Layer = mCurLayer, .Color = mCurColor,
                .LineType = mCurLineType, .LineWidth = mCurLineWidth}
            mNextHandle += 1
            Return e
        End Function

        Private Function Append(ByVal e As CadEntity) As Long
            mEntities.Add(e)
            mCurrentHandle = e.Handle
            Invalidate()
            Return e.Handle
        End Function

#End Region

#Region "Adding entities"

        ''' <summary>Adds a line with the current settings; returns its handle (it becomes current).</summary>
        Public Function AddLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Long
            Dim e As CadEntity = NewEntity(1)
            e.Points.Add(New PtD(x1, y1))
            e.Points.Add(New PtD(x2, y2))
            Return Append(e)
        End Function

        ''' <summary>Adds the arc from (x1,y1) through (x2,y2) to (x3,y3); 0 when the points are collinear.</summary>
        Public Function AddArc3Points(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                      ByVal x3 As Double, ByVal y3 As Double) As Long
            Dim c As PtD, r As Double, a0 As Double, sw As Double
            If Not ArcFrom3(New PtD(x1, y1), New PtD(x2, y2), New PtD(x3, y3), c, r, a0, sw) Then Return 0
            Dim e As CadEntity = NewEntity(8)
            e.Points.Add(New PtD(x1, y1))
            e.Points.Add(New PtD(x2, y2))
            e.Points.Add(New PtD(x3, y3))
            Return Append(e)
        End Function

        ''' <summary>Adds the circle with centre (cx,cy) through (px,py); 0 when the radius is 0.</summary>
        Public Function AddCircle(ByVal cx As Double, ByVal cy As Double, ByVal px As Double, ByVal py As Double) As Long
            If cx = px AndAlso cy = py Then Return 0
            Dim e As CadEntity = NewEntity(3)
            e.Points.Add(New PtD(cx, cy))
            e.Points.Add(New PtD(px, py))
            Return Append(e)
        End Function

        Public Function AddPoint(ByVal x As Double, ByVal y As Double) As Long
            Dim e As CadEntity = NewEntity(2)
            e.Points.Add(New PtD(x, y))
            Return Append(e)
        End Function

        ''' <summary>Adds text at (x,y) with the current text height, angle, font and justification.</summary>
        Public Function AddText(ByVal x As Double, ByVal y As Double, ByVal text As String) As Long
            Dim e As CadEntity = NewEntity(7)
            e.Points.Add(New PtD(x, y))
            e.Text = If(text, "")
            e.TextHeight = mCurTextHeight
            e.TextAngle = mCurTextAngle
            e.TextFont = mCurTextFont
            e.TextJust = mCurTextJust
            Return Append(e)
        End Function

        ''' <summary>Inserts an instance of a defined symbol at (x,y); 0 when no such definition exists.</summary>
        Public Function AddSymbol(ByVal name As String, ByVal x As Double, ByVal y As Double) As Long
            Dim d As CadSymbolDef = FindDef(name)
            If d Is Nothing Then Return 0
            Dim e As CadEntity = NewEntity(14)
            e.SymbolName = d.Name
            e.Points.Add(New PtD(x, y))
            Return Append(e)
        End Function

        ''' <summary>The stand-in keeps no bitmap entities, so nothing is inserted.</summary>
        Public Function AddBitmapEntity(ByVal path As String) As Boolean
            Return False
        End Function

        Public Sub SetBitmapPixelsPerInch(ByVal pixels As Integer)
            mBitmapPixelsPerInch = pixels
        End Sub

#End Region

#Region "Walking the drawing"

        Private Function WalkFrom(ByVal start As Integer, ByVal selectedOnly As Boolean, ByRef index As Integer, ByRef handle As Long) As Boolean
            For i As Integer = Math.Max(0, start) To mEntities.Count - 1
                Dim e As CadEntity = mEntities(i)
                If Not e.Erased AndAlso (Not selectedOnly OrElse e.Selected) Then
                    index = i
                    handle = e.Handle
                    mCurrentHandle = e.Handle
                    Return True
                End If
            Next
            index = mEntities.Count
            Return False
        End Function

        ''' <summary>First entity of the drawing; its handle is written back.</summary>
        Public Function First(ByRef handle As Long) As Boolean
            Return WalkFrom(0, False, mWalkIndex, handle)
        End Function

        ''' <summary>Next entity after the one First/Next last returned (the argument is only written).</summary>
        Public Function [Next](ByRef handle As Long) As Boolean
            Return WalkFrom(mWalkIndex + 1, False, mWalkIndex, handle)
        End Function

        Public Function Last(ByRef handle As Long) As Boolean
            For i As Integer = mEntities.Count - 1 To 0 Step -1
                If Not mEntities(i).Erased Then
                    handle = mEntities(i).Handle
                    mCurrentHandle = handle
                    Return True
                End If
            Next
            Return False
        End Function

        Public Function FirstSelected(ByRef handle As Long) As Boolean
            Return WalkFrom(0, True, mSelWalkIndex, handle)
        End Function

        Public Function NextSelected(ByRef handle As Long) As Boolean
            Return WalkFrom(mSelWalkIndex + 1, True, mSelWalkIndex, handle)
        End Function

        Public Sub SetCurrentEntity(ByVal handle As Long)
            If Find(handle) IsNot Nothing Then mCurrentHandle = handle
        End Sub

        Public Function GetCurrentEntity(ByRef handle As Long) As Boolean
            If Find(mCurrentHandle) Is Nothing Then Return False
            handle = mCurrentHandle
            Return True
        End Function

#End Region

#Region "Entity properties"

        Public Function GetKind(ByVal handle As Long) As Integer
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, 0, e.Kind)
        End Function

        Public Function GetLayer(ByVal handle As Long) As Integer
            If handle = -1 Then Return mCurLayer
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, 0, e.Layer)
        End Function

        Public Function GetLayerIndex(ByVal handle As Long) As Integer
            Return GetLayer(handle)
        End Function

        ''' <summary>Point #index of the entity (see CadEntity for the points of each kind).</summary>
        Public Function GetPoint(ByVal handle As Long, ByVal index As Integer, ByRef x As Double, ByRef y As Double) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing OrElse index < 0 OrElse index >= e.Points.Count Then Return False
            x = e.Points(index).X
            y = e.Points(index).Y
            Return True
        End Function

        ''' <summary>Length of a line, arc or circle (circumference).</summary>
        Public Function EntityLength(ByVal handle As Long, ByRef length As Double) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            Select Case e.Kind
                Case 1
                    length = Dist(e.Points(0), e.Points(1))
                Case 3
                    length = 2 * Math.PI * Dist(e.Points(0), e.Points(1))
                Case 8
                    Dim c As PtD, r As Double, a0 As Double, sw As Double
                    If ArcFrom3(e.Points(0), e.Points(1), e.Points(2), c, r, a0, sw) Then
                        length = r * Math.Abs(sw)
                    Else
                        length = Dist(e.Points(0), e.Points(2))
                    End If
                Case Else
                    length = 0
                    Return False
            End Select
            Return True
        End Function

        Public Function GetEntityExtents(ByVal handle As Long, ByRef minX As Double, ByRef minY As Double,
                                         ByRef maxX As Double, ByRef maxY As Double) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            Dim minP As PtD, maxP As PtD
            If Not Extents({e}, minP, maxP) Then Return False
            minX = minP.X : minY = minP.Y : maxX = maxP.X : maxY = maxP.Y
            Return True
        End Function

        ''' <summary>XData slot 0-9 as text; an empty slot reads "0".</summary>
        Public Function GetXData(ByVal handle As Long, ByVal index As Integer) As String
            Dim e As CadEntity = Find(handle)
            If e Is Nothing OrElse index < 0 OrElse index > 9 Then Return "0"
            Return If(e.XData(index) = "", "0", e.XData(index))
        End Function

        Public Function SetXData(ByVal handle As Long, ByVal index As Integer, ByVal value As Object) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing OrElse index < 0 OrElse index > 9 Then Return False
            e.XData(index) = If(value Is Nothing, "", CStr(value))
            Return True
        End Function

        ' The Set... calls below take a handle, or -1 for the settings that new entities get.

        Public Function SetLayer(ByVal handle As Long, ByVal layerIndex As Integer) As Boolean
            Layer(layerIndex)
            If handle = -1 Then
                mCurLayer = layerIndex
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.Layer = layerIndex
            Return True
        End Function

        Public Function SetColor(ByVal handle As Long, ByVal value As Color) As Boolean
            If handle = -1 Then
                mCurColor = value
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.Color = value
            Return True
        End Function

        Public Function SetLineType(ByVal handle As Long, ByVal lineType As Integer) As Boolean
            If handle = -1 Then
                mCurLineType = lineType
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.LineType = lineType
            Return True
        End Function

        Public Function SetLineWidth(ByVal handle As Long, ByVal width As Double) As Boolean
            If handle = -1 Then
                mCurLineWidth = width
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.LineWidth = width
            Return True
        End Function

        Public Function GetTextAngle(ByVal handle As Long) As Double
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, mCurTextAngle, e.TextAngle)
        End Function

        Public Function GetTextFont(ByVal handle As Long) As String
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, mCurTextFont, e.TextFont)
        End Function

        Public Function GetTextHeight(ByVal handle As Long) As Double
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, mCurTextHeight, e.TextHeight)
        End Function

        ''' <summary>Justification as a character code: 76 left, 67 centre, 82 right.</summary>
        Public Function GetTextJustification(ByVal handle As Long) As Integer
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, mCurTextJust, e.TextJust)
        End Function

        Public Function GetTextString(ByVal handle As Long) As String
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, "", e.Text)
        End Function

        Public Function SetTextString(ByVal handle As Long, ByVal text As String) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing OrElse e.Kind <> 7 Then Return False
            e.Text = If(text, "")
            Invalidate()
            Return True
        End Function

        Public Function SetTextAngle(ByVal handle As Long, ByVal angle As Double) As Boolean
            If handle = -1 Then
                mCurTextAngle = angle
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.TextAngle = angle
            Return True
        End Function

        Public Function SetTextFont(ByVal handle As Long, ByVal fontName As String) As Boolean
            If handle = -1 Then
                mCurTextFont = If(fontName, "")
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.TextFont = If(fontName, "")
            Return True
        End Function

        Public Function SetTextHeight(ByVal handle As Long, ByVal height As Double) As Boolean
            If handle = -1 Then
                mCurTextHeight = height
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.TextHeight = height
            Return True
        End Function

        Public Function SetTextJustification(ByVal handle As Long, ByVal justification As Integer) As Boolean
            If handle = -1 Then
                mCurTextJust = justification
                Return True
            End If
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.TextJust = justification
            Return True
        End Function

        Public Function GetSymbolName(ByVal handle As Long) As String
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing OrElse e.Kind <> 14, "", e.SymbolName)
        End Function

        ''' <summary>Rotation of a symbol instance in degrees.</summary>
        Public Function GetSymAngle(ByVal handle As Long) As Double
            Dim e As CadEntity = Find(handle)
            Return If(e Is Nothing, 0, e.SymAngle)
        End Function

        Public Function SetSymAngle(ByVal handle As Long, ByVal angle As Double) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing OrElse e.Kind <> 14 Then Return False
            e.SymAngle = angle
            Return True
        End Function

#End Region

#Region "Layers"

        Public Function SetLayerName(ByVal index As Integer, ByVal name As String) As Boolean
            Layer(index).Name = If(name, "")
            Return True
        End Function

        Public Sub SetLayerDisplay(ByVal index As Integer, ByVal display As Boolean)
            Layer(index).Display = display
            Invalidate()
        End Sub

        Public Function GetLayerDisplay(ByVal index As Integer) As Boolean
            Return LayerShown(index)
        End Function

        Public Sub SetLayerLock(ByVal index As Integer, ByVal locked As Boolean)
            Layer(index).Locked = locked
        End Sub

        Public Function GetLayerHasData(ByVal index As Integer) As Boolean
            Return mEntities.Any(Function(e) Not e.Erased AndAlso e.Layer = index)
        End Function

#End Region

#Region "Selection"

        Public Function SetSelected(ByVal handle As Long, ByVal value As Boolean) As Boolean
            Dim e As CadEntity = Find(handle)
            If e Is Nothing Then Return False
            e.Selected = value
            Invalidate()
            Return True
        End Function

        ''' <summary>Selects every entity on a shown, unlocked layer that passes the active filter.</summary>
        Public Function SelectAll() As Boolean
            Dim any As Boolean = False
            For Each e As CadEntity In mEntities
                If Selectable(e) Then
                    e.Selected = True
                    any = True
                End If
            Next
            Invalidate()
            Return any
        End Function

        Public Function DeSelectAll() As Boolean
            For Each e As CadEntity In mEntities
                e.Selected = False
            Next
            Invalidate()
            Return True
        End Function

        Public Function IsAnythingSelected() As Boolean
            Return mEntities.Any(Function(e) e.Selected AndAlso Not e.Erased)
        End Function

        Public Function GetSelectionCount() As Integer
            Return Selected().Count
        End Function

        ''' <summary>Adds the instances of the named symbol to the selection; returns how many.</summary>
        Public Function SelectSymbolsByName(ByVal name As String) As Integer
            Dim n As Integer = 0
            For Each e As CadEntity In mEntities
                If Not e.Erased AndAlso e.Kind = 14 AndAlso String.Equals(e.SymbolName, name, StringComparison.OrdinalIgnoreCase) Then
                    e.Selected = True
                    n += 1
                End If
            Next
            Invalidate()
            Return n
        End Function

        ''' <summary>Filter for SelectAll and picking: -1 = any; colour as R + G*256 + B*65536.</summary>
        Public Sub SetSelectionFilter(ByVal kind As Integer, ByVal layerIndex As Integer, ByVal color As Integer,
                                      ByVal lineType As Integer, ByVal lineWidth As Integer)
            mFilterKind = kind
            mFilterLayer = layerIndex
            mFilterColor = color
            mFilterLineType = lineType
            mFilterLineWidth = lineWidth
        End Sub

        Public Sub SetSelectionFilterActive(ByVal active As Boolean)
            mFilterActive = active
        End Sub

        Public Sub ClearSelectionFilter()
            SetSelectionFilter(-1, -1, -1, -1, -1)
            mFilterActive = False
        End Sub

        Public Sub SetAddToSelection(ByVal add As Boolean)
            mAddToSelection = add
        End Sub

        ''' <summary>
        ''' Handles of the selected entities ordered by XData slot 0 (the piece code), then layer,
        ''' then kind; count is written back.
        ''' </summary>
        Public Function SortSelected(ByRef count As Long) As ArrayList
            Dim sorted As List(Of CadEntity) = Selected().
                OrderBy(Function(e) Microsoft.VisualBasic.Val(e.XData(0))).
                ThenBy(Function(e) e.Layer).ThenBy(Function(e) e.Kind).ToList()
            Dim result As New ArrayList()
            For Each e As CadEntity In sorted
                result.Add(e.Handle)
            Next
            count = result.Count
            Return result
        End Function

        Public Sub MoveSelected(ByVal fromX As Double, ByVal fromY As Double, ByVal toX As Double, ByVal toY As Double)
            For Each e As CadEntity In Selected()
                e.Transform(toX - fromX, toY - fromY, 0)
            Next
            Invalidate()
        End Sub

        ''' <summary>
        ''' Adds a copy of each selected entity moved by (dx, dy), with its XData; the copies become
        ''' the selection. Returns how many were copied.
        ''' </summary>
        Public Function CopySelected(ByVal dx As Double, ByVal dy As Double) As Integer
            Dim list As List(Of CadEntity) = Selected()
            For Each e As CadEntity In list
                Dim c As CadEntity = e.Clone()
                c.Handle = mNextHandle
                mNextHandle += 1
                c.Transform(dx, dy, 0)
                e.Selected = False
                Append(c)
            Next
            Return list.Count
        End Function

        ''' <summary>Mirrors the selected entities about the line through (x1,y1) and (x2,y2).</summary>
        Public Sub MirrorSelected(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            For Each e As CadEntity In Selected()
                e.Mirror(x1, y1, x2, y2)
            Next
            Invalidate()
        End Sub

        ''' <summary>Scales the selected entities by (sx, sy) about (x, y).</summary>
        Public Sub ScaleSelected(ByVal x As Double, ByVal y As Double, ByVal sx As Double, ByVal sy As Double)
            For Each e As CadEntity In Selected()
                e.Scale(x, y, sx, sy)
            Next
            Invalidate()
        End Sub

        ''' <summary>Turns the selected entities by angleDeg (counter-clockwise) about (x, y).</summary>
        Public Sub RotateSelected(ByVal x As Double, ByVal y As Double, ByVal angleDeg As Double)
            Dim a As Double = angleDeg * Math.PI / 180.0
            Dim dx As Double = x - (x * Math.Cos(a) - y * Math.Sin(a))
            Dim dy As Double = y - (x * Math.Sin(a) + y * Math.Cos(a))
            For Each e As CadEntity In Selected()
                e.Transform(dx, dy, angleDeg)
            Next
            Invalidate()
        End Sub

        ''' <summary>Marks the selected entities erased (PurgeErased removes them).</summary>
        Public Function EraseSelected() As Boolean
            Dim list As List(Of CadEntity) = Selected()
            For Each e As CadEntity In list
                e.Erased = True
                e.Selected = False
            Next
            Invalidate()
            Return list.Count > 0
        End Function

        Public Sub PurgeErased()
            mEntities.RemoveAll(Function(e) e.Erased)
            If mWalkIndex >= mEntities.Count Then mWalkIndex = mEntities.Count - 1
            If mSelWalkIndex >= mEntities.Count Then mSelWalkIndex = mEntities.Count - 1
        End Sub

        ''' <summary>Removes every entity and symbol definition and resets the layers.</summary>
        Public Sub ClearDrawing()
            mEntities.Clear()
            mSymbols.Clear()
            mLayers.Clear()
            mCurrentHandle = 0
            mWalkIndex = -1
            mSelWalkIndex = -1
            mDefWalkIndex = -1
            Invalidate()
        End Sub

#End Region

#Region "Symbols"

        Public Function SymbolCreateAutoRefPoint(ByVal name As String) As Boolean
            Dim minP As PtD, maxP As PtD
            If Not Extents(Selected(), minP, maxP) Then Return False
            Return SymbolCreate(name, minP.X, minP.Y)
        End Function

        ''' <summary>
        ''' The selected entities become the definition of a new symbol (relative to the reference
        ''' point) and are replaced by one instance of it at that point, on the current layer. The
        ''' instance is the last entity and the current one. False when nothing is selected or the
        ''' name is taken by a definition still in use.
        ''' </summary>
        Public Function SymbolCreate(ByVal name As String, ByVal refX As Double, ByVal refY As Double) As Boolean
            Dim list As List(Of CadEntity) = Selected()
            If list.Count = 0 OrElse String.IsNullOrEmpty(name) Then Return False
            Dim existing As CadSymbolDef = FindDef(name)
            If existing IsNot Nothing Then
                If UsedSymbolNames().Contains(existing.Name) Then Return False
                mSymbols.Remove(existing)
            End If
            Dim d As New CadSymbolDef With {.Name = name}
            For Each e As CadEntity In list
                Dim c As CadEntity = e.Clone()
                c.Handle = 0
                c.Selected = False
                c.Transform(-refX, -refY, 0)
                d.Entities.Add(c)
                mEntities.Remove(e)
            Next
            mSymbols.Add(d)
            Dim inst As CadEntity = NewEntity(14)
            inst.SymbolName = name
            inst.Points.Add(New PtD(refX, refY))
            Append(inst)
            Return True
        End Function

        Public Sub SetDoNotExplodeDef(ByVal name As String, ByVal doNotExplode As Boolean)
            Dim d As CadSymbolDef = FindDef(name)
            If d IsNot Nothing Then d.DoNotExplode = doNotExplode
        End Sub

        ''' <summary>
        ''' Explodes the selected symbol instances at once (their definitions' entities come back in
        ''' place, selected, with their XData; the instance is erased). Definitions marked
        ''' DoNotExplode stay whole. With nothing selected the tool waits for picks.
        ''' </summary>
        Public Sub ExplodeTool()
            Dim list As List(Of CadEntity) = Selected()
            If list.Count = 0 Then
                StartTool(ToolExplode)
                Return
            End If
            For Each inst As CadEntity In list
                If inst.Kind <> 14 Then Continue For
                Dim d As CadSymbolDef = FindDef(inst.SymbolName)
                If d Is Nothing OrElse d.DoNotExplode Then Continue For
                For Each child As CadEntity In d.Entities
                    Dim c As CadEntity = Placed(child, inst)
                    c.Handle = mNextHandle
                    mNextHandle += 1
                    c.Selected = True
                    mEntities.Add(c)
                Next
                inst.Erased = True
                inst.Selected = False
            Next
            Invalidate()
        End Sub

        Private Function UsedSymbolNames() As HashSet(Of String)
            Dim used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim todo As New Queue(Of String)
            For Each e As CadEntity In mEntities
                If Not e.Erased AndAlso e.Kind = 14 AndAlso used.Add(e.SymbolName) Then todo.Enqueue(e.SymbolName)
            Next
            While todo.Count > 0
                Dim d As CadSymbolDef = FindDef(todo.Dequeue())
                If d Is Nothing Then Continue While
                For Each c As CadEntity In d.Entities
                    If c.Kind = 14 AndAlso used.Add(c.SymbolName) Then todo.Enqueue(c.SymbolName)
                Next
            End While
            Return used
        End Function

        Public Sub UnloadUnusedSymbolDefinitions()
            Dim used As HashSet(Of String) = UsedSymbolNames()
            mSymbols.RemoveAll(Function(d) Not used.Contains(d.Name))
            mDefWalkIndex = -1
        End Sub

        Public Function GetSymbolDefinitionCount() As Integer
            Return mSymbols.Count
        End Function

        Public Function GetFirstSymbolDefName() As String
            mDefWalkIndex = 0
            Return If(mSymbols.Count > 0, mSymbols(0).Name, "")
        End Function

        Public Function GetNextSymbolDefName() As String
            mDefWalkIndex += 1
            Return If(mDefWalkIndex >= 0 AndAlso mDefWalkIndex < mSymbols.Count, mSymbols(mDefWalkIndex).Name, "")
        End Function

        Public Function GetNewUniqueSymbolName() As String
            Dim n As Integer = 1
            While FindDef("Symbol" & n) IsNot Nothing
                n += 1
            End While
            Return "Symbol" & n
        End Function

#End Region

#Region "Tools and commands"

        Private Sub StartTool(ByVal id As Integer)
            mToolId = id
            mUserTool = 0
            mToolClicks.Clear()
        End Sub

        Public Function GetCurrentToolId() As Integer
            Return If(mUserTool <> 0, mUserTool, mToolId)
        End Function

        ''' <summary>Makes a user tool active: left clicks then raise UserToolLButtonDown.</summary>
        Public Sub UserTool(ByVal id As Integer)
            mToolId = 0
            mUserTool = id
        End Sub

        Public Sub LineTool()
            StartTool(ToolLine)
        End Sub

        Public Sub ArcTool()
            StartTool(ToolArc)
        End Sub

        Public Sub TrimTool()
            StartTool(ToolTrim)
        End Sub

        Public Sub RotateTool()
            StartTool(ToolRotate)
        End Sub

        Public Sub MovePointTool()
            StartTool(ToolMovePoint)
        End Sub

        Public Sub BreakEntityTool()
            StartTool(ToolBreakEntity)
        End Sub

        Public Sub AutoPanTool()
            StartTool(ToolAutoPan)
        End Sub

        Public Sub ZoomWindowTool()
            StartTool(ToolZoomWindow)
        End Sub

        ''' <summary>Erases the selection at once; with nothing selected the tool waits for picks.</summary>
        Public Sub EraseTool()
            If IsAnythingSelected() Then
                EraseSelected()
            Else
                StartTool(ToolErase)
            End If
        End Sub

        Public Sub AbortTool()
            mToolId = 0
            mUserTool = 0
        End Sub

        ''' <summary>Clears the command line and ends the running tool.</summary>
        Public Sub ClearCommand()
            mCommandLine = ""
            mToolId = 0
            mUserTool = 0
        End Sub

        Public Function GetCommandLine() As String
            Return mCommandLine
        End Function

        ''' <summary>Enter finishes the engine's running tool, which raises ToolComplete.</summary>
        Public Sub ProcessEnterKey()
            If mToolId <> 0 Then
                Dim id As Integer = mToolId
                mToolId = 0
                RaiseEvent ToolComplete(id)
            End If
        End Sub

        Public Sub BeginOperation()
            mInOperation = True
        End Sub

        Public Sub AbortOperation()
            mInOperation = False
        End Sub

        Public Sub InterceptCommand(ByVal intercept As Boolean)
            mInterceptCommand = intercept
        End Sub

        Public Sub SetUseToolDialogs(ByVal use As Boolean)
            mUseToolDialogs = use
        End Sub

        Public Sub SetConstructionPoint(ByVal show As Boolean)
            mConstructionPoints = show
            Invalidate()
        End Sub

        Public Function GetConstructionPoint() As Boolean
            Return mConstructionPoints
        End Function

        Public Sub SetHandlePoint(ByVal show As Boolean)
            mHandlePoints = show
            Invalidate()
        End Sub

        ''' <summary>In preview mode the control takes no mouse input.</summary>
        Public Sub SetPreviewMode(ByVal preview As Boolean)
            mPreviewMode = preview
        End Sub

        Public Sub SetAutoFocus(ByVal auto As Boolean)
            mAutoFocus = auto
        End Sub

        Public Sub ShowScrollBars(ByVal show As Boolean)
            mShowScrollBars = show
        End Sub

        Public Sub SetIgnoreNextMouseMessage(ByVal count As Integer)
            mIgnoreMouse = Math.Max(0, count)
        End Sub

        Public Sub SetFocus()
            Focus()
        End Sub

        Public Sub RedrawTool()
            Invalidate()
        End Sub

#End Region

    End Class

End Namespace
