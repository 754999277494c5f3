' Drives a form for creating, copying, deleting and opening CGR grade rule tables, with the
' module-level udtRuleTable record holding the table being worked on. Load fills the controls and
' resets that record. Save checks the name and hands off to AddCGRTable, which either updates an
' existing table or builds a new one from udtSizeRange and the on-screen increments. Copy and
' Delete act on the master table and then refill the tree of tables. Next opens the grid form only
' once the named table exists, so Save must come before Next for a new table.
Imports DevExpress.XtraEditors

Partial Public Class frmCreateCGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label6 As Label


    Private Sub frmCreateCGRTable_Load(
        ByVal sender As Object,
        ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Holds off tvTables_NodeMouseClick while the controls are filled; Finally clears it
            ' even if loading fails.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = "frmCreateCGRTable"
            ' Gives eight dart slots (indexes 0 to 7); the loops elsewhere in this form touch
            ' indexes 0 to 6.
            ReDim udtRuleTable.DartTypes(7)
            udtRuleTable.TableName = ""
            ' CGRD always grades to half units.
            udtRuleTable.GradeMethod = enGradeMethod.CGR
            ' 16 matches optFraction0, which is checked next and maps to 16 in optFraction.
            udtRuleTable.GradeUnits = 16

            optFraction0.Checked = True
            LoadCreateCGRTableControlArrays()

            ' A BodyType of -1 leaves the combo unselected, and the table list and size ranges are
            ' then not loaded here.
            If udtGlobal.BodyType <> -1 Then
                cmbBodyType.SelectedIndex = udtGlobal.BodyType
                bBodyTypeClickedFlag = True
            End If

            If bBodyTypeClickedFlag = True Then
                '   Look for table with sample size.
                LoadCGRRuleTablesListBox()
                LoadSizeRangesComboBox()
            End If

            ' The fraction options only apply to non-metric units, so the group is hidden for
            ' metric.
            If udtGlobal.iUnits = Units.Metric Then grpUnits.Visible = False

            ' Rule Table Type combobox. Fill the combo with rule types.
            cboTableType.Properties.Items.Add("Torso")
            cboTableType.Properties.Items.Add("Dress")
            cboTableType.Properties.Items.Add("Jumpsuit")
            cboTableType.Properties.Items.Add("Skirt")
            cboTableType.Properties.Items.Add("Pants")
            cboTableType.Properties.Items.Add("Leotard")

            ' Runs after the combos are filled so the form starts empty.
            ClearTable()

            txtTableName.Focus()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub


    Private Sub AddCGRTable()
        Dim l As Integer
        Dim bDuplicateNameFlag As Boolean = False

        Try
            ' Or, not OrElse: either non-retail mode or a missing GRD module blocks saving.
            If gbRetailMode = False Or udtModules.GRD = False Then
                sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            If txtTableName.Text = "" Then
                sMsg = "Please enter a name for this grade rule table."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' The name is trimmed here, whereas txtTableName_Leave stores it untrimmed.
            udtRuleTable.TableName = Trim(txtTableName.Text)
            udtRuleTable.Notes = txtNotes.Text

            ' A table type is required only when giRuleTableType is 1.
            If giRuleTableType = 1 And udtRuleTable.TableType = "" Then
                sMsg = "Please select a table type."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' CGRD always grades to half units.
            udtRuleTable.GradeMethod = enGradeMethod.CGR

            '   Check if this is a duplicate grade rule.
            If CheckForRuleTableName() = True Then
                ' Marks the update path so the create block below is skipped once the update is
                ' done.
                bDuplicateNameFlag = True
                sMsg = "Edit grade rule table " & udtRuleTable.TableName & "?"
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eYesNo)
                ' A response of 1 leaves without touching the master table; any other response
                ' proceeds.
                If iResponse = 1 Then
                    Exit Sub
                End If

                '   Update this grade rule table in the Master Table.
                UpdateGradeRuleTable()

            End If

            '   Add new grade rule to the Master Table.
            If bDuplicateNameFlag = False Then
                sMsg = "Create new grade rule table " & udtRuleTable.TableName & "?"
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eYesNo)
                If iResponse = 1 Then
                    Exit Sub
                End If

                ' Finally restores the cursor, including on the early Exit Sub paths above.
                Me.Cursor = Cursors.WaitCursor

                '   If this is a new table added after  table selected from list box, skip adding to the Master Table.
                If bTableLoadedFlag = False Then

                    '   Get changes to DartTypes array from this form.
                    For l = 0 To 6
                        ' Only the seven dart checkboxes 0 to 6 are copied into DartTypes.
                        udtRuleTable.DartTypes(l) = chkDarts(l).Checked
                    Next l

                    '   Get Size Range information from size range selected from combo box.
                    udtRuleTable.SizeCount = udtSizeRange.SizeCount
                    udtRuleTable.BaseSizeName = udtSizeRange.BaseSizeName

                    '   Get base chart, intermediates, sizes, and increments.
                    ReDim udtRuleTable.Sizes(udtRuleTable.SizeCount)
                    ReDim gdSizeIncrements(udtRuleTable.SizeCount - 1)
                    For l = 0 To udtRuleTable.SizeCount - 1
                        udtRuleTable.Sizes(l) = udtSizeRange.Sizes(l).ToString
                    Next l

                    '   Get base chart and intermediates.
                    For l = 0 To udtRuleTable.SizeCount - 1
                        ' The base size index is the position of the size box whose text equals
                        ' BaseSizeName; if several match, the last one wins, and if none match,
                        ' iBaseSize keeps its prior value.
                        If txtSize(l).Text = udtRuleTable.BaseSizeName Then
                            udtRuleTable.iBaseSize = l
                        End If
                    Next l

                    '   Get increment values.
                    For l = 0 To udtRuleTable.SizeCount - 2
                        ' Each increment is divided by dUnits and rounded to RoundUnits digits;
                        ' e.g. text "1.5" with dUnits 2 and RoundUnits 2 gives 0.75. CDbl throws
                        ' on non-numeric text, which lands in the Catch.
                        gdSizeIncrements(l) = System.Math.Round(CDbl(cboInc(l).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
                    Next l

                    AddNewCGRTableToMasterTable()

                    ' Refilled so the new table shows in the tree.
                    LoadCGRRuleTablesListBox()

                End If

                btnNext.Enabled = True

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub CopyTable()
        Try
            Dim sCopyTable As String

            '   Store name of current sRuleTable.
            sCopyTable = txtTableName.Text
            ' Cleared so a failed or cancelled copy leaves no table name in the record.
            udtRuleTable.TableName = ""

            If sCopyTable = "" Then
                sMsg = "Please select the table to copy."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If


            If CheckForRuleTableNameToCopy(sCopyTable) = False Then
                sMsg = "Please select an existing table to copy."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            gsInputBoxLabel = "Enter a name for the new grade rule table."
            frmInput.ShowDialog()
            ' gsInputBox carries back whatever frmInput collected; an empty result ends the copy.
            udtRuleTable.TableName = gsInputBox

            If Len(udtRuleTable.TableName) = 0 Then Exit Sub
            udtRuleTable.TableName = ReplaceSpace(udtRuleTable.TableName, "_")

            ' The new name must not already exist, and the record is cleared again if it does.
            If CheckForRuleTableName() = True Then
                sMsg = "Grade rule table " & udtRuleTable.TableName & " already exists.  Please enter a different name."
                udtRuleTable.TableName = ""
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' Set only around the add and copy calls below and cleared after them.
            gbCopyTableFlag = True

            Me.Cursor = Cursors.WaitCursor

            '   Copy grade rule table.
            AddNewCGRTableToMasterTable()

            '   Copy all the sizes from grade rule table.
            CopyCGRTable(sCopyTable)

            '   Refill the lists of tables.
            LoadCGRRuleTablesListBox()

            gbCopyTableFlag = False

            sMsg = "Grade rule table " & sCopyTable & " has been copied to " & udtRuleTable.TableName & "."
            iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub DeleteCGRTable()

        Dim l As Integer

        ' Deletion works on udtRuleTable.TableName, which a tree click or leaving the name box
        ' sets, not on the text box.
        If (udtRuleTable.TableName = "") Then
            sMsg = "Please select a rule table to delete."
            iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        sMsg = "This command cannot be undone."
        Dim sMsg2 As String = "  Press YES to delete the rule table.  Press NO to cancel deletion."

        iResponse = modUtilities.CustomBox(sMsg & sMsg2, eMsgType.eYesNo)
        ' Only a response of 2 goes on to delete; any other answer cancels.
        If iResponse <> 2 Then Exit Sub

        '   Delete this grade rule table from DB, master table, and global variables.
        DeleteCGRRuleTableInMasterTable()
        DeleteRuleTable()

        '   Refill the lists of tables.
        LoadCGRRuleTablesListBox()

        txtTableName.Text = ""
        cboSizeRange.Text = ""
        cboTableType.Text = ""
        lblBaseSize.Text = ""
        txtNotes.Text = ""
        ' All twenty size boxes are cleared regardless of how many sizes the deleted table had.
        For l = 0 To 19
            txtSize(l).Text = ""
        Next l

        '   Clear sRuleTable and udtSizeRange.
        udtRuleTable.TableName = ""
        ReDim udtRuleTable.Sizes(1)
        udtRuleTable.SizeCount = 0
        udtRuleTable.BaseSizeName = ""
        ' -1 is the value this form uses for no base size selected.
        udtRuleTable.iBaseSize = -1
        udtRuleTable.SizeRangeName = ""
        udtRuleTable.BaseChartName = ""

        '   And finally, clear the chkDarts().
        For l = 0 To 6
            chkDarts(l).Checked = False
            ' The dart boxes are disabled as well as unchecked, so something else must enable them
            ' again before they can be used.
            chkDarts(l).Enabled = False
            udtRuleTable.DartTypes(l) = False
        Next l

    End Sub


    Private Sub optFraction(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles optFraction2.Click, optFraction1.Click, optFraction0.Click

        ' Set on every click of any of the three fraction options.
        iUnitsFlag = 1
        srcChkEdit = CType(sender, CheckEdit)
        If Not srcChkEdit Is Nothing Then
            ' The Tag of the clicked option picks the grade units: 0 gives 16, 1 gives 32, and 2
            ' gives 64; any other Tag leaves GradeUnits unchanged.
            Select Case CInt(srcChkEdit.Tag)
                Case 0
                    udtRuleTable.GradeUnits = 16
                Case 1
                    udtRuleTable.GradeUnits = 32
                Case 2
                    udtRuleTable.GradeUnits = 64
            End Select
        End If

    End Sub

    Private Sub txtTableName_Leave(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles txtTableName.Leave

        Try
            ' Stores the raw text, so leaving an empty box clears the table name as well.
            udtRuleTable.TableName = txtTableName.Text

            ' CGRD always grades to the half-unit.
            udtRuleTable.GradeMethod = enGradeMethod.CGR

            '   Check to see if this table is already in DB.  If so, load the information
            '   for this table, otherwise, wait for the size range to be selected.
            If CheckForRuleTableName() = False Then
                cboSizeRange.Enabled = True
            Else
                cboSizeRange.Enabled = False
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here are logged without a dialog, unlike the other handlers.
            modErrorCodes.GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub btnBack_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnBack.ItemClick

        ' Disposes this form before naming the welcome form in gsFormFlag and calling ShowForm.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnSave_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnSave.ItemClick

        If gbRetailMode = False Or udtModules.GRD = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        ' Both name checks show the same message; the first covers invalid characters and the
        ' second covers the leading character.
        If CheckForInvalidText(txtTableName.Text) Then
            sMsg = "Table names can contain only letters, numbers, and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        If CheckFirstLetterInTableName(txtTableName.Text) Then
            sMsg = "Table names can contain only letters, numbers, and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If
        AddCGRTable()
        ' Enabled after AddCGRTable even when that method returned early at one of its own checks.
        btnNext.Enabled = True
        Exit Sub


    End Sub

    Private Sub btnDelete_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnDelete.ItemClick

        DeleteCGRTable()
    End Sub

    Private Sub btnHelp_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnHelp.ItemClick

        frmHelp.Show()

    End Sub

    Private Sub btnNext_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnNext.ItemClick

        Try
            ' Set this Rule Table to grade to the partial size by using half-units.
            udtRuleTable.GradeMethod = enGradeMethod.CGR

            If udtRuleTable.TableName = "" Then
                sMsg = "Please select a grade rule table."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            '   Check to see if this is a new grade rule table or grade rule table from list box.
            If CheckForRuleTableName() = False Then
                sMsg = "Press the Save button to save the size table."
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If
            ' The grid form opens as an MDI child of frmMain, and this form is disposed after it
            ' is shown.
            frmGridCGR.MdiParent = frmMain
            frmGridCGR.Show()
            Me.Dispose()
            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnCopy_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnCopy.ItemClick

        CopyTable()
    End Sub

    Private Sub tvTables_NodeMouseClick(
        ByVal sender As Object,
        ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) _
        Handles tvTables.NodeMouseClick

        '   Get the table name from the node selected in list box.
        If bIsLoading = False Then
            ' Each node's Tag holds the table name; only the name is stored here, and no data is
            ' loaded.
            udtRuleTable.TableName = e.Node.Tag.ToString
        End If

    End Sub

    Private Sub LoadCGRTable()

        Dim l As Integer
        Try
            ' Clears the controls first so values from a previous table don't remain where the
            ' loaded one has fewer sizes.
            ClearTable()

            LoadCGRRuleTable()
            ' One slot per size, with no values filled in here.
            ReDim gdSizeIncrements(udtRuleTable.SizeCount - 1)

            '   Fill the Create Grade Rule screen.
            txtTableName.Text = udtRuleTable.TableName
            cboSizeRange.Text = udtRuleTable.SizeRangeName
            lblBaseSize.Text = udtRuleTable.BaseSizeName
            cboTableType.Text = udtRuleTable.TableType

            ' Only the range name is copied into udtSizeRange; the colors below are read from
            ' whatever udtSizeRange already holds, matched by index.
            udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName

            For l = 0 To udtRuleTable.SizeCount - 1
                txtSize(l).Text = udtRuleTable.Sizes(l).ToString
                txtSize(l).BackColor = udtSizeRange.Colors(l)
            Next l


            If udtRuleTable.Notes <> "" Then txtNotes.Text = udtRuleTable.Notes

            ' A loaded table is treated as saved, so its type, size range, template and units are
            ' locked.
            cboTableType.Enabled = False
            cboSizeRange.Enabled = False
            fraSizes.Visible = False
            pnlInc.Visible = False
            btnNext.Enabled = True

            optTemplate0.Enabled = False
            optTemplate1.Enabled = False

            '   Table has been saved so disable units.
            Select Case udtRuleTable.GradeUnits
                Case 64
                    optFraction2.Checked = True
                Case 32
                    optFraction1.Checked = True
                Case Else
                    optFraction0.Checked = True
            End Select

            optFraction0.Enabled = False
            optFraction1.Enabled = False
            optFraction2.Enabled = False

            btnNext.Enabled = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
