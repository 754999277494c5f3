Imports System.Reflection
Imports System.Windows.Forms
Imports CameoGRD8
Imports Xunit

Public Class SizeRangeTests
    Public Sub New()
        ' Each test starts from the welcome screen, with screens left by earlier tests disposed.
        StartProgramForTest()
    End Sub

    ''' <summary>
    ''' Opens the size ranges screen from the welcome hub.
    ''' </summary>
    Private Function OpenSizeRanges() As frmSizeRanges
        ' The welcome button opens the default instance returned here.
        Screens.frmWelcome.btnSizeRanges.PerformClick()
        Return Screens.frmSizeRanges
    End Function

    ''' <summary>
    ''' Raises a control's Click, DoubleClick or Leave as the user's mouse or focus would.
    ''' </summary>
    Private Sub Raise(ByVal ctl As Control, ByVal sEvent As String)
        ' The On methods are protected, so reflection calls them; sEvent must name one that takes
        ' EventArgs, such as Leave for OnLeave.
        GetType(Control).GetMethod("On" & sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Sub EnterRange(ByVal frm As frmSizeRanges, ByVal sName As String, ByVal sBaseSize As String, ByVal ParamArray sSizes() As String)
        frm.txtSizeRangeName.Text = sName
        frm.txtBaseSize.Text = sBaseSize
        ' The count is typed and Leave raised before the sizes, because leaving the count box
        ' enables that many size boxes (three sizes enable txtSize2 but not txtSize3).
        frm.txtNumSizes.Text = sSizes.Length.ToString
        Raise(frm.txtNumSizes, "Leave")
        For i As Integer = 0 To sSizes.Length - 1
            frm.Controls.Find("txtSize" & i, True)(0).Text = sSizes(i)
        Next
    End Sub

    Private Function ListedRanges(ByVal frm As frmSizeRanges) As List(Of String)
        Return frm.lstSizeRanges.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList
    End Function

    ''' <summary>
    ''' The help screen's rows as "caption|hint".
    ''' </summary>
    Private Function HelpRows() As List(Of String)
        ' String.Concat turns a missing hint into an empty string, giving rows such as "New|".
        Return Screens.frmHelp.grdItems.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Concat(r.Cells(0).Value, "|", r.Cells(1).Value)).ToList
    End Function

    <Fact>
    Public Sub SaveNewRangeThenOpenItFromTheList()
        ' Save is refused in evaluation mode, so retail mode is on for this test and off again in
        ' Finally.
        gbRetailMode = True
        Try
            Dim frm As frmSizeRanges = OpenSizeRanges()
            ' The range is saved under body type 1, and only that body type's list shows it.
            frm.cmbBodyType.SelectedIndex = 1
            EnterRange(frm, "Mens_Shirts", "M", "S", "M", "L")
            Assert.True(frm.txtSize2.Enabled)
            Assert.False(frm.txtSize3.Enabled)
            frm.cboColor1.EditValue = Drawing.Color.Red
            frm.btnSave.PerformClick()
            Assert.Contains("Mens_Shirts", ListedRanges(frm))

            ' New asks a Yes/No question, and Yes clears the fields.
            AnswerNextDialog("Yes")
            frm.btnNew.PerformClick()
            Assert.Equal("", frm.txtSizeRangeName.Text)
            Assert.Equal("", frm.txtSize0.Text)

            frm.cmbBodyType.SelectedIndex = 0
            Assert.DoesNotContain("Mens_Shirts", ListedRanges(frm))
            frm.cmbBodyType.SelectedIndex = 1
            frm.lstSizeRanges.SelectedItem = "Mens_Shirts"
            ' Setting SelectedItem in code raises no click, so Click is raised before Open.
            Raise(frm.lstSizeRanges, "Click")
            frm.btnOpen.PerformClick()
            Assert.Equal("Mens_Shirts", frm.txtSizeRangeName.Text)
            Assert.Equal("M", frm.txtBaseSize.Text)
            Assert.Equal("3", frm.txtNumSizes.Text)
            Assert.Equal({"S", "M", "L", ""}, {frm.txtSize0.Text, frm.txtSize1.Text, frm.txtSize2.Text, frm.txtSize3.Text})
            Assert.Equal(Drawing.Color.Red.ToArgb, CType(frm.cboColor1.EditValue, Drawing.Color).ToArgb)
            ' Color 2 was never chosen and reads back as black.
            Assert.Equal(Drawing.Color.Black.ToArgb, CType(frm.cboColor2.EditValue, Drawing.Color).ToArgb)
            ' The base size M is index 1 of S, M and L.
            Assert.Equal(1, udtSizeRange.iBaseSize)
            frm.btnDone.PerformClick()
        Finally
            gbRetailMode = False
        End Try
    End Sub

    <Fact>
    Public Sub SavingAnExistingNameUpdatesItAndDeleteRemovesIt()
        gbRetailMode = True
        Try
            ' InsertSizeRange saves under the current body type, and the screen opens with that
            ' body type selected.
            udtGlobal.BodyType = 2
            InsertSizeRange("Girls", "8", "6", "8", "10")
            Dim frm As frmSizeRanges = OpenSizeRanges()
            Assert.Equal(2, frm.cmbBodyType.SelectedIndex)
            frm.lstSizeRanges.SelectedItem = "Girls"
            ' Double-clicking a listed range opens it without pressing Open.
            Raise(frm.lstSizeRanges, "DoubleClick")
            Assert.Equal("10", frm.txtSize2.Text)

            frm.txtNumSizes.Text = "4"
            Raise(frm.txtNumSizes, "Leave")
            frm.txtSize3.Text = "12"
            frm.txtBaseSize.Text = "10"
            ' Saving under an existing name updates that range instead of adding a second entry.
            frm.btnSave.PerformClick()
            Assert.Single(ListedRanges(frm).FindAll(Function(s) s = "Girls"))

            AnswerNextDialog("Yes")
            frm.btnNew.PerformClick()
            frm.lstSizeRanges.SelectedItem = "Girls"
            Raise(frm.lstSizeRanges, "DoubleClick")
            Assert.Equal({"10", "4", "12"}, {frm.txtBaseSize.Text, frm.txtNumSizes.Text, frm.txtSize3.Text})

            AnswerNextDialog("No")
            ' Answering No keeps the range and its fields.
            frm.btnDelete.PerformClick()
            Assert.Contains("Delete the size range Girls?", sLastMessage)
            Assert.Equal("Girls", frm.txtSizeRangeName.Text)
            AnswerNextDialog("Yes")
            frm.btnDelete.PerformClick()
            Assert.Equal("", frm.txtSizeRangeName.Text)
            Assert.DoesNotContain("Girls", ListedRanges(frm))
            frm.cmbBodyType.SelectedIndex = 0
            ' Switching body type away and back reloads the list, showing the delete persisted.
            frm.cmbBodyType.SelectedIndex = 2
            Assert.DoesNotContain("Girls", ListedRanges(frm))
            frm.btnDone.PerformClick()
        Finally
            gbRetailMode = False
        End Try
    End Sub

    <Fact>
    Public Sub SaveRefusesBadRangesAndEvaluationMode()
        Dim frm As frmSizeRanges = Nothing
        Dim sRefusals As New List(Of String)
        ' Each call queues OK, clicks Save and appends the message shown, so sRefusals indices
        ' follow call order.
        Dim Save = Sub()
                       AnswerNextDialog("OK")
                       frm.btnSave.PerformClick()
                       sRefusals.Add(sLastMessage)
                   End Sub
        ' With body type -1 no body type is selected; Finally puts it back to 0.
        udtGlobal.BodyType = -1
        frm = OpenSizeRanges()
        EnterRange(frm, "Petites", "4", "2", "4", "6")
        Save()
        ' The evaluation-mode refusal comes first, although the body type is also missing.
        Assert.Contains("evaluation mode", sRefusals(0))
        gbRetailMode = True
        Try
            Save()
            Assert.Equal("Please select the body type.", sRefusals(1))
            frm.cmbBodyType.SelectedIndex = 0
            EnterRange(frm, "Petite Misses", "4", "2", "4", "6")
            Save()
            EnterRange(frm, "2Petites", "4", "2", "4", "6")
            Save()
            ' A space in the name and a leading digit both give the same message.
            Assert.Equal(sRefusals(2), sRefusals(3))
            Assert.Contains("must start with a letter", sRefusals(3))
            ' Base size 5 is not among 2, 4 and 6.
            EnterRange(frm, "Petites", "5", "2", "4", "6")
            Save()
            Assert.Contains("Base size must match one of the sizes", sRefusals(4))
            EnterRange(frm, "Petites", "4", "4")
            Save()
            Assert.Equal("Please enter at least two sizes.", sRefusals(5))
            ' The count is changed without Leave; a count above 20 is refused.
            frm.txtNumSizes.Text = "21"
            Save()
            Assert.Equal("Size ranges cannot have more than 20 sizes.", sRefusals(6))
            frm.cmbBodyType.SelectedIndex = 1
            frm.cmbBodyType.SelectedIndex = 0
            ' None of the refused saves added a range.
            Assert.DoesNotContain("Petites", ListedRanges(frm))
            frm.btnDone.PerformClick()
        Finally
            gbRetailMode = False
            udtGlobal.BodyType = 0
        End Try
    End Sub

    <Fact>
    Public Sub HelpListsTheOpeningScreensToolbar()
        Dim frm As frmSizeRanges = OpenSizeRanges()
        frm.btnHelp.PerformClick()
        Dim frmHelpScreen As frmHelp = Screens.frmHelp
        Assert.True(frmHelpScreen.Visible)
        Dim sRows As List(Of String) = HelpRows()
        ' Each toolbar caption is listed with an empty hint.
        Assert.Equal({"New|", "Open|", "Save|", "Delete|", "Help|", "Done|"}, sRows)

        ' Left open, it follows the screen it is next asked from.
        frm.btnDone.PerformClick()
        Screens.frmWelcome.btnMGRTables.PerformClick()
        Screens.frmCreateMGRTable.btnHelp.PerformClick()
        ' Help left open takes the title and rows of the next screen that asks for it.
        Assert.Equal("Help - Create Size Tables", frmHelpScreen.Text)
        Assert.Equal({"Back|", "New|", "Open|", "Save|", "Copy|", "Delete|", "Help|", "Next|"}, HelpRows())
        frmHelpScreen.btnDone.PerformClick()
        ' Done disposes the help form, so Screens.frmHelp below gets a new default instance.
        Assert.True(frmHelpScreen.IsDisposed)
        Screens.frmCreateMGRTable.btnBack.PerformClick()

        Screens.frmHelp.Show()
        sRows = HelpRows()
        ' Shown without a calling screen, help lists the welcome hub's buttons with hints.
        Assert.Contains("Size Ranges|Create and edit size ranges", sRows)
        Assert.Contains("Edit Graded|Edit a graded style", sRows)
        Screens.frmHelp.btnDone.PerformClick()
    End Sub
End Class
