' Plain stand-in for the CAD engine control (CADEngine.NET.CADControl). This part: the view
' rectangle and the zoom calls, painting the drawing scaled to fit, and mouse and keyboard input
' (picking, user-tool clicks, the clicks of the line and arc tools, the key events).
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace NET

    Partial Public Class CADControl

        Private mViewMin As New PtD(0, 0)
        Private mViewMax As New PtD(10, 10)
        Private ReadOnly mViewHistory As New Stack(Of PtD())
        Private mMouseWorld As PtD
        Private mLastClick As PtD
        Private mHasLastClick As Boolean
        ' Clicks taken so far by the line tool (2 make a line) or the arc tool (3 make an arc).
        Private ReadOnly mToolClicks As New List(Of PtD)
        Private mDelayTimer As Timer

#Region "Zoom"

        Private Sub SetView(ByVal minP As PtD, ByVal maxP As PtD)
            mViewHistory.Push({mViewMin, mViewMax})
            ' A view with no width or height is widened so it can still be drawn.
            If maxP.X - minP.X <= 0 Then
                minP.X -= 0.5 : maxP.X += 0.5
            End If
            If maxP.Y - minP.Y <= 0 Then
                minP.Y -= 0.5 : maxP.Y += 0.5
            End If
            mViewMin = minP
            mViewMax = maxP
            Invalidate()
        End Sub

        ''' <summary>The current view rectangle in drawing units.</summary>
        Public Function GetCurrentZoom(ByRef minX As Double, ByRef minY As Double, ByRef maxX As Double, ByRef maxY As Double) As Boolean
            minX = mViewMin.X : minY = mViewMin.Y : maxX = mViewMax.X : maxY = mViewMax.Y
            Return True
        End Function

        ''' <summary>Fits the view to the extents of everything on shown layers.</summary>
        Public Sub ZoomAllTool()
            Dim minP As PtD, maxP As PtD
            If Extents(mEntities.FindAll(Function(e) Not e.Erased AndAlso LayerShown(e.Layer)), minP, maxP) Then SetView(minP, maxP)
        End Sub

        Public Sub ZoomSelectedTool()
            Dim minP As PtD, maxP As PtD
            If Extents(Selected(), minP, maxP) Then SetView(minP, maxP)
        End Sub

        Private Sub ZoomBy(ByVal factor As Double)
            Dim cx As Double = (mViewMin.X + mViewMax.X) / 2, cy As Double = (mViewMin.Y + mViewMax.Y) / 2
            Dim hw As Double = (mViewMax.X - mViewMin.X) / 2 * factor, hh As Double = (mViewMax.Y - mViewMin.Y) / 2 * factor
            SetView(New PtD(cx - hw, cy - hh), New PtD(cx + hw, cy + hh))
        End Sub

        Public Sub ZoomInTool()
            ZoomBy(0.5)
        End Sub

        Public Sub ZoomOutTool()
            ZoomBy(2)
        End Sub

        Public Sub ZoomPreviousTool()
            If mViewHistory.Count = 0 Then Return
            Dim v As PtD() = mViewHistory.Pop()
            mViewMin = v(0)
            mViewMax = v(1)
            Invalidate()
        End Sub

        ''' <summary>Zooms to all after the given number of milliseconds.</summary>
        Public Sub DelayZoomAllTool(ByVal milliseconds As Integer)
            If mDelayTimer Is Nothing Then
                mDelayTimer = New Timer()
                AddHandler mDelayTimer.Tick, Sub()
                                                 mDelayTimer.Stop()
                                                 ZoomAllTool()
                                             End Sub
            End If
            mDelayTimer.Stop()
            mDelayTimer.Interval = Math.Max(1, milliseconds)
            mDelayTimer.Start()
        End Sub

#End Region

#Region "Screen <-> drawing"

        Private Function ViewScale() As Double
            Const margin As Integer = 10
            Dim w As Double = Math.Max(1, ClientSize.Width - 2 * margin)
            Dim h As Double = Math.Max(1, ClientSize.Height - 2 * margin)
            Return Math.Min(w / (mViewMax.X - mViewMin.X), h / (mViewMax.Y - mViewMin.Y))
        End Function

        Private Function ToScreen(ByVal p As PtD) As PointF
            Dim s As Double = ViewScale()
            Dim cx As Double = (mViewMin.X + mViewMax.X) / 2, cy As Double = (mViewMin.Y + mViewMax.Y) / 2
            Return New PointF(CSng(ClientSize.Width / 2 + (p.X - cx) * s), CSng(ClientSize.Height / 2 - (p.Y - cy) * s))
        End Function

        Private Function ToWorld(ByVal p As Point) As PtD
            Dim s As Double = ViewScale()
            Dim cx As Double = (mViewMin.X + mViewMax.X) / 2, cy As Double = (mViewMin.Y + mViewMax.Y) / 2
            Return New PtD(cx + (p.X - ClientSize.Width / 2) / s, cy - (p.Y - ClientSize.Height / 2) / s)
        End Function

#End Region

#Region "Painting"

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each ent As CadEntity In mEntities
                If ent.Erased OrElse Not LayerShown(ent.Layer) Then Continue For
                For Each p As CadEntity In WorldPrimitives(ent, 0)
                    DrawPrimitive(g, p, ent.Selected)
                Next
            Next
        End Sub

        Private Sub DrawPrimitive(ByVal g As Graphics, ByVal e As CadEntity, ByVal isSelected As Boolean)
            Dim colour As Color = If(isSelected, SystemColors.Highlight, e.Color)
            Using pen As New Pen(colour, CSng(Math.Max(1, Math.Min(8, e.LineWidth))))
                If e.LineType <> 0 Then pen.DashStyle = DashStyle.Dash
                If isSelected Then pen.DashStyle = DashStyle.Dot
                Select Case e.Kind
                    Case 1
                        g.DrawLine(pen, ToScreen(e.Points(0)), ToScreen(e.Points(1)))
                    Case 2
                        Dim p As PointF = ToScreen(e.Points(0))
                        g.DrawLine(pen, p.X - 3, p.Y, p.X + 3, p.Y)
                        g.DrawLine(pen, p.X, p.Y - 3, p.X, p.Y + 3)
                    Case 3
                        Dim c As PointF = ToScreen(e.Points(0))
                        Dim r As Single = CSng(Dist(e.Points(0), e.Points(1)) * ViewScale())
                        If r > 0 Then g.DrawEllipse(pen, c.X - r, c.Y - r, 2 * r, 2 * r)
                    Case 8
                        Dim c As PtD, r As Double, a0 As Double, sw As Double
                        If ArcFrom3(e.Points(0), e.Points(1), e.Points(2), c, r, a0, sw) Then
                            Dim n As Integer = Math.Max(4, CInt(Math.Abs(sw) / (Math.PI / 64)))
                            Dim pts(n) As PointF
                            For i As Integer = 0 To n
                                Dim a As Double = a0 + sw * i / n
                                pts(i) = ToScreen(New PtD(c.X + r * Math.Cos(a), c.Y + r * Math.Sin(a)))
                            Next
                            g.DrawLines(pen, pts)
                        Else
                            g.DrawLine(pen, ToScreen(e.Points(0)), ToScreen(e.Points(2)))
                        End If
                    Case 7
                        DrawText(g, e, colour)
                End Select
            End Using
            If (mConstructionPoints AndAlso e.Kind <> 2) OrElse (isSelected AndAlso mHandlePoints) Then
                Using b As New SolidBrush(colour)
                    For Each p As PtD In e.Points
                        Dim s As PointF = ToScreen(p)
                        g.FillRectangle(b, s.X - 2, s.Y - 2, 4, 4)
                    Next
                End Using
            End If
        End Sub

        Private Sub DrawText(ByVal g As Graphics, ByVal e As CadEntity, ByVal colour As Color)
            Dim px As Single = CSng(Math.Max(1, Math.Min(2000, If(e.TextHeight > 0, e.TextHeight, 0.25) * ViewScale())))
            Dim f As Font
            Try
                f = New Font(If(e.TextFont = "", Font.FontFamily.Name, e.TextFont), px, GraphicsUnit.Pixel)
            Catch ex As ArgumentException
                f = New Font(Font.FontFamily, px, GraphicsUnit.Pixel)
            End Try
            Using f
                Using b As New SolidBrush(colour)
                    Dim state As GraphicsState = g.Save()
                    Dim p As PointF = ToScreen(e.Points(0))
                    g.TranslateTransform(p.X, p.Y)
                    g.RotateTransform(CSng(-e.TextAngle))
                    Dim size As SizeF = g.MeasureString(e.Text, f)
                    Dim x As Single = 0
                    If e.TextJust = 67 Then x = -size.Width / 2
                    If e.TextJust = 82 Then x = -size.Width
                    g.DrawString(e.Text, f, b, x, -size.Height)
                    g.Restore(state)
                End Using
            End Using
        End Sub

#End Region

#Region "Mouse and keyboard"

        ''' <summary>The defining point of a shown entity within 8 pixels of p, else p itself.</summary>
        Private Function Snap(ByVal p As PtD) As PtD
            Dim best As PtD = p
            Dim bestD As Double = 8 / ViewScale()
            For Each ent As CadEntity In mEntities
                If ent.Erased OrElse Not LayerShown(ent.Layer) Then Continue For
                Dim candidates As New List(Of PtD)(ent.Points)
                For Each prim As CadEntity In WorldPrimitives(ent, 0)
                    candidates.AddRange(prim.Points)
                Next
                For Each c As PtD In candidates
                    Dim d As Double = Dist(p, c)
                    If d < bestD Then
                        bestD = d
                        best = c
                    End If
                Next
            Next
            Return best
        End Function

        Private Function Pick(ByVal p As PtD) As CadEntity
            Dim tolerance As Double = 6 / ViewScale()
            Dim best As CadEntity = Nothing
            For Each ent As CadEntity In mEntities
                If Not Selectable(ent) Then Continue For
                For Each prim As CadEntity In WorldPrimitives(ent, 0)
                    Dim d As Double = PrimitiveDistance(prim, p)
                    If d <= tolerance Then
                        tolerance = d
                        best = ent
                    End If
                Next
            Next
            Return best
        End Function

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            If mAutoFocus Then Focus()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            mMouseWorld = ToWorld(e.Location)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If mPreviewMode OrElse e.Button <> MouseButtons.Left Then Return
            Focus()
            If mIgnoreMouse > 0 Then
                mIgnoreMouse -= 1
                Return
            End If
            Dim world As PtD = ToWorld(e.Location)
            If mUserTool <> 0 Then
                mLastClick = Snap(world)
                mHasLastClick = True
                RaiseEvent UserToolLButtonDown(mLastClick.X, mLastClick.Y)
                Return
            End If
            If mToolId = ToolLine OrElse mToolId = ToolArc Then
                ToolClick(Snap(world))
                Return
            End If
            Dim hit As CadEntity = Pick(world)
            If hit IsNot Nothing Then
                If Not mAddToSelection Then
                    For Each ent As CadEntity In mEntities
                        ent.Selected = False
                    Next
                End If
                hit.Selected = True
                mCurrentHandle = hit.Handle
                Invalidate()
                RaiseEvent SelectObjectEvent()
            ElseIf IsAnythingSelected() Then
                DeSelectAll()
                RaiseEvent DeSelectAllEvent()
            End If
        End Sub

        ''' <summary>
        ''' A click of the line or arc tool: the last click draws the entity with the current
        ''' settings, ends the tool and raises ToolComplete.
        ''' </summary>
        Private Sub ToolClick(ByVal p As PtD)
            mToolClicks.Add(p)
            Dim added As Long = -1
            If mToolId = ToolLine AndAlso mToolClicks.Count = 2 Then
                added = AddLine(mToolClicks(0).X, mToolClicks(0).Y, p.X, p.Y)
            ElseIf mToolId = ToolArc AndAlso mToolClicks.Count = 3 Then
                added = AddArc3Points(mToolClicks(0).X, mToolClicks(0).Y, mToolClicks(1).X, mToolClicks(1).Y, p.X, p.Y)
            End If
            If added = -1 Then Return
            mToolClicks.Clear()
            If added = 0 Then Return
            Dim id As Integer = mToolId
            mToolId = 0
            RaiseEvent ToolComplete(id)
        End Sub

        ''' <summary>
        ''' A distance typed for the running user tool: the point that far from the last click
        ''' toward the mouse is sent as a click.
        ''' </summary>
        Public Sub SetDirectDistancePoint(ByVal distance As Double)
            mDirectDistance = distance
            If mUserTool = 0 OrElse Not mHasLastClick Then Return
            Dim d As Double = Dist(mLastClick, mMouseWorld)
            Dim ux As Double = 1, uy As Double = 0
            If d > 0 Then
                ux = (mMouseWorld.X - mLastClick.X) / d
                uy = (mMouseWorld.Y - mLastClick.Y) / d
            End If
            mLastClick = New PtD(mLastClick.X + ux * distance, mLastClick.Y + uy * distance)
            RaiseEvent UserToolLButtonDown(mLastClick.X, mLastClick.Y)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Escape, Keys.Space, Keys.Delete, Keys.Back
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.Escape
                    RaiseEvent EscapeKey()
                Case Keys.Delete
                    RaiseEvent DeleteKey()
                Case Keys.Space
                    If mCommandLine = "" Then RaiseEvent SpaceBar()
                Case Keys.Back
                    If mCommandLine.Length > 0 Then
                        mCommandLine = mCommandLine.Substring(0, mCommandLine.Length - 1)
                        RaiseEvent NewCommandLine()
                    End If
                Case Keys.Enter
                    Dim typed As String = mCommandLine
                    Dim value As Double
                    If typed = "" Then
                        RaiseEvent EnterKey()
                        Return
                    End If
                    mCommandLine = ""
                    RaiseEvent NewCommandLine()
                    If Double.TryParse(typed, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value) Then
                        ' A number is a distance for a running tool; with no tool and commands
                        ' intercepted, a whole number is a command id.
                        If mUserTool <> 0 OrElse mToolId <> 0 Then
                            RaiseEvent DirectDistance(value)
                        ElseIf mInterceptCommand AndAlso value = Math.Floor(value) Then
                            RaiseEvent NewCommand(CLng(value))
                        End If
                    End If
            End Select
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Char.IsLetterOrDigit(e.KeyChar) OrElse e.KeyChar = "."c OrElse e.KeyChar = "-"c OrElse
               (e.KeyChar = " "c AndAlso mCommandLine <> "") Then
                mCommandLine &= e.KeyChar
                RaiseEvent NewCommandLine()
            End If
        End Sub

#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mDelayTimer IsNot Nothing Then mDelayTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
