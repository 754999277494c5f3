Public Class frmHelp

    ''' <summary>
    ''' Lists the caption and hint of each toolbar item of the screen the help was opened from.
    ''' </summary>
    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim frmScreen As Form = Form.ActiveForm
            If frmScreen Is Nothing OrElse frmScreen Is Me Then frmScreen = frmMain
            If frmScreen.IsMdiContainer Then frmScreen = frmScreen.ActiveMdiChild
            If frmScreen Is Nothing Then Exit Sub
            Me.Text = "Help - " & frmScreen.Text
            For Each mgrBar As DevExpress.XtraBars.BarManager In DevExpress.XtraBars.BarManager.GetBarManagers(frmScreen)
                For Each itmBar As DevExpress.XtraBars.BarItem In mgrBar.Items
                    If itmBar.Visibility <> DevExpress.XtraBars.BarItemVisibility.Never Then
                        grdItems.Rows.Add(itmBar.Caption, itmBar.Hint)
                    End If
                Next
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        Me.Close()
    End Sub

End Class
