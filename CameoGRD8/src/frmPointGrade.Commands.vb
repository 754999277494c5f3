' Loads a style's pattern drawing into the CAD control and lets the user attach point grade rules
' to selected drawing entities, grade them and save the graded drawing. A Start, Attach, Grade
' button sequence is kept in step by the shared gbStart, gbAttach, gbGrade, gbLabels and gbSave
' flags, and each handler checks its flag before acting. The grid rows txtXCoor and txtYCoor, one
' per size of udtRuleTable, hold the offsets that ApplyPoints and GradePoints work from. They are
' filled from a chosen rule or measured with a two-click find tool. CAD events for keys, commands
' and mouse clicks are passed to shared routines through gActiveCAD, which points at CAD1. Done
' clears the flags, disposes the form and returns to the welcome form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports CADEngine.NET

Partial Public Class frmPointGrade
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' bIsLoading stays True for the whole load and is reset in Finally, so it is cleared even when
    ''' a step throws and GeneralError reports it.
    ''' </summary>
    Private Sub frmPointGrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Call Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' The control arrays must be built before the txtXCoor and txtYCoor rows are indexed
            ' later in this method.
            Call LoadPointGradeControlArrays()

            gsFormFlag = "frmPointGrade"
            ' gActiveCAD is pointed at CAD1 before any gActiveCAD call, since the rest of this
            ' load and the shared CAD routines work through that global.
            gActiveCAD = CAD1
            modControlArrays.lblCmd = lblCmd
            lblCmd.Text = ""

            ' Get the path to the pattern file.
            Call GetPatternFilePath()

            Dim i As Integer
            Dim bResult As Boolean
            ' The path is built from gsFilePath, which GetPatternFilePath has just set, so these
            ' two steps must stay in this order.
            Dim sFilePath As String = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.ShowScrollBars(True)
            gActiveCAD.InterceptCommand(True)
            ' Clearing before LoadLAS keeps entities from an earlier drawing out of the loaded
            ' one.
            gActiveCAD.ClearDrawing()
            bResult = gActiveCAD.LoadLAS(sFilePath)

            ' Explode all chained vamps and patterns.
            bResult = gActiveCAD.SelectAll()

            ' ExplodeTool runs only when SelectAll selected something, so an empty drawing skips
            ' it.
            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.ExplodeTool()
            End If

            ' Entities erased by the explode are purged and unused symbol definitions dropped
            ' before everything is deselected, so the user starts with an empty selection.
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            bResult = gActiveCAD.DeSelectAll()
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.ZoomAllTool()

            sbStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            sbBaseSizeName.Caption = "Base Size: " & udtRuleTable.BaseSizeName
            sbTableName.Caption = "Rule Table: " & udtRuleTable.TableName

            ' Set the caption for the grade units for display.
            If udtGlobal.iUnits = Units.Inches Then
                sbGradeUnits.Caption = "Grade Units: " & udtRuleTable.GradeUnits
            Else
                sbGradeUnits.Visibility = BarItemVisibility.Never
            End If

            ' Fill the point graded chart from the current rule.
            Call LoadPGRRuleComboBox()
            Call FillPointGradeChart()
            Call FillSizeCombo()
            tvPatterns.Nodes.Clear()

            ' One tree entry is added per piece index from 0 to NumPieces - 1; with no pieces the
            ' loop does not run and no node is selected below.
            For i = 0 To udtPatterns.NumPieces - 1
                Call SetPatternTree(i)
            Next

            ' Select the first node if there are nodes in the TV.
            If udtPatterns.NumPieces > 0 Then
                tvPatterns.SelectedNode = tvPatterns.Nodes(0)
                tvPatterns.ExpandAll()
            End If

            ' Disable the shelled rule grid for sizes which are not included in the selected rule table.  Do NOT show them to the user.
            For i = udtRuleTable.SizeCount To 19
                txtXCoor(i).Enabled = False
                txtYCoor(i).Enabled = False
            Next i

            ' Start state: only Start is usable, and the gb flags below match the button states.
            btnStart.Enabled = True
            btnGrade.Enabled = False
            btnAttach.Enabled = False

            gbStart = True
            gbAttach = False
            gbGrade = False
            gbSkip = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Start moves the workflow to the attach step: Start is disabled and Attach enabled, and the
    ''' flags change to match.
    ''' </summary>
    Private Sub btnStart_ItemClick(sender As Object, e As EventArgs) Handles btnStart.ItemClick
        If gbStart Then
            Call StartPointGrade()
            btnStart.Enabled = False
            btnAttach.Enabled = True
            gbAttach = True
            gbStart = False
        End If
    End Sub


    ''' <summary>
    ''' Every row for a size in the rule table needs both an X and a Y value before any points are
    ''' attached; rows past SizeCount are not checked.
    ''' </summary>
    Private Sub btnAttach_ItemClick(sender As Object, e As EventArgs) Handles btnAttach.ItemClick
        For i = 0 To udtRuleTable.SizeCount - 1
            If txtXCoor(i).Text = "" Or txtYCoor(i).Text = "" Then
                sMsg = "Please enter the grade rules."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If
        Next i

        If gbAttach Then
            Call ApplyPoints()
        End If
    End Sub


    ''' <summary>
    ''' After grading, the workflow returns to the start state and Save and Labels become available.
    ''' </summary>
    Private Sub btnGrade_ItemClick(sender As Object, e As EventArgs) Handles btnGrade.ItemClick
        If gbGrade Then
            Call GradePoints()
            btnGrade.Enabled = False
            btnAttach.Enabled = False
            btnSave.Enabled = True
            btnLabels.Enabled = True
            gbStart = True
            gbAttach = False
            gbGrade = False
            gbLabels = True
            gbSave = True
        End If
    End Sub


    ''' <summary>
    ''' Attaches and grades a zero rule for each selected entity in turn, choosing how many points
    ''' to attach from the entity kind.
    ''' </summary>
    Private Sub btnSkip_ItemClick(sender As Object, e As EventArgs) Handles btnSkip.ItemClick
        Dim bResult As Boolean
        Dim lKind As Integer = -1
        Dim i As Integer

        Try
            ' Grade a zero rule.
            If Not CAD1.IsAnythingSelected Then
                sMsg = "Please select an object."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            Else
                sMsg = "Attach a zero grade rule?"
                iResponse = CustomBox(sMsg, gOKCancel)
                If iResponse = gCancel Then Exit Sub
                ' Setting index 0 raises cboRules_SelectedIndexChanged, which clears the grid and
                ' loads the first rule in the list before any points are attached.
                cboRules.SelectedIndex = 0
            End If

            ' Handles are copied out before deselecting, because the loop below changes the
            ' selection. ReDim with the count gives count + 1 elements, and only the first count
            ' are filled.
            iPieceEntityCount = CAD1.GetSelectionCount     ' Save all selected pieces
            ReDim glTempHandle(iPieceEntityCount)
            bResult = CAD1.First(lKind)
            ' Despite its name, lKind receives entity handles here; FirstSelected and NextSelected
            ' walk the selection in order.
            bResult = CAD1.FirstSelected(lKind)
            For i = 0 To iPieceEntityCount - 1
                glTempHandle(i) = lKind
                bResult = CAD1.NextSelected(lKind)
            Next i

            ' Deselecting everything lets each stored entity be selected in turn in the loop
            ' below.
            bResult = CAD1.DeSelectAll()

            ' Loop through each piece for grading.
            For i = 0 To iPieceEntityCount - 1
                ' The entity kind decides how many ApplyPoints calls are made: three for circles,
                ' arcs and ellipses, two for lines and curves, and one for points, symbols and
                ' strings. Each group resets giPointCounter to 0 first. Kinds not listed are
                ' neither attached nor graded.
                bResult = CAD1.SetSelected(glTempHandle(i), True)
                giSelectedHandle = glTempHandle(i)
                lKind = CAD1.GetKind(giSelectedHandle)

                Select Case lKind
                    Case gCircle, gArc, gEllipse
                        ' Three points
                        giPointCounter = 0
                        For iPoint As Integer = 0 To 2
                            Call ApplyPoints()
                        Next

                        'Grade the points
                        Call GradePoints()

                    Case gInvisibleLine, gBoundLine, gCurve     ' Two points
                        giPointCounter = 0
                        For iPoint As Integer = 0 To 1
                            Call ApplyPoints()
                        Next

                        'Grade the points
                        Call GradePoints()

                    Case gPoint, gSymbolInstance, gString       ' One point
                        giPointCounter = 0
                        Call ApplyPoints()
                        'Grade the points
                        Call GradePoints()

                End Select
            Next
            gbSave = True
            bResult = CAD1.DeSelectAll()
            CAD1.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Clears the drawn points and marker and returns the buttons and flags to the start state;
    ''' only a response of 2 goes ahead.
    ''' </summary>
    Private Sub btnClear_ItemClick(sender As Object, e As EventArgs) Handles btnClear.ItemClick
        sMsg = "Clear all points and reset to start?"
        iResponse = CustomBox(sMsg, eMsgType.eYesNo)
        If iResponse <> 2 Then Exit Sub
        Call EraseCircle()
        Call ErasePoints()
        btnGrade.Enabled = False
        btnAttach.Enabled = False
        btnStart.Enabled = True
        gbStart = True
        gbAttach = False
        gbGrade = False
    End Sub


    ''' <summary>
    ''' The base size row is forced to 0 before the rule is added, so the base size always has a
    ''' zero offset; bGradeRuleAdded makes Done offer to update the rule table.
    ''' </summary>
    Private Sub btnAdd_ItemClick(sender As Object, e As EventArgs) Handles btnAdd.ItemClick
        ' This function is called when it is detected that a new combination of style number,
        ' base size name, and rule table name do not appear in the PointGrade table.
        ' First, make sure that the base size point is 0.
        txtXCoor(udtRuleTable.iBaseSize).Text = "0"
        txtYCoor(udtRuleTable.iBaseSize).Text = "0"
        Call AddPointGradeRule()
        bGradeRuleAdded = True
    End Sub


    Private Sub btnUpdate_ItemClick(sender As Object, e As EventArgs) Handles btnUpdate.ItemClick
        ' Update an existing PointGrade rule.
        Call UpdatePointGradeRule()
        bGradeRuleAdded = False
    End Sub


    Private Sub btnZoomAll_ItemClick(sender As Object, e As EventArgs) Handles btnZoomAll.ItemClick
        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()
    End Sub


    Private Sub btnZoomWindow_ItemClick(sender As Object, e As EventArgs) Handles btnZoomWin.ItemClick
        gActiveCAD.ZoomWindowTool()
        gActiveCAD.RedrawTool()
    End Sub


    ''' <summary>
    ''' Construction points and handle points are switched together, based only on the current
    ''' construction point setting.
    ''' </summary>
    Private Sub btnConstPts_ItemClick(sender As Object, e As EventArgs) Handles btnConstPts.ItemClick
        ' Toggle "real time" construction points.
        bConstPoints = gActiveCAD.GetConstructionPoint()

        If bConstPoints = False Then
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)
        Else
            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.SetHandlePoint(False)
        End If

        gActiveCAD.RedrawTool()
    End Sub


    Private Sub btnMovePt_ItemClick(sender As Object, e As EventArgs) Handles btnMovePt.ItemClick
        gActiveCAD.MovePointTool()
        gActiveCAD.RedrawTool()
    End Sub


    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        ' Save runs only when retail mode is on and the GRD module flag is set; otherwise the user
        ' gets a message and nothing is written.
        If gbRetailMode = False Or udtModules.GRD = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            Call CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        Try
            If gbSave Then
                ' A response of 2 erases the base pattern layers before the graded blocks are
                ' built; any other response keeps them.
                sMsg = "Erase base patterns prior to saving?"
                iResponse = CustomBox(sMsg, eMsgType.eYesNo)

                ' Erase base patterns and annotation.
                If iResponse = 2 Then Call EraseLayers()

                ' Create blocks for all graded pattern pieces, notches, symbols and grainline.
                Call CreateGradedBlocks()

                ' Set the pattern type
                udtGlobal.PatternType = 4

                ' Get the path of the graded file.
                Call GetPatternFilePath()
                gsSaveFile = gsFilePath & udtStyle.StyleNum & gsFileExt

                ' Save the LAS file.
                CAD1.SaveLAS(gsSaveFile)

                ' Set the grading done flag and update the Styles table.
                udtStyle.CGRGradingDone = True
                ' The grading done flag is set on udtStyle before UpdateStyleGradingDone is called
                ' to write it to the Styles table.
                Call UpdateStyleGradingDone()
                sMsg = "Style " & udtStyle.StyleNum & " has been saved."
                ' The confirmation closes by itself after 2000 ms, and bSavedFlag then lets Done
                ' exit without the unsaved prompt.
                Call TimedDialog(sMsg, 2000)
                CAD1.ZoomAllTool()
                bSavedFlag = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub


    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub


    Private Sub btnLabels_ItemClick(sender As Object, e As EventArgs) Handles btnLabels.ItemClick
        If gbLabels Then
            frmLabels.ShowDialog()
        End If
    End Sub


    Private Sub btnDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        ' Leaving the form: an optional rule table update, then a prompt to confirm exit when
        ' retail mode is on and the style is unsaved. Otherwise the form closes at once.
        giPieceCounter = 0

        ' If a grade rule was added, prompt user with option to update the rule table before leaving this form.
        If bGradeRuleAdded And gbRetailMode = True Then
            sMsg = "Grade rules were added to the grade rule table?  Update grade rule table prior to exiting Point Grade?"
            iResponse = CustomBox(sMsg, eMsgType.eYesNo)
            If iResponse = 2 Then
                Call UpdateGradeRuleTable()
            End If
        End If

        ' Without retail mode, or once saved, the Else branch exits at once. Otherwise a response
        ' of 2 to the prompt exits, and any other response keeps the form open.
        If bSavedFlag = False And gbRetailMode = True Then
            sMsg = "The style has not been saved.  Exit without saving?"
            iResponse = CustomBox(sMsg, eMsgType.eYesNo)
        Else
            gbAttach = False
            gbChange = False
            gbNext = False
            gbSave = False
            gbGrade = False
            gbLabels = False
            gbSkip = False
            ' The form is disposed before gsFormFlag is set to the welcome form and ShowForm is
            ' called to show it.
            Me.Dispose()
            gsFormFlag = "frmWelcome"
            ShowForm()
            Exit Sub
        End If

        If iResponse = 2 Then
            gbAttach = False
            gbChange = False
            gbNext = False
            gbSave = False
            gbGrade = False
            gbLabels = False
            gbSkip = False
            Me.Dispose()
            gsFormFlag = "frmWelcome"
            ShowForm()
        Else
            Exit Sub
        End If
    End Sub


    '~~~~~~~~~~~~~~~~~~~~~~~~ END SHELL PROGRAM CONTROLS ~~~~~~~~~~~~~~~~~~~~~~~~~~
    ' End Toolbar


    Private Sub CAD1_Resize(sender As Object, e As EventArgs) Handles CAD1.Resize
        ' The drawing is zoomed to fit on each resize, except while the main window is minimized.
        If frmMain.WindowState <> FormWindowState.Minimized Then
            CAD1.ZoomAllTool()
        End If
    End Sub


    Private Sub CAD1_OnDeleteKey() Handles CAD1.DeleteKey
        Dim bResult As Boolean

        ' Erased objects are purged at once, so the deletion cannot be undone.
        sMsg = "Erase selected objects?  This command CANNOT be undone."
        iResponse = CustomBox(sMsg, eMsgType.eYesNo)
        If iResponse <> 2 Then
            Exit Sub
        Else
            bResult = CAD1.EraseSelected()
            CAD1.PurgeErased()
            CAD1.RedrawTool()
        End If
    End Sub


    Private Sub CAD1_OnSpaceBar() Handles CAD1.SpaceBar
        ' The space bar repeats the last user tool by restoring glPrevUserTool; a value of 0 means
        ' no tool, and nothing is tracked.
        glCurrUserTool = glPrevUserTool
        If glCurrUserTool > 0 Then
            Call TrackUndo()
        End If
    End Sub


    Private Sub CAD1_OnEnterKey() Handles CAD1.EnterKey
        CAD1.ProcessEnterKey()
    End Sub


    Private Sub CAD1_OnToolComplete(CmdID As Long) Handles CAD1.ToolComplete
        Select Case CmdID
            ' Command 2139 purges erased entities before the shared completion handling runs.
            Case 2139
                gActiveCAD.PurgeErased()
        End Select

        Call CADToolComplete(CmdID)
    End Sub


    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine()

        ' A change in the command line text makes the control ignore the next mouse message; an
        ' empty command line leaves the label showing its previous text.
        If gsCmdLine <> lblCmd.Text Then gActiveCAD.SetIgnoreNextMouseMessage(1)

        If gsCmdLine <> String.Empty Then
            lblCmd.Text = gsCmdLine.ToUpper
        End If
    End Sub


    Private Sub CAD1_OnNewCommand(CommandID As Long) Handles CAD1.NewCommand
        'The user performed a command so grab the CommandID and store it for later use
        'This is triggered AFTER the tool has been selected, not during the selection
        Select Case CommandID
            ' Commands 2100 and 2101 are ignored entirely, so neither the current tool nor undo
            ' tracking changes.
            Case 2100, 2101
                Exit Sub

            ' Zoom commands are stored in their own variable, so glPrevUserTool keeps the last
            ' non-zoom tool for the space bar to repeat.
            Case eCameoCommands.cpZA, eCameoCommands.cpZW
                glCurrZoomTool = CommandID
                Call ProcessZoomCommands()

            Case Else 'Manipulate the other tools normally.
                glCurrUserTool = CommandID
                glPrevUserTool = glCurrUserTool
                Call TrackUndo()
        End Select
    End Sub


    Private Sub CAD1_OnNewMessage() Handles CAD1.NewMessage
        'This MUST be called to let us keep track of what is currently selected
        'The most important part of this event is that it handles Click and No Message
        Call CADNewMessage()
    End Sub


    Private Sub CAD1_OnEscapeKey() Handles CAD1.EscapeKey
        Dim bResult As Boolean
        lblCmd.Text = ""
        ' Move point clears the selection and notch or text aborts the operation in progress,
        ' before every tool is cleared and aborted. glCurrUserTool returns to 0, while
        ' glPrevUserTool is kept.
        Select Case glCurrUserTool
            Case eCameoCommands.cpMovePt
                bResult = CAD1.DeSelectAll()
            Case eCameoCommands.cpNotch, eCameoCommands.cpText
                CAD1.AbortOperation()
        End Select

        CAD1.ClearCommand()
        CAD1.AbortTool()
        CAD1.RedrawTool()
        glCurrUserTool = 0
    End Sub


    Private Sub CAD1_OnDirectDistance(dDist As Double) Handles CAD1.DirectDistance
        ' This function is called when a value is entered into the direct distance edit box.
        dDist = dDist / udtGlobal.dUnits
        CAD1.SetDirectDistancePoint(dDist)

    End Sub


    Private Sub CAD1_DeSelectAllEvent() Handles CAD1.DeSelectAllEvent
        lblCmd.Text = ""
    End Sub


    Private Sub CAD1_OnUserToolLButtonDown(X As Double, Y As Double) Handles CAD1.UserToolLButtonDown
        ' Clicks made while the user tool started by btnFind is active are handled by the
        ' two-click find point routine.
        Call CADMouseDownFindPoint(X, Y)
    End Sub


    Private Sub cboSizes_Click() Handles cboSizes.SelectedIndexChanged
        ' The chosen size is kept in gsFindSize, and FindPoint uses it to pick the grid row to
        ' fill.
        gsFindSize = cboSizes.Text
    End Sub


    ''' <summary>
    ''' Items are added without clearing the list first, so the combo is filled only during load.
    ''' For example, sizes S, M and L with base M list S and L.
    ''' </summary>
    Private Sub FillSizeCombo()
        ' Fill the find point combo box with all sizes except the base size.
        Dim i As Integer

        For i = 0 To udtRuleTable.SizeCount - 1
            If udtRuleTable.Sizes(i) <> udtRuleTable.BaseSizeName Then
                cboSizes.Properties.Items.Add(udtRuleTable.Sizes(i))
            End If
        Next
    End Sub


    ''' <summary>
    ''' A two-click state machine: the first click stores the base size point, and the second stores
    ''' the target point, runs FindPoint and resets the counter for the next measurement.
    ''' </summary>
    Private Sub CADMouseDownFindPoint(X As Double, Y As Double)
        If iClickCount = 0 Then     ' Store the first point
            gdpP0.X = X
            gdpP0.Y = Y
            iClickCount = 1
            lblCmd.Text = "Snap to point on target size."

        ElseIf iClickCount = 1 Then ' Store the second point
            gdpP1.X = X
            gdpP1.Y = Y
            Call FindPoint()
            iClickCount = 0
        End If
    End Sub


    Private Sub FindPoint()
        ' Find the size which matches the combo box choice.
        Try
            Dim X As Double
            Dim Y As Double
            Dim i As Integer

            ' The grade offset is the target point minus the base point, taken separately for X
            ' and Y.
            X = gdpP1.X - gdpP0.X
            Y = gdpP1.Y - gdpP0.Y

            ' Metric units force GradeUnits to 3 and keep fractional results. In inches CInt
            ' rounds to the nearest integer, so an offset of 0.3 with GradeUnits 8 gives 2.4,
            ' stored as 2.
            If udtGlobal.iUnits = Units.Metric Then
                udtRuleTable.GradeUnits = 3
            End If

            If udtGlobal.iUnits = Units.Metric Then
                X = X * udtRuleTable.GradeUnits
                Y = Y * udtRuleTable.GradeUnits
            Else
                X = CInt(X * udtRuleTable.GradeUnits)
                Y = CInt(Y * udtRuleTable.GradeUnits)
            End If

            ' Only the row whose size matches gsFindSize is written; when no size matches, the
            ' grid is left unchanged apart from the label reset below.
            For i = 0 To udtRuleTable.SizeCount - 1
                If gsFindSize = udtRuleTable.Sizes(i).ToString Then
                    txtXCoor(i).Text = ""
                    txtYCoor(i).Text = ""
                    txtXCoor(i).Text = X.ToString
                    txtYCoor(i).Text = Y.ToString
                    CAD1.RedrawTool()
                    Exit For
                End If
            Next
            lblCmd.Text = ""
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub


    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        ' Restarts the two-click measurement and starts user tool 2. Setting the rule combo to -1
        ' raises cboRules_SelectedIndexChanged, which clears the grid rows for the rule table's
        ' sizes.
        iClickCount = 0
        glEHandle0 = Nothing
        CAD1.UserTool(2)
        lblCmd.Text = "Snap to point on base size."
        cboRules.SelectedIndex = -1
    End Sub


    ''' <summary>
    ''' Rotation needs a selection and a grainline on it; it uses the reference line endpoints
    ''' GradeP0 and GradeP1 stored by btnSet and the direction set by optDirection.
    ''' </summary>
    Private Sub btnRotate_Click(sender As Object, e As EventArgs) Handles btnRotate.Click
        Try
            If Not CAD1.IsAnythingSelected Then
                sMsg = "Please select the pattern to rotate."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' Check for a grainline.
            If Not CheckForGrainLine(GrainP0, GrainP1) Then
                sMsg = "Grainline is not present on this pattern.  The pattern cannot be rotated."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            Else    ' Rotate the component.
                Call RotatePatternPointGrade(iRotateDirection, GradeP0, GradeP1, GrainP0, GrainP1)
                ' After one rotation, the direction options and Rotate are disabled and
                ' bGradeRefLineSet is cleared, so Set must be run again before the next rotation.
                optDirection0.Enabled = False
                optDirection1.Enabled = False
                btnRotate.Enabled = False
                bGradeRefLineSet = False
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub


    Private Sub btnSet_Click(sender As Object, e As EventArgs) Handles btnSet.Click
        ' Only the first selected entity is used: its points 0 and 1 become the reference line
        ' endpoints, and the direction options and Rotate are then enabled.
        Dim lHandle As Integer = -1
        Dim bResult As Boolean

        Try
            If Not CAD1.IsAnythingSelected Then
                sMsg = "Please select the grade reference line for rotation."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub

            Else    ' Get the start and end point of the line grade rule and set the direction options.
                bResult = CAD1.FirstSelected(lHandle)
                Call GetPointBP(lHandle, 0, GradeP0)
                Call GetPointBP(lHandle, 1, GradeP1)
                optDirection0.Enabled = True
                optDirection1.Enabled = True
                btnRotate.Enabled = True
                bGradeRefLineSet = True
                bResult = CAD1.DeSelectAll()
            End If

            CAD1.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub


    Private Sub optDirection(sender As Object, e As EventArgs) Handles optDirection1.Click, optDirection0.Click
        ' Both direction options share this handler; the clicked option's Tag gives the rotation
        ' direction.
        srcChkEdit = sender
        If srcChkEdit Is Nothing Then Exit Sub
        iRotateDirection = srcChkEdit.Tag
    End Sub


    Private Sub cboRules_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRules.SelectedIndexChanged
        ' Clears the grid rows for every size in the rule table, then finds the rule number for
        ' the combo text and loads that rule's values into the grid.
        Try
            Dim i As Integer
            Dim iRuleNumber As Integer

            ' Erase the old rule values from the grid.
            For i = 0 To udtRuleTable.SizeCount - 1
                txtXCoor(i).Text = ""
                txtYCoor(i).Text = ""
            Next

            iRuleNumber = GetPointGradeRule(cboRules.Text)
            Call LoadPointGradeGrid(iRuleNumber)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
End Class
