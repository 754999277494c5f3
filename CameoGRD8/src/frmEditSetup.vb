Imports System.Data.SqlServerCe

''' <summary>
''' Picks a graded style and its rule table, loads them with the pieces and the size range, and
''' opens the edit screen on the graded nest.
''' </summary>
Public Class frmEditSetup

    ''' <summary>
    ''' Holds the text of the last message shown; iResponse keeps the button value CustomBox
    ''' returns.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Private Sub frmEditSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Clearing the style number makes Next refuse to continue until a style has been
            ' picked from the list.
            udtStyle.StyleNum = ""
            ' cboRuleTables is pointed at this form's combo box, so code that works through
            ' cboRuleTables acts on the one shown here.
            cboRuleTables = cboRuleTable
            LoadGradedStyles()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the styles of the body type whose grading is done.
    ''' </summary>
    Private Sub LoadGradedStyles()
        Dim Dt As New DataTable
        ' A style is listed if either grading method is done. The single @Done value fills both
        ' conditions, and the list comes back sorted by style number.
        Dim da As New SqlCeDataAdapter("SELECT StyleNum FROM Styles WHERE BodyType = @BodyType AND (CGRGradingDone = @Done OR MGRGradingDone = @Done) ORDER BY StyleNum", New SqlCeConnection(gsGradingData))
        da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
        da.SelectCommand.Parameters.AddWithValue("@Done", True)
        da.Fill(Dt)
        lstStyles.Items.Clear()
        For Each Dr As DataRow In Dt.Rows
            lstStyles.Items.Add(CStr(Dr("StyleNum")))
        Next
    End Sub

    ''' <summary>
    ''' Loads the chosen style and lists the rule tables of the method it was graded with, the
    ''' style's own table chosen.
    ''' </summary>
    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.SelectedIndexChanged
        Try
            ' Clearing the list raises this event with index -1; that case is ignored so the
            ' current style is kept.
            If lstStyles.SelectedIndex = -1 Then Exit Sub
            ' Resetting the whole style record first keeps fields from a previously chosen style
            ' from carrying over into the new load.
            udtStyle = Nothing
            udtStyle.StyleNum = CStr(lstStyles.SelectedItem)
            LoadStyleRecord()
            ' A style graded both ways is treated as CGR, because this branch is tested first.
            If udtStyle.CGRGradingDone Then
                udtRuleTable.GradeMethod = enGradeMethod.CGR
                LoadCGRRuleTablesComboBox()
                ' A missing table name becomes "", and IndexOf gives -1 when the name is not in
                ' the list, which leaves no table selected.
                cboRuleTable.SelectedIndex = cboRuleTable.Properties.Items.IndexOf(If(udtStyle.CGRTableName, ""))
            Else
                udtRuleTable.GradeMethod = enGradeMethod.MGR
                LoadMGRRuleTablesComboBox()
                cboRuleTable.SelectedIndex = cboRuleTable.Properties.Items.IndexOf(If(udtStyle.MGRTableName, ""))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnNext_ItemClick(sender As Object, e As EventArgs) Handles btnNext.ItemClick
        Try
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a style to edit."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If
            ' The rule table comes from the combo text, so a table picked by hand after choosing
            ' the style is also accepted.
            udtRuleTable.TableName = cboRuleTable.Text
            If udtRuleTable.TableName = "" Then
                sMsg = "Please select a grade rule table."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If
            If udtRuleTable.GradeMethod = enGradeMethod.CGR Then
                LoadCGRRuleTable()
            Else
                LoadMGRRuleTable()
            End If
            udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
            ' The size range is checked before any size range or pattern record is loaded, so a
            ' missing range stops here with nothing loaded.
            If Not CheckForSizeRangeName() Then
                sMsg = "The selected size range could not be found.  It may have been deleted from the system.  Please select a grade rule table with an existing size range."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Return
            End If
            LoadSizeRangeRecord()
            LoadPatternRecord()
            ' The edit screen opens the graded nest.
            udtGlobal.PatternType = 4
            ' The edit form is shown before this form is disposed.
            frmEdit.MdiParent = frmMain
            frmEdit.Show()
            Me.Dispose()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Class
