''' <summary>
''' Pattern Labels: puts a label with the style number, piece name and size on each piece in each
''' size, on the size's layer and tagged as part of that piece.
''' </summary>
Public Class frmLabels

    Private Sub frmLabels_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtHeight.Text = CStr(If(udtText.TextHeight > 0, udtText.TextHeight, 0.25) * udtGlobal.dUnits)
    End Sub

    Private Sub btnOK_ItemClick(sender As Object, e As EventArgs) Handles btnOK.ItemClick
        Dim dHeight As Double
        Dim lHandles As List(Of Long)
        Dim bpLL As Point2d
        Dim bpUR As Point2d
        Dim bpIns As Point2d
        Dim sCode As String
        Dim p As Integer
        Dim s As Integer

        Try
            dHeight = Val(txtHeight.Text) / udtGlobal.dUnits
            gActiveCAD.SetTextHeight(-1, dHeight)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextJustification(-1, 67)
            For p = 0 To udtPatterns.NumPieces - 1
                For s = 0 To udtRuleTable.SizeCount - 1
                    ' The piece in this size is its symbol in the nest, or else the entities
                    ' tagged with its piece code.
                    sCode = (p + 10) & (50 + s)
                    gActiveCAD.DeSelectAll()
                    gActiveCAD.SelectSymbolsByName(udtPatterns.PieceNames(p) & udtRuleTable.Sizes(s))
                    lHandles = GetSelectedHandles()
                    gActiveCAD.DeSelectAll()
                    If lHandles.Count = 0 Then lHandles = GetPieceHandles(sCode)
                    If GetExtentsBP(lHandles, bpLL, bpUR) Then
                        gActiveCAD.SetLayer(-1, 50 + s)
                        gActiveCAD.SetColor(-1, udtSizeRange.Colors(s))
                        ' Three lines centred on the middle of the piece.
                        bpIns.X = (bpLL.X + bpUR.X) / 2
                        bpIns.Y = (bpLL.Y + bpUR.Y) / 2 + dHeight + 0.15
                        For Each sText As String In {"Style: " & udtStyle.StyleNum, "Piece: " & udtPatterns.PieceNames(p), "Size: " & udtRuleTable.Sizes(s)}
                            If AddTextBP(bpIns, sText) Then
                                Dim lHandle As Long
                                gActiveCAD.Last(lHandle)
                                gActiveCAD.SetXData(lHandle, 0, sCode)
                                gActiveCAD.SetXData(lHandle, 4, 50 + s)
                            End If
                            bpIns.Y = bpIns.Y - (dHeight + 0.15)
                        Next
                    End If
                Next s
            Next p
            ' As after the style text, later drawing does not take these settings.
            gActiveCAD.SetTextJustification(-1, 76)
            gActiveCAD.SetLayer(-1, 46)
            gActiveCAD.SetColor(-1, Color.Black)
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
