' A Windows form for creating, opening, updating and deleting size ranges, where each range has a
' name, a base size and between two and twenty sizes, each with a colour. It works through the
' shared udtSizeRange structure: list clicks and Open or double-click fill it from the stored
' record and copy it into the twenty txtSize and cboColor control slots, while Save validates the
' boxes and writes them back through AddRange. A body type must be chosen first, because choosing
' one loads the list of ranges and is required before Save will store anything. The bIsLoading
' flag keeps the list and count handlers quiet while the form is being set up.
Imports System.Reflection
Imports System.Data.OleDb
Imports CameoGRD8.modStructures
Imports CameoGRD8.modNewAndOpen
Imports CameoGRD8.modStart
Imports CameoGRD8.modGlobals
Imports CameoGRD8.modControlArrays
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Public Class frmSizeRanges
    Dim srcChkEdit As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' True only while the Load handler runs, so handlers that would otherwise react to controls
    ''' being filled return early.
    ''' </summary>
    Dim bIsLoading As Boolean = False
    ''' <summary>
    ''' sMsg and iResponse are shared scratch values for every message box on the form.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Set once a body type exists, either restored from udtGlobal in Load or picked in the combo;
    ''' Save refuses to store a range until it is True.
    ''' </summary>
    Dim bBodyTypeClickedFlag As Boolean = False
    Dim bUpdateFlag As Boolean = False
    ''' <summary>
    ''' Set by a list click or double-click on a non-empty item, so Open can take the highlighted
    ''' name; Open clears it after loading.
    ''' </summary>
    Dim bRangeSelected As Boolean = False

    Private Sub frmSizeRanges_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    ' The Metropolis skin draws larger, so the form grows by 40 pixels in height
                    ' and 25 in width to keep its controls visible.
                    Me.Height += 40
                    Me.Width += 25
                Case Else
            End Select

            ' The txtSize and cboColor lists must be filled here before any loop below indexes
            ' them by slot.
            LoadSizeRangeControlArrays()

            'Get the last used Body Type
            udtShow.ShowBodyType = udtGlobal.BodyType
            ' A stored body type of -1 means none has been chosen yet, so the combo and the range
            ' list stay empty until the user picks one.
            If udtGlobal.BodyType <> -1 Then
                cmbBodyType.SelectedIndex = udtGlobal.BodyType
                bBodyTypeClickedFlag = True
            End If

            If bBodyTypeClickedFlag = True Then
                LoadSizeRangesListBox()
                lstSizeRanges.SelectedIndex = -1
            End If

            ' Every one of the twenty colour slots starts black, whether or not a range list was
            ' loaded.
            For iCount As Integer = 0 To 19
                cboColor.Item(iCount).EditValue = System.Drawing.Color.Black
            Next
            Me.txtSizeRangeName.Focus()
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        ' In evaluation mode Save only shows a message and stores nothing.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  " & "This feature has been disabled."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        If CheckForInvalidText(txtSizeRangeName.Text) Then
            sMsg = "Size range names can contain only letters, numbers, " + "and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If
        ' The same message is shown for bad characters and for a bad first letter, so the user
        ' cannot tell which check failed.
        If CheckFirstLetterInTableName(txtSizeRangeName.Text) Then
            sMsg = "Size range names can contain only letters, numbers, " + "and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If
        If bBodyTypeClickedFlag = True Then
            AddRange()
        Else
            sMsg = "Please select the body type."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick
        Try
            ' If no list item was clicked since the last Open, the name already held in
            ' udtSizeRange is reused, for example the one set by the last Save.
            If bRangeSelected AndAlso lstSizeRanges.SelectedItem IsNot Nothing Then
                udtSizeRange.SizeRangeName = lstSizeRanges.SelectedItem.ToString()
            End If
            If udtSizeRange.SizeRangeName = "" Then
                sMsg = "Please select a size range to open."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' All twenty slots are blanked and disabled first so that slots past the loaded
            ' range's count do not keep an older range's values.
            For iCount As Integer = 0 To 19
                txtSize.Item(iCount).Text = ""
                txtSize.Item(iCount).Enabled = False
                cboColor.Item(iCount).EditValue = System.Drawing.Color.Black
                cboColor.Item(iCount).Enabled = False
            Next

            LoadSizeRangeRecord()
            txtSizeRangeName.Text = udtSizeRange.SizeRangeName
            txtBaseSize.Text = udtSizeRange.BaseSizeName
            txtNumSizes.Text = udtSizeRange.SizeCount.ToString()
            ' Only the first SizeCount slots are filled and enabled; with a count of 5, slots 0 to
            ' 4 become editable and 5 to 19 stay disabled.
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                txtSize.Item(iCount).Text = udtSizeRange.Sizes(iCount)
                txtSize.Item(iCount).Enabled = True
                cboColor.Item(iCount).EditValue = udtSizeRange.Colors(iCount)
                cboColor.Item(iCount).Enabled = True
            Next
            bUpdateFlag = True

            bRangeSelected = False
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick
        Try
            sMsg = "Clear the size range?"
            iResponse = CustomBox(sMsg, eMsgType.eYesNo)
            ' Only a response of 2 clears anything; any other answer leaves the form and
            ' udtSizeRange unchanged.
            Select Case iResponse
                Case 2
                    For iCount As Integer = 0 To 19
                        txtSize.Item(iCount).Text = ""
                        txtSize.Item(iCount).Enabled = False
                        cboColor.Item(iCount).EditValue = System.Drawing.Color.Black
                        cboColor.Item(iCount).Enabled = False
                        udtSizeRange.Colors(iCount) = Color.Black
                        ' The replacement arrays have 21 elements, indexes 0 to 20, one more than
                        ' the number of slots.
                        udtSizeRange.Sizes = New String(20) {}
                        udtSizeRange.Colors = New System.Drawing.Color(20) {}
                    Next
                    txtSizeRangeName.Text = ""
                    txtBaseSize.Text = ""
                    txtNumSizes.Text = ""
                    ' With the name emptied, Open will ask for a selection unless a list item has
                    ' been clicked since.
                    udtSizeRange.SizeRangeName = ""
                    udtSizeRange.BaseSizeName = ""
                    udtSizeRange.iBaseSize = -1
                    udtSizeRange.SizeCount = 0

                    lstSizeRanges.SelectedIndex = -1
                    bUpdateFlag = False
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick
        Try
            ' When no range is open, the highlighted list text names the range to delete.
            If udtSizeRange.SizeRangeName = "" Then
                udtSizeRange.SizeRangeName = lstSizeRanges.Text
            End If
            sMsg = "This command CANNOT be undone.  Delete the size range " + udtSizeRange.SizeRangeName + "?"
            iResponse = CustomBox(sMsg, eMsgType.eYesNo)
            ' Only a response of 2 confirms; the record is removed by DeleteSizeRange before any
            ' box is cleared.
            If iResponse <> 2 Then
                Exit Sub
            End If

            DeleteSizeRange()

            ' Only the slots of the deleted range's count are cleared here; the reset of SizeCount
            ' to 0 comes after this loop for that reason.
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                txtSize.Item(iCount).Text = ""
                txtSize.Item(iCount).Enabled = False
                udtSizeRange.Sizes(iCount) = "0"
                cboColor.Item(iCount).EditValue = System.Drawing.Color.Black
                cboColor.Item(iCount).Enabled = False
                udtSizeRange.Colors(iCount) = Color.Black
            Next

            txtSizeRangeName.Text = ""
            txtBaseSize.Text = ""
            txtNumSizes.Text = ""
            udtSizeRange.SizeRangeName = ""
            udtSizeRange.BaseSizeName = ""
            udtSizeRange.iBaseSize = -1
            udtSizeRange.SizeCount = 0

            lstSizeRanges.SelectedIndex = -1
            bUpdateFlag = False
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        ' The form is disposed before gsFormFlag is set, and ShowForm then opens the welcome form.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub lstSizeRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSizeRanges.Click
        Try
            ' While loading, the list is being filled by code and a click is ignored.
            If bIsLoading = False Then
                ' Clicking an empty area leaves SelectedItem as Nothing; the exception is reported
                ' through GeneralErrorNoDialog, so the user sees no message.
                udtSizeRange.SizeRangeName = lstSizeRanges.SelectedItem.ToString()
                If udtSizeRange.SizeRangeName <> "" Then
                    bRangeSelected = True
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub
    Private Sub lstSizeRanges_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSizeRanges.DoubleClick
        Try
            ' A double-click opens the item at once, doing the same load and fill as Open without
            ' needing bRangeSelected.
            udtSizeRange.SizeRangeName = lstSizeRanges.SelectedItem.ToString()
            If udtSizeRange.SizeRangeName <> "" Then
                bRangeSelected = True
            End If
            For iCount As Integer = 0 To 19
                txtSize.Item(iCount).Text = ""
                txtSize.Item(iCount).Enabled = False
                cboColor.Item(iCount).EditValue = System.Drawing.Color.Black
                cboColor.Item(iCount).Enabled = False
            Next

            LoadSizeRangeRecord()
            txtSizeRangeName.Text = udtSizeRange.SizeRangeName
            txtBaseSize.Text = udtSizeRange.BaseSizeName
            txtNumSizes.Text = udtSizeRange.SizeCount.ToString()
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                txtSize.Item(iCount).Text = udtSizeRange.Sizes(iCount)
                txtSize.Item(iCount).Enabled = True
                cboColor.Item(iCount).EditValue = udtSizeRange.Colors(iCount)
                cboColor.Item(iCount).Enabled = True
            Next
            bUpdateFlag = True
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub txtNumSizes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumSizes.Leave
        ' Leaving the count box during Load is ignored so that no message box appears before the
        ' form is shown.
        If bIsLoading Then
            Exit Sub
        End If
        Try
            ' All slots are disabled first, so lowering the count, for example from 8 to 3, leaves
            ' slots 3 to 7 disabled.
            For iCount As Integer = 0 To 19
                txtSize.Item(iCount).Enabled = False
                cboColor.Item(iCount).Enabled = False
            Next
            If txtNumSizes.Text <> "" Then
                ' Text that is not a number makes CInt throw, which GeneralError reports; a count
                ' of zero or below enables no slots.
                Dim iCountEntered As Integer = CInt(txtNumSizes.Text)
                ' On a count above twenty every slot stays disabled and SizeCount keeps its
                ' previous value.
                If iCountEntered > 20 Then
                    sMsg = "Size ranges cannot have more than 20 sizes."
                    iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                    Exit Sub
                End If
                udtSizeRange.SizeCount = iCountEntered
            Else
                sMsg = "Please enter the number of sizes."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If
            ' Counts above twenty are refused above, and the control lists hold twenty entries,
            ' indexes 0 to 19.
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                txtSize.Item(iCount).Enabled = True
                cboColor.Item(iCount).Enabled = True
            Next
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the name, base size, count and size boxes in order, stopping at the first failure
    ''' with a message, then copies the boxes into udtSizeRange and either updates the stored record
    ''' or saves a new one.
    ''' </summary>
    Private Sub AddRange()
        Dim bFound As Boolean
        Try
            If CheckForInvalidText(txtBaseSize.Text) = True Then
                sMsg = "Base size names can contain only letters, numbers, " + "and underscores."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' This check uses the SizeCount held from the last count entry or Open, before it is
            ' read again from the count box below.
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                If CheckForInvalidText(txtSize.Item(iCount).Text) Then
                    sMsg = "Size names can contain only letters, numbers, " + "and underscores."
                    iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                    Exit Sub
                End If
            Next

            If txtSizeRangeName.Text = "" Then
                sMsg = "Please enter a size range name."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            Else
                ' Only the range name is trimmed; the base size is stored and compared exactly as
                ' typed.
                udtSizeRange.SizeRangeName = Trim(txtSizeRangeName.Text)
            End If

            If txtBaseSize.Text = "" Then
                sMsg = "Please enter a base size."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            Else
                udtSizeRange.BaseSizeName = txtBaseSize.Text
            End If

            If txtNumSizes.Text = "" Then
                sMsg = "Please enter the number of size in the range."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            Else
                udtSizeRange.SizeCount = CInt(txtNumSizes.Text)
            End If

            ' Counts from 2 to 20 pass; the count box is read again here because it may have been
            ' edited without leaving it.
            If udtSizeRange.SizeCount < 2 Then
                sMsg = "Please enter at least two sizes."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            If udtSizeRange.SizeCount > 20 Then
                sMsg = "Size ranges cannot have more than 20 sizes."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' The base size must equal one size box exactly, case included; with sizes S, M, L,
            ' XL, XXL and base L, iBaseSize becomes 2. If two boxes match, the later one wins
            ' because the loop does not stop.
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                If udtSizeRange.BaseSizeName = txtSize.Item(iCount).Text Then
                    udtSizeRange.iBaseSize = iCount
                    bFound = True
                End If
            Next

            If bFound = False Then
                sMsg = "Base size must match one of the sizes in the range.  " + "Please re-enter."
                iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
                Exit Sub
            End If

            ' ReDim to SizeCount gives SizeCount + 1 elements, indexes 0 to SizeCount, and the
            ' loop below fills only the first SizeCount.
            ReDim udtSizeRange.Sizes(udtSizeRange.SizeCount)
            ReDim udtSizeRange.Colors(udtSizeRange.SizeCount)

            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                udtSizeRange.Sizes(iCount) = txtSize.Item(iCount).Text
                udtSizeRange.Colors(iCount) = CType(cboColor.Item(iCount).EditValue, System.Drawing.Color)
            Next

            ' An existing name is updated in place; a new name is saved and the list reloaded so
            ' the new range appears in it.
            If CheckForSizeRangeName() Then
                UpdateSizeRangeRecord()
            Else
                SaveSizeRangeRecord()
                LoadSizeRangesListBox()
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub cmbBodyType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBodyType.SelectedIndexChanged
        Try
            ' The choice is kept in udtGlobal so Load can restore it the next time the form opens.
            udtGlobal.BodyType = cmbBodyType.SelectedIndex
            bBodyTypeClickedFlag = True
            'Clear the textboxes
            ReDim udtSizeRange.Sizes(20)
            ReDim udtSizeRange.Colors(20)
            For iCount As Integer = 0 To 19
                txtSize.Item(iCount).Text = ""
                txtSize.Item(iCount).Enabled = False
                udtSizeRange.Sizes(iCount) = ""
                cboColor.Item(iCount).EditValue = System.Drawing.Color.Black
                udtSizeRange.Colors(iCount) = Color.Black
            Next
            udtSizeRange.SizeCount = 0
            txtSizeRangeName.Text = ""
            txtBaseSize.Text = ""
            txtNumSizes.Text = ""

            ' The selection is cleared after reloading so nothing is highlighted until the user
            ' clicks an item.
            LoadSizeRangesListBox()
            lstSizeRanges.SelectedIndex = -1
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
End Class
