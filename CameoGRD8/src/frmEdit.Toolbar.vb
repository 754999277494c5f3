' Handles the toolbar, size list, pattern tree and check boxes of the pattern edit form, which
' drives a CAD drawing where each graded size sits on its own layer, numbered as the size index
' plus 50. Before a new piece or size is chosen in the tree or list, any piece left ungrouped for
' editing is rebuilt by ReGroupPattern, so giEditPieceNum and giEditSizeLayer still name that
' piece while it runs. bRegroupFlag is the shared state that gates the drawing tools: they are
' enabled only while it is True, and each regroup clears it and refreshes the buttons. The save
' and DXF handlers share bSavePatternFlag, so an export is skipped while it is True.
' bSelectAllFlag is raised around bulk selection work and is cleared in the Finally blocks of
' ReGroupPattern and btnNest. Command buttons only store a command code in glCurrUserTool or
' glCurrZoomTool and leave the work to a shared dispatcher.
Partial Public Class frmEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Reset Tool
    Private Sub btnReset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReset.ItemClick
        Dim iIndex As Integer

        Try
            gActiveCAD.DeSelectAll()
            If bRegroupFlag Then
                Call ReGroupPattern()
            End If
            ' bReset stays True while SelectedIndex is set to -1 below, because that assignment
            ' can raise lstSizes_SelectedIndexChanged, and the flag stops that handler from hiding
            ' the base size layer again by bShowBaseSize, so every size stays visible after a
            ' reset.
            bReset = True
            ' Every size layer is shown again; with 5 sizes, layers 50 to 54 are turned on.
            For iIndex = 0 To udtRuleTable.SizeCount - 1
                CAD1.SetLayerDisplay((iIndex + 50), True)
            Next iIndex
            CAD1.RedrawTool()
            lstSizes.SelectedIndex = -1
            sbPattern.Caption = ""   'reset pattern name on the status bar
            bReset = False
            ' ReGroupPattern leaves bRegroupFlag False, so in practice this block disables the
            ' drawing tools, which are enabled only while a piece is ungrouped.
            btnLine.Enabled = bRegroupFlag
            btnArc.Enabled = bRegroupFlag
            btnText.Enabled = bRegroupFlag
            btnCopy.Enabled = bRegroupFlag
            btnIntersect.Enabled = bRegroupFlag
            btnMirror.Enabled = bRegroupFlag
            btnMovePt.Enabled = bRegroupFlag
            btnNotches.Enabled = bRegroupFlag
            btnSymbols.Enabled = bRegroupFlag
            btnTM.Enabled = bRegroupFlag
            btnFlipH.Enabled = bRegroupFlag
            btnFlipV.Enabled = bRegroupFlag
            btnRotate.Enabled = bRegroupFlag
            btnScale.Enabled = bRegroupFlag
            ' btnLabels is re-enabled only when the caption of btnReset reads UnNest; otherwise
            ' its state is left as it is.
            If btnReset.Caption = "UnNest" Then btnLabels.Enabled = True
        Catch ex As Exception
            ' The failing method's name is read by reflection and passed with the exception to
            ' GeneralError, as every handler here does.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        ' Export is refused unless retail mode is on and udtModules.GRD is set; the message box is
        ' shown and nothing is written.
        If gbRetailMode = False Or udtModules.GRD = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            Call CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        Try
            ' Once any of the save or DXF handlers finishes, bSavePatternFlag is True and later
            ' clicks do nothing until the flag is cleared.
            If Not bSavePatternFlag Then
                ' A piece still ungrouped is regrouped first, so it is written as one symbol on
                ' its size layer.
                If bRegroupFlag Then
                    Call ReGroupPattern()
                End If
                Dim iIndex As Integer
                For iIndex = 0 To udtRuleTable.SizeCount - 1
                    CAD1.SetLayerDisplay(iIndex + 50, True)
                Next iIndex
                CAD1.RedrawTool()
                ' PatternType is set before GetPatternFilePath, and gsFilePath is read right after
                ' that call; the name joins the path, the style number (say 1042) and gsFileExt
                ' with no separator.
                udtGlobal.PatternType = 4
                Call GetPatternFilePath()
                gsSaveFile = gsFilePath & udtStyle.StyleNum & gsFileExt
                ' If SaveLAS throws, control jumps to the Catch before bSavePatternFlag is set, so
                ' the user can try the save again.
                CAD1.SaveLAS(gsSaveFile)
                sMsg = "Style " & udtStyle.StyleNum & " has been saved."
                Call TimedDialog(sMsg, 2000)
                gActiveCAD.ZoomAllTool()
                bSavePatternFlag = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDXF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDXF.ItemClick
        ' Same licence test as btnSave.
        If gbRetailMode = False Or udtModules.GRD = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            Call CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        Try
            If Not bSavePatternFlag Then
                If bRegroupFlag Then
                    Call ReGroupPattern()
                End If
                Dim iIndex As Integer
                For iIndex = 0 To udtRuleTable.SizeCount - 1
                    CAD1.SetLayerDisplay(iIndex + 50, True)
                Next iIndex
                CAD1.RedrawTool()
                udtGlobal.PatternType = 4
                Call GetPatternFilePath()
                ' Same name rule as the native save but with a fixed extension, e.g. style 1042
                ' gives gsFilePath followed by 1042.dxf.
                gsSaveFile = gsFilePath & udtStyle.StyleNum & ".dxf"
                CAD1.SaveDXF(gsSaveFile)
                sMsg = "Style " & udtStyle.StyleNum & " has been saved as a DXF formatted file."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                ' The flag is shared with btnSave, so a DXF export also blocks a later native save
                ' while it stays True, and the reverse.
                bSavePatternFlag = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnASTM_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnASTM.ItemClick
        ' Only gbRetailMode is tested here, not udtModules.GRD as in btnSave and btnDXF.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        Try
            If Not bSavePatternFlag Then
                If bRegroupFlag Then
                    Call ReGroupPattern()
                End If
                Dim iIndex As Integer
                For iIndex = 0 To udtRuleTable.SizeCount - 1
                    CAD1.SetLayerDisplay(iIndex + 50, True)
                Next iIndex
                CAD1.RedrawTool()
                udtGlobal.PatternType = 4
                Call GetPatternFilePath()
                ' Same file name rule as btnDXF, so both handlers write to the same name for a
                ' style.
                gsSaveFile = gsFilePath & udtStyle.StyleNum & ".dxf"
                CAD1.SaveDXF(gsSaveFile)
                sMsg = "Style " & udtStyle.StyleNum & " has been saved as a .DXF formatted file."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                bSavePatternFlag = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        Call ShowForm()
    End Sub

    ''' <summary>
    ''' Adds one root node per piece, with its name upper-cased and Type and Body Side children; all
    ''' three nodes carry the piece index i in Tag, so clicking any of them selects the same piece
    ''' in tvPatterns_NodeMouseClick.
    ''' </summary>
    Private Sub SetPatternTree(ByVal i As Integer)
        Try
            RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
            RootNode.Tag = i
            RootNode.ImageIndex = 0
            RootNode.SelectedImageIndex = 0
            Nodx = RootNode.Nodes.Add("Type: " & udtPatterns.PieceTypes(i))
            Nodx.ImageIndex = 1
            Nodx.SelectedImageIndex = 1
            Nodx.Tag = i
            ' BodySide 0 is Right, 1 Left and 2 Both; any other value matches no case and leaves
            ' sBodySide holding the text from the previous call, since it is not a local.
            Select Case udtPatterns.BodySide(i)
                Case 0
                    sBodySide = "Right"
                Case 1
                    sBodySide = "Left"
                Case 2
                    sBodySide = "Both"
            End Select
            Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2
            Nodx.Tag = i
            RootNode.ExpandAll()
            RootNode.EnsureVisible()
            ' The details check box becomes usable once at least one piece is in the tree.
            chkShowDetails.Enabled = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub lstSizes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSizes.SelectedIndexChanged
        Dim iIndex As Integer

        Try
            ' bIsLoading skips the layer changes while the list is filled, but the tool buttons,
            ' zoom and redraw at the end still run.
            If Not bIsLoading Then
                gActiveCAD.DeSelectAll()
                ' Regrouping happens before giEditSizeLayer changes below, because ReGroupPattern
                ' finds entities and names the symbol by the current piece and size.
                If bRegroupFlag Then
                    Call ReGroupPattern()
                End If
                If lstSizes.SelectedIndex <> -1 Then
                    ' The list index is the size index and its layer is that index plus 50;
                    ' picking the third size (index 2) makes layer 52 the current, unlocked and
                    ' coloured layer.
                    giEditSizeLayer = lstSizes.SelectedIndex
                    sSizeName = lstSizes.Text
                    For iIndex = 0 To udtRuleTable.SizeCount - 1
                        If iIndex <> giEditSizeLayer Then     'lock other sizes not being edited
                            ' Other sizes are always locked, but hidden only if their layer holds
                            ' data.
                            If CBool(gActiveCAD.GetLayerHasData(iIndex + 50)) Then    'turn off the other sizes
                                gActiveCAD.SetLayerDisplay(iIndex + 50, False)
                            End If
                            gActiveCAD.SetLayerLock(iIndex + 50, True)
                        Else    'unlock the size being edited, and display layer
                            gActiveCAD.SetLayerDisplay(giEditSizeLayer + 50, True)
                            gActiveCAD.SetLayer(-1, giEditSizeLayer + 50)
                            gActiveCAD.SetLayerLock(giEditSizeLayer + 50, False)
                            ' Entities drawn from now on get this size's colour from
                            ' udtSizeRange.Colors, as the layer was just made current.
                            gActiveCAD.SetColor(-1, udtSizeRange.Colors(giEditSizeLayer))
                        End If
                    Next iIndex
                    btnLabels.Enabled = False
                    btnNest.Enabled = False
                Else
                    ' With no size selected, every size layer is shown and unlocked and the
                    ' current colour is black; the colour call repeats once per size with the same
                    ' result.
                    For iIndex = 0 To udtRuleTable.SizeCount - 1
                        gActiveCAD.SetLayerDisplay(iIndex + 50, True)
                        gActiveCAD.SetLayerLock(iIndex + 50, False)
                        gActiveCAD.SetColor(-1, Color.Black)
                    Next iIndex
                    ' Labels and nesting are offered only while no single size is selected.
                    btnLabels.Enabled = True
                    btnNest.Enabled = True
                End If
                ' The base size layer follows chkShowBase except during a reset or while the base
                ' size is being edited; on deselection giEditSizeLayer keeps its old value, so the
                ' last edited size decides this test.
                If Not bReset And giEditSizeLayer <> udtRuleTable.iBaseSize Then
                    Call gActiveCAD.SetLayerDisplay(udtRuleTable.iBaseSize + 50, bShowBaseSize)
                End If
            End If
            btnLine.Enabled = bRegroupFlag
            btnArc.Enabled = bRegroupFlag
            btnText.Enabled = bRegroupFlag
            btnCopy.Enabled = bRegroupFlag
            btnIntersect.Enabled = bRegroupFlag
            btnMirror.Enabled = bRegroupFlag
            btnMovePt.Enabled = bRegroupFlag
            btnNotches.Enabled = bRegroupFlag
            btnSymbols.Enabled = bRegroupFlag
            btnTM.Enabled = bRegroupFlag
            btnFlipH.Enabled = bRegroupFlag
            btnFlipV.Enabled = bRegroupFlag
            btnRotate.Enabled = bRegroupFlag
            btnScale.Enabled = bRegroupFlag
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetFocus()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnNest_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNest.ItemClick
        Dim bResult As Boolean
        Dim lTemp As Long = 0
        Dim ptZero As Point2d

        Try
            gActiveCAD.DeSelectAll()
            ' The caption holds the nest state: UnNest means clicking explodes the nest with
            ' ExplodeGradedNest, ReNest means clicking moves each graded symbol back to its
            ' pattern point.
            If btnNest.Caption = "UnNest" Then
                If bRegroupFlag Then
                    Call ReGroupPattern()
                End If
                Call ExplodeGradedNest()
                gActiveCAD.ZoomAllTool()
                btnNest.Caption = "ReNest"
                ' Labels stay disabled while the nest is exploded and come back after renesting.
                btnLabels.Enabled = False
            ElseIf btnNest.Caption = "ReNest" Then
                bSelectAllFlag = True
                If bRegroupFlag Then 'bRegroupFlag = true if pattern is ungrouped
                    Call ReGroupPattern()
                End If
                bResult = gActiveCAD.DeSelectAll()
                Dim sSymbolName As String
                Dim iPieceNum, iSizeNum As Integer
                For iPieceNum = 0 To udtPatterns.NumPieces - 1
                    For iSizeNum = 0 To udtRuleTable.SizeCount - 1
                        ' Each graded piece is a symbol named piece name plus size name, e.g.
                        ' piece FRONT in size M gives FRONTM; point 0 of the first selected entity
                        ' is its anchor, moved onto dpPatternPt for that piece and size.
                        sSymbolName = udtPatterns.PieceNames(iPieceNum) & udtRuleTable.Sizes(iSizeNum)
                        gActiveCAD.SelectSymbolsByName(sSymbolName)
                        bResult = gActiveCAD.FirstSelected(lTemp)
                        gActiveCAD.GetPoint(lTemp, 0, ptZero.X, ptZero.Y)
                        ' The move is made only when the name matched something.
                        If gActiveCAD.IsAnythingSelected = True Then
                            gActiveCAD.MoveSelected(ptZero.X, ptZero.Y, dpPatternPt(iPieceNum, iSizeNum).X, dpPatternPt(iPieceNum, iSizeNum).Y)
                        End If
                        bResult = gActiveCAD.DeSelectAll()
                    Next iSizeNum
                Next iPieceNum
                gActiveCAD.ZoomAllTool()
                ' Cleared so that the tool buttons below end up disabled after renesting.
                bRegroupFlag = False
                btnNest.Caption = "UnNest"
                btnLabels.Enabled = True
            End If
            btnLine.Enabled = bRegroupFlag
            btnArc.Enabled = bRegroupFlag
            btnText.Enabled = bRegroupFlag
            btnCopy.Enabled = bRegroupFlag
            btnIntersect.Enabled = bRegroupFlag
            btnMirror.Enabled = bRegroupFlag
            btnMovePt.Enabled = bRegroupFlag
            btnNotches.Enabled = bRegroupFlag
            btnSymbols.Enabled = bRegroupFlag
            btnTM.Enabled = bRegroupFlag
            btnFlipH.Enabled = bRegroupFlag
            btnFlipV.Enabled = bRegroupFlag
            btnRotate.Enabled = bRegroupFlag
            btnScale.Enabled = bRegroupFlag
            lblCmd.Text = ""
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            ' bSelectAllFlag is cleared here even when an error was reported.
            bSelectAllFlag = False
        End Try
    End Sub

    Private Sub chkShowBase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowBase.CheckedChanged
        bShowBaseSize = chkShowBase.Checked
        ' The base layer is locked whether shown or hidden, so it cannot be edited from here.
        CAD1.SetLayerDisplay(udtRuleTable.iBaseSize + 50, bShowBaseSize)
        CAD1.SetLayerLock(udtRuleTable.iBaseSize + 50, True)
        CAD1.RedrawTool()
    End Sub

    Private Sub btnLabels_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLabels.ItemClick
        frmLabels.ShowDialog()
    End Sub

    Private Sub btnBack_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBack.ItemClick
        'First goes to Edit Setup
        Me.Dispose()
        frmEditSetup.MdiParent = frmMain
        frmEditSetup.Show()
    End Sub

    Private Sub btnConstPts_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConstPts.ItemClick
        ' The new state is the opposite of what the control reports, and handle points are set to
        ' the same state, so one click toggles both together.
        bConstPoints = Not (CAD1.GetConstructionPoint())
        CAD1.SetConstructionPoint(bConstPoints)
        CAD1.SetHandlePoint(bConstPoints)
        CAD1.RedrawTool()
    End Sub

    Private Sub btnUndo_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.ItemClick
        ' Buttons from here on only store a command code; TrackUndo, ProcessCameoCommands or
        ' ProcessZoomCommands acts on it.
        glCurrUserTool = eCameoCommands.cpUndo
        Call TrackUndo()
    End Sub

    Private Sub btnFlipH_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipH.ItemClick
        glCurrUserTool = eCameoCommands.cpFlipH
        Call ProcessCameoCommands()
    End Sub

    Private Sub btnFlipV_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipV.ItemClick
        glCurrUserTool = eCameoCommands.cpFlipV
        Call ProcessCameoCommands()
    End Sub

    Private Sub btnMirror_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMirror.ItemClick
        glCurrUserTool = eCameoCommands.cpMirror
        Call ProcessCameoCommands()
    End Sub

    Private Sub btnScale_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScale.ItemClick
        glCurrUserTool = eCameoCommands.cpScale
        Call ProcessCameoCommands()
    End Sub

    Private Sub btnZoomAll_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomAll.ItemClick
        ' Zoom buttons write glCurrZoomTool, a separate variable, so a zoom leaves glCurrUserTool
        ' as it was.
        glCurrZoomTool = eCameoCommands.cpZA
        Call ProcessZoomCommands()
    End Sub

    Private Sub btnZoomWindow_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomWindow.ItemClick
        glCurrZoomTool = eCameoCommands.cpZW
        Call ProcessZoomCommands()
    End Sub

    Private Sub btnZoomIn_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.ItemClick
        glCurrZoomTool = eCameoCommands.cpZI
        Call ProcessZoomCommands()
    End Sub

    Private Sub btnZoomOut_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.ItemClick
        glCurrZoomTool = eCameoCommands.cpZO
        Call ProcessZoomCommands()
    End Sub

    Private Sub btnTM_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTM.ItemClick
        ' The TM button maps to the cpSnap command code.
        glCurrUserTool = eCameoCommands.cpSnap
        Call ProcessCameoCommands()
    End Sub

    Private Sub btnStyleText_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStyleText.ItemClick
        frmPrintSettings.ShowDialog()
    End Sub

    Private Sub btnGroup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGroup.ItemClick
        GroupStyleText()
    End Sub
    Private Sub btnUngroup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUngroup.ItemClick
        UnGroupStyleText()
    End Sub
    Private Sub chkShowDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowDetails.CheckedChanged
        Select Case chkShowDetails.Checked
            Case True
                tvPatterns.ExpandAll()
            Case Else
                tvPatterns.CollapseAll()
        End Select
    End Sub

    Private Sub btnSelect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.CheckedChanged
        Dim bAdd As Boolean = btnSelect.Checked
        ' When checked, new picks are added to the current selection rather than replacing it.
        gActiveCAD.SetAddToSelection(bAdd)
    End Sub

    Private Sub cbPan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPan.CheckedChanged
        Dim bPan As Boolean = btnPan.Checked
        If bPan = True Then gActiveCAD.AutoPanTool()
        ' Turning pan off cancels the running command and tool and clears the prompt label.
        If bPan = False Then
            CAD1.ClearCommand()
            CAD1.AbortTool()
            CAD1.RedrawTool()
            lblCmd.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the piece being edited into one symbol: visible entities whose XData slot 0 starts
    ''' with the piece and size code are selected, made into a symbol named sPieceName plus the size
    ''' name, moved to dpPatternPt and tagged with XData.
    ''' </summary>
    Private Sub ReGroupPattern()
        Dim bResult As Boolean
        Dim sSymbolName As String
        Dim lGroupData As Long
        Dim lPieceData As Long
        Dim lSymbolHandle, lTempLayer As Long
        Dim lEHandle As Long = 0
        Dim ptPiece As Point2d

        Try
            bSelectAllFlag = True
            ' Erased entities and unused symbol definitions are cleared before the entity walk and
            ' before a new definition is made.
            Call gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            bResult = gActiveCAD.DeSelectAll()
            bResult = gActiveCAD.First(lEHandle)
            Do While bResult
                lTempLayer = gActiveCAD.GetLayerIndex(lEHandle)
                If gActiveCAD.GetLayerDisplay(lTempLayer) = True Then
                    lGroupData = gActiveCAD.GetXData(lEHandle, 0)
                    ' Len greater than 3 ensures there are at least four digits before the first
                    ' four are taken.
                    If Len(CStr(lGroupData)) > 3 Then
                        Dim xData As Integer = CInt(Mid(CStr(lGroupData), 1, 4))
                        ' The code joins the two numbers as text: piece 3 on size index 2 gives
                        ' "13" and "52", so 1352, and group data 135207 matches while 135307 does
                        ' not.
                        If xData = CInt((giEditPieceNum + 10) & (giEditSizeLayer + 50)) Then
                            gActiveCAD.SetSelected(lEHandle, True)
                            ' lPieceData keeps the group data of the last matching entity; it is
                            ' copied to slot 0 of the new symbol, so the symbol carries the same
                            ' code.
                            lPieceData = lGroupData
                        End If
                    End If
                End If
                bResult = gActiveCAD.Next(lEHandle)
            Loop
            If gActiveCAD.IsAnythingSelected = True Then
                CAD1.SetLayer(-1, giEditSizeLayer + 50)
                sSymbolName = sPieceName & udtRuleTable.Sizes(giEditSizeLayer)
                ' The new symbol is taken to be the last entity, so its handle is read with Last
                ' right after it is created.
                bResult = gActiveCAD.SymbolCreateAutoRefPoint(sSymbolName)
                gActiveCAD.SetDoNotExplodeDef(sSymbolName, False)
                bResult = gActiveCAD.Last(lSymbolHandle)
                gActiveCAD.SetCurrentEntity(lSymbolHandle)
                gActiveCAD.SetSelected(lSymbolHandle, True)
                bResult = gActiveCAD.GetPoint(lSymbolHandle, 0, ptPiece.X, ptPiece.Y)
                If gActiveCAD.IsAnythingSelected = True Then
                    ' Point 0 of the symbol is moved onto the stored pattern point for this piece
                    ' and size.
                    gActiveCAD.MoveSelected(ptPiece.X, ptPiece.Y, dpPatternPt(giEditPieceNum, giEditSizeLayer).X, dpPatternPt(giEditPieceNum, giEditSizeLayer).Y)
                End If
                bResult = gActiveCAD.SetXData(lSymbolHandle, 0, lPieceData)
                ' Slot 4 records the layer number, e.g. 52 for size index 2.
                bResult = gActiveCAD.SetXData(lSymbolHandle, 4, 50 + giEditSizeLayer)
            End If

            ' Cleared even when nothing matched, so the tools are disabled either way.
            bRegroupFlag = False
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            btnLine.Enabled = bRegroupFlag
            btnArc.Enabled = bRegroupFlag
            btnText.Enabled = bRegroupFlag
            btnCopy.Enabled = bRegroupFlag
            btnIntersect.Enabled = bRegroupFlag
            btnMirror.Enabled = bRegroupFlag
            btnMovePt.Enabled = bRegroupFlag
            btnNotches.Enabled = bRegroupFlag
            btnSymbols.Enabled = bRegroupFlag
            btnTM.Enabled = bRegroupFlag
            btnFlipH.Enabled = bRegroupFlag
            btnFlipV.Enabled = bRegroupFlag
            btnRotate.Enabled = bRegroupFlag
            btnScale.Enabled = bRegroupFlag

            If btnNest.Caption = "UnNest" Then btnLabels.Enabled = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            bSelectAllFlag = False
        End Try
    End Sub

    Private Sub tvPatterns_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseClick
        'Single click to select a pattern

        Try
            If Not bIsLoading Then
                gActiveCAD.DeSelectAll()
                bSelectAllFlag = True
                ' The previous piece is regrouped before giEditPieceNum changes, since
                ' ReGroupPattern finds entities by the current piece number.
                If bRegroupFlag Then
                    Call ReGroupPattern()
                End If
                ' The Tag set by SetPatternTree gives the piece index for root and child nodes
                ' alike.
                giEditPieceNum = CInt(e.Node.Tag)
                ' UngroupSelectedPattern then works on the newly chosen piece.
                UngroupSelectedPattern()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
