' Form code that breaks a chosen piece's grouped symbol into loose entities for editing, lines up
' every piece-size symbol in a row to the right of the drawing, and routes four toolbar buttons to
' the CAD key handlers. Both drawing routines work through gActiveCAD and look up symbols by piece
' name joined to size name from udtPatterns and udtRuleTable. Ungrouping sets bRegroupFlag, which
' decides whether the drawing tools are usable.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars

Partial Public Class frmEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the symbol name, selects every symbol with that name and explodes it. If the pattern
    ''' type is not 1 and no size is picked in lstSizes, the name stays empty. With piece "FRONT"
    ''' and size "10" the name is "FRONT10".
    ''' </summary>
    Private Sub UngroupSelectedPattern()

        Dim sPieceSizeName As String
        Dim iReturn As Integer

        sPieceSizeName = ""

        Try
            Call gActiveCAD.DeSelectAll()
            ' sPieceName is not local, so this also changes the piece name that other form code
            ' sees.
            sPieceName = udtPatterns.PieceNames(giEditPieceNum)

            Select Case udtGlobal.PatternType
                Case 1
                    sPieceSizeName = sPieceName
                    ' The jump skips the size check, so the bare piece name is what gets selected.
                    GoTo UngroupNow
                Case Else
            End Select

            If (lstSizes.SelectedIndex <> -1) Then
                sPieceSizeName = sPieceName & udtRuleTable.Sizes(giEditSizeLayer)
            End If


UngroupNow:
            iReturn = gActiveCAD.SelectSymbolsByName(sPieceSizeName)
            If (iReturn > 0) Then
                If gActiveCAD.IsAnythingSelected() Then
                    ' The definition's do-not-explode setting is cleared before ExplodeTool so
                    ' that the explode acts on this symbol.
                    Call gActiveCAD.SetDoNotExplodeDef(sPieceSizeName, False)
                    Call gActiveCAD.ExplodeTool()
                    Call gActiveCAD.UnloadUnusedSymbolDefinitions()
                    Call gActiveCAD.PurgeErased()
                    ' For example, giEditSizeLayer 3 puts the pieces on layer 53.
                    Call gActiveCAD.SetLayer(-1, CLng(giEditSizeLayer + 50))   'Sets any broken pieces to layers 50 thru 99
                End If
                ' The caption and bRegroupFlag change only when the name matched at least one
                ' symbol.
                sbPattern.Caption = "Pattern: " & sPieceName & " Size " & udtRuleTable.Sizes(giEditSizeLayer)
                bRegroupFlag = True
                btnLabels.Enabled = False
            End If

            ' bRegroupFlag is never cleared here, so when nothing matched, the tools keep the
            ' state left by an earlier ungroup.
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
            bSavePatternFlag = False

			Call gActiveCAD.RedrawTool()
			Call gActiveCAD.SetFocus()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		Finally
			' Runs even after an error is reported, so the select-all flag never stays set.
			bSelectAllFlag = False
		End Try

	End Sub


    ''' <summary>
    ''' Goes through pieces first and sizes second, so all sizes of one piece sit side by side
    ''' before the next piece. The extents are measured again for each symbol, so each one lands 1
    ''' unit right of the last.
    ''' </summary>
    Private Sub ExplodeGradedNest()

        Dim uMaxBP As Point2d
        Dim uMinBP As Point2d
        Dim bReturn As Boolean
        Dim lFirstNode As Long
        Dim uCurrentZoomBP As Point2d
        Dim uOldBP As Point2d

        Try
            Call gActiveCAD.DeSelectAll()
            For i As Integer = 0 To udtPatterns.NumPieces - 1
                For j As Integer = 0 To udtRuleTable.SizeCount - 1
                    Dim sPieceSizeName As String = udtPatterns.PieceNames(i) & udtRuleTable.Sizes(j)

                    ' Zoom to everything in the drawing.
                    bReturn = gActiveCAD.SelectAll()
                    Call gActiveCAD.ZoomSelectedTool()
                    ' Fills uMaxBP and uMinBP with the bounds of the zoomed view, which here is
                    ' the whole drawing.
                    Call GetCurrentZoomBP(uMaxBP, uMinBP)
                    'Move 1 to the right
                    uMaxBP.X += 1

                    ' The piece goes to the right of everything, at Y = 0.
                    uCurrentZoomBP.X = uMaxBP.X
                    uCurrentZoomBP.Y = 0

                    ' Select the piece
                    bReturn = gActiveCAD.DeSelectAll()
                    Call gActiveCAD.SelectSymbolsByName(sPieceSizeName)
                    bReturn = gActiveCAD.FirstSelected(lFirstNode)
                    ' The height of the move comes from the first point of the first selected
                    ' entity; the piece's left edge ends up at the target.
                    Call gActiveCAD.GetPoint(lFirstNode, 0, uOldBP.X, uOldBP.Y)

                    ' Move it over
                    If gActiveCAD.IsAnythingSelected Then
                        Call gActiveCAD.ZoomSelectedTool()
                        ' Zooming to the selection alone makes uMinBP.X the piece's left edge. If
                        ' the drawing ends at X 40 and the piece starts at X 5, it moves 36 to the
                        ' right.
                        Call GetCurrentZoomBP(uMaxBP, uMinBP)
                        Call gActiveCAD.MoveSelected(uMinBP.X, uOldBP.Y, uCurrentZoomBP.X, uCurrentZoomBP.Y)
                    End If
                    bReturn = gActiveCAD.DeSelectAll()
                Next j
            Next i
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try
    End Sub

    ''' <summary>
    ''' These four buttons call the same handlers as the matching keys, so a click and a key press
    ''' behave the same.
    ''' </summary>
    Private Sub btnDelete_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnDelete.ItemClick
        Call CAD1_OnDeleteKey()
    End Sub

    Private Sub btnEscape_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnEscape.ItemClick
        Call CAD1_OnEscapeKey()
    End Sub

    Private Sub btnSpace_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnSpace.ItemClick
        Call CAD1_OnSpaceBar()
    End Sub

    Private Sub btnEnter_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnEnter.ItemClick
        Call CAD1_OnEnterKey()
    End Sub

End Class
