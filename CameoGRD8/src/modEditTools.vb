Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' The edit screen's CAD events, its tool panel (frmDocker), the tools that act on the selection
''' at once (flip, mirror) and the undo snapshots.
''' </summary>
Module modEditTools

    ''' <summary>
    ''' A click of the user tool that ProcessCameoCommands (or the docker) started, at the drawing
    ''' point (X, Y) the CAD control snapped to.
    ''' </summary>
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)
        Dim bpClick As Point2d
        Dim bpA As Point2d
        Dim bpB As Point2d
        Dim lHandle As Long
        Dim dLength As Double

        Try
            bpClick.X = X
            bpClick.Y = Y
            Select Case glCurrUserTool

                Case eCameoCommands.cpText
                    ' The new text goes where the user clicked; the text editor asks for it.
                    gdpP0 = bpClick
                    glEHandle0 = 0
                    frmTextEditor.Show()

                Case eCameoCommands.cpNotch
                    If GetNotchEdge(bpClick) Then
                        ShowDocker()
                        lblCmd.Text = "Notches: Enter the notch type, depth, width and distance and press Apply."
                    End If

                Case eCameoCommands.cpMirror
                    ' The selection is copied and the copy mirrored about the line clicked on.
                    lHandle = GetLineAt(bpClick)
                    If lHandle > 0 Then
                        gActiveCAD.SetSelected(lHandle, False)
                        GetPointBP(lHandle, 0, bpA)
                        GetPointBP(lHandle, 1, bpB)
                        If gActiveCAD.CopySelected(0, 0) > 0 Then
                            gActiveCAD.MirrorSelected(bpA.X, bpA.Y, bpB.X, bpB.Y)
                        End If
                        CADToolComplete(0)
                    End If

                Case eCameoCommands.cpZD
                    gdpP0 = bpClick
                    ShowDocker()
                    lblCmd.Text = "Rotate by Angle: Enter the angle and press Apply."

                Case eCameoCommands.cpTM
                    If frmDocker.cboChoice.Text <> "" Then
                        If AddSymbolBP(frmDocker.cboChoice.Text, bpClick) Then TagLastEntity()
                    End If

                Case eCameoCommands.cpSnap
                    If giClickCount = 0 Then
                        gdpP0 = bpClick
                        giClickCount = 1
                        lblCmd.Text = "Tape Measure: SNAP to the second point."
                    Else
                        gdpP1 = bpClick
                        giClickCount = 0
                        dLength = LINELENGTH(gdpP0, gdpP1)
                        If udtGlobal.iUnits = Units.Metric Then dLength = dLength * udtGlobal.dUnits
                        frmDocker.lblResult.Text = "Distance: " & Math.Round(dLength, udtGlobal.RoundUnits)
                        lblCmd.Text = "Tape Measure: " & frmDocker.lblResult.Text & "   SNAP to the first point."
                    End If

            End Select
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the selection's properties on the prompt line while no tool is prompting.
    ''' </summary>
    Friend Sub CADNewMessage()
        Try
            If glCurrUserTool = 0 Then GetSelectedObjectProperties()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ends the tool. A line or arc just drawn by the CAD control's tool is tagged as part of the
    ''' piece being edited, so it is regrouped with it.
    ''' </summary>
    Friend Sub CADToolComplete(ByVal CmdID As Long)
        Try
            Select Case CmdID
                Case eCameoCommands.cpLine, eCameoCommands.cpArc
                    TagLastEntity()
            End Select
            gActiveCAD.ClearCommand()
            glCurrUserTool = 0
            lblCmd.Text = ""
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the docker with the panel of the current tool. The place-symbol and tape-measure
    ''' tools take their clicks from here on.
    ''' </summary>
    Friend Sub ShowDocker()
        Try
            If Not frmDocker.Visible Then frmDocker.Show(frmMain)
            frmDocker.LoadPanel()
            gbShowDocker = True
            Select Case glCurrUserTool
                Case eCameoCommands.cpTM
                    gActiveCAD.UserTool(1)
                    lblCmd.Text = "Place Symbol: Choose the symbol and CLICK where it goes."
                Case eCameoCommands.cpSnap
                    giClickCount = 0
                    gActiveCAD.UserTool(1)
                    lblCmd.Text = "Tape Measure: SNAP to the first point."
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub CloseDocker()
        Try
            If gbShowDocker Then frmDocker.Dispose()
            gbShowDocker = False
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the selection about its centre: left to right for cpFlipH, top to bottom for
    ''' cpFlipV.
    ''' </summary>
    Friend Sub FlipSelected()
        Dim bpLL As Point2d
        Dim bpUR As Point2d
        Dim dX As Double
        Dim dY As Double

        Try
            If GetExtentsBP(GetSelectedHandles(), bpLL, bpUR) Then
                dX = (bpLL.X + bpUR.X) / 2
                dY = (bpLL.Y + bpUR.Y) / 2
                If glCurrUserTool = eCameoCommands.cpFlipH Then
                    gActiveCAD.MirrorSelected(dX, dY, dX, dY + 1)
                Else
                    gActiveCAD.MirrorSelected(dX, dY, dX + 1, dY)
                End If
            End If
            glCurrUserTool = 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the undo snapshots and makes sure their folder exists for the next ones.
    ''' </summary>
    Friend Sub KillTempFiles()
        Dim sUndoPath As String = gsSystemPath & "\Contents\Undo"
        Try
            If Directory.Exists(sUndoPath) Then
                For Each sFile As String In Directory.GetFiles(sUndoPath, "TempUndo*.las")
                    File.Delete(sFile)
                Next
            End If
            Directory.CreateDirectory(sUndoPath)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The edit screen starts with no tool running and no undo snapshots.
    ''' </summary>
    Friend Sub LoadEditControlArrays()
        glCurrUserTool = 0
        glPrevUserTool = 0
        glCurrZoomTool = 0
        giUndoLevel = 0
        KillTempFiles()
    End Sub

    ''' <summary>
    ''' Tool tips of the edit screen's buttons: the hint the designer gave (or the caption) and the
    ''' keyboard command.
    ''' </summary>
    Friend Sub LoadEditSuperToolTips()
        Try
            For Each itmBar As DevExpress.XtraBars.BarItem In frmEdit.BarManager1.Items
                If TypeOf itmBar Is DevExpress.XtraBars.BarButtonItem OrElse TypeOf itmBar Is DevExpress.XtraBars.BarCheckItem Then
                    If itmBar.Hint = "" Then itmBar.Hint = itmBar.Caption
                    If itmBar.ShortcutKeyDisplayString <> "" Then itmBar.Hint = itmBar.Hint & " (" & itmBar.ShortcutKeyDisplayString & ")"
                End If
            Next
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tags the last entity as part of the piece and size being edited (XData slots 0 and 4), as
    ''' the notch routines tag theirs.
    ''' </summary>
    Friend Sub TagLastEntity()
        Dim lHandle As Long
        If gActiveCAD.Last(lHandle) Then
            gActiveCAD.SetXData(lHandle, 0, CInt((giEditPieceNum + 10) & (50 + giEditSizeLayer)))
            gActiveCAD.SetXData(lHandle, 4, 50 + giEditSizeLayer)
        End If
    End Sub

    Friend Function GetSelectedHandles() As List(Of Long)
        Dim lHandle As Long
        Dim lHandles As New List(Of Long)
        Dim bOK As Boolean = gActiveCAD.FirstSelected(lHandle)
        While bOK
            lHandles.Add(lHandle)
            bOK = gActiveCAD.NextSelected(lHandle)
        End While
        Return lHandles
    End Function

    ''' <summary>
    ''' The lower left and upper right corners of the box around the entities. False when none of
    ''' them has extents.
    ''' </summary>
    Friend Function GetExtentsBP(ByVal lHandles As List(Of Long), ByRef bpLL As Point2d, ByRef bpUR As Point2d) As Boolean
        Dim dMinX, dMinY, dMaxX, dMaxY As Double
        Dim bAny As Boolean = False
        For Each lHandle As Long In lHandles
            If gActiveCAD.GetEntityExtents(lHandle, dMinX, dMinY, dMaxX, dMaxY) Then
                If Not bAny Then
                    bpLL.X = dMinX : bpLL.Y = dMinY : bpUR.X = dMaxX : bpUR.Y = dMaxY
                    bAny = True
                Else
                    bpLL.X = Math.Min(bpLL.X, dMinX) : bpLL.Y = Math.Min(bpLL.Y, dMinY)
                    bpUR.X = Math.Max(bpUR.X, dMaxX) : bpUR.Y = Math.Max(bpUR.Y, dMaxY)
                End If
            End If
        Next
        Return bAny
    End Function

    ''' <summary>
    ''' The entities whose piece code (the first four digits of XData slot 0) is sCode, e.g. "1352".
    ''' </summary>
    Friend Function GetPieceHandles(ByVal sCode As String) As List(Of Long)
        Dim lHandle As Long
        Dim lHandles As New List(Of Long)
        Dim bOK As Boolean = gActiveCAD.First(lHandle)
        While bOK
            If Left(CStr(gActiveCAD.GetXData(lHandle, 0)), 4) = sCode Then lHandles.Add(lHandle)
            bOK = gActiveCAD.Next(lHandle)
        End While
        Return lHandles
    End Function

    ''' <summary>
    ''' Takes the selected line, arc or circle with an end nearest the click as the notch edge
    ''' (glEHandle0) and that end as the point the distance is measured from (gdpP0). The notch
    ''' turns (gdRAngle) to the side of the edge where the middle of its piece lies.
    ''' </summary>
    Private Function GetNotchEdge(ByVal bpClick As Point2d) As Boolean
        Dim bpEnd As Point2d
        Dim bpAlong As Point2d
        Dim bpLeft As Point2d
        Dim bpRight As Point2d
        Dim bpLL As Point2d
        Dim bpUR As Point2d
        Dim bpMiddle As Point2d
        Dim iEnds() As Integer
        Dim dBest As Double = Double.MaxValue

        GetNotchEdge = False
        For Each lHandle As Long In GetSelectedHandles()
            Select Case gActiveCAD.GetKind(lHandle)
                Case eCameoObjects.cpLine
                    iEnds = {0, 1}
                Case eCameoObjects.cpArc
                    iEnds = {0, 2}
                Case eCameoObjects.cpCircle
                    iEnds = {1}
                Case Else
                    Continue For
            End Select
            For Each iEnd As Integer In iEnds
                If GetPointBP(lHandle, iEnd, bpEnd) AndAlso LINELENGTH(bpEnd, bpClick) < dBest Then
                    dBest = LINELENGTH(bpEnd, bpClick)
                    glEHandle0 = lHandle
                    gdpP0 = bpEnd
                    GetNotchEdge = True
                End If
            Next
        Next
        If Not GetNotchEdge Then Exit Function

        gdRAngle = DEG2RAD(90)
        If GetExtentsBP(GetPieceHandles(Left(CStr(gActiveCAD.GetXData(glEHandle0, 0)), 4)), bpLL, bpUR) Then
            bpMiddle.X = (bpLL.X + bpUR.X) / 2
            bpMiddle.Y = (bpLL.Y + bpUR.Y) / 2
            LocatePt(glEHandle0, gdpP0, 0.01, bpAlong)
            LinePt(gdpP0, bpAlong, 0.01, DEG2RAD(90), bpLeft)
            LinePt(gdpP0, bpAlong, 0.01, DEG2RAD(-90), bpRight)
            If LINELENGTH(bpRight, bpMiddle) < LINELENGTH(bpLeft, bpMiddle) Then gdRAngle = DEG2RAD(-90)
        End If
    End Function

    ''' <summary>
    ''' The line on a shown layer nearest the click, within a fiftieth of the view's width; 0 when
    ''' there is none.
    ''' </summary>
    Private Function GetLineAt(ByVal bpClick As Point2d) As Long
        Dim lHandle As Long
        Dim bOK As Boolean
        Dim bpA As Point2d
        Dim bpB As Point2d
        Dim bpFoot As Point2d
        Dim bpUR As Point2d
        Dim bpLL As Point2d
        Dim dLength As Double
        Dim dAlong As Double
        Dim dBest As Double

        GetLineAt = 0
        GetCurrentZoomBP(bpUR, bpLL)
        dBest = (bpUR.X - bpLL.X) / 50
        bOK = gActiveCAD.First(lHandle)
        While bOK
            If gActiveCAD.GetKind(lHandle) = eCameoObjects.cpLine AndAlso gActiveCAD.GetLayerDisplay(gActiveCAD.GetLayer(lHandle)) Then
                GetPointBP(lHandle, 0, bpA)
                GetPointBP(lHandle, 1, bpB)
                dLength = LINELENGTH(bpA, bpB)
                If dLength > 0 Then
                    dAlong = ((bpClick.X - bpA.X) * (bpB.X - bpA.X) + (bpClick.Y - bpA.Y) * (bpB.Y - bpA.Y)) / dLength
                    Locate(bpA, bpB, Math.Max(0, Math.Min(dLength, dAlong)), bpFoot)
                    If LINELENGTH(bpFoot, bpClick) <= dBest Then
                        dBest = LINELENGTH(bpFoot, bpClick)
                        GetLineAt = lHandle
                    End If
                End If
            End If
            bOK = gActiveCAD.Next(lHandle)
        End While
    End Function

End Module
