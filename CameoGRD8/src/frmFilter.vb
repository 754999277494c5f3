''' <summary>
''' Lets the user pick the date range for the style list on the grade setup screen. The pickers
''' start from udtShow, and OK writes the dates back and rebuilds that screen's style tree with the
''' loader for the current grade method.
''' </summary>
Public Class frmFilter

    Private Sub frmFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' An unset date (Date.MinValue) shows as today, so the first filter starts as a
            ' one-day range.
            dtpFrom.Value = If(udtShow.ShowFrom = Date.MinValue, Today, udtShow.ShowFrom)
            dtpTo.Value = If(udtShow.ShowTo = Date.MinValue, Today, udtShow.ShowTo)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the dates and reloads the style tree with the styles created in that range.
    ''' </summary>
    Private Sub btnOK_ItemClick(sender As Object, e As EventArgs) Handles btnOK.ItemClick
        Try
            ' Date drops the time of day, so both ends are whole days.
            udtShow.ShowFrom = dtpFrom.Value.Date
            udtShow.ShowTo = dtpTo.Value.Date
            With frmGradeSetup
                ' The opened style's pieces and preview are cleared first, because the reloaded
                ' list may not include that style.
                .tvPatterns.Nodes.Clear()
                .CAD1.ClearDrawing()
                .CAD1.RedrawTool()
            End With
            Select Case udtRuleTable.GradeMethod
                Case enGradeMethod.MGR
                    LoadMGRStylesToGrade()
                Case enGradeMethod.CGR
                    LoadCGRStylesToGrade()
                Case Else
                    LoadPGRStylesToGrade()
            End Select
            ' If the reload throws, DialogResult stays unset, so closing later resets the view
            ' combo.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Without a date range the grade setup goes back to all active styles.
    ''' </summary>
    Private Sub frmFilter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.DialogResult <> DialogResult.OK Then frmGradeSetup.cboShowView.SelectedIndex = 0
    End Sub

End Class
