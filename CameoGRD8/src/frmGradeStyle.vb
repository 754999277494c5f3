Imports DevExpress.XtraBars

''' <summary>
''' Grades the opened style with the CGR rule table or MGR size table in udtRuleTable, shows its
''' rules, measures the selection and saves the graded nest.
''' </summary>
Public Class frmGradeStyle

    Private sMsg As String
    Private iResponse As Integer

    Private Sub frmGradeStyle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = "frmGradeStyle"
            gActiveCAD = CAD1
            modControlArrays.lstRules = lstRules

            '*** Load the pieces and the style's drawing ***
            Call LoadPatternRecord()
            Call GetPatternFilePath()
            Dim sFilePath As String = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.ShowScrollBars(True)
            gActiveCAD.ClearDrawing()
            gActiveCAD.LoadLAS(sFilePath)

            ' Explode all chained patterns, as the point grade screen does.
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.ExplodeTool()
            End If
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.ZoomAllTool()

            sbStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            sbTableName.Caption = "Rule Table: " & udtRuleTable.TableName
            lblMeasure.Caption = ""

            ' Only a CGR rule table has rules (X and Y rows with descriptions) to list.
            If udtRuleTable.GradeMethod = enGradeMethod.CGR Then
                Call LoadRuleListBox()
            Else
                lstRules.Items.Clear()
            End If

            btnGrade.Enabled = True
            gbSave = False
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnGrade_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnGrade.ItemClick
        Try
            Me.Cursor = Cursors.WaitCursor
            giPieceCounter = 0
            Select Case udtRuleTable.GradeMethod
                Case enGradeMethod.MGR
                    Call StartMGRGrade()
                Case Else
                    Call StartCGRGrade()
            End Select
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            ' A style is graded once; grading again would grade the graded copies too.
            btnGrade.Enabled = False
            gbSave = True
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnShowRules_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnShowRules.ItemClick
        ' ShowGradeRules labels the pieces 0 to giPieceCounter - 1, which the MGR grade sets back to 0.
        Call EraseRulesLayer()
        giPieceCounter = udtPatterns.NumPieces
        Call ShowGradeRules()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnHideRules_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHideRules.ItemClick
        Call EraseRulesLayer()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub cboTextHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTextHeight.SelectedIndexChanged
        Dim dTextHeight As Double = Val(cboTextHeight.Text)
        ' Labels shown later take the same height.
        gActiveCAD.SetTextHeight(-1, dTextHeight)
        Call ChangeRuleTextHeight(dTextHeight)
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        Call GetSelectedLengths()
    End Sub

    Private Sub CAD1_Resize(sender As Object, e As EventArgs) Handles CAD1.Resize
        If frmMain.WindowState <> FormWindowState.Minimized Then
            CAD1.ZoomAllTool()
        End If
    End Sub

    Private Sub btnZoomAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnZoomAll.ItemClick
        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
        If gbRetailMode = False Or udtModules.GRD = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            Call CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        Try
            If gbSave Then
                sMsg = "Erase base patterns prior to saving?"
                iResponse = CustomBox(sMsg, eMsgType.eYesNo)

                ' Erase base patterns and annotation.
                If iResponse = 2 Then Call EraseLayers()

                ' Create blocks for all graded pattern pieces.
                Call CreateGradedBlocks()

                udtGlobal.PatternType = 4
                Call GetPatternFilePath()
                gsSaveFile = gsFilePath & udtStyle.StyleNum & gsFileExt
                CAD1.SaveLAS(gsSaveFile)

                ' Set the grading done flag of the grade method and update the Styles table.
                If udtRuleTable.GradeMethod = enGradeMethod.MGR Then
                    udtStyle.MGRGradingDone = True
                Else
                    udtStyle.CGRGradingDone = True
                End If
                Call UpdateStyleGradingDone()
                sMsg = "Style " & udtStyle.StyleNum & " has been saved."
                Call TimedDialog(sMsg, 2000)
                CAD1.ZoomAllTool()
                gbSave = False
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDone.ItemClick
        giPieceCounter = 0
        gbSave = False
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
