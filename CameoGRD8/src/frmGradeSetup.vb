''' <summary>
''' Lets the user pick a style and a grade rule table, then opens the grading screen that matches
''' the current grade method. Load fills the filter combos and, based on udtRuleTable.GradeMethod,
''' loads the rule table combo and the style tree for MGR, CGR or any other method (other methods
''' use the CGR rule tables). Clicking a style node sets udtStyle.StyleNum and calls OpenStyle.
''' OpenStyle loads the style, pattern and dart records into shared structures, rebuilds the pattern
''' tree through SetPatternTree, and shows the style's LAS drawing in CAD1. The filter combos clear
''' the trees and reload them, and Next checks the selections, loads the rule table and size range,
''' shows the grading form and disposes this one; bIsLoading keeps the guarded handlers idle while
''' Load sets control values.
''' </summary>
Public Class frmGradeSetup

    ''' <summary>
    ''' Message text passed to CustomBox; each handler rebuilds it before showing a prompt.
    ''' </summary>
    Dim sMsg As String = "'"
    ''' <summary>
    ''' Result of the last CustomBox call; btnNext compares it with gCancel and 2.
    ''' </summary>
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Starts True so that guarded handlers raised while the form is built and loaded do nothing;
    ''' Load clears it in its Finally block, so it is cleared even when Load fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    ''' <summary>
    ''' The width button that raised the shared click handler.
    ''' </summary>
    Dim srcChkBtn As DevExpress.XtraEditors.CheckButton
    ''' <summary>
    ''' Reused by SetPatternTree for each child node it adds under the current piece.
    ''' </summary>
    Dim Nodx As TreeNode 'Tree View Node
    Dim RootNode As TreeNode 'Tree View Node
    ''' <summary>
    ''' Kept between SetPatternTree calls, so a BodySide outside 0 to 2 shows the label set for an
    ''' earlier piece.
    ''' </summary>
    Dim sBodySide As String = ""

    Private Sub frmGradeSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Clearing the style and table names makes btnNext refuse to continue until the user
            ' picks both again on this screen.
            udtStyle.StyleNum = ""
            udtRuleTable.TableName = ""
            giPieceCounter = 0

            '*** Load the grading tab page object arrays ***
            LoadGradeSetupArrays()
            LoadShowGarmentTypeCombo()
            LoadShowSeasonCombo()
            LoadShowViewCombo()
            ' Maps the global body type code to the combo text: 1 gives Men, 2 gives Children, and
            ' any other value, 0 included, gives Women. While bIsLoading is True, the
            ' SelectedIndexChanged handler ignores this change.
            Select Case udtGlobal.BodyType
                Case 1
                    cboShowBodyType.Text = "Men"
                Case 2
                    cboShowBodyType.Text = "Children"
                Case Else
                    cboShowBodyType.Text = "Women"
            End Select
            udtShow.ShowBodyType = udtGlobal.BodyType
            cboShowGarment.Text = "All"
            cboShowSeason.Text = "All"
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = 0

            ' Same three-way dispatch as the filter handlers: MGR uses MGR tables and styles, CGR
            ' uses CGR, and any other method uses CGR tables with the PGR style list, which
            ' matches btnNext loading a CGR table for PGR.
            Select Case udtRuleTable.GradeMethod
                Case enGradeMethod.MGR
                    LoadMGRRuleTablesComboBox()
                    LoadMGRStylesToGrade()
                Case enGradeMethod.CGR
                    LoadCGRRuleTablesComboBox()
                    LoadCGRStylesToGrade()
                Case Else
                    LoadCGRRuleTablesComboBox()
                    LoadPGRStylesToGrade()
            End Select

            '*** Initialize CAD properties for no selection, no interaction,
            '*** no file name displayed, and no scroll bars ***
            CAD1.SetAutoFocus(False)
            CAD1.SetConstructionPoint(False)
            CAD1.ShowScrollBars(False)
            CAD1.SetPreviewMode(True)
            ' Setting Checked also raises chkShowDetails_Click, which has no bIsLoading guard; the
            ' Select below then applies the same collapse or expand state again.
            chkShowDetails.Checked = udtShow.StylesExpand
            Select Case udtShow.StylesExpand
                Case False
                    tvPatterns.CollapseAll()
                Case True
                    tvPatterns.ExpandAll()
            End Select
            ' Raises chkShowAllStyles_CheckedChanged, which writes the same value back into
            ' udtShow.ShowAllStyles.
            chkShowAllStyles.Checked = udtShow.ShowAllStyles
            Select Case udtShow.ShowAllStyles
                Case False
                    tvStyles.CollapseAll()
                Case True
                    tvStyles.ExpandAll()
            End Select
            giPieceCounter = 0
            udtShow.ShowStylesFlag = 0

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub CAD1_Resize(sender As Object, e As EventArgs) Handles CAD1.Resize, MyBase.Resize
        ' Refits the whole drawing whenever the form or the CAD control changes size.
        CAD1.ZoomAllTool()
    End Sub
    ''' <summary>
    ''' Item order sets SelectedIndex: 0 shows all active styles and 1 opens the date range filter
    ''' in cboShowView_SelectedIndexChanged.
    ''' </summary>
    Private Sub LoadShowViewCombo()
        cboShowView.Properties.Items.Add("Show All Active Styles")
        cboShowView.Properties.Items.Add("Show Date Range")
        cboShowView.Text = "Show All Active Styles"
    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.ItemClick

        ' The form is disposed first; setting gsFormFlag then tells ShowForm to open the welcome
        ' screen.
        Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.ItemClick

        Try
            ' Each early Return leaves this form open with its current selections, so the user can
            ' correct them and press Next again.
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a style to grade."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If
            If udtRuleTable.TableName = "" Then
                sMsg = "Please select a grade rule table."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a style to grade."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If

            ' PatternType 1 grades the base patterns by default; the prompt below can switch it to
            ' 4 for an existing graded nest.
            udtGlobal.PatternType = 1
            '*** Check to see if there is a graded nest associated with this style/rule table.
            '*** If so, prompt the user to use the patterns from that nest or from the base patterns
            If udtStyle.CGRGradingDone Then
                sMsg = "This style has already been graded.  Grading the base patterns will overwrite the existing graded nest." & vbCrLf & vbCrLf
                sMsg = sMsg & "Choose YES to edit the graded nest." & vbCrLf & vbCrLf
                sMsg = sMsg & "Choose NO to grade the base patterns." & vbCrLf & vbCrLf
                sMsg = sMsg & "Choose CANCEL to return to the Grade Setup screen."
                iResponse = CustomBox(sMsg, eMsgType.eYesNoCancel)
                If iResponse = gCancel Then
                    Return
                ElseIf iResponse = 2 Then
                    udtGlobal.PatternType = 4
                End If
            End If

            '*** Load the selected grade rule table record ***
            Select Case udtRuleTable.GradeMethod
                ' Point grading reuses the CGR table loader: GradeMethod is switched to CGR for
                ' the load and then set back to PGR. If LoadCGRRuleTable throws, the Catch does
                ' not restore it, so GradeMethod stays CGR.
                Case enGradeMethod.PGR
                    '*** Change method to CGR to load a CGR table into a CGR rule table structure ***
                    udtRuleTable.GradeMethod = enGradeMethod.CGR
                    LoadCGRRuleTable()
                    '*** Change method back to Point Grade ***
                    udtRuleTable.GradeMethod = enGradeMethod.PGR
                    '*** Load the size range record associated with the selected rule table ***
                    udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
                    '*** Check that the selected size range name exists in the database ***
                    If Not CheckForSizeRangeName() Then
                        sMsg = "The selected size range could not be found.  It may have been deleted from the system.  Please select a grade rule table with an existing size range."
                        iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                        Return
                    End If
                    LoadSizeRangeRecord()
                    '*** Show the Grade Style screen ***
                    frmPointGrade.MdiParent = frmMain
                    frmPointGrade.Show()
                Case enGradeMethod.CGR
                    LoadCGRRuleTable()
                    '*** Load the size range record associated with the selected rule table ***
                    udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
                    '*** Check that the selected size range name exists in the database ***
                    If Not CheckForSizeRangeName() Then
                        sMsg = "The selected size range could not be found.  It may have been deleted from the system.  Please select a grade rule table with an existing size range."
                        iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                        Return
                    End If
                    LoadSizeRangeRecord()
                    frmGradeStyle.MdiParent = frmMain
                    frmGradeStyle.Show()
                Case Else
                    LoadMGRRuleTable()
                    '*** Load the size range record associated with the selected rule table ***
                    udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
                    '*** Check that the selected size range name exists in the database ***
                    If Not CheckForSizeRangeName() Then
                        sMsg = "The selected size range could not be found.  It may have been deleted from the system.  Please select a grade rule table with an existing size range."
                        iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                        Return
                    End If
                    LoadSizeRangeRecord()
                    '*** Show the Grade Style screen ***
                    frmGradeStyle.MdiParent = frmMain
                    frmGradeStyle.Show()
            End Select

            Me.Dispose()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
    Private Sub OpenStyle()

        Try

            ' During Load no style is opened, even if a tree event fires.
            If bIsLoading = True Then Exit Sub
            '*** Load the selected style record ***
            Call LoadStyleRecord()
            ' MGR uses the style's MGR table name, and any other method uses its CGR name. The
            ' table name is set even when the table no longer exists, but the combo text shows it
            ' only if CheckForRuleTableName finds it.
            Select Case udtRuleTable.GradeMethod
                Case enGradeMethod.MGR
                    If udtStyle.MGRTableName <> "" Then
                        udtRuleTable.TableName = udtStyle.MGRTableName
                        If CheckForRuleTableName() Then cboRuleTable.Text = udtStyle.MGRTableName
                    End If
                Case Else
                    If udtStyle.CGRTableName <> "" Then
                        udtRuleTable.TableName = udtStyle.CGRTableName
                        If CheckForRuleTableName() Then cboRuleTable.Text = udtStyle.CGRTableName
                    End If
            End Select
            '*** Load the pattern records WITHOUT loading seg segments into each pattern ***
            LoadPatternRecord()
            LoadDartTypesRecord()
            ' The tree is cleared before refilling so that pieces from a previously opened style
            ' do not remain. The first piece is selected only when there is at least one.
            tvPatterns.Nodes.Clear()
            If udtPatterns.NumPieces > 0 Then
                For i As Integer = 0 To udtPatterns.NumPieces - 1 Step 1
                    SetPatternTree(i)
                Next i
                tvPatterns.SelectedNode = tvPatterns.Nodes(0)
            End If
            udtGlobal.PatternType = 1
            '*** Get the file path based on the current entity company ***
            GetPatternFilePath()
            '*** Load the LAS file ***
            Dim sFile As String = gsFilePath & udtStyle.StyleNum & gsFileExt
            ' Erased entities, unused symbols and the previous drawing are removed before the new
            ' file loads, so only this style is shown; ZoomAllTool then fits it to the view.
            CAD1.PurgeErased()
            CAD1.UnloadUnusedSymbolDefinitions()
            CAD1.ClearDrawing()
            CAD1.RedrawTool()
            CAD1.LoadLAS(sFile)
            CAD1.ZoomAllTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
            Exit Sub
        End Try


    End Sub
    Private Sub tvStyles_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseClick

        ' The clicked node's Tag holds the style number. A Tag that gives an empty string opens
        ' nothing and leaves StyleNum empty, so btnNext then asks for a style.
        udtStyle.StyleNum = e.Node.Tag.ToString
        If Not udtStyle.StyleNum = "" Then OpenStyle()

    End Sub
    Private Sub chkLineTypes_CheckedChanged(sender As Object, e As EventArgs) Handles chkLineTypes.CheckedChanged
        If bIsLoading = True Then Exit Sub
        ' Applies only after loading; the global flag carries the choice to the other screens.
        gbUseLineTypes = chkLineTypes.Checked
    End Sub
    ''' <summary>
    ''' Adds one upper-cased root node for piece i, with child nodes for its type and body side and
    ''' one node for each dart kind whose count is above zero. For example, a piece named front with
    ''' NeckDart 2 and all other dart counts 0 gets the root FRONT, the children Type and Body Side,
    ''' and a child Neck Darts: 2. Image indexes 0 to 9 give each node kind its own icon.
    ''' </summary>
    Private Sub SetPatternTree(ByVal i As Integer)

        '*** Set up a tree entry for the pattern ***

        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
        RootNode.Tag = udtPatterns.PieceNames(i).ToUpper
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' BodySide codes: 0 Right, 1 Left, 2 Both.
        Select Case udtPatterns.BodySide(i)
            Case 0
                sBodySide = "Right"
            Case 1
                sBodySide = "Left"
            Case 2
                sBodySide = "Both"
        End Select
        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        '*** Set up sub nodes for the darts in the pattern ***
        If udtPatterns.CenterDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Center Darts: " & udtPatterns.CenterDart(i))
            Nodx.ImageIndex = 3
            Nodx.SelectedImageIndex = 3
            ' Dart nodes carry the piece name in Tag, the same as the root, so a click on one can
            ' identify its piece.
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        If udtPatterns.NeckDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Neck Darts: " & udtPatterns.NeckDart(i))
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        If udtPatterns.ShoulderDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Shoulder Darts: " & udtPatterns.ShoulderDart(i))
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 5
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        If udtPatterns.ArmscyeDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Armscye Darts: " & udtPatterns.ArmscyeDart(i))
            Nodx.ImageIndex = 6
            Nodx.SelectedImageIndex = 6
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        If udtPatterns.SideDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Side Darts: " & udtPatterns.SideDart(i))
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        If udtPatterns.AboveWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Above Waist Darts: " & udtPatterns.AboveWaistDart(i))
            Nodx.ImageIndex = 8
            Nodx.SelectedImageIndex = 8
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        If udtPatterns.BelowWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Below Waist Darts: " & udtPatterns.BelowWaistDart(i))
            Nodx.ImageIndex = 9
            Nodx.SelectedImageIndex = 9
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If
        ' Each piece is expanded as it is added; chkShowDetails is enabled once the tree has at
        ' least one piece.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        chkShowDetails.Enabled = True

    End Sub
    ''' <summary>
    ''' Shared Click handler for the five width buttons; each button's Tag holds its width, so a Tag
    ''' of "3" would set glEWidth to 3.
    ''' </summary>
    Private Sub chbtnWidth0_CheckedChanged(sender As Object, e As EventArgs) Handles Width4.Click, Width3.Click, Width2.Click, Width1.Click, Width0.Click

        srcChkBtn = CType(sender, DevExpress.XtraEditors.CheckButton)
        If Not srcChkBtn Is Nothing Then glEWidth = CInt(srcChkBtn.Tag)

    End Sub
    Private Sub cboRuleTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRuleTable.SelectedIndexChanged
        ' Has no bIsLoading guard, so the table name that btnNext requires follows every change to
        ' the combo selection, including those made while loading.
        udtRuleTable.TableName = cboRuleTable.Text
    End Sub
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        ' Index 0 reloads the lists below with all active styles. Index 1 opens frmFilter as a
        ' modal dialog and then returns without reloading here.
        udtShow.ShowView = cboShowView.SelectedIndex
        Select Case udtShow.ShowView
            Case 0  '*** Show All Styles ***
            Case 1  '*** Show Date Range ***
                frmFilter.ShowDialog()
                Exit Sub
        End Select
        Select Case udtRuleTable.GradeMethod
            Case enGradeMethod.MGR
                LoadMGRRuleTablesComboBox()
                LoadMGRStylesToGrade()
            Case enGradeMethod.CGR
                LoadCGRRuleTablesComboBox()
                LoadCGRStylesToGrade()
            Case Else
                LoadCGRRuleTablesComboBox()
                LoadPGRStylesToGrade()
        End Select

    End Sub
    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        ' The combo index is stored as the body type code, so the combo order must match the codes
        ' Load maps (1 Men, 2 Children).
        udtShow.ShowBodyType = cboShowBodyType.SelectedIndex
        udtGlobal.BodyType = udtShow.ShowBodyType
        tvStyles.Nodes.Clear()
        tvPatterns.Nodes.Clear()
        CAD1.ClearDrawing()
        CAD1.RedrawTool()
        Select Case udtRuleTable.GradeMethod
            Case enGradeMethod.MGR
                LoadMGRRuleTablesComboBox()
                LoadMGRStylesToGrade()
            Case enGradeMethod.CGR
                LoadCGRRuleTablesComboBox()
                LoadCGRStylesToGrade()
            Case Else
                LoadCGRRuleTablesComboBox()
                LoadPGRStylesToGrade()
        End Select
        ' The style list now shows a different body type, so the selected style is cleared; the
        ' rule table name is kept.
        udtStyle.StyleNum = ""

    End Sub
    Private Sub cboShowGarment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowGarment.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        ' The selected item's text, such as the default All, becomes the garment filter. The trees
        ' and drawing are cleared before the reload, but StyleNum keeps its earlier value.
        udtShow.ShowGarmentType = cboShowGarment.SelectedItem.ToString
        tvStyles.Nodes.Clear()
        tvPatterns.Nodes.Clear()
        CAD1.ClearDrawing()
        CAD1.RedrawTool()
        Select Case udtRuleTable.GradeMethod
            Case enGradeMethod.MGR
                LoadMGRRuleTablesComboBox()
                LoadMGRStylesToGrade()
            Case enGradeMethod.CGR
                LoadCGRRuleTablesComboBox()
                LoadCGRStylesToGrade()
            Case Else
                LoadCGRRuleTablesComboBox()
                LoadPGRStylesToGrade()
        End Select

    End Sub
    Private Sub cboShowSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSeason.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        ' Same reload sequence as the garment filter, keyed on the season text.
        udtShow.ShowSeason = cboShowSeason.SelectedItem.ToString
        tvStyles.Nodes.Clear()
        tvPatterns.Nodes.Clear()
        CAD1.ClearDrawing()
        CAD1.RedrawTool()
        Select Case udtRuleTable.GradeMethod
            Case enGradeMethod.MGR
                LoadMGRRuleTablesComboBox()
                LoadMGRStylesToGrade()
            Case enGradeMethod.CGR
                LoadCGRRuleTablesComboBox()
                LoadCGRStylesToGrade()
            Case Else
                LoadCGRRuleTablesComboBox()
                LoadPGRStylesToGrade()
        End Select

    End Sub
    ''' <summary>
    ''' Runs on CheckedChanged without a bIsLoading guard, so it also runs when Load sets Checked.
    ''' </summary>
    Private Sub chkShowDetails_Click(sender As Object, e As EventArgs) Handles chkShowDetails.CheckedChanged

        Select Case chkShowDetails.Checked
            Case False
                tvPatterns.CollapseAll()
            Case True
                tvPatterns.ExpandAll()
        End Select

    End Sub
    Private Sub chkShowAllStyles_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAllStyles.CheckedChanged

        ' The choice is stored in udtShow.ShowAllStyles, which Load reads to set this box and the
        ' tree state the next time the form opens.
        udtShow.ShowAllStyles = chkShowAllStyles.Checked
        Select Case chkShowAllStyles.Checked
            Case False
                tvStyles.CollapseAll()
            Case True
                tvStyles.ExpandAll()
        End Select

    End Sub

End Class
