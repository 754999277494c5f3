' Dispatches the editor's drawing commands, keeps a rolling set of undo snapshots, and reports on
' or cleans up the entities in the active drawing. TrackUndo runs first for the tool held in
' glCurrUserTool. For tools that change the drawing, it saves the drawing to a numbered LAS file
' and advances giUndoLevel, then hands off to ProcessCameoCommands. ProcessCameoCommands checks
' the matching frmEdit button and starts the tool on gActiveCAD, and Undo reloads the snapshot one
' level lower. Selection helpers describe entities on lblCmd, and the cleanup routines mark bad
' entities during one walk and erase them together afterwards. All of these routines share state
' through module globals such as glCurrUserTool, giUndoLevel, glEHandle0 and gTempEHandles.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraBars
Module modCameoCommands
    ''' <summary>
    ''' Message text and CustomBox reply used when DeleteEmptySymbolDefinitions reports how many
    ''' symbols it erased.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Friend gsCmdLine As String = ""
    ''' <summary>
    ''' Receives the result of each SaveLAS call made by TrackUndo.
    ''' </summary>
    Dim bReturnVal As Boolean = False


    ''' <summary>
    ''' Decides per tool whether to snapshot the drawing before the tool runs, then records the tool
    ''' as glPrevUserTool and either clears it or dispatches it to ProcessCameoCommands.
    ''' </summary>
    Friend Sub TrackUndo()

        Try

            ' A zero tool means nothing is pending, so no snapshot is taken and nothing is
            ' dispatched.
            If glCurrUserTool = 0 Then Exit Sub

            Dim sUndoFile As String

            'Save current tool, check it
            Select Case glCurrUserTool

                ' These view tools, the zoom set plus the listed numeric IDs, take no snapshot and
                ' leave the docker as it is.
                Case 1066, 1068, 2220, 2221, 2222,
                                 eCameoCommands.cpZA, eCameoCommands.cpZI,
                                 eCameoCommands.cpZO, eCameoCommands.cpZW,
                                 eCameoCommands.cpZP, eCameoCommands.cpZS

                ' These tools take no snapshot; they only close the docker if it is shown.
                Case 2030, eCameoCommands.cpConstPt, 2050, 2054,
                                 2080, 2081, 2086, 2087, 2088, 2130, 2136,
                                 2161, eCameoCommands.cpUndo, 2164,
                                 eCameoCommands.cpSelAll, 2212, eCameoCommands.cpSnap
                    If gbShowDocker Then CloseDocker()

                ' Tool 2139 does nothing here and is cleared to 0 further down without being
                ' dispatched.
                Case 2139

                ' Tool 2160 takes a snapshot like the default case but leaves the docker open.
                Case 2160
                    ' The file name carries the current level, so level 3 writes TempUndo3.las
                    ' under Contents\Undo inside gsSystemPath.
                    sUndoFile = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                    bReturnVal = gActiveCAD.SaveLAS(sUndoFile)

                    ' Levels run from 0 to 25. A save at level 24 moves to 25 and records the tool
                    ' in glPrevUndoTool(25). A save at 25 writes TempUndo25.las, then wraps to 0
                    ' and calls KillTempFiles.
                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0
                        KillTempFiles()
                    End If

                ' Any tool not listed above is handled as an editing tool: the docker closes, the
                ' drawing is saved at the current level, and the level advances.
                Case Else
                    If gbShowDocker Then CloseDocker()

                    sUndoFile = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                    bReturnVal = gActiveCAD.SaveLAS(sUndoFile)

                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0
                        KillTempFiles()
                    End If

            End Select

            ' The tool is remembered before the Select below may reset glCurrUserTool to 0.
            glPrevUserTool = glCurrUserTool

            Select Case glCurrUserTool
                ' Tools 2111 and 2139 are cleared here and never reach ProcessCameoCommands.
                Case 2111, 2139
                    glCurrUserTool = 0

                Case Else
                    ProcessCameoCommands()

            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Ends any command gActiveCAD has running, then starts the tool in glCurrUserTool. One-shot
    ''' commands (undo, erase, select all, construction points, cut out) set glCurrUserTool back to
    ''' 0 when done. Interactive tools leave it set, and the CAD-driven ones store the CAD's current
    ''' tool ID in glToolID.
    ''' </summary>
    Friend Sub ProcessCameoCommands()
        'Executes commands from the toolbar, keyboard and menu item selection

        Dim bStatus As Boolean

        Dim sProcName As String = ""

        Try

            gActiveCAD.ClearCommand()

            ' If the tool's toolbar button is disabled, the tool is dropped: glCurrUserTool is
            ' cleared and the prompt emptied.
            If Not GetToolEnabled() Then
                glCurrUserTool = 0
                frmEdit.lblCmd.Text = ""
                Exit Sub
            End If

            Select Case glCurrUserTool

                Case eCameoCommands.cpAutoPan
                    gActiveCAD.AutoPanTool()

                Case eCameoCommands.cpUndo

                    ' Undo steps one level back and reloads that snapshot. TrackUndo saved the
                    ' drawing at level n before advancing to n+1, so at level 4 this reloads
                    ' TempUndo3.las. At level 0 nothing is loaded.
                    If giUndoLevel > 0 Then

                        giUndoLevel = giUndoLevel - 1
                        ' The drawing, erased entities and unused symbol definitions are cleared
                        ' first, so the loaded snapshot replaces the current entities rather than
                        ' adding to them.
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()

                        Dim sUndoFile As String

                        sUndoFile = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"

                        ' If the snapshot file is absent, the level still drops by one and the
                        ' drawing stays cleared.
                        If System.IO.File.Exists(sUndoFile) Then
                            bStatus = gActiveCAD.LoadLAS(sUndoFile)
                            gActiveCAD.DeSelectAll()
                            ' After the reload, the selection is cleared and the previous view
                            ' restored.
                            gActiveCAD.ZoomPreviousTool()
                        End If

                    End If

                    glCurrUserTool = 0
                    frmEdit.lblCmd.Text = ""

                Case eCameoCommands.cpErase  'erase == delete

                    ' Erase acts only on an existing selection; with nothing selected it just
                    ' clears the tool and prompt.
                    If gActiveCAD.IsAnythingSelected Then
                        gActiveCAD.EraseTool()
                        gActiveCAD.RedrawTool()
                    End If

                    glCurrUserTool = 0
                    frmEdit.lblCmd.Text = ""

                Case eCameoCommands.cpSelAll

                    ' Select all is a one-shot command that clears the tool but leaves the prompt
                    ' text as it was.
                    gActiveCAD.SelectAll()

                    glCurrUserTool = 0

                Case eCameoCommands.cpLine

                    ' Built-in CAD tools store their tool ID in glToolID and take their prompt
                    ' text from the resources.
                    gActiveCAD.LineTool()
                    glToolID = gActiveCAD.GetCurrentToolId
                    frmEdit.lblCmd.Text = My.Resources.str700

                Case eCameoCommands.cpArc

                    gActiveCAD.ArcTool()
                    glToolID = gActiveCAD.GetCurrentToolId
                    frmEdit.lblCmd.Text = My.Resources.str120

                Case eCameoCommands.cpText

                    ' With nothing selected, Text starts user tool 1 from click zero. With exactly
                    ' one selected text entity, it opens frmTextEditor on the handle
                    ' GetSelectedTextCount stored in glEHandle0. Otherwise it shows the docker.
                    ' Both edit paths switch glCurrUserTool to 1048.
                    If Not gActiveCAD.IsAnythingSelected Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId
                        lblCmd.Text = My.Resources.str1405
                    Else
                        If GetSelectedTextCount() = 1 Then
                            glCurrUserTool = 1048
                            frmTextEditor.Show()
                        Else
                            glCurrUserTool = 1048
                            ShowDocker()
                        End If
                    End If

                Case eCameoCommands.cpTM

                    ' TM resets the click counter and the stored first handle before opening the
                    ' docker.
                    giClickCount = 0
                    glEHandle0 = 0

                    ShowDocker()

                Case eCameoCommands.cpNotch

                    ' CheckForSelected both tests the selection and, when it is empty, prompts the
                    ' user and clears glCurrUserTool, so this case then ends without starting
                    ' anything.
                    If CheckForSelected() = True Then

                        ' Notch opens a CAD operation with BeginOperation before starting user
                        ' tool 1 from click zero.
                        gActiveCAD.BeginOperation()
                        giClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId

                        frmEdit.lblCmd.Text = "Notches: Snap to the end point to measure from."

                    End If

                Case eCameoCommands.cpFlipH

                    If CheckForSelected() = True Then FlipSelected()

                Case eCameoCommands.cpFlipV

                    If CheckForSelected() = True Then FlipSelected()

                Case eCameoCommands.cpScale

                    If CheckForSelected() = True Then

                        ' Scale takes base point 0 of the first selected entity into gdpP0 before
                        ' the docker opens for the factors.
                        bStatus = gActiveCAD.FirstSelected(glEHandle0)
                        GetPointBP(glEHandle0, 0, gdpP0)
                        gdpP0.X = gdpP0.X
                        gdpP0.Y = gdpP0.Y

                        ShowDocker()

                        frmEdit.lblCmd.Text = "Scale: Enter Horizontal and Vertical scale factors and press Apply."

                    End If

                Case eCameoCommands.cpBrkEnt

                    gActiveCAD.BreakEntityTool()
                    glToolID = gActiveCAD.GetCurrentToolId

                Case eCameoCommands.cpMirror

                    If CheckForSelected() = True Then
                        ' Mirror runs as user tool 1 from click zero, with the first click picking
                        ' the mirror line.
                        giClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId
                        frmEdit.lblCmd.Text = "Mirror: CLICK on the mirror line."

                    End If

                Case eCameoCommands.cpMovePt

                    gActiveCAD.DeSelectAll()
                    ' Move point starts from an empty selection, so the tool's own click picks the
                    ' object.
                    gActiveCAD.MovePointTool()
                    glToolID = gActiveCAD.GetCurrentToolId
                    frmEdit.lblCmd.Text = "Move Point (MP): CLICK on the object containing the point to move or SNAP to the point to move."

                Case eCameoCommands.cpCopy

                    If CheckForSelected() = True Then
                        ShowDocker()
                        frmEdit.lblCmd.Text = "Copy Objects: Enter the number of copies and press Apply."
                    End If

                Case eCameoCommands.cpRotate

                    If CheckForSelected() = True Then

                        ' Rotate uses the CAD's own rotate tool with its dialogs switched off.
                        gActiveCAD.RotateTool()
                        glToolID = gActiveCAD.GetCurrentToolId
                        gActiveCAD.SetUseToolDialogs(False)

                    End If

                Case eCameoCommands.cpZD

                    If CheckForSelected() = True Then
                        ' ZD rotates by a typed angle through user tool 1, starting with the pivot
                        ' snap.
                        giClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId
                        frmEdit.lblCmd.Text = "Rotate by Angle: SNAP to the pivot point."
                    End If

                Case eCameoCommands.cpTrim

                    gActiveCAD.TrimTool()
                    glToolID = gActiveCAD.GetCurrentToolId
                    frmEdit.lblCmd.Text = My.Resources.str500

                Case eCameoCommands.cpSnap

                    ' Snap keeps its tool set and opens the docker; GetToolEnabled checks btnTM
                    ' for it.
                    glCurrUserTool = eCameoCommands.cpSnap
                    ShowDocker()

                Case eCameoCommands.cpConstPt

                    ' The current construction point state read from the CAD decides the new one,
                    ' and handle points follow it: off turns both on, on turns both off.
                    gbConstPoints = gActiveCAD.GetConstructionPoint()

                    If gbConstPoints = False Then

                        gActiveCAD.SetConstructionPoint(True)
                        gActiveCAD.SetHandlePoint(True)

                    Else
                        gActiveCAD.SetConstructionPoint(False)
                        gActiveCAD.SetHandlePoint(False)
                    End If

                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0

                Case eCameoCommands.cpSymbol

                    ' Symbol runs CreateLayoutBlocks and leaves glCurrUserTool set.
                    CreateLayoutBlocks()


                Case eCameoCommands.cpCutOut

                    ' Cut out calls ExplodeTool only when gsFormFlag is not "frmEdit". It then
                    ' unloads symbol definitions that are no longer used, and clears the tool in
                    ' either case.
                    If gsFormFlag <> "frmEdit" Then
                        gActiveCAD.ExplodeTool()
                        gActiveCAD.UnloadUnusedSymbolDefinitions() 'Get rid of "Zip" blocks as well

                    End If

                    glCurrUserTool = 0

            End Select
            ' Redraws after every case, including tools that were only started and cases that did
            ' nothing.
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Maps each listed tool to its frmEdit button and returns that button's Enabled state. Tools
    ''' without a listed button are always allowed. The pairing does not follow names: Trim checks
    ''' btnIntersect, TM checks btnSymbols and Snap checks btnTM.
    ''' </summary>
    Private Function GetToolEnabled() As Boolean


        Select Case glCurrUserTool

            Case eCameoCommands.cpLine
                Return frmEdit.btnLine.Enabled

            Case eCameoCommands.cpArc
                Return frmEdit.btnArc.Enabled


            Case eCameoCommands.cpText
                Return frmEdit.btnText.Enabled


            Case eCameoCommands.cpCopy
                Return frmEdit.btnCopy.Enabled


            Case eCameoCommands.cpTrim
                Return frmEdit.btnIntersect.Enabled


            Case eCameoCommands.cpMirror
                Return frmEdit.btnMirror.Enabled


            Case eCameoCommands.cpMovePt
                Return frmEdit.btnMovePt.Enabled


            Case eCameoCommands.cpNotch
                Return frmEdit.btnNotches.Enabled


            Case eCameoCommands.cpTM
                Return frmEdit.btnSymbols.Enabled


            Case eCameoCommands.cpSnap
                Return frmEdit.btnTM.Enabled


            Case eCameoCommands.cpFlipH
                Return frmEdit.btnFlipH.Enabled


            Case eCameoCommands.cpFlipV
                Return frmEdit.btnFlipV.Enabled


            Case eCameoCommands.cpZD
                Return frmEdit.btnRotate.Enabled


            Case eCameoCommands.cpScale
                Return frmEdit.btnScale.Enabled

            Case Else
                Return True


        End Select

    End Function

    ''' <summary>
    ''' The function name doubles as the counter and starts at 0. The first pass over the selection
    ''' counts text entities. Only when the count is exactly 1 does a second pass store that
    ''' entity's handle in glEHandle0; with 0 or several, glEHandle0 keeps its old value.
    ''' </summary>
    Friend Function GetSelectedTextCount() As Integer

        'Returns the number of selected text objects
        'And sets glEHandle0 to the selected text entity if only one was selected

        Dim bStatus As Boolean
        Dim lKind As Long
        Dim lEHandle As Long

        bStatus = gActiveCAD.First(lEHandle)
        bStatus = gActiveCAD.FirstSelected(lEHandle)

        While bStatus
            lKind = gActiveCAD.GetKind(lEHandle)
            If lKind = eCameoObjects.cpText Then
                GetSelectedTextCount = GetSelectedTextCount + 1
            End If
            bStatus = gActiveCAD.NextSelected(lEHandle)
        End While

        If GetSelectedTextCount = 1 Then

            bStatus = gActiveCAD.FirstSelected(lEHandle)

            While bStatus
                lKind = gActiveCAD.GetKind(lEHandle)
                If lKind = eCameoObjects.cpText Then
                    glEHandle0 = lEHandle
                    ' Stops at the single text entity, so glEHandle0 is not overwritten by later
                    ' selected entities.
                    Exit While
                End If
                bStatus = gActiveCAD.NextSelected(lEHandle)
            End While

        End If

    End Function

    ''' <summary>
    ''' Runs the tool in glCurrZoomTool. Zoom in, out, previous and selected act at once and reset
    ''' glCurrZoomTool to 0. Zoom window is interactive and stays set. Zoom all clears the prompt
    ''' but leaves glCurrZoomTool as it is.
    ''' </summary>
    Friend Sub ProcessZoomCommands()
        'Executes commands from the zoom flyout

        Select Case glCurrZoomTool

            Case eCameoCommands.cpZA  'zoom all
                gActiveCAD.ZoomAllTool()
                gActiveCAD.RedrawTool()
                lblCmd.Text = ""

            Case eCameoCommands.cpZW  'zoom window
                gActiveCAD.ZoomWindowTool()
                lblCmd.Text = "Zoom Window (ZW): CLICK and drag the mouse to place first corner of zoom window."

            Case eCameoCommands.cpZI  'zoom in (real time)
                gActiveCAD.ZoomInTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                ' The prompt is cleared only when no user tool is active, so a running tool keeps
                ' its instructions after a quick zoom.
                If glCurrUserTool = 0 Then lblCmd.Text = ""

            Case eCameoCommands.cpZO  'zoom out      
                gActiveCAD.ZoomOutTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""

            Case eCameoCommands.cpZP  'zoom previous      
                gActiveCAD.ZoomPreviousTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""

            Case eCameoCommands.cpZS  'zoom selected

                gActiveCAD.ZoomSelectedTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""

        End Select

        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Returns True when gActiveCAD has a selection. Otherwise it prompts the user, cancels the
    ''' current tool by zeroing glCurrUserTool, and returns False.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean

        CheckForSelected = True

        If gActiveCAD.IsAnythingSelected = False Then
            lblCmd.Text = "Please select object(s) first and then choose the tool."
            glCurrUserTool = 0
            CheckForSelected = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' With one selected entity, shows its kind and its length (circumference for a circle) or its
    ''' symbol name on lblCmd. With several, it shows the summed length of the lines, arcs and
    ''' polylines. With none, it clears the label.
    ''' </summary>
    Friend Sub GetSelectedObjectProperties()
        'Display the length of all or any selected object(s)

        Dim bStatus As Boolean
        Dim lKind As Long
        Dim dLength As Double = 0#
        Dim lLayer As Long
        Dim lEntCount As Long
        Dim lEHandle As Long = -1
        Dim lSelCount As Long
        Dim i As Integer
        Dim dEntLen As Double = 0
        Dim dEntLen1 As Double = 0
        Dim dEntLen2 As Double = 0
        Dim lUID As Long
        Dim dTotalLength As Double = 0
        Dim sText As String = ""
        Dim sLength As String
        Dim sName As String
        Dim sTmp As String

        Try

            lSelCount = gActiveCAD.GetSelectionCount()

            ' The single-entity branch still walks the selection with a While loop, but with a
            ' count of 1 the body runs once.
            If lSelCount = 1 Then

                bStatus = gActiveCAD.First(lEHandle)
                bStatus = gActiveCAD.FirstSelected(lEHandle)

                While bStatus

                    lKind = gActiveCAD.GetKind(lEHandle)
                    lLayer = gActiveCAD.GetLayer(lEHandle)

                    lEntCount = gActiveCAD.GetXData(lEHandle, 0)
                    lUID = gActiveCAD.GetXData(lEHandle, 0)

                    Select Case lKind

                        Case eCameoObjects.cpLine
                            sName = "Line"
                            GetObjectType(lLayer)
                            bStatus = gActiveCAD.EntityLength(lEHandle, dLength)

                            ' For metric units the raw length is multiplied by udtGlobal.dUnits,
                            ' then rounded to udtGlobal.RoundUnits places and made positive. For
                            ' example, 2.0 with a dUnits of 25.4 and two places shows 50.8.
                            If udtGlobal.iUnits = Units.Metric Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            sTmp = "Object: " & sName & ", "
                            sLength = "Length: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))

                            sText = sText & sTmp & sLength

                            ' The UID is appended only while gbReleaseMode is False.
                            If gbReleaseMode = False Then sText = sText & ", UID: " & lUID

                            lblCmd.Text = sText

                        Case eCameoObjects.cpArc
                            sName = "Arc"
                            GetObjectType(lLayer)
                            bStatus = gActiveCAD.EntityLength(lEHandle, dLength)

                            If udtGlobal.iUnits = Units.Metric Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            sTmp = "Object: " & sName & ", "
                            sLength = "Length: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))

                            sText = sText & sTmp & sLength

                            If gbReleaseMode = False Then sText = sText & ", UID: " & lUID

                            lblCmd.Text = sText

                        Case eCameoObjects.cpCircle
                            sName = "Circle"
                            GetObjectType(lLayer)
                            bStatus = gActiveCAD.EntityLength(lEHandle, dLength)

                            If udtGlobal.iUnits = Units.Metric Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            sTmp = "Object: " & sName & ", "
                            sLength = "Circumference: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))

                            sText = sText & sTmp & sLength

                            If gbReleaseMode = False Then sText = sText & ", UID: " & lUID

                            lblCmd.Text = sText


                        Case eCameoObjects.cpPoint
                            sName = "Point"
                            sTmp = "Object: " & sName
                            sText = sText & sTmp
                            lblCmd.Text = sText


                        Case eCameoObjects.cpText
                            sName = "Text"
                            sTmp = "Object: " & sName
                            ' Text replaces sText instead of appending to it as the other kinds
                            ' do.
                            sText = sTmp
                            lblCmd.Text = sText


                        Case eCameoObjects.cpSymbol
                            sName = "Symbol"
                            ' Symbols show their definition name instead of a length.
                            sTmp = gActiveCAD.GetSymbolName(lEHandle)

                            sText = sText & "Pattern Name: " & sTmp

                            If gbReleaseMode = False Then sText = sText & ", UID: " & lUID


                            lblCmd.Text = sText


                    End Select

                    bStatus = gActiveCAD.NextSelected(lEHandle)

                End While

            ElseIf lSelCount > 0 Then

                bStatus = gActiveCAD.FirstSelected(lEHandle)

                ' This branch steps the selection exactly lSelCount times rather than looping
                ' until NextSelected returns False.
                For i = 0 To lSelCount - 1
                    lKind = gActiveCAD.GetKind(lEHandle)

                    ' Each line, arc or polyline writes its length into one variable and zeroes
                    ' the other, so the sum adds only the current entity.
                    If lKind = eCameoObjects.cpLine Then
                        bStatus = gActiveCAD.EntityLength(lEHandle, dEntLen1)
                        dEntLen2 = 0
                    ElseIf lKind = eCameoObjects.cpArc Then
                        bStatus = gActiveCAD.EntityLength(lEHandle, dEntLen2)
                        dEntLen1 = 0
                    ElseIf lKind = eCameoObjects.cpPoly Then
                        bStatus = gActiveCAD.EntityLength(lEHandle, dEntLen1)
                        dEntLen2 = 0
                    End If
                    ' Other kinds add nothing to the total. For example, a 3.0 line, a 1.5 arc and
                    ' a text entity give 4.5.
                    If lKind = eCameoObjects.cpLine Or lKind = eCameoObjects.cpArc Or lKind = eCameoObjects.cpPoly Then
                        dTotalLength = dTotalLength + dEntLen1 + dEntLen2
                    End If
                    bStatus = gActiveCAD.NextSelected(lEHandle)
                Next

                If udtGlobal.iUnits = Units.Metric Then
                    dTotalLength = dTotalLength * udtGlobal.dUnits
                End If

                ' The total is rounded to 3 places whatever udtGlobal.RoundUnits holds, and its
                ' sign is kept.
                lblCmd.Text = "Length of selected objects = " & Math.Round(dTotalLength, 3)

            ElseIf lSelCount = 0 Then

                lblCmd.Text = ""


            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Maps a layer number to a display name through two Select blocks: the first covers drawing
    ''' layers, the second covers piece notches and validated layers. A layer found in neither
    ''' returns Nothing, the default result of a String function.
    ''' </summary>
    Friend Function GetObjectType(ByVal lELayer As Long) As String

        Select Case lELayer

            Case eCameoObjectLayers.cutline
                Return "Cut Line"

            Case eCameoObjectLayers.sewline
                Return "Sew Line"

            Case eCameoObjectLayers.intline
                Return "Internal Line"

            Case eCameoObjectLayers.cutout
                Return "Cut Out"

            Case eCameoObjectLayers.grainline
                Return "Grainline"

            Case eCameoObjectLayers.gradeline
                Return "Grade Line"

            Case eCameoObjectLayers.drillhole
                Return "Drill Hole"

            Case eCameoObjectLayers.ghostline
                Return "Text"

            Case eCameoObjectLayers.dartline
                Return "Dart Leg"

            Case eCameoObjectLayers.foldline
                Return "Foldline"

            Case eCameoObjectLayers.notch
                Return "Notch"

            Case eCameoObjectLayers.mirrorline
                Return "Mirror Line"

        End Select

        Select Case lELayer

            Case eCameoObjectLayers.pieceNotchT

                Return "T Notch"

            Case eCameoObjectLayers.pieceNotchCastle
                Return "Castle Notch"

            Case eCameoObjectLayers.pieceNotchCheck
                Return "Check Notch"

            Case eCameoObjectLayers.pieceNotchU
                Return "U Notch"

            Case eCameoObjectLayers.boundary
                Return "Valid Boundary"

            Case eCameoObjectLayers.internalline
                Return "Valid Internal Line"

            Case eCameoObjectLayers.internaldrill
                Return "Valid Internal Cut Out"

            Case eCameoObjectLayers.sewboundary
                Return "Valid Sewline"

        End Select


    End Function

    Friend Function GetSortedEntityCounter() As Integer
        'This routine creates and sorts the array gTempEHandles based on kinds
        'The sort order is:
        '1 = Object counter#(e.g., pattern piece identifier)
        '2 = Layer (layer #)
        '3 = Kind (like Line, Point, Arc, etc.)

        Try

            Dim bStatus As Boolean
            Dim lSortedCount As Long
            Dim lSelCount As Long
            Dim i As Long
            Dim vArray As System.Collections.ArrayList

            lSelCount = gActiveCAD.GetSelectionCount
            ' ReDim sets the upper bound, so lSelCount gives lSelCount+1 slots. That is enough for
            ' lSortedCount entries as long as SortSelected returns no more than the selection
            ' count.
            ReDim gTempEHandles(lSelCount)

            ' lSortedCount comes back as the number of sorted entities. It sets how many entries
            ' are copied and is also the return value. On an exception the function returns 0.
            vArray = gActiveCAD.SortSelected(lSortedCount)

            ' With a count of zero or less nothing is copied, and the freshly ReDim'd array stays
            ' empty.
            If lSortedCount > 0 Then
                For i = 0 To lSortedCount - 1
                    gTempEHandles(i) = vArray(i)
                Next
            End If

            ' The same count is stored in giEntityCount for code that walks gTempEHandles.
            giEntityCount = lSortedCount

            GetSortedEntityCounter = lSortedCount

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Function

    ''' <summary>
    ''' Walks every entity in the drawing once and marks the bad ones by selecting them. It then
    ''' erases and purges the whole selection in one step, leaving nothing selected.
    ''' </summary>
    Friend Sub DeleteInvalidObjects()
        'For now, just delete lines/arcs less than 0.15" and objects with NaN points
        Try

            Dim bStatus As Boolean
            Dim lEHandle As Long
            Dim lKind As Long
            Dim dLength As Double
            Dim p0 As Point2d
            Dim iCount As Integer = 0
            Dim i As Long = 0

            ' Clearing the selection first means the final erase removes only the entities this
            ' pass marked.
            bStatus = gActiveCAD.DeSelectAll
            bStatus = gActiveCAD.First(lEHandle)

            Do While bStatus

                lKind = gActiveCAD.GetKind(lEHandle)

                ' While udtPatterns.TagsDone is below 1, each entity's PieceNum, StyleNum, TextNum
                ' and UID XData fields are written with i, which is 0 here.
                If udtPatterns.TagsDone < 1 Then
                    gActiveCAD.SetXData(lEHandle, eXDataFields.PieceNum, i)
                    gActiveCAD.SetXData(lEHandle, eXDataFields.StyleNum, i)
                    gActiveCAD.SetXData(lEHandle, eXDataFields.TextNum, i)
                    gActiveCAD.SetXData(lEHandle, eXDataFields.UID, i)
                End If

                Select Case lKind

                    Case eCameoObjects.cpLine, eCameoObjects.cpArc, eCameoObjects.cpCircle

                        bStatus = gActiveCAD.EntityLength(lEHandle, dLength)
                        ' For example, a line of 0.1 is marked, while one of exactly 0.15 is kept.
                        If dLength < 0.15 Then
                            bStatus = gActiveCAD.SetSelected(lEHandle, True)
                            iCount = iCount + 1
                        End If

                    Case eCameoObjects.cpPoint, eCameoObjects.cpText, eCameoObjects.cpSymbol, eCameoObjects.cpPoly

                        ' Only the X of base point 0 is tested; a NaN there marks the entity.
                        GetPointBP(lEHandle, 0, p0)

                        If Double.IsNaN(p0.X) Then
                            bStatus = gActiveCAD.SetSelected(lEHandle, True)
                            iCount = iCount + 1
                        End If

                End Select

                bStatus = gActiveCAD.Next(lEHandle)

            Loop

            If gActiveCAD.IsAnythingSelected = True Then
                bStatus = gActiveCAD.EraseSelected
                gActiveCAD.PurgeErased()
                bStatus = gActiveCAD.DeSelectAll
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)


        End Try

    End Sub

    ''' <summary>
    ''' Selects each symbol entity whose extents collapse to a single point, then erases and purges
    ''' them together. It reports the count through CustomBox when the final DeSelectAll succeeds.
    ''' </summary>
    Friend Sub DeleteEmptySymbolDefinitions()
        Try

            Dim bStatus As Boolean
            Dim lEHandle As Long
            Dim lKind As Long
            Dim iCount As Integer = 0
            Dim p0 As Point2d
            Dim p2 As Point2d

            bStatus = gActiveCAD.DeSelectAll
            bStatus = gActiveCAD.First(lEHandle)

            Do While bStatus

                lKind = gActiveCAD.GetKind(lEHandle)

                If lKind = eCameoObjects.cpSymbol Then
                    ' GetEntityExtents fills p0 with one corner of the extents and p2 with the
                    ' opposite corner.
                    gActiveCAD.GetEntityExtents(lEHandle, p0.X, p0.Y, p2.X, p2.Y)
                    ' A symbol counts as empty when the minimum and maximum coordinates
                    ' of its extents match on both axes, as with extents (0,0) to (0,0).
                    If p0.X = p2.X And p0.Y = p2.Y Then
                        bStatus = gActiveCAD.SetSelected(lEHandle, True)
                        iCount = iCount + 1
                    End If
                End If

                bStatus = gActiveCAD.Next(lEHandle)

            Loop

            ' The count message appears only when something was erased and DeSelectAll returns
            ' True.
            If gActiveCAD.IsAnythingSelected = True Then
                bStatus = gActiveCAD.EraseSelected
                gActiveCAD.PurgeErased()
                bStatus = gActiveCAD.DeSelectAll
                If bStatus = True Then
                    ' iCount holds the number of symbols marked in the loop, so 3 gives "3 empty
                    ' symbols were erased."
                    sMsg = iCount & " empty symbols were erased."
                    iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)


        End Try

    End Sub

    Friend Function CheckForInvalidObjects() As Boolean
        'Check for bogus lines/polylines (LWPolylines)/ arcs and circles (Arcs) 
        'Valid Cameo objects should be acad LWPolylines (102)

        Dim bStatus As Boolean
        Dim lEHandle As Long
        Dim lKind As Long

        Try

            ' First and Next walk every entity in the drawing, not only the selection.
            bStatus = gActiveCAD.First(lEHandle)

            While bStatus

                lKind = gActiveCAD.GetKind(lEHandle)

                Select Case lKind

                    Case eCameoObjects.cpLine, eCameoObjects.cpPoint, eCameoObjects.cpCircle, eCameoObjects.cpText, eCameoObjects.cpArc, eCameoObjects.cpSymbol

                    Case Else

                End Select

                bStatus = gActiveCAD.Next(lEHandle)

            End While

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Function


End Module
