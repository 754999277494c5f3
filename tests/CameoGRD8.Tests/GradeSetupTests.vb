Imports System.Windows.Forms
Imports CameoGRD8
Imports Xunit

''' <summary>
''' Grade setup: the style tree of the grade method and its filters, opened from the welcome hub;
''' the style, piece and dart records; the MGR grade offsets of the block points.
''' </summary>
Public Class GradeSetupTests
    Public Sub New()
        StartProgramForTest()
    End Sub

    ''' <summary>
    ''' Collects the style numbers under each root group of the style tree, keeping only tags that
    ''' start with "GS" so that styles from other data are ignored. The list is sorted, so the
    ''' expected arrays do not depend on tree order. For example, a tree holding GS_SK and GS_BL
    ''' returns {"GS_BL", "GS_SK"}.
    ''' </summary>
    Private Shared Function ListedStyles() As List(Of String)
        Dim sStyles As New List(Of String)
        For Each RootNode As TreeNode In Screens.frmGradeSetup.tvStyles.Nodes
            ' Root nodes are group headers with an empty Tag; only their children carry style
            ' numbers. The assert fails if a style ever appears at the top level.
            Assert.Equal("", RootNode.Tag)
            For Each Nodx As TreeNode In RootNode.Nodes
                If Nodx.Tag.ToString.StartsWith("GS") Then sStyles.Add(Nodx.Tag.ToString)
            Next
        Next
        sStyles.Sort()
        Return sStyles
    End Function

    ''' <summary>
    ''' Clicks style sStyleNum in the style tree, as the user does.
    ''' </summary>
    Private Shared Sub ClickStyle(ByVal sStyleNum As String)
        Dim tvStyles As TreeView = Screens.frmGradeSetup.tvStyles
        ' Flattens the children of every root and takes the first whose Tag matches. First throws
        ' if the style is not listed, so a filtered-out style fails loudly here.
        Dim Nodx As TreeNode = tvStyles.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Tag.ToString = sStyleNum)
        ' OnNodeMouseClick is protected, so it is invoked by reflection. It raises NodeMouseClick
        ' with a single left click, which runs the same handler a user's click does.
        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tvStyles, {New TreeNodeMouseClickEventArgs(Nodx, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ''' <summary>
    ''' Sets the date range in the filter dialog once it shows, and clicks OK or Cancel.
    ''' </summary>
    Private Shared Sub AnswerFilter(ByVal dFrom As Date, ByVal dTo As Date, ByVal bOK As Boolean)
        ' The timer is armed before the action that opens the filter dialog. Its ticks come
        ' through the UI message loop, so they can answer the dialog while the call that opened it
        ' is still waiting.
        Dim tmr As New Timer With {.Interval = 20}
        AddHandler tmr.Tick, Sub()
                                 ' Every 20 ms tick before the dialog is visible does nothing.
                                 ' This is how the handler waits for the dialog to appear.
                                 If Not Screens.frmFilter.Visible Then Return
                                 ' The timer stops before the dialog is answered, so a later tick
                                 ' cannot set the dates or click a second time.
                                 tmr.Stop()
                                 Screens.frmFilter.dtpFrom.Value = dFrom
                                 Screens.frmFilter.dtpTo.Value = dTo
                                 If bOK Then Screens.frmFilter.btnOK.PerformClick() Else Screens.frmFilter.btnCancel.PerformClick()
                             End Sub
        tmr.Start()
    End Sub

    <Fact>
    Public Sub StyleTreeFollowsGradeMethodAndFilters()
        ' GS_BL and GS_SK differ in garment, season and date. Each of the three other styles is
        ' made to fail exactly one condition: body type 1, CGRGradeMethod 0, or StyleActive 0.
        InsertStyle("GS_BL", "GS_Blouse", "GS_Spring", "2025-03-01", "Front", "Back")
        InsertStyle("GS_SK", "GS_Skirt", "GS_Fall", "2025-09-15", "Front")
        InsertStyle("GS_MEN", "GS_Blouse", "GS_Spring", "2025-03-01", "Front")
        ExecuteSQL("UPDATE Styles SET BodyType = 1 WHERE StyleNum = 'GS_MEN'")
        InsertStyle("GS_MGR", "GS_Skirt", "GS_Fall", "2025-09-15", "Front")
        ExecuteSQL("UPDATE Styles SET CGRGradeMethod = 0 WHERE StyleNum = 'GS_MGR'")
        InsertStyle("GS_OLD", "GS_Skirt", "GS_Fall", "2025-09-15", "Front")
        ExecuteSQL("UPDATE Styles SET StyleActive = 0 WHERE StyleNum = 'GS_OLD'")

        Try
            Screens.frmWelcome.btnGradeCGR.PerformClick()
            Dim frm As frmGradeSetup = Screens.frmGradeSetup
            Assert.True(frm.Visible)
            ' With body type 0 and CGR grading, only GS_BL and GS_SK are listed. GS_MEN is out on
            ' body type, GS_MGR on its grade method flag, and GS_OLD because it is inactive.
            Assert.Equal({"GS_BL", "GS_SK"}, ListedStyles())
            Assert.Contains("GS_Skirt", frm.cboShowGarment.Properties.Items.Cast(Of String))
            Assert.Equal("All", frm.cboShowSeason.Properties.Items(0))

            frm.cboShowGarment.SelectedItem = "GS_Skirt"
            Assert.Equal({"GS_SK"}, ListedStyles())
            frm.cboShowGarment.SelectedItem = "All"
            frm.cboShowSeason.SelectedItem = "GS_Spring"
            Assert.Equal({"GS_BL"}, ListedStyles())
            frm.cboShowSeason.SelectedItem = "All"

            ' Body type index 1 swaps the whole list to GS_MEN. Index 0 is set back before the
            ' next step so that later checks see the body type 0 styles again.
            frm.cboShowBodyType.SelectedIndex = 1
            Assert.Equal({"GS_MEN"}, ListedStyles())
            frm.cboShowBodyType.SelectedIndex = 0

            ' The range 2025-09-01 to 2025-09-15 takes in GS_SK (dated 2025-09-15) but not GS_BL
            ' (dated 2025-03-01). View index 1 is what opens the filter dialog that this timer
            ' answers.
            AnswerFilter(New Date(2025, 9, 1), New Date(2025, 9, 15), True)
            frm.cboShowView.SelectedIndex = 1
            Assert.Equal({"GS_SK"}, ListedStyles())
            ' Going back and reopening from the hub gives an unfiltered tree again. The date
            ' filter does not outlive the screen.
            frm.btnBack.PerformClick()
            Screens.frmWelcome.btnGradeCGR.PerformClick()
            frm = Screens.frmGradeSetup
            Assert.Equal({"GS_BL", "GS_SK"}, ListedStyles())
            ' Cancel is answered this time, so the view combo must fall back to index 0 and the
            ' list must stay as it was.
            AnswerFilter(New Date(2025, 9, 16), New Date(2025, 12, 31), False)
            frm.cboShowView.SelectedIndex = 1
            Assert.Equal(0, frm.cboShowView.SelectedIndex)
            Assert.Equal({"GS_BL", "GS_SK"}, ListedStyles())

            frm.btnBack.PerformClick()
            ' The MGR path also lists GS_MGR, whose CGRGradeMethod of 0 only keeps it out of the
            ' CGR list. GS_MEN and GS_OLD stay out here too.
            Screens.frmWelcome.btnGradeMGR.PerformClick()
            Assert.Equal({"GS_BL", "GS_MGR", "GS_SK"}, ListedStyles())
            Screens.frmGradeSetup.btnBack.PerformClick()
        Finally
            ' Restores the shared body type to 0 for later tests, whatever the body-type combo
            ' left in it. The rows this test inserted are then deleted.
            udtGlobal.BodyType = 0
            ExecuteSQL("DELETE FROM Styles WHERE StyleNum LIKE 'GS%'")
            ExecuteSQL("DELETE FROM Patterns WHERE StyleNum LIKE 'GS%'")
        End Try
    End Sub

    ''' <summary>
    ''' Point grading shows the style's CGR table; a new setup starts without the table picked
    ''' before, so a style without one is asked for it.
    ''' </summary>
    <Fact>
    Public Sub SetupShowsTheStylesTableAndForgetsTheLastOne()
        ' The size range and CGR table exist only so that GS_T1 can name a real table.
        InsertSizeRange("GS_Range", "M", "S", "M", "L")
        InsertCGRTable("GS_Rules", "GS_Range", 1, 16, "S", "M", "L")
        InsertStyle("GS_T1", "GS_Top", "GS_Spring", "2025-03-01", "Front")
        InsertStyle("GS_T2", "GS_Top", "GS_Spring", "2025-03-01", "Front")
        ' Only GS_T1 gets a table; GS_T2 keeps none, which sets up the second half of the test.
        ExecuteSQL("UPDATE Styles SET CGRTableName = 'GS_Rules' WHERE StyleNum = 'GS_T1'")
        Try
            ' Under point grading, clicking GS_T1 fills the rule table combo from the style's own
            ' CGRTableName.
            Screens.frmWelcome.btnGradePGR.PerformClick()
            ClickStyle("GS_T1")
            Assert.Equal("GS_Rules", Screens.frmGradeSetup.cboRuleTable.Text)
            Screens.frmGradeSetup.btnBack.PerformClick()

            ' A new CGR setup must not carry GS_Rules over from the previous screen. Next on GS_T2
            ' therefore stops with the message instead of moving on.
            Screens.frmWelcome.btnGradeCGR.PerformClick()
            ClickStyle("GS_T2")
            ' The answer is queued before the click, because the message box opens inside the Next
            ' handler.
            AnswerNextDialog("OK")
            Screens.frmGradeSetup.btnNext.PerformClick()
            Assert.Equal("Please select a grade rule table.", sLastMessage)
            Screens.frmGradeSetup.btnBack.PerformClick()
        Finally
            ExecuteSQL("DELETE FROM Styles WHERE StyleNum LIKE 'GS%'")
            ExecuteSQL("DELETE FROM Patterns WHERE StyleNum LIKE 'GS%'")
        End Try
    End Sub

    <Fact>
    Public Sub StyleAndPieceRecordsRoundTripAndGradingDonePersists()
        ' Piece names go to indexes 0 and 1, and the asserts below find the PieceNum 1 values at
        ' index 1. So this update reaches Bodice Back, and Bodice Front keeps all zeros.
        InsertStyle("RT1", "Dress", "Winter", "2025-01-20", "Bodice Front", "Bodice Back")
        ExecuteSQL("UPDATE Styles SET CGRTableName = 'MissesCGR', StyleType = 3 WHERE StyleNum = 'RT1'")
        ExecuteSQL("UPDATE Patterns SET BodySide = 2, NumDarts = 3, ShoulderDart = 1, SideDart = 2 WHERE StyleNum = 'RT1' AND PieceNum = 1")
        Try
            ' A new structure holds only StyleNum, so every other value checked below must come
            ' from the loaders. The loads run in order: style, then pattern, then dart types.
            udtStyle = New modStructures.NewStyle With {.StyleNum = "RT1"}
            LoadStyleRecord()
            LoadPatternRecord()
            LoadDartTypesRecord()
            Assert.Equal("Dress", udtStyle.sGarmentType)
            Assert.Equal("Winter", udtStyle.Season)
            Assert.Equal("2025-01-20", udtStyle.DateCreated)
            Assert.Equal("MissesCGR", udtStyle.CGRTableName)
            Assert.Equal(3, udtStyle.StyleType)
            Assert.True(udtStyle.StyleActive)
            Assert.False(udtStyle.CGRGradingDone)
            Assert.Equal(2, udtPatterns.NumPieces)
            Assert.Equal({"Bodice Front", "Bodice Back"}, udtPatterns.PieceNames.Take(2))
            Assert.Equal(2, udtPatterns.BodySide(1))
            Assert.Equal({0, 3}, udtPatterns.NumDarts.Take(2))
            Assert.Equal({0, 1}, udtPatterns.ShoulderDart.Take(2))
            Assert.Equal({0, 2}, udtPatterns.SideDart.Take(2))
            Assert.Equal({0, 0}, udtPatterns.CenterDart.Take(2))

            ' The flag is written through UpdateStyleGradingDone and cleared in memory. Only a
            ' reload from the database can turn it back to True.
            udtStyle.CGRGradingDone = True
            UpdateStyleGradingDone()
            udtStyle.CGRGradingDone = False
            LoadStyleRecord()
            Assert.True(udtStyle.CGRGradingDone)
            ' Writing the CGR flag leaves the MGR flag untouched.
            Assert.False(udtStyle.MGRGradingDone)

            ' A NULL field of the next style is empty, not the last style's value.
            InsertStyle("RT2", "Dress", "Winter", "2025-01-20")
            ' udtStyle still holds RT1's CGRTableName and StyleType. RT2 leaves both NULL, so the
            ' loader must reset them to "" and 0 rather than skip them.
            udtStyle.StyleNum = "RT2"
            LoadStyleRecord()
            Assert.Equal("", udtStyle.CGRTableName)
            Assert.Equal(0, udtStyle.StyleType)
        Finally
            ExecuteSQL("DELETE FROM Styles WHERE StyleNum LIKE 'RT%'")
            ExecuteSQL("DELETE FROM Patterns WHERE StyleNum LIKE 'RT%'")
        End Try
    End Sub

    ''' <summary>
    ''' A bigger size moves each block point by its own measurement's change: the waist a quarter
    ''' of the waist change, the hem by the garment type's length, the fixed point not at all.
    ''' </summary>
    <Fact>
    Public Sub GarmentTypeOffsetsFollowTheMeasurements()
        ' The client chart is larger than the base in most slots. For example, the waist goes from
        ' 28 to 30; a quarter of that change of 2 is the 0.5 that XCoor(5) must show.
        BaseValues = {36, 16, 15, 14, 28, 38, 28, 23, 12, 64, 30, 10, 7, 0, 0, 0, 0, 0, 0}
        ClientValues = {38, 16.5, 15.5, 14.5, 30, 40, 29, 24, 13, 66, 32, 10.5, 7.5, 0, 0, 0, 0, 0, 0}
        Try
            ' Body type and garment type are both set before GetGarmentType runs, and it fills
            ' XCoor and YCoor from BaseValues and ClientValues.
            udtGlobal.BodyType = 0
            udtStyle.sGarmentType = "Skirt"
            GetGarmentType()
            ' Point 0 is the fixed point of the block, so it gets no offset in either axis.
            Assert.Equal(0, XCoor(0))
            Assert.Equal(0, YCoor(0))
            Assert.Equal(0.5, XCoor(5), 9)
            Assert.Equal(0.5, XCoor(12), 9)
            Assert.Equal(-1, YCoor(13), 9)
            Assert.Equal(0.5, YCoor(7), 9)
            Assert.Equal(-1, YCoor(17), 9)

            ' The same hem point 13 moves by -1 for Skirt, -2 for Pants, and -2 / 3.8 × 0.6 (about
            ' -0.316) for Blouse. Only the garment type changes between the three calls.
            udtStyle.sGarmentType = "Pants"
            GetGarmentType()
            Assert.Equal(-2, YCoor(13), 9)
            udtStyle.sGarmentType = "Blouse"
            GetGarmentType()
            Assert.Equal(-2 / 3.8 * 0.6, YCoor(13), 9)
        Finally
            ' Clears the garment type so that later tests do not start from "Blouse".
            udtStyle.sGarmentType = Nothing
        End Try
    End Sub
End Class
