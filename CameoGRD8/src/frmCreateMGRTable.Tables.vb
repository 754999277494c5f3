' Drives a form for creating, opening, copying and deleting MGR grade rule tables. Picking a body
' type reloads the table tree and the size range and base chart lists. Picking a size range fills
' up to twenty size boxes and one increment dropdown for each pair of adjacent sizes. Saving
' copies those choices into udtRuleTable and gdSizeIncrements before the master-table routines
' run. The shared udtRuleTable and udtSizeRange carry the current selection between handlers, so a
' tree click only records a name and Open loads it. Next proceeds only once that name exists in
' the database.
#Region "Imports"
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
#End Region 'Imports

Partial Public Class frmCreateMGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    ' Load increments for new MGR table.
    Private Sub LoadMGRIncrements()

        ' Any exception in the reset or fill steps goes to GeneralError, and the grid can be left
        ' partly filled on screen.
        Try

            ' Twenty size boxes are reset, and the null checks let the loop skip any array slot
            ' that has no control behind it.
            Dim X As Integer
            'This clears all the Increment dropdowns.
            For X = 0 To 19
                If txtSize(X) IsNot Nothing Then
                    txtSize(X).Text = ""
                End If
                If cboInc(X) IsNot Nothing Then
                    cboInc(X).Properties.Items.Clear()
                End If
            Next X

            ' Only nineteen label and dropdown slots are reset, one fewer than the size boxes,
            ' because N sizes have N-1 gaps between them. txtSize and the labels are used here
            ' without a null check, so slots 0 to 18 must exist.
            For X = 0 To 18
                lblSizeTo(X).Visible = False
                lblSizeTo(X).Text = ""
                lblSizeFrom(X).Visible = False
                lblSizeFrom(X).Text = ""
                If cboInc(X) IsNot Nothing Then
                    cboInc(X).Visible = False
                End If

                ' Fonts and colours return to regular black, so the bold dark-blue base-size
                ' highlight from an earlier range does not stay on the wrong box.
                txtSize(X).Font = New Font(txtSize(X).Font, FontStyle.Regular)
                lblSizeFrom(X).Font = New Font(lblSizeFrom(X).Font, FontStyle.Regular)
                lblSizeTo(X).Font = New Font(lblSizeTo(X).Font, FontStyle.Regular)
                txtSize(X).ForeColor = Color.Black
                lblSizeFrom(X).ForeColor = Color.Black
                lblSizeTo(X).ForeColor = Color.Black
            Next X

            ' Both structures take the chosen name, even an empty one, before any range record is
            ' loaded.
            udtSizeRange.SizeRangeName = cboSizeRange.Text
            udtRuleTable.SizeRangeName = cboSizeRange.Text

            ' An empty range name leaves every row hidden and cleared, and cboBaseChart, fraSizes
            ' and chkSetGradeInc keep whatever state they already had.
            If cboSizeRange.Text <> "" Then

                ' The loops below read SizeCount, Sizes, Colors and BaseSizeName from udtSizeRange
                ' after this load.
                LoadSizeRangeRecord()

                ' Each size goes into its box with its range colour. The box whose text equals
                ' BaseSizeName sets udtRuleTable.iBaseSize and turns bold dark blue; with sizes S,
                ' M, L and base M, iBaseSize becomes 1.
                For X = 0 To udtSizeRange.SizeCount - 1
                    txtSize(X).Text = udtSizeRange.Sizes(X)
                    txtSize(X).BackColor = udtSizeRange.Colors(X)
                    If txtSize(X).Text = udtSizeRange.BaseSizeName Then
                        udtRuleTable.iBaseSize = X
                        txtSize(X).ForeColor = Color.DarkBlue
                        txtSize(X).Font = New Font(txtSize(X).Font, FontStyle.Bold)
                    End If
                Next X

                ' There is one increment row per adjacent pair. For a five-size range X runs 0 to
                ' 3, and row 2 shows from Sizes(2) to Sizes(3); a range with a single size shows
                ' no rows.
                For X = 0 To udtSizeRange.SizeCount - 2
                    lblSizeFrom(X).Visible = True
                    lblSizeFrom(X).Text = udtSizeRange.Sizes(X)
                    lblSizeTo(X).Visible = True
                    lblSizeTo(X).Text = udtSizeRange.Sizes(X + 1)
                    ' The base size is highlighted on both sides, so it is bold in the row that
                    ' ends at it and in the row that starts from it.
                    If lblSizeFrom(X).Text = udtSizeRange.BaseSizeName Then
                        lblSizeFrom(X).ForeColor = Color.DarkBlue
                        lblSizeFrom(X).Font = New Font(lblSizeFrom(X).Font, FontStyle.Bold)
                    End If
                    If lblSizeTo(X).Text = udtSizeRange.BaseSizeName Then
                        lblSizeTo(X).ForeColor = Color.DarkBlue
                        lblSizeTo(X).Font = New Font(lblSizeTo(X).Font, FontStyle.Bold)
                    End If

                    ' Each visible dropdown gets a fixed list chosen by separator style, body type
                    ' and units. The four comma branches mirror the four point branches except for
                    ' the decimal mark.
                    cboInc(X).Visible = True
                    If gbCommaSep Then
                        ' Body type 2 gets lower ranges than other body types. Any other BodyType
                        ' value, including -1, falls to Case Else.
                        Select Case udtGlobal.BodyType
                            Case 2
                                ' Only Units.Inches and Units.Metric are handled; any other unit
                                ' value leaves this dropdown empty with no default text.
                                Select Case udtGlobal.iUnits
                                    Case Units.Inches
                                        cboInc(X).Properties.Items.Add(",5")
                                        cboInc(X).Properties.Items.Add("1")
                                        cboInc(X).Properties.Items.Add("1,5")
                                        cboInc(X).Properties.Items.Add("2")
                                        cboInc(X).Properties.Items.Add("2,5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Text = "2"
                                    Case Units.Metric
                                        cboInc(X).Properties.Items.Add("1,5")
                                        cboInc(X).Properties.Items.Add("2")
                                        cboInc(X).Properties.Items.Add("2,5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Properties.Items.Add("3,5")
                                        cboInc(X).Properties.Items.Add("4")
                                        cboInc(X).Properties.Items.Add("4,5")
                                        cboInc(X).Properties.Items.Add("5")
                                        cboInc(X).Text = "2,5"
                                End Select
                            Case Else
                                Select Case udtGlobal.iUnits
                                    Case Units.Inches
                                        cboInc(X).Properties.Items.Add("1")
                                        cboInc(X).Properties.Items.Add("1,5")
                                        cboInc(X).Properties.Items.Add("2")
                                        cboInc(X).Properties.Items.Add("2,5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Properties.Items.Add("3,5")
                                        cboInc(X).Properties.Items.Add("4")
                                        cboInc(X).Text = "2"
                                    Case Units.Metric
                                        cboInc(X).Properties.Items.Add("2,5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Properties.Items.Add("3,5")
                                        cboInc(X).Properties.Items.Add("4")
                                        cboInc(X).Properties.Items.Add("4,5")
                                        cboInc(X).Properties.Items.Add("5")
                                        cboInc(X).Properties.Items.Add("5,5")
                                        cboInc(X).Properties.Items.Add("6")
                                        cboInc(X).Text = "5"
                                End Select
                        End Select
                    Else
                        ' These are the same lists with a point as the decimal mark. AddTable
                        ' later parses the chosen text with CDbl, which follows the current
                        ' culture's decimal separator.
                        Select Case udtGlobal.BodyType
                            Case 2
                                Select Case udtGlobal.iUnits
                                    Case Units.Inches
                                        cboInc(X).Properties.Items.Add(".5")
                                        cboInc(X).Properties.Items.Add("1")
                                        cboInc(X).Properties.Items.Add("1.5")
                                        cboInc(X).Properties.Items.Add("2")
                                        cboInc(X).Properties.Items.Add("2.5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Text = "2"
                                    Case Units.Metric
                                        cboInc(X).Properties.Items.Add("1.5")
                                        cboInc(X).Properties.Items.Add("2")
                                        cboInc(X).Properties.Items.Add("2.5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Properties.Items.Add("3.5")
                                        cboInc(X).Properties.Items.Add("4")
                                        cboInc(X).Properties.Items.Add("4.5")
                                        cboInc(X).Properties.Items.Add("5")
                                        cboInc(X).Text = "2.5"
                                End Select
                            Case Else
                                Select Case udtGlobal.iUnits
                                    Case Units.Inches
                                        cboInc(X).Properties.Items.Add("1")
                                        cboInc(X).Properties.Items.Add("1.5")
                                        cboInc(X).Properties.Items.Add("2")
                                        cboInc(X).Properties.Items.Add("2.5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Properties.Items.Add("3.5")
                                        cboInc(X).Properties.Items.Add("4")
                                        cboInc(X).Text = "2"
                                    Case Units.Metric
                                        cboInc(X).Properties.Items.Add("2.5")
                                        cboInc(X).Properties.Items.Add("3")
                                        cboInc(X).Properties.Items.Add("3.5")
                                        cboInc(X).Properties.Items.Add("4")
                                        cboInc(X).Properties.Items.Add("4.5")
                                        cboInc(X).Properties.Items.Add("5")
                                        cboInc(X).Properties.Items.Add("5.5")
                                        cboInc(X).Properties.Items.Add("6")
                                        cboInc(X).Text = "5"
                                End Select
                        End Select
                    End If
                Next X

                ' The base chart, the increments frame and the uniform-increment checkbox become
                ' available only after a range has been loaded.
                cboBaseChart.Enabled = True
                fraSizes.Visible = True
                chkSetGradeInc.Visible = True

            End If

        Catch ex As Exception
            ' Save the error and post a message to the user, if necessary.
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' GeneralError receives this method's name with the exception; nothing after the
            ' failing step runs.
            GeneralError(sName, ex)
        End Try

    End Sub
    ' Set all of the increments with the one selected if the
    ' Set Uniform Increment checkbox is checked.
    Private Sub chkSetGradeInc_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSetGradeInc.CheckedChanged

        ' This acts only when the box is checked: rows 1 to SizeCount-2 take row 0's text, so with
        ' five sizes rows 1 to 3 copy row 0. Unchecking keeps the copied values, and later edits
        ' to row 0 are not spread again.
        Select Case chkSetGradeInc.Checked

            Case True

                For X As Integer = 1 To udtSizeRange.SizeCount - 2
                    cboInc(X).Text = cboInc(0).Text
                Next X

        End Select

    End Sub
    ''' <summary>
    ''' Each change of size range rebuilds the whole grid through LoadMGRIncrements, discarding any
    ''' increments already chosen.
    ''' </summary>
    Private Sub cboSizeRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSizeRange.SelectedIndexChanged
        LoadMGRIncrements()
    End Sub
    ''' <summary>
    ''' Saves the form as an MGR rule table. An existing name, unless the answer is 1, goes to
    ''' UpdateGradeRuleTable. A new name, once confirmed and when no table is loaded, copies sizes
    ''' and increments into udtRuleTable and gdSizeIncrements, adds the table to the master table
    ''' and reloads the tree.
    ''' </summary>
    Private Sub AddTable()
        Dim x As Integer
        ' bEditFlag records that the name already exists, so the creation branch below is skipped
        ' for it.
        Dim bEditFlag As Boolean = False
        Try
            ' Both retail mode and the GRD module are required; if either is off, the user is told
            ' and the method returns.
            If Not gbRetailMode Or Not udtModules.GRD Then
                sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If
            If txtTableName.Text = "" Then
                sMsg = "Please enter a name for this grade rule table."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If

            'Check to see if Table Name is already used in database.
            udtRuleTable.TableName = Trim(txtTableName.Text)
            ' The trimmed name and the grade method are set first, because CheckForRuleTableName
            ' takes no arguments and works from these shared values.
            udtRuleTable.GradeMethod = GradeMethod.eMGR

            ' For an existing name, an answer of 1 abandons the save; any other answer updates the
            ' table at once, before the body type check below.
            If CheckForRuleTableName() Then
                bEditFlag = True
                sMsg = "Edit size table " & udtRuleTable.TableName & "?"
                iResponse = CustomBox(sMsg, eMsgType.eYesNo)
                If iResponse = 1 Then
                    Return
                End If
                UpdateGradeRuleTable()
            End If

            ' BodyType is -1 when cmbBodyType has no selection. This check stops creation, but it
            ' runs after the edit path has already called UpdateGradeRuleTable.
            Select Case udtGlobal.BodyType
                Case -1
                    sMsg = "Please select a body type."
                    iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                    Return

            End Select

            If Not bEditFlag Then
                sMsg = "Create new size table " & udtRuleTable.TableName & "?"
                iResponse = CustomBox(sMsg, eMsgType.eYesNo)

                ' Any answer other than 1 proceeds with creation, and creation is skipped entirely
                ' while bTableLoadedFlag is set.
                If iResponse <> 1 Then

                    If Not bTableLoadedFlag Then

                        If cboBaseChart.Text = "" Then
                            sMsg = "Please select a base measurement chart."
                            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                            Return
                        End If

                        udtRuleTable.BaseChartName = cboBaseChart.Text
                        udtRuleTable.SizeCount = udtSizeRange.SizeCount
                        udtRuleTable.BaseSizeName = udtSizeRange.BaseSizeName
                        ' ReDim takes an upper bound, so Sizes gets SizeCount+1 slots and
                        ' gdSizeIncrements gets SizeCount slots. Only indexes up to SizeCount-1
                        ' and SizeCount-2 are filled.
                        ReDim udtRuleTable.Sizes(udtRuleTable.SizeCount)
                        ReDim gdSizeIncrements(udtRuleTable.SizeCount - 1)

                        For x = 0 To udtRuleTable.SizeCount - 1

                            udtRuleTable.Sizes(x) = udtSizeRange.Sizes(x).ToString
                        Next x

                        ' iBaseSize is found again from the size boxes as they stand now. If no
                        ' box matches, it keeps its previous value.
                        For x = 0 To udtRuleTable.SizeCount - 1
                            If txtSize(x).Text = udtRuleTable.BaseSizeName Then
                                udtRuleTable.iBaseSize = x
                            End If
                        Next x

                        ' One increment is read per gap from the dropdown text. A blank or
                        ' non-numeric entry makes CDbl throw into the Catch before anything is
                        ' added to the master table. With sizes S, M, L and increments 2 and 2.5,
                        ' gdSizeIncrements holds 2, 2.5 and an unused third slot.
                        For x = 0 To udtRuleTable.SizeCount - 2
                            gdSizeIncrements(x) = CDbl(cboInc(x).Text)
                        Next x

                        ' The master-table add runs before the tree reload, so the new table
                        ' appears in the list.
                        AddNewMGRTableToMasterTable()
                        LoadMGRRuleTablesListBox()
                    End If

                End If

            End If

        Catch ex As Exception
            ' Save the error and post a message to the user, if necessary.
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the table named in txtTableName to a new name entered in frmInput. The source must
    ''' exist, and the new name has its spaces turned into underscores and must not exist yet. The
    ''' master entry and the copied data are then written.
    ''' </summary>
    Private Sub CopyTable()

        Try

            Dim sFromTableName As String = txtTableName.Text

            ' TableName is emptied first, so every early exit leaves no table selected.
            udtRuleTable.TableName = ""

            If sFromTableName = "" Then
                sMsg = "Please select the table to copy."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If

            If Not CheckForRuleTableNameToCopy(sFromTableName) Then
                sMsg = "Please select an existing table to copy."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If

            gsInputBoxLabel = "Enter a name for the new size table."

            ' frmInput is shown modally and returns its text through gsInputBox; an empty result
            ' ends the copy with no message.
            Call frmInput.ShowDialog()

            udtRuleTable.TableName = gsInputBox

            If Len(udtRuleTable.TableName) = 0 Then
                Return
            End If

            ' Only spaces are replaced here; the character and first-letter checks used by Save
            ' are not applied.
            udtRuleTable.TableName = ReplaceSpace(udtRuleTable.TableName, "_")

            ' The clash test uses the new name now held in udtRuleTable, in its underscored form.
            If CheckForRuleTableName() Then
                sMsg = "Size table " & udtRuleTable.TableName & " already exists.  Please enter a different name."
                udtRuleTable.TableName = ""
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If

            'Tell the program we are copying table.
            gbCopyTableFlag = True

            'Save the Table Info to the TableName Table
            AddNewMGRTableToMasterTable()

            ' gbCopyTableFlag is set across the master-table add and CopyMGRTable, and is cleared
            ' only after the tree reload.
            CopyMGRTable(sFromTableName)

            LoadMGRRuleTablesListBox()

            gbCopyTableFlag = False

            sMsg = "Size table " & sFromTableName & " has been copied to " & udtRuleTable.TableName & "."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)

            Return

        Catch ex As Exception
            ' Save the error and post a message to the user, if necessary.
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the selected table after confirmation: an answer of 2 removes its master-table entry
    ''' and then the rule table itself.
    ''' </summary>
    Private Sub DeleteTable()

        ' The name comes from a tree click, from leaving the name box or from a save, so an empty
        ' name means no table is selected.
        If udtRuleTable.TableName = "" Then
            sMsg = "Please select a rule table to delete."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Return
        End If

        sMsg = "This command cannot be undone."
        Dim sMsg2 As String = "  Press YES to delete the rule table.  Press NO to cancel deletion."
        iResponse = CustomBox(sMsg & sMsg2, eMsgType.eYesNo)

        Select Case iResponse

            Case 2
                DeleteMGRRuleTableInMasterTable()
                DeleteRuleTable()

        End Select

        ' The tree reload and the reset of fields and udtRuleTable run whatever the answer, so
        ' declining the delete also clears the form.
        LoadMGRRuleTablesListBox()

        txtTableName.Text = ""
        cboSizeRange.Text = ""
        cboBaseChart.Text = ""
        txtNotes.Text = ""
        Dim X As Integer

        For X = 0 To 19
            txtSize(X).Text = ""
            txtSize(X).BackColor = Color.White
        Next X

        udtRuleTable.TableName = ""
        ' Sizes keeps two empty slots, and iBaseSize -1 marks that no base size is chosen,
        ' matching ClearTable and the body type handler.
        ReDim udtRuleTable.Sizes(1)
        udtRuleTable.SizeCount = 0
        udtRuleTable.BaseSizeName = ""
        udtRuleTable.iBaseSize = -1
        udtRuleTable.SizeRangeName = ""
        udtRuleTable.BaseChartName = ""

    End Sub
    ''' <summary>
    ''' Clicks during loading are ignored. Otherwise the node's Tag, not its text, becomes the
    ''' selected name used by Open and Delete; a node with no Tag makes ToString throw.
    ''' </summary>
    Private Sub tvTables_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvTables.NodeMouseClick
        If Not bIsLoading Then
            udtRuleTable.TableName = e.Node.Tag.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Shows an existing table: the form is reset, LoadMGRRuleTable fills udtRuleTable, and the
    ''' fields are copied from it. The increments frame is hidden and the range and chart combos are
    ''' locked, so an opened table's structure can't be changed here.
    ''' </summary>
    Private Sub LoadMGRTable()

        Try

            ' ClearTable leaves udtRuleTable.TableName alone, so the selected name survives the
            ' reset for LoadMGRRuleTable.
            ClearTable()
            LoadMGRRuleTable()

            Dim X As Integer

            ' gdSizeIncrements is sized for the loaded table but is not filled here.
            ReDim gdSizeIncrements(udtRuleTable.SizeCount - 1)

            txtTableName.Text = udtRuleTable.TableName
            cboSizeRange.Text = udtRuleTable.SizeRangeName
            ' Only the range name is copied into udtSizeRange; box colours come from whatever
            ' Colors it already holds, indexed by size position.
            udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
            cboBaseChart.Text = udtRuleTable.BaseChartName
            For X = 0 To udtRuleTable.SizeCount - 1
                txtSize(X).Text = udtRuleTable.Sizes(X).ToString
                txtSize(X).BackColor = udtSizeRange.Colors(X)
            Next X
            If udtRuleTable.Notes <> "" Then
                txtNotes.Text = udtRuleTable.Notes
            End If
            cboSizeRange.Enabled = False
            cboBaseChart.Enabled = False
            fraSizes.Visible = False
            chkSetGradeInc.Visible = False
            btnNext.Enabled = True

        Catch ex As Exception
            ' Save the error and post a message to the user, if necessary.
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' New only clears the form; udtRuleTable.TableName keeps the last selection.
    ''' </summary>
    Private Sub btnNew_ItemClick(sender As Object, e As System.EventArgs) Handles btnNew.ItemClick
        ClearTable()
    End Sub
    ''' <summary>
    ''' Resets the entry fields, hides the increment grid and disables Next. The twenty size boxes
    ''' go back to blank white, while the labels and dropdowns are left as they are.
    ''' </summary>
    Private Sub ClearTable()

        txtTableName.Text = ""
        cboSizeRange.Text = ""
        cboBaseChart.Text = ""
        txtNotes.Text = ""
        fraSizes.Visible = False
        chkSetGradeInc.Visible = False

        Dim X As Integer

        For X = 0 To 19
            txtSize(X).Text = ""
            txtSize(X).BackColor = Color.White
        Next X
        ReDim udtRuleTable.Sizes(1)

        udtRuleTable.SizeCount = 0
        udtRuleTable.BaseSizeName = ""
        udtRuleTable.iBaseSize = -1
        udtRuleTable.SizeRangeName = ""
        udtRuleTable.BaseChartName = ""
        btnNext.Enabled = False

    End Sub
    ''' <summary>
    ''' The typed, untrimmed name and the grade method are stored. A name already in the database
    ''' locks the size range, and a new name unlocks it.
    ''' </summary>
    Private Sub txtTableName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtTableName.Leave

        'Need to check to see if table name is already in the database.
        udtRuleTable.TableName = txtTableName.Text
        udtRuleTable.GradeMethod = GradeMethod.eMGR
        If CheckForRuleTableName() = False Then
            'Used for edit mode.
            cboSizeRange.Enabled = True
        Else
            'Used for edit mode.
            cboSizeRange.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The form is disposed before ShowForm runs, with gsFormFlag set to frmWelcome.
    ''' </summary>
    Private Overloads Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub
    ''' <summary>
    ''' Retail mode is checked first, then both name rules; either rule failure shows the same
    ''' message and skips AddTable. Next is enabled after AddTable returns, and btnNext repeats the
    ''' existence check.
    ''' </summary>
    Private Overloads Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick

        If Not gbRetailMode Or Not udtModules.GRD Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, eMsgType.eOkayOnly)
            Return
        End If

        If CheckForInvalidText(txtTableName.Text) Then
            sMsg = "Table names can contain only letters, numbers, and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
        Else
            If CheckFirstLetterInTableName(txtTableName.Text) Then
                sMsg = "Table names can contain only letters, numbers, and underscores and must start with a letter."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Else
                AddTable()
                btnNext.Enabled = True
            End If
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        DeleteTable()
    End Sub
    Private Overloads Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
    ''' <summary>
    ''' Next needs a selected name that already exists in the database. It then opens frmGridMGR
    ''' inside frmMain and disposes this form; the grade method is set to MGR even when the checks
    ''' fail.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.ItemClick
        udtRuleTable.GradeMethod = GradeMethod.eMGR
        If udtRuleTable.TableName = "" Then
            sMsg = "Please select a Size Table."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Return
        End If
        'Make sure user saves the new table.
        If CheckForRuleTableName() = False Then
            sMsg = "Press the Save button to save the size table."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Return
        End If
        frmGridMGR.MdiParent = frmMain
        frmGridMGR.Show()
        Me.Dispose()
    End Sub
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopy.ItemClick
        CopyTable()
    End Sub
    ''' <summary>
    ''' Every tree node is expanded or collapsed to match the checkbox.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkExpand.CheckedChanged

        Select Case chkExpand.Checked

            Case True

                tvTables.ExpandAll()

            Case False

                tvTables.CollapseAll()

        End Select
    End Sub
    ''' <summary>
    ''' Open does nothing until a table name has been chosen, for example by a tree click.
    ''' </summary>
    Private Sub btnOpen_ItemClick(sender As Object, e As System.EventArgs) Handles btnOpen.ItemClick

        If udtRuleTable.TableName <> "" Then
            LoadMGRTable()
            btnNext.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' The selected index becomes udtGlobal.BodyType, so having no selection gives -1, which
    ''' AddTable rejects.
    ''' </summary>
    Private Sub cmbBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBodyType.SelectedIndexChanged

        udtGlobal.BodyType = cmbBodyType.SelectedIndex

        cboSizeRange.Enabled = True

        'Clear the Size Range combo box so that current
        'values are not listed with hyphens.
        cboSizeRange.Properties.Items.Clear()

        'Clear the textboxes
        txtTableName.Text = ""
        ' Name, range, chart, notes and size boxes are emptied and udtRuleTable is reset as in
        ' ClearTable, but box colours and the increment grid are left unchanged.
        cboSizeRange.Text = ""
        cboBaseChart.Text = ""
        txtNotes.Text = ""
        Dim X As Integer
        For X = 0 To 19
            txtSize(X).Text = ""
        Next X

        'Clear the udtRuleTable variables.
        udtRuleTable.TableName = ""
        ReDim udtRuleTable.Sizes(1)
        udtRuleTable.SizeCount = 0
        udtRuleTable.BaseSizeName = ""
        udtRuleTable.iBaseSize = -1
        udtRuleTable.SizeRangeName = ""
        udtRuleTable.BaseChartName = ""

        ' The tree, size ranges and base charts are reloaded in that order, after BodyType has
        ' been set.
        LoadMGRRuleTablesListBox()
        LoadSizeRangesComboBox()
        LoadBaseMeasurementsComboBox()

    End Sub
End Class
