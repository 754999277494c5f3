Public Class frmHelp

    ''' <summary>
    ''' Shows the help of the screen it is asked from, each time it is asked.
    ''' </summary>
    Public Shadows Sub Show()
        ListScreenItems()
        MyBase.Show()
        Activate()
    End Sub

    ''' <summary>
    ''' Lists the caption and hint of each button and menu item that the screen's bars show, in
    ''' their order.
    ''' </summary>
    Private Sub ListScreenItems()
        Try
            grdItems.Rows.Clear()
            Dim frmScreen As Form = Form.ActiveForm
            If frmScreen Is Nothing OrElse frmScreen Is Me Then frmScreen = frmMain
            If frmScreen.IsMdiContainer Then frmScreen = frmScreen.ActiveMdiChild
            If frmScreen Is Nothing Then Exit Sub
            Me.Text = "Help - " & frmScreen.Text
            For Each mgrBar As DevExpress.XtraBars.BarManager In DevExpress.XtraBars.BarManager.GetBarManagers(frmScreen)
                For Each barScreen As DevExpress.XtraBars.Bar In mgrBar.Bars
                    ListLinkedItems(barScreen.LinksPersistInfo)
                Next
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the linked buttons and menu items, and the items of each menu; labels are left out.
    ''' </summary>
    Private Sub ListLinkedItems(ByVal lnkItems As List(Of DevExpress.XtraBars.LinkPersistInfo))
        For Each lnkItem As DevExpress.XtraBars.LinkPersistInfo In lnkItems
            Dim itmBar As DevExpress.XtraBars.BarItem = lnkItem.Item
            If itmBar Is Nothing OrElse Not lnkItem.Visible OrElse TypeOf itmBar Is DevExpress.XtraBars.BarStaticItem OrElse itmBar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never Then Continue For
            grdItems.Rows.Add(itmBar.Caption, itmBar.Hint)
            If TypeOf itmBar Is DevExpress.XtraBars.BarSubItem Then ListLinkedItems(DirectCast(itmBar, DevExpress.XtraBars.BarSubItem).LinksPersistInfo)
        Next
    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        Me.Close()
    End Sub

End Class
