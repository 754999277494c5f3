Imports System.IO
Imports System.Windows.Forms
Imports CameoGRD8
Imports Xunit

Public Class StartTests
    Public Sub New()
        StartProgramForTest()
    End Sub

    <Fact>
    Public Sub StartWithoutAndWithLicenceFileEndsInEvaluationMode()
        ' The startup in StartProgramForTest leaves the program in evaluation mode, with the
        ' welcome screen as a child of the main window.
        Assert.False(gbRetailMode)
        Assert.StartsWith("Grading - Evaluation", Screens.frmMain.Text)
        Assert.True(Screens.frmWelcome.Visible)
        Assert.Same(Screens.frmMain, Screens.frmWelcome.MdiParent)

        ' An INI file with licence values and GRD=1 is written for StartProgram to read; Finally
        ' deletes it so later tests start without it.
        File.WriteAllLines(Path.Combine(gsSystemPath, GetINIFile()), {"LicenseID=1234", "LicensePW=secret", "ComputerID=7", "GRD=1"})
        Try
            ' The title is reset so the evaluation suffix is appended once, not twice.
            udtGlobal.ProgramTitle = "Grading"
            StartProgram()
            Assert.Equal(1234, udtGlobal.LicenseID)
            Assert.True(udtModules.GRD)
            ' The licence values are read and the module turned on, yet the program stays in
            ' evaluation mode.
            Assert.False(gbRetailMode)
            Assert.Equal("Grading - Evaluation", udtGlobal.ProgramTitle)
        Finally
            File.Delete(Path.Combine(gsSystemPath, GetINIFile()))
        End Try
    End Sub

    <Fact>
    Public Sub TableNameChecksAndReplaceSpace()
        Assert.False(CheckForInvalidText("Misses_2024"))
        ' True means invalid: a space or a hyphen is refused, while an underscore passes.
        Assert.True(CheckForInvalidText("Misses 2024"))
        Assert.True(CheckForInvalidText("Misses-2024"))
        Assert.False(CheckFirstLetterInTableName("Misses"))
        Assert.True(CheckFirstLetterInTableName("2024Misses"))
        ' True when the first character is not a letter, an underscore included.
        Assert.True(CheckFirstLetterInTableName("_Misses"))
        Assert.Equal("Misses_Petite_2", ReplaceSpace("Misses Petite 2", "_"))
        Assert.Equal("Misses", ReplaceSpace("Misses", "_"))
    End Sub

    <Fact>
    Public Sub CustomBoxReturnsTheCodesCallersCompareWith()
        AnswerNextDialog("OK")
        ' The second argument picks the button set; OK returns 1.
        Assert.Equal(1, CustomBox("Saved.", 1))
        Assert.Equal("Saved.", sLastMessage)
        AnswerNextDialog("Yes")
        ' With set 2, Yes returns 2 and No returns 1.
        Assert.Equal(2, CustomBox("Delete?", 2))
        AnswerNextDialog("No")
        Assert.Equal(1, CustomBox("Delete?", 2))
        AnswerNextDialog("Cancel")
        Assert.Equal(3, CustomBox("Save first?", 3))
        AnswerNextDialog("Cancel")
        ' With gOKCancel, Cancel returns gCancel and OK returns 1.
        Assert.Equal(gCancel, CustomBox("Continue?", gOKCancel))
        AnswerNextDialog("OK")
        Assert.Equal(1, CustomBox("Continue?", gOKCancel))

        ' A long message shows whole, above the buttons.
        Dim sMsg As String = String.Join(vbCrLf & vbCrLf, Enumerable.Repeat("This command will renumber the grade rules consecutively in table MISSESCGR.", 4))
        Dim bWhole As Boolean
        Dim tmr As New Timer With {.Interval = 20}
        AddHandler tmr.Tick, Sub()
                                 ' The timer checks the modal box while CustomBox blocks, then
                                 ' closes it.
                                 Dim frmBox As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                 If frmBox Is Nothing Then Return
                                 tmr.Stop()
                                 Dim lblMsg As Label = frmBox.Controls.OfType(Of Label).Single
                                 ' The label must be at least as tall as the wrapped text measured
                                 ' at its width, and every button must sit below the label and
                                 ' inside the client area.
                                 bWhole = lblMsg.Height >= TextRenderer.MeasureText(sMsg, lblMsg.Font, New Drawing.Size(lblMsg.Width, 0), TextFormatFlags.WordBreak).Height AndAlso
                                     frmBox.Controls.OfType(Of Button).All(Function(b) b.Top >= lblMsg.Bottom AndAlso b.Bottom <= frmBox.ClientSize.Height)
                                 frmBox.Close()
                             End Sub
        tmr.Start()
        CustomBox(sMsg, 3)
        Assert.True(bWhole)
    End Sub
End Class
