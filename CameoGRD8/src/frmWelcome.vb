''' <summary>
''' Hub screen whose buttons each close it and open another screen by name through OpenScreen. The
''' three grade buttons share one handler, which first sets udtRuleTable.GradeMethod so that the
''' grade setup screen opens for that method.
''' </summary>
Public Class frmWelcome

    ''' <summary>
    ''' Closes the hub and opens the screen named sForm.
    ''' </summary>
    Private Sub OpenScreen(ByVal sForm As String)
        Me.Dispose()
        ' gsFormFlag is set before ShowForm is called.
        gsFormFlag = sForm
        ShowForm()
    End Sub

    Private Sub btnSizeRanges_ItemClick(sender As Object, e As EventArgs) Handles btnSizeRanges.ItemClick
        OpenScreen("frmSizeRanges")
    End Sub

    Private Sub btnCGRTables_ItemClick(sender As Object, e As EventArgs) Handles btnCGRTables.ItemClick
        OpenScreen("frmCreateCGRTable")
    End Sub

    Private Sub btnMGRTables_ItemClick(sender As Object, e As EventArgs) Handles btnMGRTables.ItemClick
        OpenScreen("frmCreateMGRTable")
    End Sub

    Private Sub btnGrade_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGradeCGR.ItemClick, btnGradeMGR.ItemClick, btnGradePGR.ItemClick
        If e.Item Is btnGradeMGR Then
            udtRuleTable.GradeMethod = enGradeMethod.MGR
        ElseIf e.Item Is btnGradeCGR Then
            udtRuleTable.GradeMethod = enGradeMethod.CGR
        Else
            ' Only the three grade buttons are wired to this handler, so the Else branch is the
            ' PGR button.
            udtRuleTable.GradeMethod = enGradeMethod.PGR
        End If
        OpenScreen("frmGradeSetup")
    End Sub

    Private Sub btnEdit_ItemClick(sender As Object, e As EventArgs) Handles btnEdit.ItemClick
        OpenScreen("frmEditSetup")
    End Sub

End Class
