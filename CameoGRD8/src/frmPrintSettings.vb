''' <summary>
''' Style Text: which lines of the style (and company) go on the drawing and how the text looks
''' (udtPrintInfo and udtText); OK replaces the style text on layer 21.
''' </summary>
Public Class frmPrintSettings

    Private Sub frmPrintSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            With udtPrintInfo
                chkStyleNum.Checked = .StyleNum
                chkStyleName.Checked = .StyleName
                chkStyleDate.Checked = .StyleDate
                chkSeason.Checked = .Season
                chkSizeRange.Checked = .SizeRange
                chkBaseSize.Checked = .BaseSize
                chkCompanyInfo.Checked = .CompanyInfo
                chkNotes.Checked = .Notes
            End With
            ' Settings never made start as 0.25 high black Arial.
            With udtText
                txtHeight.Text = CStr(If(.TextHeight > 0, .TextHeight, 0.25) * udtGlobal.dUnits)
                txtAngle.Text = CStr(.TextAngle)
                txtFont.Text = If(.FontName = "", "Arial", .FontName)
                cboColor.EditValue = If(.TextColor.IsEmpty, Color.Black, .TextColor)
                cboJustify.SelectedIndex = .Justify
            End With
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnOK_ItemClick(sender As Object, e As EventArgs) Handles btnOK.ItemClick
        Try
            With udtPrintInfo
                .StyleNum = chkStyleNum.Checked
                .StyleName = chkStyleName.Checked
                .StyleDate = chkStyleDate.Checked
                .Season = chkSeason.Checked
                .SizeRange = chkSizeRange.Checked
                .BaseSize = chkBaseSize.Checked
                .CompanyInfo = chkCompanyInfo.Checked
                .Notes = chkNotes.Checked
            End With
            With udtText
                .TextHeight = Val(txtHeight.Text) / udtGlobal.dUnits
                .TextAngle = Val(txtAngle.Text)
                .FontName = txtFont.Text
                .TextColor = CType(cboColor.EditValue, Color)
                .Justify = CShort(cboJustify.SelectedIndex)
            End With
            EraseStyleText()
            AddStyleText()
            ' The style text stands above the pieces, outside the view of the nest alone.
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            Me.Close()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        Me.Close()
    End Sub

End Class
