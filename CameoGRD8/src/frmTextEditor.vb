''' <summary>
''' Edits the one selected text (glEHandle0, tool 1048), or asks for the words of a new text the
''' text tool places at gdpP0.
''' </summary>
Public Class frmTextEditor

    Private Sub frmTextEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If glCurrUserTool = 1048 Then txtText.Text = gActiveCAD.GetTextString(glEHandle0)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnOK_ItemClick(sender As Object, e As EventArgs) Handles btnOK.ItemClick
        Try
            If glCurrUserTool = 1048 Then
                gActiveCAD.SetTextString(glEHandle0, txtText.Text)
            ElseIf txtText.Text <> "" Then
                If AddTextBP(gdpP0, txtText.Text) Then TagLastEntity()
            End If
            gActiveCAD.RedrawTool()
            Me.Close()
            CADToolComplete(0)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        Me.Close()
        CADToolComplete(0)
    End Sub

End Class
