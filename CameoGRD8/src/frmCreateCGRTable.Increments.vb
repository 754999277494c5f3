' Shows the sizes of a chosen size range and the increment choices between each pair of
' neighbouring sizes, and reacts to the user's choices of body type, size range, template and
' table type on the grade rule table form. Picking a size range calls LoadCGRIncrements, which
' resets nineteen rows of controls, loads the range into udtSizeRange, marks the base size in bold
' dark blue and fills one increment combo per adjacent pair from lists chosen by
' udtGlobal.BodyType and udtGlobal.iUnits. The template options set giRuleTableType, and only
' value 1 shows the sizes frame and increment panel and enables the table type and dart
' checkboxes. The handlers share state through udtRuleTable, udtSizeRange and udtGlobal, which
' ClearTable and the body type handler reset. Import checks the version on the first line of a
' .rul file before passing its path to ImportGradeRuleTable, and renumbering calls RenumberRules
' only after the user confirms.
Partial Public Class frmCreateCGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    '=========================================================================
    ' Purpose:  Load Combo Boxes And Text Boxes On The Form
    '=========================================================================
    Private Sub LoadCGRIncrements()
        '=========================================================================
        Try

            ' iItemPtr indexes the parallel control arrays txtSize, cboInc, lblSizeFrom and
            ' lblSizeTo; both reset loops cover indices 0 to 18, nineteen rows.
            Dim iItemPtr As Integer

            ' The fill loop below only adds items, so clearing text and combo items here keeps a
            ' newly chosen range from showing stale sizes or duplicated increment choices.
            For iItemPtr = 0 To 18
                txtSize(iItemPtr).Text = ""
                cboInc(iItemPtr).Properties.Items.Clear()
            Next iItemPtr
            ' Every row is hidden and set back to regular black text first, so the bold dark blue
            ' base-size highlight from a previously shown range does not carry over.
            For iItemPtr = 0 To 18
                lblSizeTo(iItemPtr).Visible = False
                lblSizeTo(iItemPtr).Text = ""
                lblSizeFrom(iItemPtr).Visible = False
                lblSizeFrom(iItemPtr).Text = ""
                cboInc(iItemPtr).Visible = False
                txtSize(iItemPtr).Font = New System.Drawing.Font(txtSize(iItemPtr).Font, FontStyle.Regular)
                lblSizeFrom(iItemPtr).Font = New System.Drawing.Font(lblSizeFrom(iItemPtr).Font, FontStyle.Regular)
                lblSizeTo(iItemPtr).Font = New System.Drawing.Font(lblSizeTo(iItemPtr).Font, FontStyle.Regular)
                txtSize(iItemPtr).ForeColor = Color.Black
                lblSizeFrom(iItemPtr).ForeColor = Color.Black
                lblSizeTo(iItemPtr).ForeColor = Color.Black

            Next iItemPtr

            ' Both records take the range name from the combo; when it is empty, the method ends
            ' after the reset with every row blank and hidden.
            udtSizeRange.SizeRangeName = cboSizeRange.Text
            udtRuleTable.SizeRangeName = cboSizeRange.Text
            If cboSizeRange.Text <> "" Then
                ' LoadSizeRangeRecord supplies the base size name, size count, sizes and colours
                ' that udtSizeRange provides to the loops below.
                LoadSizeRangeRecord()
                lblBaseSize.Text = udtSizeRange.BaseSizeName
                ' Each size fills its own text box and background colour; the size equal to the
                ' base size name sets iBaseSize to its index, so sizes 8, 10, 12 with base 10 give
                ' iBaseSize = 1. With no match, iBaseSize keeps its earlier value.
                For iItemPtr = 0 To udtSizeRange.SizeCount - 1
                    txtSize(iItemPtr).Text = udtSizeRange.Sizes(iItemPtr)
                    txtSize(iItemPtr).BackColor = udtSizeRange.Colors(iItemPtr)
                    If txtSize(iItemPtr).Text = udtSizeRange.BaseSizeName Then
                        udtRuleTable.iBaseSize = iItemPtr
                        txtSize(iItemPtr).ForeColor = Color.DarkBlue
                        txtSize(iItemPtr).Font = New System.Drawing.Font(txtSize(iItemPtr).Font, FontStyle.Bold)
                    End If
                Next iItemPtr
                ' One increment row per adjacent pair, SizeCount - 1 rows in all: sizes 8, 10, 12
                ' give rows 8 to 10 and 10 to 12. A range with a single size shows no increment
                ' rows.
                For iItemPtr = 0 To udtSizeRange.SizeCount - 2
                    lblSizeFrom(iItemPtr).Visible = True
                    lblSizeFrom(iItemPtr).Text = udtSizeRange.Sizes(iItemPtr)
                    lblSizeTo(iItemPtr).Visible = True
                    lblSizeTo(iItemPtr).Text = udtSizeRange.Sizes(iItemPtr + 1)
                    ' The base size can be the "to" side of one row and the "from" side of the
                    ' next, so both labels are checked for the highlight.
                    If lblSizeFrom(iItemPtr).Text = udtSizeRange.BaseSizeName Then
                        lblSizeFrom(iItemPtr).ForeColor = Color.DarkBlue
                        lblSizeFrom(iItemPtr).Font = New System.Drawing.Font(lblSizeFrom(iItemPtr).Font, FontStyle.Bold)
                    End If

                    If lblSizeTo(iItemPtr).Text = udtSizeRange.BaseSizeName Then
                        lblSizeTo(iItemPtr).ForeColor = Color.DarkBlue
                        lblSizeTo(iItemPtr).Font = New System.Drawing.Font(lblSizeTo(iItemPtr).Font, FontStyle.Bold)
                    End If
                    cboInc(iItemPtr).Visible = True
                    ' BodyType 2 gets inch choices .5 to 3 with default 2 and metric choices 2 to
                    ' 5 with default 2.5; any other body type gets inch choices 1 to 4 with
                    ' default 2 and metric choices 2.5 to 6 with default 5. Units other than
                    ' Inches or Metric leave the combo empty.
                    Select Case udtGlobal.BodyType
                        Case 2
                            Select Case udtGlobal.iUnits
                                Case Units.Inches

                                    cboInc(iItemPtr).Properties.Items.Add(".5")
                                    cboInc(iItemPtr).Properties.Items.Add("1")
                                    cboInc(iItemPtr).Properties.Items.Add("1.5")
                                    cboInc(iItemPtr).Properties.Items.Add("2")
                                    cboInc(iItemPtr).Properties.Items.Add("2.5")
                                    cboInc(iItemPtr).Properties.Items.Add("3")
                                    cboInc(iItemPtr).Text = "2"
                                Case Units.Metric
                                    cboInc(iItemPtr).Properties.Items.Add("2")
                                    cboInc(iItemPtr).Properties.Items.Add("2.5")
                                    cboInc(iItemPtr).Properties.Items.Add("3")
                                    cboInc(iItemPtr).Properties.Items.Add("3.5")
                                    cboInc(iItemPtr).Properties.Items.Add("4")
                                    cboInc(iItemPtr).Properties.Items.Add("4.5")
                                    cboInc(iItemPtr).Properties.Items.Add("5")
                                    cboInc(iItemPtr).Text = "2.5"
                            End Select

                        Case Else
                            Select Case udtGlobal.iUnits
                                Case Units.Inches
                                    cboInc(iItemPtr).Properties.Items.Add("1")
                                    cboInc(iItemPtr).Properties.Items.Add("1.5")
                                    cboInc(iItemPtr).Properties.Items.Add("2")
                                    cboInc(iItemPtr).Properties.Items.Add("2.5")
                                    cboInc(iItemPtr).Properties.Items.Add("3")
                                    cboInc(iItemPtr).Properties.Items.Add("3.5")
                                    cboInc(iItemPtr).Properties.Items.Add("4")
                                    cboInc(iItemPtr).Text = "2"
                                Case Units.Metric
                                    cboInc(iItemPtr).Properties.Items.Add("2.5")
                                    cboInc(iItemPtr).Properties.Items.Add("3")
                                    cboInc(iItemPtr).Properties.Items.Add("3.5")
                                    cboInc(iItemPtr).Properties.Items.Add("4")
                                    cboInc(iItemPtr).Properties.Items.Add("4.5")
                                    cboInc(iItemPtr).Properties.Items.Add("5")
                                    cboInc(iItemPtr).Properties.Items.Add("5.5")
                                    cboInc(iItemPtr).Properties.Items.Add("6")
                                    cboInc(iItemPtr).Text = "5"
                            End Select
                    End Select
                Next iItemPtr

                ' Only rule table type 1 reveals the sizes frame and increment panel here; for
                ' other types their visibility is left as it was.
                If giRuleTableType = 1 Then
                    fraSizes.Visible = True
                    pnlInc.Visible = True
                End If
            End If

            '==============================================================================
        Catch ex As Exception
            ' The failing method's name is read by reflection and passed to GeneralError with the
            ' exception.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' When checked, copies the first row's increment to rows 1 through SizeCount - 2, which are
    ''' all the other visible rows; with four sizes, rows 1 and 2 take cboInc(0)'s text. Unchecking
    ''' changes nothing.
    ''' </summary>
    Private Sub chkSetGradeInc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSetGradeInc.CheckedChanged

        '===================================================================================
        Dim ControlIndex As Integer
        Select Case chkSetGradeInc.Checked
            Case True
                For ControlIndex = 1 To udtSizeRange.SizeCount - 2
                    cboInc(ControlIndex).Text = cboInc(0).Text
                Next ControlIndex
        End Select


        '===================================================================================
    End Sub
    Private Sub cboSizeRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSizeRange.SelectedIndexChanged

        '=========================================================================

        LoadCGRIncrements()

        ' The template options become usable only once a size range has been picked; ClearTable
        ' disables them again.
        optTemplate0.Enabled = True
        optTemplate1.Enabled = True

        '=========================================================================

    End Sub

    '==========================================================================================================
    Private Sub optTemplate0_CheckedChanged(sender As Object, e As EventArgs) Handles optTemplate0.Click, optTemplate1.Click
        '==========================================================================================================
        Dim iIndex As Integer

        ' Both template options share this handler; the clicked option's Tag, converted with CInt,
        ' becomes giRuleTableType.
        srcChkEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        If srcChkEdit IsNot Nothing Then
            giRuleTableType = CInt(srcChkEdit.Tag)
        End If
        If giRuleTableType = 1 Then
            cboTableType.Enabled = True

            ' For Skirt and Pants, darts 0 to 5 are unchecked, disabled and cleared in the record,
            ' leaving only chkDarts6 enabled; every other table type enables all seven dart
            ' checkboxes.
            Select Case udtRuleTable.TableType
                Case "Skirt", "Pants"

                    For iIndex = 0 To 5
                        chkDarts(iIndex).Checked = False
                        chkDarts(iIndex).Enabled = False
                        udtRuleTable.DartTypes(iIndex) = False
                    Next iIndex
                    chkDarts6.Enabled = True
                Case Else
                    For iIndex = 0 To 6
                        chkDarts(iIndex).Enabled = True
                    Next iIndex

            End Select

            fraSizes.Visible = True
            pnlInc.Visible = True
        Else

            ' Any type other than 1 disables and blanks the table type, hides the sizes and
            ' increments, and clears all seven dart flags in both the checkboxes and the record.
            cboTableType.Enabled = False
            fraSizes.Visible = False
            pnlInc.Visible = False
            cboTableType.Text = ""
            udtRuleTable.TableType = ""

            For iIndex = 0 To 6
                chkDarts(iIndex).Checked = False
                chkDarts(iIndex).Enabled = False
                udtRuleTable.DartTypes(iIndex) = False
            Next iIndex

        End If
    End Sub


    Private Sub chkExpand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpand.CheckedChanged

        '===================================================================================
        Select Case chkExpand.Checked
            Case True
                ' The checkbox state maps directly to expanding or collapsing every node of the
                ' tables tree.
                tvTables.ExpandAll()
            Case False
                tvTables.CollapseAll()
        End Select
        '===================================================================================
    End Sub

    ''' <summary>
    ''' New does nothing beyond ClearTable.
    ''' </summary>
    Private Sub btnNew_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnNew.ItemClick

        '=========================================================================
        ClearTable()
        '=========================================================================
    End Sub
    '=========================================================================
    ' Purpose:  Clear all fields on form
    '=========================================================================
    Private Sub ClearTable()
        '=========================================================================
        Try

            Dim iItemPtr As Integer

            ' Restores the form to its starting state: inputs blank, sizes and increments hidden,
            ' table type and template options disabled until a size range is chosen.
            txtTableName.Text = ""
            cboSizeRange.Text = ""
            cboTableType.Text = ""
            lblBaseSize.Text = ""
            txtNotes.Text = ""
            fraSizes.Visible = False
            pnlInc.Visible = False
            cboTableType.Enabled = False
            optTemplate0.Enabled = False
            optTemplate1.Enabled = False
            optTemplate0.Checked = True

            ' Clears twenty size boxes, indices 0 to 19, and sets their colours back to white; the
            ' labels and increment combos are left alone and stay out of sight because pnlInc is
            ' hidden.
            For iItemPtr = 0 To 19
                txtSize(iItemPtr).Text = ""
                txtSize(iItemPtr).BackColor = Color.White
            Next iItemPtr

            ' Sizes becomes a two-element array with SizeCount 0, and iBaseSize -1 marks that no
            ' base size is known; TableName is left as it was, unlike in the body type handler.
            udtRuleTable.Sizes = New String(1) {}
            udtRuleTable.SizeCount = 0
            udtRuleTable.BaseSizeName = ""
            udtRuleTable.iBaseSize = -1
            udtRuleTable.SizeRangeName = ""
            udtRuleTable.BaseChartName = ""
            udtRuleTable.TableType = ""
            optTemplate0.Checked = True
            ' giRuleTableType is set to 0 directly so it matches the checked first template
            ' option.
            giRuleTableType = 0
            For iItemPtr = 0 To 6
                chkDarts(iItemPtr).Checked = False
                chkDarts(iItemPtr).Enabled = False
                udtRuleTable.DartTypes(iItemPtr) = False
            Next

            optFraction0.Enabled = True
            optFraction1.Enabled = True
            optFraction2.Enabled = True

            ' Next stays disabled until a table is opened, since btnOpen enables it after
            ' LoadCGRTable.
            btnNext.Enabled = False

            '==============================================================================
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub cboTableType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTableType.SelectedIndexChanged
        '==================================================================================
        'Purpose:    Update the form according to chosen table type
        '===================================================================================
        Dim iIndex As Integer

        ' The table type name is stored before the dart rules below are applied, and the template
        ' handler uses the same stored name.
        udtRuleTable.TableType = cboTableType.Text

        ' Dart rules match the template handler: Skirt and Pants allow only chkDarts6, other types
        ' allow all seven, and any template other than 1 clears them all.
        If giRuleTableType = 1 Then
            Select Case udtRuleTable.TableType
                Case "Skirt", "Pants"
                    For iIndex = 0 To 5
                        chkDarts(iIndex).Checked = False
                        chkDarts(iIndex).Enabled = False
                        udtRuleTable.DartTypes(iIndex) = False
                    Next iIndex
                    chkDarts6.Enabled = True
                Case Else
                    For iIndex = 0 To 6
                        chkDarts(iIndex).Enabled = True
                    Next iIndex

            End Select
        Else

            For iIndex = 0 To 6
                chkDarts(iIndex).Checked = False
                chkDarts(iIndex).Enabled = False
                udtRuleTable.DartTypes(iIndex) = False
            Next iIndex

        End If
        '===================================================================================
    End Sub


    Private Sub btnOpen_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnOpen.ItemClick
        '==============================================================================
        'Purpose: Open a rule table from the database 
        '==============================================================================
        If udtRuleTable.TableName <> "" Then
            ' Runs only while udtRuleTable.TableName is non-empty; the body type handler clears
            ' it, so Open does nothing after a body type change until a table name is set again.
            LoadCGRTable()
            btnNext.Enabled = True
        End If

        '==============================================================================
    End Sub

    Private Sub btnImport_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnImport.ItemClick
        '=========================================================================
        Dim iPosition As Integer
        Dim iLength As Integer
        Dim sBuffer As String
        Dim reader As System.IO.TextReader

        Try

            'Open the text file
            CD1.DefaultExt = ".rul"
            CD1.Filter = "RUL (*.rul)|*.rul"
            CD1.AddExtension = True
            CD1.FileName = ""
            If (CD1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

                reader = New System.IO.StreamReader(CD1.FileName)
                'The first line is always the signature
                sBuffer = reader.ReadLine()

                ' The version is taken from two characters after the first colon to the end of the
                ' line, so a first line like "Version: D 6673-04" gives "D 6673-04"; Mid returns
                ' only the characters that exist when the length runs past the end.
                iPosition = InStr(1, sBuffer, ":", vbTextCompare)
                If (iPosition > 0) Then
                    iLength = Len(sBuffer) - iPosition + 2
                    udtASTMTable.version = Mid(sBuffer, iPosition + 2, iLength)

                End If
                ' The reader is closed before importing, because ImportGradeRuleTable receives
                ' only the file path.
                reader.Close()

                ' Only the two listed ASTM D 6673 version strings are accepted; any other value
                ' shows a message and stops without importing.
                If (udtASTMTable.version <> "D 6673 - 01" And udtASTMTable.version <> "D 6673-04") Then
                    sMsg = "The selected file is not an ASTM DXF grade rule table.  It cannot be imported."
                    iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                    Exit Sub
                Else
                    ImportGradeRuleTable(CD1.FileName)
                End If

            End If

            '==============================================================================
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnRenumber_Click(sender As System.Object, e As System.EventArgs) Handles btnRenumber.ItemClick

        '=========================== 
        Try

            ' Without a selected table there is nothing to renumber, so the user is told and the
            ' method exits.
            If udtRuleTable.TableName = "" Then
                sMsg = "Please select a grade rule table"
                iResponse = modUtilities.CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' The wait cursor is set before the confirmation box, and Finally restores the default
            ' whether renumbering ran, was declined or failed.
            Cursor = Cursors.WaitCursor
            sMsg = "This command will renumber the grade rules consecutively in table " & udtRuleTable.TableName & "." & vbNewLine & vbNewLine & "If you have used this table to attach grade rules, the rule numbers will no longer match the attached grade rules." & vbNewLine & vbNewLine & "This command CANNOT be undone.  Proceed with renumbering?"
            iResponse = modUtilities.CustomBox(sMsg, eMsgType.eYesNo)
            ' A response of 2 from the yes/no box is taken as consent; any other answer leaves the
            ' table unchanged.
            If (iResponse = 2) Then
                RenumberRules()
            End If
            '=========================== 
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Errors here are reported without a dialog, unlike the other handlers that use
            ' GeneralError.
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub cmbBodyType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbBodyType.SelectedIndexChanged
        '=========================================================================
        Try
            Dim i As Integer

            ' The selected index becomes udtGlobal.BodyType, which LoadCGRIncrements uses to
            ' choose increment lists, with index 2 getting its own lists.
            udtGlobal.BodyType = cmbBodyType.SelectedIndex

            fraSizes.Visible = False
            pnlInc.Visible = False
            cboSizeRange.Enabled = True
            ' Size range choices are cleared and the combo is enabled so ranges can be reloaded
            ' for the new body type below.
            cboSizeRange.Properties.Items.Clear()
            txtTableName.Text = ""
            cboSizeRange.Text = ""
            cboTableType.Text = ""
            lblBaseSize.Text = ""
            txtNotes.Text = ""
            For i = 0 To 19
                txtSize(i).Text = ""
            Next i

            ' Unlike ClearTable, this also blanks TableName, so Open and Renumber do nothing until
            ' a table name is set again.
            udtRuleTable.TableName = ""
            udtRuleTable.Sizes = New String(1) {}
            udtRuleTable.SizeCount = 0
            udtRuleTable.BaseSizeName = ""
            udtRuleTable.iBaseSize = -1
            udtRuleTable.SizeRangeName = ""
            udtRuleTable.BaseChartName = ""
            udtRuleTable.TableType = ""

            For i = 0 To 6
                chkDarts(i).Checked = False
                chkDarts(i).Enabled = False
                udtRuleTable.DartTypes(i) = False
            Next

            ' The table list and size range list are reloaded only after the record is cleared, so
            ' nothing from the previous body type remains selected.
            LoadCGRRuleTablesListBox()
            LoadSizeRangesComboBox()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Class
