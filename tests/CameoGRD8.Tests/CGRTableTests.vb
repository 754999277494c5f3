Imports System.IO
Imports System.Windows.Forms
Imports CameoGRD8
Imports Xunit

''' <summary>
''' CGR grade rule tables through their screen: create from a saved size range, open, copy,
''' renumber, delete, import an ASTM .rul file, edit the rules in the grid, and the refusals.
''' </summary>
Public Class CGRTableTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so StartProgramForTest runs before
    ''' every test.
    ''' </summary>
    Public Sub New()
        StartProgramForTest()
    End Sub

    Private Shared Function OpenTablesScreen() As frmCreateCGRTable
        ' Clearing the slot first means the form returned is the one the button click stores, or
        ' Nothing if the click stores none, and never a form left by an earlier test.
        Screens.frmCreateCGRTable = Nothing
        Screens.frmWelcome.btnCGRTables.PerformClick()
        Return Screens.frmCreateCGRTable
    End Function

    ''' <summary>
    ''' Clicks the tree node of sTableName as the mouse does.
    ''' </summary>
    Private Shared Sub ClickTable(ByVal frm As frmCreateCGRTable, ByVal sTableName As String)
        ' The tree shows table names in capitals (the tests expect nodes such as "TOPS"), so the
        ' name is upper-cased before comparing; First throws if no node matches.
        Dim node As TreeNode = frm.tvTables.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = sTableName.ToUpper)
        ' OnNodeMouseClick is protected in TreeView, so reflection calls it to raise
        ' NodeMouseClick as a real left click does; setting SelectedNode alone would not raise
        ' that event.
        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.tvTables, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ''' <summary>
    ''' Answers the next modal form of type T with fAnswer.
    ''' </summary>
    Private Shared Sub AnswerNextForm(Of T As Form)(ByVal fAnswer As Action(Of T))
        ' This must be armed before the click that shows the modal form, because PerformClick does
        ' not return until that form closes; a WinForms timer keeps ticking inside the modal
        ' form's message loop, so polling every 20 ms finds it there.
        Dim tmr As New Timer With {.Interval = 20}
        AddHandler tmr.Tick, Sub()
                                 ' Only modal forms count, which matters when T is Form: every
                                 ' open form matches, but only the dialog just shown is modal.
                                 Dim frm As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Modal)
                                 If frm IsNot Nothing Then
                                     ' The timer is stopped before fAnswer runs, so one armed call
                                     ' answers at most one form; if no such form ever opens, it
                                     ' keeps polling and may answer a later one.
                                     tmr.Stop()
                                     fAnswer(frm)
                                 End If
                             End Sub
        tmr.Start()
    End Sub

    Private Shared Function RuleNumbers(ByVal sTableName As String) As Integer()
        ' Each rule has an X row and a Y row, so {0, 0, 1, 1} means two rules, numbered 0 and 1,
        ' in insertion (ID) order.
        Return ReadTable("SELECT Rules FROM " & sTableName & " ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray
    End Function

    <Fact>
    Public Sub CreateFromSavedSizeRangeReadsBack()
        ' Saving is refused in evaluation mode (see the last test), so retail mode and the GRD
        ' module are switched on first; the Finally block resets gbRetailMode.
        gbRetailMode = True
        udtModules.GRD = True
        Try
            ' Base size "10" with sizes 8, 10 and 12 gives the base index 1 and base name "10"
            ' checked below.
            InsertSizeRange("CreateRange", "10", "8", "10", "12")
            Dim frm As frmCreateCGRTable = OpenTablesScreen()
            frm.cboSizeRange.SelectedIndex = frm.cboSizeRange.Properties.Items.IndexOf("CreateRange")
            ' One increment row per step between sizes: 8 to 10 and 10 to 12.
            Assert.Equal({"8", "10", ""}, {frm.lblSizeFrom0.Text, frm.lblSizeFrom1.Text, frm.lblSizeFrom2.Text})
            frm.txtTableName.Text = "Misses"
            frm.txtNotes.Text = "Basic misses rules"
            ' Armed before the click, like AnswerNextForm; sLastMessage then holds the prompt that
            ' was answered.
            AnswerNextDialog("Yes")
            frm.btnSave.PerformClick()
            Assert.Equal("Create new grade rule table Misses?", sLastMessage)
            Assert.Contains(frm.tvTables.Nodes.Cast(Of TreeNode), Function(n) n.Text = "MISSES")

            udtRuleTable.TableName = "Misses"
            ' Reading the table back through LoadCGRRuleTable checks what the screen saved.
            ' GradeUnits 16 is asserted even though the test sets no fraction option on the form.
            LoadCGRRuleTable()
            Assert.Equal(3, udtRuleTable.SizeCount)
            Assert.Equal({"8", "10", "12"}, udtRuleTable.Sizes.Take(3))
            Assert.Equal("10", udtRuleTable.BaseSizeName)
            Assert.Equal(1, udtRuleTable.iBaseSize)
            Assert.Equal("CreateRange", udtRuleTable.SizeRangeName)
            Assert.Equal(16, udtRuleTable.GradeUnits)
            Assert.Equal("Basic misses rules", udtRuleTable.Notes)

            Dim Dt As DataTable = ReadTable("SELECT * FROM Misses ORDER BY ID")
            ' A new table holds one X row and one Y row, both numbered rule 0.
            Assert.Equal({"X", "Y"}, Dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("XY"))))
            For Each Dr As DataRow In Dt.Rows
                ' SQLite returns integers as Int64 and reals as Double, hence 0L and 0.0.
                Assert.Equal(0L, Dr("Rules"))
                Assert.Equal({0.0, 0.0, 0.0}, {Dr("Size_8"), Dr("Size_10"), Dr("Size_12")})
            Next
        Finally
            gbRetailMode = False
        End Try
    End Sub

    <Fact>
    Public Sub OpenFillsTheFormAndCopyCopiesTheRules()
        InsertSizeRange("CopyRange", "M", "S", "M", "L")
        InsertCGRTable("Tops", "CopyRange", 1, 32, "S", "M", "L")
        ' With the rule-0 rows that InsertCGRTable leaves, the table reads rule 0 X, rule 0 Y,
        ' Neck X and Neck Y, so Rows(2) and Rows(3) below are Neck's X and Y rows.
        InsertCGRRule("Tops", 1, "Neck", {-0.25, 0, 0.25}, {0.125, 0, -0.125})
        Dim frm As frmCreateCGRTable = OpenTablesScreen()
        ClickTable(frm, "Tops")
        frm.btnOpen.PerformClick()
        Assert.Equal("TOPS", frm.txtTableName.Text)
        Assert.Equal("CopyRange", frm.cboSizeRange.Text)
        Assert.Equal("M", frm.lblBaseSize.Text)
        Assert.Equal({"S", "M", "L"}, {frm.txtSize0.Text, frm.txtSize1.Text, frm.txtSize2.Text})
        ' optFraction1 reflects the fraction value 1 passed to InsertCGRTable (here with 32 grade
        ' units).
        Assert.True(frm.optFraction1.Checked)

        ' The copy first asks for the new name in frmInput, then shows a message; both answers are
        ' armed before the click, in that order.
        AnswerNextForm(Of frmInput)(Sub(f)
                                        f.txtInput.Text = "TopsCopy"
                                        f.btnSelect.PerformClick()
                                    End Sub)
        AnswerNextDialog("OK")
        frm.btnCopy.PerformClick()
        Assert.Equal("Grade rule table TOPS has been copied to TopsCopy.", sLastMessage)
        Assert.True(CheckForRuleTableNameToCopy("TopsCopy"))
        Dim Dt As DataTable = ReadTable("SELECT * FROM TopsCopy ORDER BY ID")
        Assert.Equal({0, 0, 1, 1}, RuleNumbers("TopsCopy"))
        Assert.Equal("Neck", Dt.Rows(2)("Description"))
        Assert.Equal({-0.25, 0.0, 0.25}, {Dt.Rows(2)("Size_S"), Dt.Rows(2)("Size_M"), Dt.Rows(2)("Size_L")})
        Assert.Equal({0.125, 0.0, -0.125}, {Dt.Rows(3)("Size_S"), Dt.Rows(3)("Size_M"), Dt.Rows(3)("Size_L")})

        ' A copy onto a name in use is refused and leaves that table as it was.
        ClickTable(frm, "Tops")
        AnswerNextForm(Of frmInput)(Sub(f)
                                        f.txtInput.Text = "TopsCopy"
                                        f.btnSelect.PerformClick()
                                    End Sub)
        AnswerNextDialog("OK")
        frm.btnCopy.PerformClick()
        Assert.Equal("Grade rule table TopsCopy already exists.  Please enter a different name.", sLastMessage)
        Assert.Equal({0, 0, 1, 1}, RuleNumbers("TopsCopy"))
    End Sub

    <Fact>
    Public Sub RenumberNumbersRulesFromZero()
        ' Gaps has rule 0 plus rules 4 and 9; Renumber asks for confirmation (Yes) and then
        ' reports completion (OK).
        InsertCGRTable("Gaps", "GapRange", 0, 16, "8", "10")
        InsertCGRRule("Gaps", 4, "Shoulder", {1, 2}, {3, 4})
        InsertCGRRule("Gaps", 9, "Hem", {5, 6}, {7, 8})
        Dim frm As frmCreateCGRTable = OpenTablesScreen()
        ClickTable(frm, "Gaps")
        AnswerNextDialog("Yes")
        AnswerNextDialog("OK")
        frm.btnRenumber.PerformClick()
        Assert.Equal("Table GAPS has been renumbered.", sLastMessage)
        ' Tracing rows in ID order: rule 0 stays 0, rule 4 becomes 1, and rule 9 becomes 2.
        Assert.Equal({0, 0, 1, 1, 2, 2}, RuleNumbers("Gaps"))

        ' A rule whose new number is another rule's old one keeps its own rows.
        InsertCGRTable("Swapped", "GapRange", 0, 16, "8", "10")
        InsertCGRRule("Swapped", 2, "Hem", {1, 2}, {3, 4})
        InsertCGRRule("Swapped", 1, "Neck", {5, 6}, {7, 8})
        ' The tree was filled when the screen opened, before Swapped existed, so it is reloaded
        ' for ClickTable to find the SWAPPED node.
        LoadCGRRuleTablesListBox()
        ClickTable(frm, "Swapped")
        AnswerNextDialog("Yes")
        AnswerNextDialog("OK")
        frm.btnRenumber.PerformClick()
        ' In ID order the rows are rule 0, Hem (2) and Neck (1). The numbers 0, 1 and 2 are
        ' already contiguous, so each row keeps its number rather than taking one from its
        ' position.
        Assert.Equal({0, 0, 2, 2, 1, 1}, RuleNumbers("Swapped"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTableAndMasterRow()
        InsertCGRTable("Scrap", "ScrapRange", 0, 16, "8", "10")
        Dim frm As frmCreateCGRTable = OpenTablesScreen()
        ClickTable(frm, "Scrap")
        AnswerNextDialog("Yes")
        frm.btnDelete.PerformClick()
        Assert.Equal(0, ReadTable("SELECT * FROM RuleTables WHERE TableName = 'Scrap'").Rows.Count)
        ' sqlite_master is SQLite's catalogue, so no row there means the rule table itself was
        ' dropped, not only its entry in RuleTables.
        Assert.Equal(0, ReadTable("SELECT * FROM sqlite_master WHERE name = 'Scrap'").Rows.Count)
        Assert.DoesNotContain(frm.tvTables.Nodes.Cast(Of TreeNode), Function(n) n.Text = "SCRAP")
    End Sub

    <Fact>
    Public Sub ImportReadsTheHeaderAndRefusesAnotherSignature()
        Dim sFile As String = Path.Combine(sDataFolder, "kids.rul")
        ' The base size comes from SAMPLE SIZE (4) and the sizes from SIZE LIST. The import also
        ' creates the size range "ASTM Import 2-6", named from the first and last sizes, as
        ' asserted below.
        File.WriteAllLines(sFile, {"ASTM/D6673: D 6673-04", "AUTHOR: Test", "CREATION DATE: 01-02-2024", "CREATION TIME: 10:00",
                                   "UNITS: ENGLISH", "GRADE RULE TABLE UNITS: 32", "RULE TABLE: Kids", "SAMPLE SIZE: 4",
                                   "NUMBER OF SIZES: 3", "SIZE LIST: 2 4 6", "RULE: DELTA 1", "0.0,0.0 0.0,0.0 0.1,0.1"})
        Dim sOther As String = Path.Combine(sDataFolder, "other.rul")
        ' A file whose first line is a different header is the case the import refuses.
        File.WriteAllLines(sOther, {"SIGNATURE: something else"})

        Dim frm As frmCreateCGRTable = OpenTablesScreen()
        For Each sPath As String In {sOther, sFile}
            AnswerNextForm(Of Form)(Sub(f) ChooseFile(f, sPath))
            ' Only the refused file shows a message, so an OK answer is armed just for that pass;
            ' the dialog answer is armed on each pass.
            If sPath = sOther Then AnswerNextDialog("OK")
            frm.btnImport.PerformClick()
        Next
        Assert.Equal("The selected file is not an ASTM DXF grade rule table.  It cannot be imported.", sLastMessage)

        udtSizeRange.SizeRangeName = "ASTM Import 2-6"
        Assert.True(CheckForSizeRangeName())
        udtRuleTable.TableName = "Kids"
        LoadCGRRuleTable()
        Assert.Equal({"2", "4", "6"}, udtRuleTable.Sizes.Take(3))
        Assert.Equal("4", udtRuleTable.BaseSizeName)
        Assert.Equal(32, udtRuleTable.GradeUnits)
        Assert.Equal({0, 0}, RuleNumbers("Kids"))
        Assert.Contains(frm.tvTables.Nodes.Cast(Of TreeNode), Function(n) n.Text = "KIDS")
    End Sub

    ''' <summary>
    ''' Types sPath into the file name box of the open file dialog frm and presses its Open button.
    ''' </summary>
    Private Shared Sub ChooseFile(ByVal frm As Form, ByVal sPath As String)
        ' The file name box is taken to be the plain ComboBox (exact type) whose text holds no
        ' "*"; this excludes the file-type box, whose text lists patterns.
        Dim cbo As ComboBox = AllControls(frm).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*"))
        cbo.Text = sPath
        AllControls(frm).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Each control is followed by all its descendants, depth first, found recursively as the
        ' sequence is enumerated.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    <Fact>
    Public Sub GridShowsEditsAndSavesTheRules()
        InsertSizeRange("SkirtRange", "10", "8", "10", "12")
        InsertCGRTable("Skirts", "SkirtRange", 1, 16, "8", "10", "12")
        InsertCGRRule("Skirts", 1, "Waist", {-0.5, 0, 0.5}, {0, 0, 0})
        Dim frm As frmCreateCGRTable = OpenTablesScreen()
        ClickTable(frm, "Skirts")
        frm.btnOpen.PerformClick()
        frm.btnNext.PerformClick()
        Dim grid As frmGridCGR = Screens.frmGridCGR
        Assert.True(grid.Visible)
        ' Only visible columns are listed, in display order: three fixed columns, then one per
        ' size.
        Assert.Equal({"Rule", "Description", "X/Y", "8", "10", "12"}, grid.grdRules.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText))
        ' Four rows: the X and Y rows of rule 0 and of Waist; the grid's empty new row is not
        ' counted.
        Assert.Equal(4, grid.grdRules.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Rows(2) is Waist's X row, which the query below reads back as Rules = 1 AND XY = 'X'.
        grid.grdRules.Rows(2).Cells("Size_12").Value = 0.75
        ' A rule the user adds in the grid's new row.
        Dim iRow As Integer = grid.grdRules.Rows.Add(Nothing, "Hem", 2, "X", -1.0, 0.0, 1.0)
        AnswerNextDialog("OK")
        grid.btnSave.PerformClick()
        ' The first save, in evaluation mode, is refused, so nothing reaches the table until
        ' retail mode is switched on.
        Assert.Equal("This program is running in evaluation mode.  This feature has been disabled.", sLastMessage)
        gbRetailMode = True
        udtModules.GRD = True
        Try
            AnswerNextDialog("OK")
            grid.btnSave.PerformClick()
            Assert.Equal(1.0, ReadTable("SELECT Size_12 FROM Skirts WHERE Rules = 2 AND XY = 'X' AND Description = 'Hem'").Rows(0)(0))
            ' The row added before the first save is edited again. The read-back of 1.25 below
            ' means the second save updated that rule rather than only keeping the first value.
            grid.grdRules.Rows(iRow).Cells("Size_12").Value = 1.25
            AnswerNextDialog("OK")
            grid.btnSave.PerformClick()
        Finally
            gbRetailMode = False
        End Try
        Assert.Equal(0.75, ReadTable("SELECT Size_12 FROM Skirts WHERE Rules = 1 AND XY = 'X'").Rows(0)(0))
        Assert.Equal(1.25, ReadTable("SELECT Size_12 FROM Skirts WHERE Rules = 2").Rows(0)(0))

        grid.btnBack.PerformClick()
        ' Back closes and disposes the grid and shows the create screen again; that screen's Back
        ' returns to the welcome screen.
        Assert.True(grid.IsDisposed)
        Assert.True(Screens.frmCreateCGRTable.Visible)
        Screens.frmCreateCGRTable.btnBack.PerformClick()
        Assert.True(Screens.frmWelcome.Visible)
    End Sub

    <Fact>
    Public Sub SaveRefusesEvaluationNoNameInvalidNameAndAsksToEditAnExistingName()
        ' Pants already exists, so a valid save of that name must ask to edit it rather than
        ' create it.
        InsertCGRTable("Pants", "PantRange", 0, 16, "8", "10")
        Dim frm As frmCreateCGRTable = OpenTablesScreen()
        frm.txtTableName.Text = "Pants"
        AnswerNextDialog("OK")
        frm.btnSave.PerformClick()
        Assert.Equal("This program is running in evaluation mode.  This feature has been disabled.", sLastMessage)

        gbRetailMode = True
        udtModules.GRD = True
        Try
            ' Each case pairs a table name with the refusal it must produce: an empty name, a name
            ' starting with a digit, and a name containing a hyphen.
            For Each sCase As String() In {({"", "Please enter a name for this grade rule table."}),
                                           ({"2Pants", "Table names can contain only letters, numbers, and underscores and must start with a letter."}),
                                           ({"Pants-2", "Table names can contain only letters, numbers, and underscores and must start with a letter."})}
                frm.txtTableName.Text = sCase(0)
                AnswerNextDialog("OK")
                frm.btnSave.PerformClick()
                Assert.Equal(sCase(1), sLastMessage)
            Next
            frm.txtTableName.Text = "Pants"
            ' Answering No to the edit prompt leaves Pants' single master row untouched.
            AnswerNextDialog("No")
            frm.btnSave.PerformClick()
            Assert.Equal("Edit grade rule table Pants?", sLastMessage)
            Assert.Equal(1, ReadTable("SELECT * FROM RuleTables WHERE TableName = 'Pants'").Rows.Count)

            frm.txtNotes.Text = "Flat front"
            AnswerNextDialog("Yes")
            frm.btnSave.PerformClick()
            Dim Dr As DataRow = ReadTable("SELECT * FROM RuleTables WHERE TableName = 'Pants'").Rows(0)
            Assert.Equal("Flat front", Dr("Notes"))
            ' The saved row keeps Pants' two sizes, 8 and 10, although no size range was chosen on
            ' the form; SizeCount reads as Int64 from SQLite.
            Assert.Equal({2L, "8", "10"}, {Dr("SizeCount"), Dr("Size0"), Dr("Size1")})
        Finally
            gbRetailMode = False
        End Try
    End Sub

End Class
