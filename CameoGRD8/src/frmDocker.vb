''' <summary>
''' The edit screen's tool panel: the inputs of the tool that opened it (glCurrUserTool) and an
''' Apply that runs the tool on the drawing.
''' </summary>
Public Class frmDocker

    ' The tool whose panel is shown. While the same tool stays, the values typed are kept.
    Private lPanelTool As Long = -1

    Private Sub frmDocker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The panel stands at the right of the main window, below its toolbars.
        If Owner IsNot Nothing Then Location = New Point(Owner.Right - Width - 30, Owner.Top + 150)
    End Sub

    Private Sub frmDocker_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Escape on the edit screen disposes the panel only while gbShowDocker is True, so
        ' clearing the flag here, however the panel closes, keeps that handler from disposing it
        ' again.
        gbShowDocker = False
    End Sub

    ''' <summary>
    ''' Shows the inputs of the current tool.
    ''' </summary>
    Friend Sub LoadPanel()
        Dim lHandle As Long
        Dim sName As String
        Dim i As Integer

        Try
            ' lPanelTool starts at -1, so the first call builds the panel for any tool other than
            ' -1; later calls rebuild it only when the tool changes.
            If lPanelTool = glCurrUserTool Then Exit Sub
            lPanelTool = glCurrUserTool
            ' A tool with no Case below keeps the previous captions, but with an empty choice
            ' list, a blank result and Apply shown.
            cboChoice.Properties.Items.Clear()
            lblResult.Text = ""
            btnApply.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            Select Case glCurrUserTool
                Case eCameoCommands.cpNotch
                    SetPanel("Notches", "Type:", "Depth:", "Width:", "Distance:")
                    cboChoice.Properties.Items.AddRange({"Slit", "T", "V", "U", "Castle"})
                    cboChoice.SelectedIndex = 0
                    ' Defaults are shown in the user's units: with dUnits 2.54 the depth and width
                    ' read 0.635, and Apply divides them back to 0.25.
                    txtValue1.Text = CStr(0.25 * udtGlobal.dUnits)
                    txtValue2.Text = CStr(0.25 * udtGlobal.dUnits)
                    txtValue3.Text = "0"
                Case eCameoCommands.cpScale
                    SetPanel("Scale", "", "Horizontal:", "Vertical:", "")
                    txtValue1.Text = "1"
                    txtValue2.Text = "1"
                Case eCameoCommands.cpCopy
                    SetPanel("Copy Objects", "", "Copies:", "", "")
                    txtValue1.Text = "1"
                Case eCameoCommands.cpTM
                    SetPanel("Place Symbol", "Symbol:", "", "", "")
                    ' The first name is read before the loop and each pass adds one name, then
                    ' advances, so a count of 3 adds 3 names and a count of 0 adds none.
                    sName = gActiveCAD.GetFirstSymbolDefName()
                    For i = 1 To gActiveCAD.GetSymbolDefinitionCount()
                        cboChoice.Properties.Items.Add(sName)
                        sName = gActiveCAD.GetNextSymbolDefName()
                    Next
                    If cboChoice.Properties.Items.Count > 0 Then cboChoice.SelectedIndex = 0
                    ' Apply has no case for cpTM or cpSnap, so it is hidden for them.
                    btnApply.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Case eCameoCommands.cpSnap
                    SetPanel("Tape Measure", "", "", "", "")
                    btnApply.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Case 1048
                    SetPanel("Text Properties", "", "Height:", "Angle:", "")
                    ' Only the first selected text fills the fields. If no text is selected, the
                    ' fields keep their earlier values, while Apply changes every selected text.
                    For Each lHandle In GetSelectedHandles()
                        If gActiveCAD.GetKind(lHandle) = eCameoObjects.cpText Then
                            ' The height is multiplied by dUnits for display, the inverse of the
                            ' division on Apply. The angle is shown as stored.
                            txtValue1.Text = CStr(gActiveCAD.GetTextHeight(lHandle) * udtGlobal.dUnits)
                            txtValue2.Text = CStr(gActiveCAD.GetTextAngle(lHandle))
                            Exit For
                        End If
                    Next
                Case eCameoCommands.cpZD
                    SetPanel("Rotate by Angle", "", "Angle:", "", "")
                    txtValue1.Text = "0"
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Captions of the panel; an input whose caption is empty is hidden.
    ''' </summary>
    Private Sub SetPanel(ByVal sTitle As String, ByVal sChoice As String, ByVal sValue1 As String, ByVal sValue2 As String, ByVal sValue3 As String)
        Text = sTitle
        lblScreen.Caption = sTitle
        lblChoice.Text = sChoice
        lblValue1.Text = sValue1
        lblValue2.Text = sValue2
        lblValue3.Text = sValue3
        ' An empty caption hides both the label and its input, so the Scale panel shows only the
        ' two value boxes.
        lblChoice.Visible = sChoice <> ""
        cboChoice.Visible = sChoice <> ""
        lblValue1.Visible = sValue1 <> ""
        txtValue1.Visible = sValue1 <> ""
        lblValue2.Visible = sValue2 <> ""
        txtValue2.Visible = sValue2 <> ""
        lblValue3.Visible = sValue3 <> ""
        txtValue3.Visible = sValue3 <> ""
    End Sub

    Private Sub btnApply_ItemClick(sender As Object, e As EventArgs) Handles btnApply.ItemClick
        Dim dDepth As Double
        Dim dWidth As Double
        Dim dDistance As Double
        Dim dStep As Double
        Dim bpLL As Point2d
        Dim bpUR As Point2d
        Dim i As Integer

        Try
            Select Case glCurrUserTool
                Case eCameoCommands.cpNotch
                    ' Typed lengths are in the user's units, like typed distances on the drawing.
                    dDepth = Val(txtValue1.Text) / udtGlobal.dUnits
                    dWidth = Val(txtValue2.Text) / udtGlobal.dUnits
                    dDistance = Val(txtValue3.Text) / udtGlobal.dUnits
                    ' The notch routines make their symbol of everything selected, so only their
                    ' own lines may be.
                    gActiveCAD.DeSelectAll()
                    ' Indices follow the list order built in LoadPanel (Slit, T, V, U, Castle).
                    ' Slit takes no width, and index -1 draws nothing.
                    Select Case cboChoice.SelectedIndex
                        Case 0
                            DrawSlitNotch(dDepth, dDistance)
                        Case 1
                            DrawTNotch(dDepth, dWidth, dDistance)
                        Case 2
                            DrawVNotch(dDepth, dWidth, dDistance)
                        Case 3
                            DrawUNotch(dDepth, dWidth, dDistance)
                        Case 4
                            DrawCastleNotch(dDepth, dWidth, dDistance)
                    End Select
                    ' The notches draw on layer 4; what is drawn next goes on the size again.
                    gActiveCAD.SetLayer(-1, giEditSizeLayer + 50)
                Case eCameoCommands.cpScale
                    ' Scale factors are ratios, so they are not divided by dUnits; 1 and 1 leave
                    ' the selection unchanged.
                    gActiveCAD.ScaleSelected(gdpP0.X, gdpP0.Y, Val(txtValue1.Text), Val(txtValue2.Text))
                Case eCameoCommands.cpCopy
                    ' The copies go side by side to the right, spaced by the edit screen's Length.
                    If GetExtentsBP(GetSelectedHandles(), bpLL, bpUR) Then
                        ' The step is the selection's width plus the Length in drawing units: a
                        ' width of 4 with Length 2.54 and dUnits 2.54 gives 5. If GetExtentsBP
                        ' returns False, nothing is copied.
                        dStep = bpUR.X - bpLL.X + Val(frmEdit.txtCopyLength.EditValue) / udtGlobal.dUnits
                        ' CInt rounds half to even, so "2.5" makes 2 copies. Zero or a negative
                        ' count skips the loop.
                        For i = 1 To CInt(Val(txtValue1.Text))
                            gActiveCAD.CopySelected(dStep, 0)
                        Next
                    End If
                Case 1048
                    For Each lHandle As Long In GetSelectedHandles()
                        If gActiveCAD.GetKind(lHandle) = eCameoObjects.cpText Then
                            ' Typed heights are divided by dUnits like the notch lengths. Angles
                            ' are applied as typed.
                            gActiveCAD.SetTextHeight(lHandle, Val(txtValue1.Text) / udtGlobal.dUnits)
                            gActiveCAD.SetTextAngle(lHandle, Val(txtValue2.Text))
                        End If
                    Next
                Case eCameoCommands.cpZD
                    ' Rotation is about gdpP0, the same point Scale uses, with the angle unscaled.
                    gActiveCAD.RotateSelected(gdpP0.X, gdpP0.Y, Val(txtValue1.Text))
            End Select
            ' The redraw runs after every case, and also after a tool that has no case here.
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnClose_ItemClick(sender As Object, e As EventArgs) Handles btnClose.ItemClick
        Me.Close()
        ' The panel closes first, and the tool is then completed with 0 rather than with the
        ' current tool's id.
        CADToolComplete(0)
    End Sub

End Class
