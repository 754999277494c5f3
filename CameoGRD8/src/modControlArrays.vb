Option Strict Off
Option Explicit On

''' <summary>
''' Control arrays and shared controls that the modules use. Each screen points them at its own
''' controls when it loads.
''' </summary>
Module modControlArrays
    Friend txtSize As New List(Of TextBox)
    Friend cboColor As New List(Of DevExpress.XtraEditors.ColorEdit)
    Friend cboInc As New List(Of DevExpress.XtraEditors.ComboBoxEdit)
    Friend lblSizeFrom As New List(Of TextBox)
    Friend lblSizeTo As New List(Of TextBox)
    Friend chkDarts As New List(Of DevExpress.XtraEditors.CheckEdit)
    Friend txtXCoor As New List(Of TextBox)
    Friend txtYCoor As New List(Of TextBox)
    Friend lblSize As New List(Of TextBox)
    Friend lblCmd As Label
    Friend tvTables As TreeView
    Friend lstRules As ListBox
    Friend cboRuleTables As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPGRRules As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Fills lstArray with the controls named sName & 0 to sName & iLast on frm (Nothing where the
    ''' form has no such control).
    ''' </summary>
    Private Sub LoadArray(Of T As Control)(ByVal lstArray As List(Of T), ByVal frm As Form, ByVal sName As String, ByVal iLast As Integer)
        lstArray.Clear()
        For i As Integer = 0 To iLast
            lstArray.Add(frm.Controls.Find(sName & i, True).FirstOrDefault)
        Next
    End Sub

    Friend Sub LoadSizeRangeControlArrays()
        LoadArray(txtSize, frmSizeRanges, "txtSize", 19)
        LoadArray(cboColor, frmSizeRanges, "cboColor", 19)
    End Sub

    Friend Sub LoadCreateCGRTableControlArrays()
        LoadArray(txtSize, frmCreateCGRTable, "txtSize", 19)
        LoadArray(cboInc, frmCreateCGRTable, "cboInc", 18)
        LoadArray(lblSizeFrom, frmCreateCGRTable, "lblSizeFrom", 18)
        LoadArray(lblSizeTo, frmCreateCGRTable, "lblSizeTo", 18)
        LoadArray(chkDarts, frmCreateCGRTable, "chkDarts", 6)
        tvTables = frmCreateCGRTable.tvTables
    End Sub

    Friend Sub LoadCreateMGRTableControlArrays()
        LoadArray(txtSize, frmCreateMGRTable, "txtSize", 19)
        ' LoadMGRIncrements clears cboInc(0) to cboInc(19), skipping the missing cboInc19.
        LoadArray(cboInc, frmCreateMGRTable, "cboInc", 19)
        LoadArray(lblSizeFrom, frmCreateMGRTable, "lblSizeFrom", 18)
        LoadArray(lblSizeTo, frmCreateMGRTable, "lblSizeTo", 18)
        tvTables = frmCreateMGRTable.tvTables
    End Sub

    Friend Sub LoadPointGradeControlArrays()
        LoadArray(txtXCoor, frmPointGrade, "txtXCoor", 19)
        LoadArray(txtYCoor, frmPointGrade, "txtYCoor", 19)
        LoadArray(lblSize, frmPointGrade, "lblSize", 19)
        cboPGRRules = frmPointGrade.cboRules
    End Sub

    Friend Sub LoadGradeSetupArrays()
        cboRuleTables = frmGradeSetup.cboRuleTable
    End Sub

End Module
