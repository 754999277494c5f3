Imports System.Windows.Forms
Imports CameoGRD8
Imports Xunit

Public Class MGRTableTests
    Public Sub New()
        StartProgramForTest()
        ' With body type 0, the base-chart combo lists the ChartType 1 charts this file inserts
        ' and leaves out ChartType 2.
        udtGlobal.BodyType = 0
    End Sub

    ''' <summary>
    ''' Adds a women's measurement chart, as the pattern-design part writes it.
    ''' </summary>
    Private Sub InsertChart(ByVal sChartName As String, ByVal dChest As Double)
        ' Only the name and chest vary. Every other measurement is fixed, for example a height of
        ' 66.
        ExecuteSQL("INSERT INTO MeasurementCharts (ChartName, ChestCir, Cb, BWidth, NeckCir, WaistCir, HipCir, CrotchLength, ShWrist, Bicep, Height, BraCupSize, UnderBust, BustDepth, BustPoint, BraBustCir, BraBustPt, BustMound, BustCurve, BustRadius, ChartType) " &
                   "VALUES (@p0, @p1, 16, 15, 14, 28, 38, 28, 23, 11, 66, 'b', 30, 3, 9, 1, 0.5, 2, 4, 5, 1)", sChartName, dChest)
    End Sub

    ''' <summary>
    ''' The table name is concatenated into the query. Ordering by ID gives rows in insertion order,
    ''' so two tables can be compared row by row. A missing table makes Fill throw.
    ''' </summary>
    Private Function ReadSizeTable(ByVal sTableName As String) As DataTable
        Dim Dt As New DataTable
        Dim da As New System.Data.SqlServerCe.SqlCeDataAdapter("SELECT * FROM " & sTableName & " ORDER BY ID", New System.Data.SqlServerCe.SqlCeConnection(gsGradingData))
        da.Fill(Dt)
        Return Dt
    End Function

    Private Function FindRow(ByVal Dt As DataTable, ByVal sMeasurement As String) As DataRow
        ' Indexing the Select result throws if no row has that measurement name.
        Return Dt.Select("Measurement = '" & sMeasurement & "'")(0)
    End Function

    <Fact>
    Public Sub NewSizeTableFromChartAndSizeRangeThenEditedInTheGrid()
        ' The base is size 10. The increments fill the gaps 6–8, 8–10, 10–12 and 12–14.
        InsertSizeRange("MissesMGR", "10", "6", "8", "10", "12", "14")
        InsertChart("Misses10", 36)
        InsertChart("Mens40", 40)
        ExecuteSQL("UPDATE MeasurementCharts SET ChartType = 2 WHERE ChartName = 'Mens40'")
        Screens.frmWelcome.btnMGRTables.PerformClick()
        Dim frm As frmCreateMGRTable = Screens.frmCreateMGRTable
        Assert.Contains("Misses10", frm.cboBaseChart.Properties.Items.Cast(Of String))
        Assert.DoesNotContain("Mens40", frm.cboBaseChart.Properties.Items.Cast(Of String))
        frm.txtTableName.Text = "Misses_Sizes"
        frm.cboSizeRange.Text = "MissesMGR"
        frm.cboBaseChart.Text = "Misses10"
        Dim dInc() As Double = {1.5, 2, 2, 3}
        For i As Integer = 0 To 3
            ' cboInc is the shared array of increment boxes, one for each step between
            ' neighbouring sizes.
            cboInc(i).Text = dInc(i).ToString
        Next
        gbRetailMode = True
        udtModules.GRD = True
        Try
            AnswerNextDialog("Yes")
            frm.btnSave.PerformClick()

            ' The new table is listed in upper case.
            Assert.Equal("MISSES_SIZES", frm.tvTables.Nodes(0).Text)
            Dim Dt As DataTable = ReadSizeTable("Misses_Sizes")
            Assert.Equal(18, Dt.Rows.Count)
            ' Chest 36 at base size 10, stepped outwards by the increments: 34 − 1.5 = 32.5, 36 −
            ' 2 = 34, 36 + 2 = 38, 38 + 3 = 41.
            Dim dExpected() As Double = {32.5, 34, 36, 38, 41}
            Dim sSizes() As String = {"6", "8", "10", "12", "14"}
            For i As Integer = 0 To 4
                Assert.Equal(dExpected(i), CDbl(FindRow(Dt, "Chest Circumference")("Size_" & sSizes(i))), 6)
                ' Height gets the same steps from its base of 66, so it stays chest + 30 in every
                ' size.
                Assert.Equal(dExpected(i) + 30, CDbl(FindRow(Dt, "Height")("Size_" & sSizes(i))), 6)
            Next
            Assert.Equal(30.0, CDbl(FindRow(Dt, "Bra Cup Size")("Size_10")))

            ' The grader reads the rows by their measurement names.
            GetBaseSizeData()
            Assert.Equal(36.0, BaseValues(0))
            Assert.Equal(66.0, BaseValues(9))
            ' Size counter 4 is the fifth size, 14, so chest reads 41.
            giSizeCounter = 4
            GetSizeData()
            Assert.Equal(41.0, ClientValues(0), 6)

            frm.btnNext.PerformClick()
            Dim grd As frmGridMGR = Screens.frmGridMGR
            Assert.True(grd.Visible)
            ' The grid header drops the Size_ prefix from the column name.
            Assert.Equal("12", grd.grdSizes.Columns("Size_12").HeaderText)
            ' Row 0 of the grid is the chest row, which the read after saving confirms.
            grd.grdSizes.Rows(0).Cells("Size_12").Value = 38.25
            AnswerNextDialog("OK")
            grd.btnSave.PerformClick()
            Assert.Equal("Size table Misses_Sizes has been saved.", sLastMessage)
            Assert.Equal(38.25, CDbl(FindRow(ReadSizeTable("Misses_Sizes"), "Chest Circumference")("Size_12")))
            grd.btnDone.PerformClick()
            Assert.True(Screens.frmWelcome.Visible)
        Finally
            gbRetailMode = False
            udtModules.GRD = False
        End Try
    End Sub

    <Fact>
    Public Sub OpenCopyAndDeleteSizeTable()
        InsertSizeRange("PetiteMGR", "S", "XS/S", "S", "M")
        InsertChart("PetiteS", 34)
        With udtRuleTable
            .TableName = "Petite_Sizes"
            .SizeRangeName = "PetiteMGR"
            .BaseChartName = "PetiteS"
            .BaseSizeName = "S"
            .iBaseSize = 1
            .SizeCount = 3
            .Sizes = {"XS/S", "S", "M"}
        End With
        ' With increments 1 and 2 around base size S, chest 34 gives 33 for XS/S and 36 for M.
        gdSizeIncrements = {1, 2}
        AddNewMGRTableToMasterTable()

        Screens.frmWelcome.btnMGRTables.PerformClick()
        Dim frm As frmCreateMGRTable = Screens.frmCreateMGRTable
        ' Tree text is upper case; the Tag holds the table name used for Open.
        Dim node As TreeNode = frm.tvTables.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "PETITE_SIZES")
        Assert.Contains("Base Chart: PetiteS", node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        udtRuleTable.TableName = node.Tag
        frm.btnOpen.PerformClick()
        Assert.Equal("Petite_Sizes", frm.txtTableName.Text)
        Assert.Equal("PetiteS", frm.cboBaseChart.Text)
        Assert.Equal("M", frm.txtSize2.Text)

        ' Copy as the screen's Copy does once the new name is given.
        udtRuleTable.TableName = "Petite_Copy"
        gbCopyTableFlag = True
        AddNewMGRTableToMasterTable()
        CopyMGRTable("Petite_Sizes")
        gbCopyTableFlag = False
        Dim DtOld As DataTable = ReadSizeTable("Petite_Sizes")
        Dim DtNew As DataTable = ReadSizeTable("Petite_Copy")
        Assert.Equal(18, DtNew.Rows.Count)
        For i As Integer = 0 To 17
            ' Every column matches, IDs included.
            Assert.Equal(DtOld.Rows(i).ItemArray, DtNew.Rows(i).ItemArray)
        Next
        Assert.Equal(33.0, CDbl(FindRow(DtNew, "Chest Circumference")("Size_XS/S")))
        udtRuleTable.TableName = "Petite_Copy"
        LoadMGRRuleTable()
        Assert.Equal("PetiteS", udtRuleTable.BaseChartName)
        Assert.Equal({"XS/S", "S", "M"}, udtRuleTable.Sizes.Take(3))

        ' A copy to a name in use fails before it adds a master row.
        udtRuleTable.TableName = "Petite_Sizes"
        gbCopyTableFlag = True
        AnswerNextDialog("OK")
        AddNewMGRTableToMasterTable()
        gbCopyTableFlag = False
        Assert.Contains("already exists", sLastMessage)
        Assert.Equal(1L, ReadTable("SELECT COUNT(*) FROM RuleTables WHERE TableName = 'Petite_Sizes'").Rows(0)(0))

        ' The tree is reloaded so that the copy made outside the screen can be found and deleted.
        LoadMGRRuleTablesListBox()
        udtRuleTable.TableName = frm.tvTables.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "PETITE_COPY").Tag
        AnswerNextDialog("Yes")
        frm.btnDelete.PerformClick()
        Assert.DoesNotContain("PETITE_COPY", frm.tvTables.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Contains("PETITE_SIZES", frm.tvTables.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' Delete drops the size table itself, so reading it now throws.
        Assert.ThrowsAny(Of Exception)(Function() ReadSizeTable("Petite_Copy"))
        frm.btnBack.PerformClick()
    End Sub

    <Fact>
    Public Sub SaveRefusesEvaluationModeNoNameInvalidNameNoBodyTypeAndNoBaseChart()
        InsertSizeRange("TallMGR", "M", "S", "M", "L")
        Screens.frmWelcome.btnMGRTables.PerformClick()
        Dim frm As frmCreateMGRTable = Screens.frmCreateMGRTable

        ' Evaluation mode is checked first: even a valid name is refused.
        frm.txtTableName.Text = "Tall_Sizes"
        AnswerNextDialog("OK")
        frm.btnSave.PerformClick()
        Assert.Contains("evaluation mode", sLastMessage)

        gbRetailMode = True
        udtModules.GRD = True
        Try
            frm.txtTableName.Text = ""
            AnswerNextDialog("OK")
            frm.btnSave.PerformClick()
            Assert.Equal("Please enter a name for this grade rule table.", sLastMessage)

            ' The space makes this name invalid.
            frm.txtTableName.Text = "Tall Sizes"
            AnswerNextDialog("OK")
            frm.btnSave.PerformClick()
            Assert.StartsWith("Table names can contain only letters", sLastMessage)

            frm.cmbBodyType.SelectedIndex = -1
            frm.txtTableName.Text = "Tall_Sizes"
            AnswerNextDialog("OK")
            frm.btnSave.PerformClick()
            Assert.Equal("Please select a body type.", sLastMessage)

            frm.cmbBodyType.SelectedIndex = 0
            frm.txtTableName.Text = "Tall_Sizes"
            frm.cboSizeRange.Text = "TallMGR"
            ' A Yes and then an OK are queued: a question comes before the missing base chart
            ' message.
            AnswerNextDialog("Yes")
            AnswerNextDialog("OK")
            frm.btnSave.PerformClick()
            Assert.Equal("Please select a base measurement chart.", sLastMessage)

            udtRuleTable.TableName = "Tall_Sizes"
            udtRuleTable.GradeMethod = GradeMethod.eMGR
            ' No refused save created Tall_Sizes; the name check returns False.
            Assert.False(CheckForRuleTableName())
        Finally
            gbRetailMode = False
            udtModules.GRD = False
            ' Restores the body type, which the body-type combo may have changed.
            udtGlobal.BodyType = 0
            frm.btnBack.PerformClick()
        End Try
    End Sub
End Class
