Imports DevExpress.Printing.Native
Imports DevExpress.XtraRichEdit.Model.History
Imports PLUSCommunicatorNet

Imports System.Math

Imports CADEngineCameo.PlusNet.Units

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering
Imports System.Runtime.InteropServices

Partial Public Class frmPointGrade
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds one root node for piece index i, with one child per attribute; i indexes every
    ''' udtPatterns array, and each call appends after existing nodes.
    ''' </summary>
    Private Sub SetPatternTree(i As Integer)

        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)	 'sel node as the piece Name
        ' Every child also stores i in Tag, so clicking any line of a piece selects that same
        ' piece.
        RootNode.Tag = i																	 'store the PieceNum in the node tag
        RootNode.ImageIndex = 0														 'sel plack
        RootNode.SelectedImageIndex = 0												 'sel plack
        ' Image indices 0 to 9 point into the tree's image list, one per kind of line.
        Nodx = RootNode.Nodes.Add("Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 1																	 'sel pattern
        Nodx.SelectedImageIndex = 1													 'sel pattern
        Nodx.Tag = i

        ' Body side codes are 0 = right, 1 = left, 2 = both.
        Select Case udtPatterns.BodySide(i)
            Case 0 'right
                sBodySide = "Right"
            Case 1 'left
                sBodySide = "Left"
            Case 2 'both
                sBodySide = "Both"
        End Select
        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)									'sel BS
        Nodx.ImageIndex = 2																			'sel BS
        Nodx.SelectedImageIndex = 2																		'sel BS
        Nodx.Tag = i

        ' Dart lines appear only for counts above zero, so a piece without darts shows just Type
        ' and Body Side.
        If udtPatterns.CenterDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Center Darts: " & udtPatterns.CenterDart(i))
            Nodx.ImageIndex = 3
            Nodx.SelectedImageIndex = 3
            Nodx.Tag = i
        End If

        If udtPatterns.NeckDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Neck Darts: " & udtPatterns.NeckDart(i))
            Nodx.ImageIndex = 4																					'sel Neck
            Nodx.SelectedImageIndex = 4																			'sel Neck
            Nodx.Tag = i
        End If

        If udtPatterns.ShoulderDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Shoulder Darts: " & udtPatterns.ShoulderDart(i))
            Nodx.ImageIndex = 5																			'sel shoulder
            Nodx.SelectedImageIndex = 5																		'sel shoulder
            Nodx.Tag = i
        End If

        If udtPatterns.ArmscyeDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Armscye Darts: " & udtPatterns.ArmscyeDart(i))
            Nodx.ImageIndex = 6																			'sel armscye
            Nodx.SelectedImageIndex = 6																		'sel armscye
            Nodx.Tag = i
        End If

        If udtPatterns.SideDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Side Darts: " & udtPatterns.SideDart(i))
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = i
        End If

        If udtPatterns.AboveWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Above Waist Darts: " & udtPatterns.AboveWaistDart(i))
            Nodx.ImageIndex = 8																	   'sel Waist
            Nodx.SelectedImageIndex = 8																'sel Waist
            Nodx.Tag = i
        End If

        If udtPatterns.BelowWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Below Waist Darts: " & udtPatterns.BelowWaistDart(i))
            Nodx.ImageIndex = 9																	  'sel belowwaist
            Nodx.SelectedImageIndex = 9																   'sel belowwaist
            Nodx.Tag = i
        End If

        ' Scrolls so the piece just added stays in view.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

    End Sub
    Private Sub tvPatterns_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseClick
        ' Clicks during tree loading are ignored.
        If bIsLoading = True Then Exit Sub
        Dim iPieceNum As Integer = e.Node.Tag
        SelectPattern(iPieceNum)
    End Sub
    Private Sub SelectPattern(iSelectedPieceNum As Integer)

        '  SELECTS A PATTERN IN CAMEO BASED ON iSelectedPiece Num

        Dim n As Long
        Dim iPieceNum As Integer   'this is the PieceNum for each pattern piece selected
        Dim sPieceCode As String
        Dim bMoreEntities As Boolean
        n = -1
        Try
            ' Clearing first leaves only the clicked piece selected.
            gActiveCAD.DeSelectAll()
            bMoreEntities = gActiveCAD.First(n)		'get first entity
            Do While bMoreEntities
                sPieceCode = gActiveCAD.GetXData(n, gXData_PatternType)	 'store sPieceCode as Xdata for the nth entity
                ' A non-numeric prefix matches no piece, so the scan goes on to the next entity.
                If IsNumeric(Mid(sPieceCode, 1, 2)) Then iPieceNum = CInt(Mid(sPieceCode, 1, 2)) Else iPieceNum = -1	 'get  xData
                ' Entity piece numbers are offset by 10 from tree indices, e.g. tree piece 3
                ' matches XData starting "13".
                If iPieceNum = (iSelectedPieceNum + 10) Then
                    gActiveCAD.SetSelected(n, True) 'select pattern piece for the table selection
                End If
                bMoreEntities = gActiveCAD.Next(n)
            Loop
            ' One redraw after the whole scan, not one per entity.
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Class
