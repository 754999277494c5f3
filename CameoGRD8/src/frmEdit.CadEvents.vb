' Sets up the pattern-editing form and forwards events from the CAD control into shared global
' tool state. On load, the form applies the skin, points gActiveCAD at its CAD control, clears the
' drawing and loads the pattern file for the current style number. For pattern type 4 it also
' copies the size range into udtRuleTable and records each piece's base point for every size. CAD
' key, command and selection events and the toolbar buttons mostly set glCurrUserTool (and
' glPrevUserTool) and then call TrackUndo, CADToolComplete or CADMouseDown. The flags bIsLoading
' and bSelectAllFlag are raised while loading or during programmatic selection and are cleared in
' Finally blocks.
Imports DevExpress.XtraEditors

Partial Public Class frmEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sFilePathName As String
            Dim i As Integer
            ' Raised for the whole load, and reset in Finally so it clears even when a step
            ' throws.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Call Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Must be assigned first, because later handlers and the Finally block call through
            ' gActiveCAD rather than CAD1.
            gActiveCAD = Me.CAD1
            modControlArrays.lblCmd = Me.lblCmd
            With lblCmd
                .Text = ""
            End With
            Call LoadEditControlArrays()
            If udtGlobal.ShowSuperTips Then
                Call LoadEditSuperToolTips()
            End If
            Call GetPatternFilePath()
            ' The parts are concatenated with no separator added, so any separator has to be
            ' present already in gsFilePath.
            sFilePathName = gsFilePath & udtStyle.StyleNum & gsFileExt
            Me.CAD1.SetConstructionPoint(True)
            Me.CAD1.SetHandlePoint(True)
            Me.CAD1.SetPreviewMode(False)
            ' Purges and clears whatever the control held before, so the loaded file starts in an
            ' empty drawing.
            Me.CAD1.PurgeErased()
            Me.CAD1.UnloadUnusedSymbolDefinitions()
            Me.CAD1.ClearDrawing()
            Me.CAD1.RedrawTool()
            Me.CAD1.SetAutoFocus(False)
            Me.CAD1.InterceptCommand(True)
            Me.CAD1.LoadLAS(sFilePathName)
            Me.CAD1.ZoomAllTool()
            ' Only pattern type 4 loads the size range, fills the size list and computes per-size
            ' piece locations.
            If udtGlobal.PatternType = 4 Then
                Call LoadSizeRangeRecord()
                udtRuleTable.SizeCount = udtSizeRange.SizeCount
                ' ReDim to SizeCount gives indices 0 to SizeCount, and the loop fills 0 to
                ' SizeCount-1. For example, SizeCount 5 gives six slots, of which five are filled.
                ReDim udtRuleTable.Sizes(udtRuleTable.SizeCount)
                For i = 0 To udtSizeRange.SizeCount - 1
                    Me.lstSizes.Items.Add("Size " & udtSizeRange.Sizes(i), i)
                    udtRuleTable.Sizes(i) = udtSizeRange.Sizes(i)
                Next i
                udtRuleTable.iBaseSize = udtSizeRange.iBaseSize
                ' Starts with no size selected in the list.
                Me.lstSizes.SelectedIndex = -1
                Me.lstSizes.Focus()
                ' Must be sized before GetPatternLocations, which writes dpPatternPt(i, j) for
                ' every piece i and size j.
                ReDim dpPatternPt(udtPatterns.NumPieces, udtRuleTable.SizeCount)
                Call GetPatternLocations()
            End If
            Me.tvPatterns.Nodes.Clear()
            For i = 0 To udtPatterns.NumPieces - 1
                Call SetPatternTree(i)
            Next
            ' Nodes(0) raises if no piece node was added, and the Catch below reports that.
            Me.tvPatterns.SelectedNode = Me.tvPatterns.Nodes(0)
            Me.tvPatterns.ExpandAll()
            Me.sbStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            Me.sbPattern.Caption = ""
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Runs whether or not loading succeeded, so the view is zoomed to extents once the
            ' form settles.
            gActiveCAD.DelayZoomAllTool(100)
            bIsLoading = False
        End Try
    End Sub
    Private Sub GetPatternLocations()
        Dim bOK As Boolean
        Dim lSymbolHandle As Long = 0
        Dim i As Integer
        Dim j As Integer
        Dim sPieceSize As String
        Try
            ' While set, CAD1_OnSelectObject skips GetSelectedObjectProperties, so the scripted
            ' selections below do not trigger property updates.
            bSelectAllFlag = True
            Call gActiveCAD.DeSelectAll()
            For i = 0 To udtPatterns.NumPieces - 1
                For j = 0 To udtRuleTable.SizeCount - 1
                    ' The symbol name is the piece name followed directly by the size. For
                    ' example, "FRONT" and "10" give "FRONT10".
                    sPieceSize = udtPatterns.PieceNames(i) & udtRuleTable.Sizes(j)
                    Call Me.CAD1.SelectSymbolsByName(sPieceSize)
                    bOK = Me.CAD1.FirstSelected(lSymbolHandle)
                    ' Takes point 0 of the first selected symbol as that piece's location for size
                    ' j.
                    Call GetPointBP(lSymbolHandle, 0, dpPatternPt(i, j))
                    bOK = Me.CAD1.DeSelectAll
                Next j
            Next i
            bOK = Me.CAD1.DeSelectAll
            Call Me.CAD1.RedrawTool
            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            bSelectAllFlag = False
        End Try
    End Sub
    Private Sub CAD1_DeSelectAllEvent() Handles CAD1.DeSelectAllEvent
        Me.lblCmd.Text = ""
    End Sub
    Private Sub CAD1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles CAD1.Resize
        ' Zooming is skipped while the main form is minimized.
        If frmMain.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.CAD1.ZoomAllTool()
    End Sub
    Private Sub CAD1_OnDeleteKey() Handles CAD1.DeleteKey
        If Me.CAD1.IsAnythingSelected Then
            ' The erase tool is recorded before TrackUndo, so the deletion is tracked as an erase.
            glCurrUserTool = eCameoCommands.cpErase
            If glCurrUserTool > 0 Then Call TrackUndo()
        End If
        Me.CAD1.RedrawTool()
        Me.lblCmd.Text = ""
    End Sub
    Private Sub CAD1_OnDirectDistance(ByVal dDist As Double) Handles CAD1.DirectDistance
        ' Converts the typed distance into drawing units. For example, 25.4 with dUnits 25.4
        ' becomes 1.
        dDist = dDist / udtGlobal.dUnits
        Me.CAD1.SetDirectDistancePoint(dDist)
    End Sub
    Private Sub CAD1_OnEnterKey() Handles CAD1.EnterKey
        Me.CAD1.ProcessEnterKey()
    End Sub
    Private Sub CAD1_OnEscapeKey() Handles CAD1.EscapeKey
        If gbShowDocker Then
            frmDocker.Dispose()
        End If
        Me.lblCmd.Text = ""
        ' Tool-specific cleanup runs before the generic clear and abort: move-point drops its
        ' selection, and notch and text cancel their pending operation.
        Select Case glCurrUserTool
            Case eCameoCommands.cpMovePt
                Dim bOK As Boolean
                bOK = Me.CAD1.DeSelectAll
            Case eCameoCommands.cpNotch, eCameoCommands.cpText
                Me.CAD1.AbortOperation
        End Select
        Me.CAD1.ClearCommand
        Me.CAD1.AbortTool
        Me.CAD1.RedrawTool
        ' Zero makes the later glCurrUserTool > 0 checks skip TrackUndo until a new tool is
        ' chosen.
        glCurrUserTool = 0
    End Sub
    Private Sub CAD1_OnNewCommand(ByVal CommandID As Long) Handles CAD1.NewCommand
        Select Case CommandID
            ' Commands 2100 and 2101 are ignored, because this branch is empty.
            Case 2100 To 2101
            ' Zoom commands leave glCurrUserTool and glPrevUserTool untouched, so the space bar
            ' still repeats the last drawing tool.
            Case eCameoCommands.cpZA, eCameoCommands.cpZW
                glCurrZoomTool = CommandID
                Call ProcessZoomCommands()
            Case Else
                glCurrUserTool = CommandID
                ' The previous tool is saved here so that CAD1_OnSpaceBar can restart it.
                glPrevUserTool = glCurrUserTool
                Call TrackUndo()
        End Select
    End Sub
    Private Sub CAD1_OnNewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine()
        ' When the command prompt changes, the next mouse message is ignored.
        If gsCmdLine <> lblCmd.Text Then
            gActiveCAD.SetIgnoreNextMouseMessage(1)
        End If
        ' An empty command line leaves the current label text unchanged.
        If gsCmdLine = "" Then Exit Sub
        lblCmd.Text = gsCmdLine.ToUpper
    End Sub
    Private Sub CAD1_OnNewMessage() Handles CAD1.NewMessage
        Call CADNewMessage()
    End Sub
    Private Sub CAD1_OnSelectObject() Handles CAD1.SelectObjectEvent
        Try
            glPrevUserTool = glCurrUserTool
            gbSelectFlag = True
            ' Programmatic selection from GetPatternLocations lands in this empty branch.
            If bSelectAllFlag Then
            Else
                Call GetSelectedObjectProperties()
            End If
            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Private Sub CAD1_OnSpaceBar() Handles CAD1.SpaceBar
        ' Restores the last tool saved by CAD1_OnNewCommand or CAD1_OnSelectObject and restarts it
        ' through TrackUndo.
        glCurrUserTool = glPrevUserTool
        If glCurrUserTool > 0 Then Call TrackUndo()
    End Sub
    Private Sub CAD1_OnToolComplete(ByVal CmdID As Long) Handles CAD1.ToolComplete
        Select Case CmdID
            ' Command 2139 purges erased entities before the shared completion handling.
            Case 2139
                gActiveCAD.PurgeErased
        End Select
        Call CADToolComplete(CmdID)
    End Sub
    Private Sub CAD1_OnUserToolLButtonDown(ByVal X As Double, ByVal Y As Double) Handles CAD1.UserToolLButtonDown
        Call CADMouseDown(X, Y)
    End Sub
    Private Sub btnLine_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLine.ItemClick
        glCurrUserTool = eCameoCommands.cpLine
        Call TrackUndo()
    End Sub
    Private Sub btnArc_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArc.ItemClick
        glCurrUserTool = eCameoCommands.cpArc
        Call TrackUndo()
    End Sub
    Private Sub btnText_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.ItemClick
        glCurrUserTool = eCameoCommands.cpText
        Call TrackUndo()
    End Sub
    Private Sub btnCopy_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.ItemClick
        glCurrUserTool = eCameoCommands.cpCopy
        Call TrackUndo()
    End Sub
    Private Sub btnIntersect_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntersect.ItemClick
        glCurrUserTool = eCameoCommands.cpTrim
        Call TrackUndo
    End Sub
    Private Sub btnMovePt_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMovePt.ItemClick
        ' Unlike the other buttons, move-point starts its tool directly rather than through
        ' TrackUndo.
        glCurrUserTool = eCameoCommands.cpMovePt
        gActiveCAD.MovePointTool()
        gActiveCAD.RedrawTool()
    End Sub
    Private Sub btnRotate_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotate.ItemClick
        ' The rotate button selects cpZD.
        glCurrUserTool = eCameoCommands.cpZD
        Call TrackUndo()
    End Sub
    Private Sub btnNotches_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotches.ItemClick
        glCurrUserTool = eCameoCommands.cpNotch
        Call TrackUndo
    End Sub
    Private Sub btnSymbols_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSymbols.ItemClick
        glCurrUserTool = eCameoCommands.cpTM
        Call TrackUndo
    End Sub
End Class
